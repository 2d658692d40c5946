' Maintains client records in an Access metadata database and assigns accounting-system database
' files to each client. On load the dialog points the table adapters and the direct OleDb
' connection at one file, fills the Clients and ClientSystems tables, and lists the .mdb files
' found in the data directory. Navigation buttons move ClientsBindingSource and then refresh the
' position, grid-header and current-client labels; ClientNumberTextBox.ReadOnly serves as the
' new-row flag, False only between AddNew and the next save, navigation, delete or cancelled
' validation. Saving goes through TableAdapterManager.UpdateAll and falls back to direct UPDATE
' statements in UpdateClientData, which reports its outcome through ClientDataSaved. Deleting,
' adding and removing assignments run SQL on OleDbConnection1, which each method opens if closed
' and closes in a Finally, then refill the affected table; closing, saving or deleting also calls
' DialogSelectAccSystem.ClientsLoadProcedure.
Imports System.Data.OleDb

Public Class DialogDefineClients

    ''' <summary>
    ''' Row count of ClientsBindingSource, recomputed by LabelClientsRefresh before each label
    ''' update.
    ''' </summary>
    Dim TotalClients As Integer
    ''' <summary>
    ''' One-based position in the binding source, not the client's own number: Position 0 becomes 1
    ''' and is shown as "Position 1 of 5" when five rows exist.
    ''' </summary>
    Dim CurrentClientNumber As Integer
    ' Set by UpdateClientData: True only when the client row was found and every field was written.
    Dim ClientDataSaved As Boolean

    ' ------------------------------------------------------------------------
    Private Sub DialogDefineClients_FormClosing(ByVal sender As Object, _
                                                ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                                Handles Me.FormClosing
        ' ------------------------------------------------------------------------

        DialogSelectAccSystem.ClientsLoadProcedure()

    End Sub

    ' ------------------------------------------------------------------------
    Private Sub DialogDefineClients_KeyDown(ByVal sender As Object, _
                                            ByVal e As System.Windows.Forms.KeyEventArgs) _
                                            Handles Me.KeyDown
        ' ------------------------------------------------------------------------
        If e.KeyCode = Keys.F1 Then
            ' Picks the help file by UI culture; any culture other than the listed English and
            ' German values uses the English file.
            If FORM_MAIN.CurrentLanguage = "en" OrElse FORM_MAIN.CurrentLanguage = "en-US" Then
                ' Each branch makes two calls: the first opens the file at its table of contents,
                ' the second moves to the keyword index entry for this dialog's topic.
                Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Clients")
            ElseIf FORM_MAIN.CurrentLanguage = "de" OrElse FORM_MAIN.CurrentLanguage = "de-DE" Then
                Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Mandanten")
            Else
                Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Clients")
            End If
        End If

    End Sub

    ' ----------------------------------------------------------------------------
    Private Sub DialogDefineClients_Load(ByVal sender As System.Object,
                                         ByVal e As System.EventArgs) Handles MyBase.Load
        ' ----------------------------------------------------------------------------

        Dim strMDBFile As String = My.Settings.SelectedDBPath & "\" & "SystemMetaData.mdb"
        ' The metadata file always sits directly in the selected data directory, so a path of
        ' D:\Data gives D:\Data\SystemMetaData.mdb.
        Dim strConnMetaDataMDB As String = BuildMetaDataMDBConnectionString(strMDBFile)

        ' Stored in settings first so the adapter manager, the direct OleDb connection and the
        ' ClientSystems adapter below all read the same string and reach the same file.
        My.Settings.strConnMetaDataMDB = strConnMetaDataMDB
        Me.TableAdapterManager.Connection.ConnectionString = My.Settings.strConnMetaDataMDB
        Me.OleDbConnection1.ConnectionString = My.Settings.strConnMetaDataMDB

        ' If the Clients fill fails, Load stops here: ClientSystems stays empty, no files are
        ' listed, the labels keep their designer text and the custom buttons keep their designer
        ' images.
        Try
            ClientsTableAdapter.FillByClientNumber(DataSetClientSystems.Clients)

        Catch ex As Exception
            Exit Sub
        End Try

        ' The ClientSystems adapter gets the string separately; this fill is outside any Try, so
        ' an error here leaves Load unhandled.
        ClientSystemsTableAdapter.Connection.ConnectionString = My.Settings.strConnMetaDataMDB
        Me.ClientSystemsTableAdapter.Fill(Me.DataSetClientSystems.ClientSystems)

        ' Builds the list of selectable system files; it runs before the labels so the list can
        ' take focus below.
        Call ShowAllAccSystems()

        ListView1.Focus()

        ' Labels are refreshed only after the fill, because they read Count and Position of the
        ' filled binding source and the bound text boxes.
        LabelClientsRefresh()
        LabelClientNameRefresh()
        LabelCurrentClientRefresh()

        ' The custom buttons borrow the navigator's images so they look like the navigator items
        ' they replace.
        ButtonPrevious.Image = ClientsBindingNavigator.MovePreviousItem.Image
        ButtonNext.Image = ClientsBindingNavigator.MoveNextItem.Image
        ButtonFirst.Image = ClientsBindingNavigator.MoveFirstItem.Image
        ButtonLast.Image = ClientsBindingNavigator.MoveLastItem.Image
        ButtonAddNew.Image = ClientsBindingNavigator.AddNewItem.Image
        ButtonSave.Image = ClientsBindingNavigatorSaveItem.Image
        ButtonDelete.Image = ClientsBindingNavigator.DeleteItem.Image
        ' Add uses the move-next arrow and Remove the delete image, since the navigator has no
        ' images of its own for assignments.
        ButtonAdd.Image = ClientsBindingNavigator.MoveNextItem.Image
        ButtonRemove.Image = ClientsBindingNavigator.DeleteItem.Image

        ' Hides the first three grid columns; ButtonRemove_Click reads the system name from cell
        ' index 3, so that column must stay in fourth place.
        ClientSystemsDataGridView.Columns(0).Visible = False
        ClientSystemsDataGridView.Columns(1).Visible = False
        ClientSystemsDataGridView.Columns(2).Visible = False

        ClientSystemsDataGridView.RowHeadersVisible = False

        CenterToScreen()

    End Sub

    ' ----------------------------------------------------------------------
    Private Sub ShowAllAccSystems()
        ' ----------------------------------------------------------------------
        ListView1.Items.Clear()
        ListView1.Columns.Clear()

        ' A single unnamed column, 191 pixels wide, holds the file names.
        ListView1.Columns.Add("", 191, HorizontalAlignment.Left)
        ListView1.Scrollable = True
        ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.980198!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Dim strPathDataDir As String = My.Settings.SelectedDBPath
        ' Any error, such as a data directory that does not exist, is swallowed, leaving the list
        ' empty or with the items added so far.
        Try
            Dim dirDataDir As New System.IO.DirectoryInfo(strPathDataDir)
            ' Only .mdb files at the top level of the data directory are found; subfolders are not
            ' searched.
            Dim filesDataDir() As System.IO.FileInfo = dirDataDir.GetFiles("*.mdb", IO.SearchOption.TopDirectoryOnly)

            Dim intNumberOfFiles As Integer = filesDataDir.Length
            Dim intCounter As Integer
            Dim LvItems As ListViewItem

            For intCounter = 0 To intNumberOfFiles - 1

                ' The item text is the file name with ".mdb" removed, so "Shop.mdb" is listed as
                ' "Shop"; image index 0 is used for every item.
                LvItems = New ListViewItem("" & filesDataDir(intCounter).Name.Replace(".mdb", ""), 0)

                ' The metadata file and the reports file are matched by exact name and skipped;
                ' their item is built above but never added.
                Select Case filesDataDir(intCounter).Name
                    Case "SystemMetaData.mdb"
                        Continue For
                    Case "MyReports.mdb"
                        Continue For
                End Select

                ListView1.Items.Add(LvItems)

            Next

        Catch ex As Exception
        End Try
    End Sub

    ' ------------------------------------------------------------------------------
    Private Sub ClientsBindingNavigatorSaveItem_Click(ByVal sender As System.Object,
                                                      ByVal e As System.EventArgs) Handles ClientsBindingNavigatorSaveItem.Click
        ' ------------------------------------------------------------------------------

        Me.Validate()
        ' Validate and EndEdit push pending text-box edits into the current row, so UpdateAll sees
        ' them as changed rows.
        Me.ClientsBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.DataSetClientSystems)

    End Sub

    ' ----------------------------------------------------------------------
    Private Sub ButtonSave_Click(ByVal sender As System.Object,
                                 ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' ----------------------------------------------------------------------
        Dim ClientNumber As Integer
        ' Seven message fragments, filled per language below; 04 and 05 surround the client number
        ' in the success text.
        Dim strMessageBoxText_01 As String = String.Empty
        Dim strMessageBoxText_02 As String = String.Empty
        Dim strMessageBoxText_03 As String = String.Empty
        Dim strMessageBoxText_04 As String = String.Empty
        Dim strMessageBoxText_05 As String = String.Empty
        Dim strMessageBoxText_06 As String = String.Empty
        Dim strMessageBoxText_07 As String = String.Empty

        ' Only the German values pick German texts; every other culture, including en-US, ends
        ' with the same English texts.
        If FORM_MAIN.CurrentLanguage = "en" OrElse FORM_MAIN.CurrentLanguage = "en-EN" Then

            strMessageBoxText_01 = "Please enter a client number!"
            strMessageBoxText_02 = "Please enter a valid client number!"
            strMessageBoxText_03 = "Please enter a client name!"

            strMessageBoxText_04 = "Client "
            strMessageBoxText_05 = " saved!"

            strMessageBoxText_06 = "Saved!"
            strMessageBoxText_07 = " already exists!" & vbLf & "Please use another number."

        ElseIf FORM_MAIN.CurrentLanguage = "de" OrElse FORM_MAIN.CurrentLanguage = "de-DE" Then

            strMessageBoxText_01 = "Bitte geben Sie eine Mandantennummer ein!"
            strMessageBoxText_02 = "Bitte geben Sie eine gültige Mandantennummer ein!"
            strMessageBoxText_03 = "Bitte geben Sie einen Mandantennamen ein!"

            strMessageBoxText_04 = "Mandant "
            strMessageBoxText_05 = " gespeichert!"

            strMessageBoxText_06 = "Gespeichert!"
            strMessageBoxText_07 = " ist bereits vorhanden!" & vbLf & "Bitten wählen Sie eine andere Nummer."

        Else

            strMessageBoxText_01 = "Please enter a client number!"
            strMessageBoxText_02 = "Please enter a valid client number!"
            strMessageBoxText_03 = "Please enter a client name!"

            strMessageBoxText_04 = "Client "
            strMessageBoxText_05 = " saved!"

            strMessageBoxText_06 = "Saved!"
            strMessageBoxText_07 = " already exists!" & vbLf & "Please use another number."
        End If

        ' Checks run in order empty number, non-numeric number, empty name; each one focuses the
        ' offending box and leaves before anything is written.
        If ClientNumberTextBox.Text = String.Empty Then
            MsgBox(strMessageBoxText_01, MsgBoxStyle.Information)
            ClientNumberTextBox.Focus()
            Exit Sub

        ElseIf Not IsNumeric(ClientNumberTextBox.Text) Then
            MsgBox(strMessageBoxText_02, MsgBoxStyle.Exclamation)
            ' A non-numeric number is cleared so the user starts over, while an empty name is only
            ' focused.
            ClientNumberTextBox.Clear()
            ClientNumberTextBox.Focus()
            Exit Sub

        ElseIf ClientNameTextBox.Text = String.Empty Then
            MsgBox(strMessageBoxText_03, MsgBoxStyle.Information)
            ClientNameTextBox.Focus()
            Exit Sub
        End If

        ' Scans the name one character at a time for '&'; the first hit is selected in the box and
        ' the save is abandoned.
        Dim strTextToCheck As String = ClientNameTextBox.Text
        Dim intLengthOfTextToCheck As Integer = strTextToCheck.Length - 1
        Dim strOneCharacter As String = String.Empty

        ' The name is known to be non-empty here, so the loop runs at least once; for "A&B" it
        ' stops at i = 1 and selects that character.
        For i As Integer = 0 To intLengthOfTextToCheck

            strOneCharacter = strTextToCheck.Chars(i)

            If strOneCharacter = "&" Then
                If FORM_MAIN.CurrentLanguage = "en" OrElse FORM_MAIN.CurrentLanguage = "en-US" Then
                    MsgBox("The character '&' is not allowed.", MsgBoxStyle.Information)
                ElseIf FORM_MAIN.CurrentLanguage = "de" OrElse FORM_MAIN.CurrentLanguage = "de-DE" Then
                    MsgBox("Das Zeichen '&' kann nicht verwendet werden.", MsgBoxStyle.Information)
                Else
                    MsgBox("The character '&' is not allowed.", MsgBoxStyle.Information)
                End If

                ClientNameTextBox.Focus()
                Try
                    ' Selection is set in a Try so a selection problem cannot stop the
                    ' message-and-exit path.
                    ClientNameTextBox.SelectionStart = i
                    ClientNameTextBox.SelectionLength = 1
                Catch ex As Exception
                End Try

                Exit Sub
            End If
        Next

        ' IsNumeric passed, but CInt can still fail, for example on a number above the Integer
        ' range; the failure is ignored and ClientNumber stays 0.
        Try
            ClientNumber = CInt(ClientNumberTextBox.Text)  ' Number of the old Client to keep
        Catch ex As Exception
        End Try

        Try
            ' Normal path: commit the edit, write all changes, then refill Clients so the data set
            ' holds what the database now has.
            Me.ClientsBindingSource.EndEdit()
            Me.TableAdapterManager.UpdateAll(Me.DataSetClientSystems)
            Me.ClientsTableAdapter.FillByClientNumber(Me.DataSetClientSystems.Clients)

            ' Go to the new created client
            Dim i As Integer = -1
            ' Counts rows in the refilled table and uses the index of the first row whose column 1
            ' matches as the binding position; with numbers 10, 20, 30 and ClientNumber 20, i
            ' reaches 1 and Position becomes 1.
            For Each dr As DataRow In Me.DataSetClientSystems.Clients.Rows
                i = i + 1
                ' Comparison is on text, so the number typed as "007" is compared as "7" after
                ' CInt.
                If dr.Item(1).ToString = ClientNumber.ToString Then
                    Me.ClientsBindingSource.Position = i
                    Exit For
                End If
            Next
            ' Reported only when UpdateAll and the refill both succeeded; any exception in this
            ' block skips it and goes to the Catch.
            MsgBox(strMessageBoxText_04 & ClientNumber & strMessageBoxText_05, MsgBoxStyle.Information)

        Catch ex As Exception
            ' MDB DataAdapterManager not able to check if the number is already used.
            ' Direct accress to the database is necessary.
            Call UpdateClientData()

            ' Reached when UpdateAll throws. Success is reported only when UpdateClientData found
            ' the client by number and wrote every field; otherwise the UpdateAll error is shown.
            If ClientDataSaved Then
                MsgBox(strMessageBoxText_06, MsgBoxStyle.Information, "AccountServer")  ' "Saved" = OK
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "AccountServer")
            End If
            ' Drops the pending edit left in the data set, so a later UpdateAll does not send the
            ' failed change again. The refill shows what the database now holds.
            Me.ClientsBindingSource.CancelEdit()
            Me.DataSetClientSystems.Clients.RejectChanges()
            Try
                ' Refilled in its own Try so a refill error does not replace the message already
                ' shown for the update.
                Me.ClientsTableAdapter.FillByClientNumber(Me.DataSetClientSystems.Clients)
            Catch exFill As Exception
            End Try

            ' Go to the existing client
            Dim i As Integer = -1
            ' Same text-based search as on the normal path, run on the refilled rows.
            For Each dr2 As DataRow In Me.DataSetClientSystems.Clients.Rows
                i = i + 1
                If dr2.Item(1).ToString = ClientNumber.ToString Then
                    Me.ClientsBindingSource.Position = i
                    Exit For
                End If
            Next

        Finally
            ' The Finally runs on both paths, so every save attempt that gets past validation ends
            ' new-row mode by locking the number box.
            Call LabelClientsRefresh()
            Call LabelClientNameRefresh()
            Call LabelCurrentClientRefresh()
            ClientNumberTextBox.ReadOnly = True
        End Try

        ' Runs after every completed save attempt, including a failed one reported in the Catch.
        DialogSelectAccSystem.ClientsLoadProcedure()

    End Sub

    ' ----------------------------------------------------------------------------
    Private Sub ButtonAddNew_Click(ByVal sender As System.Object,
                                   ByVal e As System.EventArgs) Handles ButtonAddNew.Click
        ' ----------------------------------------------------------------------------

        If ClientNumberTextBox.ReadOnly = False Then
            ClientNumberTextBox.Focus()
            Exit Sub
        End If

        Try
            ' AddNew appends an empty row; moving last makes that row current so the bound boxes
            ' show it.
            Me.ClientsBindingSource.AddNew()
            Me.ClientsBindingSource.MoveLast() ' Mono's AddNew does not move to the new row

        Catch ex As Exception
            ' On failure the pending new row is cancelled, but the number box is still unlocked
            ' below.
            Me.ClientsBindingSource.CancelEdit()
        End Try


        ' Unlocking the number box marks new-row mode; ClientNumberTextBox_Validating only checks
        ' for duplicates while it is False.
        ClientNumberTextBox.ReadOnly = False
        ClientNumberTextBox.Focus()

        ' Only the position label is refreshed; the name labels keep the previous client's text
        ' until the next save or navigation.
        Call LabelClientsRefresh()

    End Sub

    ' ----------------------------------------------------------------------
    Private Sub ButtonDelete_Click(ByVal sender As System.Object,
                                   ByVal e As System.EventArgs) Handles ButtonDelete.Click
        ' ----------------------------------------------------------------------
        Dim strMessageBoxText As String = String.Empty
        Dim intCurrentPosition As Integer

        ' The confirmation text includes the number and name currently shown in the boxes.
        If FORM_MAIN.CurrentLanguage = "en" OrElse FORM_MAIN.CurrentLanguage = "en-EN" Then
            strMessageBoxText = "Delete client " & ClientNumberTextBox.Text & " " & ClientNameTextBox.Text & "?"
        ElseIf FORM_MAIN.CurrentLanguage = "de" OrElse FORM_MAIN.CurrentLanguage = "de-DE" Then
            strMessageBoxText = "Mandant " & ClientNumberTextBox.Text & " " & ClientNameTextBox.Text & " löschen?"
        Else
            strMessageBoxText = "Delete client " & ClientNumberTextBox.Text & " " & ClientNameTextBox.Text & "?"
        End If

        ' Remembered before deletion so the row just above the deleted one can be selected
        ' afterwards.
        intCurrentPosition = Me.ClientsBindingSource.Position

        ' The question is asked only when a number is shown; with an empty number box the delete
        ' steps below run without confirmation.
        If ClientNumberTextBox.Text <> String.Empty Then
            Select Case MessageBox.Show(strMessageBoxText, "AccountServer", MessageBoxButtons.OKCancel, _
                                        MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case DialogResult.OK
                Case DialogResult.Cancel
                    ' Cancel also locks the number box, ending new-row mode if the user was
                    ' entering a new client.
                    ClientNumberTextBox.ReadOnly = True
                    Exit Sub
            End Select
        End If

        ' This is the subroutine to delete all cascade records elsewhere in the database, like ClientSystems Table.
        ' The Client "ClientNumber" and the Client Name is the primary key for the
        ' relationship. "ClientNumber" would be the key field.
        ' If a client is removed, then all the records with that ClientNumber should
        ' be automatically removed because they won't have a link to a client anymore.
        ' Those records are "cascade records". Otherwise they are "orphans".

        Call DeleteAllCascadeRecords()

        ' Reset the selected client if it is the one to be deleted.

        If Trim(ClientNameTextBox.Text) = Trim(My.Settings.ClientNameSelected) Then
            ' Compared by trimmed name, not number, so "Smith " matches a selected "Smith"; the
            ' cleared setting is then shown by the other dialog's label.
            My.Settings.ClientNameSelected = String.Empty
            Call DialogSelectAccSystem.LabelMandantTextRefresh()
        End If

        Try
            ' RemoveCurrent throws when there is no current row; the error is ignored and the
            ' steps below still run.
            Me.ClientsBindingSource.RemoveCurrent()
        Catch ex As Exception
        End Try
        Me.ClientsBindingSource.EndEdit()
        ' Writes the deletion to the database; this call is outside any Try, so a database error
        ' leaves the handler before the labels are refreshed.
        Me.TableAdapterManager.UpdateAll(Me.DataSetClientSystems)
        Me.ClientsTableAdapter.FillByClientNumber(Me.DataSetClientSystems.Clients)

        Try
            ' Selects the row above the deleted one, e.g. deleting at position 2 selects position
            ' 1; any error from setting the position is ignored.
            Me.ClientsBindingSource.Position = intCurrentPosition - 1
        Catch ex As Exception
        End Try

        LabelClientsRefresh()
        LabelClientNameRefresh()
        LabelCurrentClientRefresh()
        ClientNumberTextBox.ReadOnly = True

        ' Lets the other dialog reload its clients now that one has been removed.
        DialogSelectAccSystem.ClientsLoadProcedure()

    End Sub

    ' ------------------------------------------------------------------------------
    Private Sub DeleteAllCascadeRecords()
        ' ------------------------------------------------------------------------------
        ' Depends on OLEDB.ADO references and "Imports System.Data.OleDb"

        Dim intClientNumber As Object = 0

        Try
            ' A text that CInt cannot convert leaves the value 0, so the DELETE below then targets
            ' ClientNumber 0.
            intClientNumber = CInt(Trim(ClientNumberTextBox.Text))  ' Number of the Client to delete
        Catch ex As Exception
        End Try

        Try
            Dim sqlDeleteUsers As String

            Try
                ' Opens only when closed; an open failure is shown, and the ExecuteNonQuery below
                ' then fails and is reported a second time by the outer Catch.
                If Me.OleDbConnection1.State = ConnectionState.Closed Then
                    Me.OleDbConnection1.Open()
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' The number is inserted into the SQL as text, so client 42 gives "DELETE FROM
            ' ClientSystems WHERE ClientNumber = 42".
            sqlDeleteUsers = "DELETE FROM ClientSystems WHERE ClientNumber = " & intClientNumber
            ' Parameters are cleared because OleDbCommand1 is shared and may still hold values
            ' from an earlier command.
            Me.OleDbCommand1.Parameters.Clear()
            Me.OleDbCommand1.CommandText = sqlDeleteUsers
            Me.OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)

        Finally
            ' The shared connection is closed whatever happened, so the next method that uses it
            ' finds it closed and opens it again.
            Me.OleDbConnection1.Close()
        End Try

    End Sub

    ' ----------------------------------------------------------------------------
    Private Sub UpdateClientData()
        ' ----------------------------------------------------------------------------
        ' Depends on OLEDB.ADO references and "Imports System.Data.OleDb"

        ClientDataSaved = False
        ' This conversion is outside the Try: a number outside the Integer range throws before any
        ' SQL runs and leaves ClientDataSaved False.
        Dim intClientNumber As Integer = CInt(ClientNumberTextBox.Text)  ' Number of the Client to edit

        Try
            Try
                ' Same open-if-closed pattern as the other direct-SQL methods; an open failure is
                ' shown and the first ExecuteNonQuery then fails.
                If Me.OleDbConnection1.State = ConnectionState.Closed Then
                    Me.OleDbConnection1.Open()
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            Dim sqlUpdateUsers As String

            ' Each field is written in its own Try. A failure on one column is passed to the outer
            ' Catch, which reports it and skips the remaining columns.
            Try
                Dim TempClientName As String = ClientNameTextBox.Text
                ' The name is a positional parameter and the number is inserted as text; the
                ' affected-row count becomes the success flag, so a number with no Clients row
                ' gives 0 and False.
                sqlUpdateUsers = "UPDATE Clients SET ClientName = ? WHERE ClientNumber = " & intClientNumber
                Me.OleDbCommand1.CommandText = sqlUpdateUsers
                Me.OleDbCommand1.Parameters.Clear()
                ' OleDb binds "?" placeholders by position, not by name, so only the order of
                ' AddWithValue calls matters.
                Me.OleDbCommand1.Parameters.AddWithValue("?", TempClientName)
                ClientDataSaved = Me.OleDbCommand1.ExecuteNonQuery() > 0

                Dim sqlUpdateClientSystemsClientName As String
                ' Keeps the name copy in ClientSystems in step with Clients; Parameters are not
                ' cleared here, so the single "?" reuses the name value added above.
                sqlUpdateClientSystemsClientName = "UPDATE ClientSystems SET ClientName = ? WHERE ClientNumber = " & intClientNumber
                Me.OleDbCommand1.CommandText = sqlUpdateClientSystemsClientName
                Me.OleDbCommand1.ExecuteNonQuery()

            Catch ex As Exception
                Throw
            End Try

            Try
                Dim TempStreet As String = StreetTextBox.Text
                ' Street and each later column repeat the same pattern: one positional value from
                ' its text box, the number inserted as text.
                sqlUpdateUsers = "UPDATE Clients SET Street = ? WHERE ClientNumber = " & intClientNumber
                Me.OleDbCommand1.CommandText = sqlUpdateUsers
                Me.OleDbCommand1.Parameters.Clear()
                Me.OleDbCommand1.Parameters.AddWithValue("?", TempStreet)
                ' Row counts from this and the later updates are not checked; only the ClientName
                ' update decides ClientDataSaved.
                Me.OleDbCommand1.ExecuteNonQuery()

            Catch ex As Exception
                Throw
            End Try

            Try
                Dim TempCity As String = CityTextBox.Text
                sqlUpdateUsers = "UPDATE Clients SET City = ? WHERE ClientNumber = " & intClientNumber
                Me.OleDbCommand1.CommandText = sqlUpdateUsers
                Me.OleDbCommand1.Parameters.Clear()
                Me.OleDbCommand1.Parameters.AddWithValue("?", TempCity)
                Me.OleDbCommand1.ExecuteNonQuery()

            Catch ex As Exception
                Throw
            End Try

            Try
                Dim TempPhone As String = PhoneTextBox.Text
                sqlUpdateUsers = "UPDATE Clients SET Phone = ? WHERE ClientNumber = " & intClientNumber
                Me.OleDbCommand1.CommandText = sqlUpdateUsers
                Me.OleDbCommand1.Parameters.Clear()
                Me.OleDbCommand1.Parameters.AddWithValue("?", TempPhone)
                Me.OleDbCommand1.ExecuteNonQuery()

            Catch ex As Exception
                Throw
            End Try

            Try
                Dim TempMobil As String = MobilTextBox.Text
                sqlUpdateUsers = "UPDATE Clients SET Mobil = ? WHERE ClientNumber = " & intClientNumber
                Me.OleDbCommand1.CommandText = sqlUpdateUsers
                Me.OleDbCommand1.Parameters.Clear()
                Me.OleDbCommand1.Parameters.AddWithValue("?", TempMobil)
                Me.OleDbCommand1.ExecuteNonQuery()

            Catch ex As Exception
                Throw
            End Try

            Try
                Dim TempEMail As String = EMailTextBox.Text
                sqlUpdateUsers = "UPDATE Clients SET EMail = ? WHERE ClientNumber = " & intClientNumber
                Me.OleDbCommand1.CommandText = sqlUpdateUsers
                Me.OleDbCommand1.Parameters.Clear()
                Me.OleDbCommand1.Parameters.AddWithValue("?", TempEMail)
                Me.OleDbCommand1.ExecuteNonQuery()

            Catch ex As Exception
                Throw
            End Try

            Try
                Dim TempComments As String = CommentsTextBox.Text
                sqlUpdateUsers = "UPDATE Clients SET Comments = ? WHERE ClientNumber = " & intClientNumber
                Me.OleDbCommand1.CommandText = sqlUpdateUsers
                Me.OleDbCommand1.Parameters.Clear()
                Me.OleDbCommand1.Parameters.AddWithValue("?", TempComments)
                Me.OleDbCommand1.ExecuteNonQuery()

            Catch ex As Exception
                Throw
            End Try

        Catch ex As Exception
            ' Any failed column resets the flag, so a client whose name was written but a later
            ' column failed still counts as not saved.
            ClientDataSaved = False
            MsgBox(ex.Message)

        Finally
            ' Closed in the Finally so the connection is released after a full or partial update.
            Me.OleDbConnection1.Close()
        End Try

    End Sub

    ' ----------------------------------------------------------------------------
    Private Sub ButtonUp_Click(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles ButtonPrevious.Click
        ' ----------------------------------------------------------------------------

        Try
            ' Any exception from the move cancels the pending edit of the current row.
            Me.ClientsBindingSource.MovePrevious()

        Catch ex As Exception
            Me.ClientsBindingSource.CancelEdit()
        End Try

        ' Every navigation handler refreshes the same three labels and locks the number box, so
        ' leaving a row ends new-row mode.
        LabelClientsRefresh()
        LabelClientNameRefresh()
        LabelCurrentClientRefresh()
        ClientNumberTextBox.ReadOnly = True

    End Sub

    ' ----------------------------------------------------------------------------
    Private Sub ButtonDown_Click(ByVal sender As System.Object,
                                 ByVal e As System.EventArgs) Handles ButtonNext.Click
        ' ----------------------------------------------------------------------------

        Try
            ' Same pattern as the previous-row handler, moving one row forward.
            Me.ClientsBindingSource.MoveNext()

        Catch ex As Exception
            Me.ClientsBindingSource.CancelEdit()
        End Try

        LabelClientsRefresh()
        LabelClientNameRefresh()
        LabelCurrentClientRefresh()
        ClientNumberTextBox.ReadOnly = True

    End Sub

    ' ----------------------------------------------------------------------------
    Private Sub ButtonFirst_Click(ByVal sender As System.Object,
                                  ByVal e As System.EventArgs) Handles ButtonFirst.Click
        ' ----------------------------------------------------------------------------

        Try
            ' Same pattern, jumping to the first row.
            Me.ClientsBindingSource.MoveFirst()

        Catch ex As Exception
            Me.ClientsBindingSource.CancelEdit()
        End Try

        LabelClientsRefresh()
        LabelClientNameRefresh()
        LabelCurrentClientRefresh()
        ClientNumberTextBox.ReadOnly = True

    End Sub

    ' ----------------------------------------------------------------------------
    Private Sub ButtonLast_Click(ByVal sender As System.Object,
                                 ByVal e As System.EventArgs) Handles ButtonLast.Click
        ' ----------------------------------------------------------------------------

        Try
            ' Same pattern, jumping to the last row.
            Me.ClientsBindingSource.MoveLast()

        Catch ex As Exception
            Me.ClientsBindingSource.CancelEdit()
        End Try

        LabelClientsRefresh()
        LabelClientNameRefresh()
        LabelCurrentClientRefresh()
        ClientNumberTextBox.ReadOnly = True

    End Sub

    ' ----------------------------------------------------------------------------
    Private Sub ClearTextBoxes()
        ' ----------------------------------------------------------------------------

        ClientNumberTextBox.Clear()
        ' Clears only the eight entry boxes; nothing here touches the binding source or the
        ' database.
        ClientNameTextBox.Clear()
        StreetTextBox.Clear()
        CityTextBox.Clear()
        PhoneTextBox.Clear()
        MobilTextBox.Clear()
        EMailTextBox.Clear()
        CommentsTextBox.Clear()

    End Sub

    ' -----------------------------------------------------------------------------------------------
    Private Sub ClientNumberTextBox_KeyDown(ByVal sender As Object,
                                            ByVal e As System.Windows.Forms.KeyEventArgs) _
                                            Handles ClientNumberTextBox.KeyDown
        ' -----------------------------------------------------------------------------------------------

        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus along a fixed chain: number, name, street, city, phone, mobile,
            ' e-mail, comments.
            ClientNameTextBox.Focus()
        End If

    End Sub

    ' ------------------------------------------------------------------------------------------------------------
    Private Sub ClientNumberTextBox_KeyPress(ByVal sender As Object,
                                             ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                             Handles ClientNumberTextBox.KeyPress
        ' ------------------------------------------------------------------------------------------------------------

        Dim KeyAscv As Integer

        ' Gets the code of the pressed key.
        KeyAscv = Convert.ToInt32(e.KeyChar)

        ' Select the case for the KeyCode.
        Select Case KeyAscv
            ' Checks if BackSpace is pressed.
            Case Keys.Back
                ' Backspace (character code 8, the same value as Keys.Back) is let through so
                ' digits can be deleted.
                Exit Select

            Case Else
                ' Codes 48 to 57 are the characters '0' to '9'; anything else, e.g. 'a' (97) or
                ' '-' (45), is swallowed by setting Handled.
                If KeyAscv < 48 OrElse KeyAscv > 57 Then
                    e.Handled = True

                    Exit Select
                End If
        End Select

    End Sub

    ' ----------------------------------------------------------------------------------------------------------
    Private Sub ClientNumberTextBox_Validating(ByVal sender As Object,
                                               ByVal e As System.ComponentModel.CancelEventArgs) _
                                               Handles ClientNumberTextBox.Validating
        ' ----------------------------------------------------------------------------------------------------------

        If ClientNumberTextBox.Text = String.Empty Then
            ' An empty box passes validation, so focus can leave it; the save handler rejects the
            ' empty number later.
            Exit Sub
        End If

        Dim strMessageBoxText_01 As String = String.Empty
        Dim strMessageBoxText_02 As String = String.Empty

        ' The duplicate text includes the number as typed, e.g. "Number 12 already exists!".
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                strMessageBoxText_01 = "Number " & ClientNumberTextBox.Text & " already exists!" & vbLf & "Please use another number."
                strMessageBoxText_02 = "Please enter a valid number!"
            Case "de", "de-DE"
                strMessageBoxText_01 = "Nummer " & ClientNumberTextBox.Text & " ist bereits in Verwendung!" & vbLf & "Bitte wählen Sie eine andere Nummer."
                strMessageBoxText_02 = "Bitte wählen Sie eine gültige Nummer!"
            Case Else
                strMessageBoxText_01 = "Number " & ClientNumberTextBox.Text & " already exists!" & vbLf & "Please use another number."
                strMessageBoxText_02 = "Please enter a valid number!"
        End Select


        ' A non-numeric number discards the current new row, starts a fresh one, keeps the box
        ' unlocked and cancels validation so focus stays in the box.
        If Not (IsNumeric(ClientNumberTextBox.Text)) Then
            MsgBox(strMessageBoxText_02, MsgBoxStyle.Exclamation, "AccountServer")
            Me.ClientsBindingSource.CancelEdit()
            Me.ClientsBindingSource.AddNew()
            Me.ClientsBindingSource.MoveLast() ' Mono's AddNew does not move to the new row
            ClientNumberTextBox.ReadOnly = False
            Call LabelClientsRefresh()
            e.Cancel = True
            Exit Sub
        End If

        ' The duplicate check runs only in new-row mode, so an existing client's locked number is
        ' never compared against its own row.
        If ClientNumberTextBox.Text <> String.Empty And ClientNumberTextBox.ReadOnly = False Then
            ' Same recovery as for a non-numeric number: the new row is replaced by a fresh one
            ' and focus stays in the box.
            If ClientNumberExists(ClientNumberTextBox.Text) Then
                MsgBox(strMessageBoxText_01, MsgBoxStyle.Exclamation, "AccountServer")
                Me.ClientsBindingSource.CancelEdit()
                Me.ClientsBindingSource.AddNew()
                Me.ClientsBindingSource.MoveLast() ' Mono's AddNew does not move to the new row
                ClientNumberTextBox.ReadOnly = False
                Call LabelClientsRefresh()
                e.Cancel = True
                Exit Sub
            End If
        End If

    End Sub

    ' ----------------------------------------------------------------------
    Private Sub LabelClientsRefresh()
        ' ----------------------------------------------------------------------

        Try
            ' With no rows, Position is -1, so the label reads "Position 0 of 0".
            TotalClients = Me.ClientsBindingSource.Count
            CurrentClientNumber = Me.ClientsBindingSource.Position + 1
        Catch ex As Exception
        End Try

        ' Insert the number of clients.
        Try
            ' Only the word between the numbers differs by language.
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    LabelClients.Text = "Position " & CurrentClientNumber & " of " & TotalClients
                Case "de", "de-DE"
                    LabelClients.Text = "Position " & CurrentClientNumber & " von " & TotalClients
                Case Else
                    LabelClients.Text = "Position " & CurrentClientNumber & " of " & TotalClients
            End Select

        Catch ex As Exception
        End Try

    End Sub

    ' ----------------------------------------------------------------------
    Private Sub LabelClientNameRefresh()
        ' ----------------------------------------------------------------------

        Try
            ' All three branches set the same text: the grid column header shows the current
            ' client's name.
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    DataGridViewTextBoxColumn4.HeaderText = "" & ClientNameTextBox.Text
                Case "de", "de-DE"
                    DataGridViewTextBoxColumn4.HeaderText = "" & ClientNameTextBox.Text
                Case Else
                    DataGridViewTextBoxColumn4.HeaderText = "" & ClientNameTextBox.Text
            End Select

            ' Clears the grid selection so no assignment row looks selected after a refresh.
            ClientSystemsDataGridView.ClearSelection()

        Catch ex As Exception
        End Try

    End Sub

    ' ----------------------------------------------------------------------
    Private Sub LabelCurrentClientRefresh()
        ' ----------------------------------------------------------------------

        Try
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    ' Shows number and name from the bound boxes, e.g. "Client: 12 - Smith".
                    LabelCurrentClient.Text = "Client: " & ClientNumberTextBox.Text & " - " & ClientNameTextBox.Text
                Case "de", "de-DE"
                    LabelCurrentClient.Text = "Mandant: " & ClientNumberTextBox.Text & " - " & ClientNameTextBox.Text
                Case Else
                    LabelCurrentClient.Text = "Client: " & ClientNumberTextBox.Text & " - " & ClientNameTextBox.Text
            End Select

        Catch ex As Exception
        End Try

    End Sub

    ' ----------------------------------------------------------------------------
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        ' ----------------------------------------------------------------------------

        Me.Close()

    End Sub

    ' ------------------------------------------------------------------------------
    Private Sub ClientNameTextBox_KeyDown(ByVal sender As Object, _
                                          ByVal e As System.Windows.Forms.KeyEventArgs) Handles ClientNameTextBox.KeyDown
        ' ------------------------------------------------------------------------------
        If e.KeyCode = Keys.Enter Then
            StreetTextBox.Focus()
        End If
    End Sub

    ' ----------------------------------------------------------------------------
    Private Sub StreetTextBox_KeyDown(ByVal sender As Object,
                                      ByVal e As System.Windows.Forms.KeyEventArgs) Handles StreetTextBox.KeyDown
        ' ----------------------------------------------------------------------------

        If e.KeyCode = Keys.Enter Then
            CityTextBox.Focus()
        End If

    End Sub

    ' ----------------------------------------------------------------------------
    Private Sub CityTextBox_KeyDown(ByVal sender As Object,
                                    ByVal e As System.Windows.Forms.KeyEventArgs) Handles CityTextBox.KeyDown
        ' ----------------------------------------------------------------------------

        If e.KeyCode = Keys.Enter Then
            PhoneTextBox.Focus()
        End If

    End Sub

    ' ----------------------------------------------------------------------------
    Private Sub PhoneTextBox_KeyDown(ByVal sender As Object,
                                     ByVal e As System.Windows.Forms.KeyEventArgs) Handles PhoneTextBox.KeyDown
        ' ----------------------------------------------------------------------------

        If e.KeyCode = Keys.Enter Then
            MobilTextBox.Focus()
        End If

    End Sub

    ' ----------------------------------------------------------------------------
    Private Sub MobilTextBox_KeyDown(ByVal sender As Object,
                                     ByVal e As System.Windows.Forms.KeyEventArgs) Handles MobilTextBox.KeyDown
        ' ----------------------------------------------------------------------------

        If e.KeyCode = Keys.Enter Then
            EMailTextBox.Focus()
        End If

    End Sub

    ' ----------------------------------------------------------------------------
    Private Sub EMailTextBox_KeyDown(ByVal sender As Object,
                                     ByVal e As System.Windows.Forms.KeyEventArgs) Handles EMailTextBox.KeyDown
        ' ----------------------------------------------------------------------------

        If e.KeyCode = Keys.Enter Then
            CommentsTextBox.Focus()
        End If

    End Sub

    ' -------------------------------------------------------------------------------------------
    Private Sub LinkLabelEMail_LinkClicked(ByVal sender As Object,
                                           ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
                                           Handles LinkLabelEMail.LinkClicked
        ' -------------------------------------------------------------------------------------------

        Dim strEMailTo As String = EMailTextBox.Text
        Dim strMandant As String = ClientNameTextBox.Text
        Dim strSubject As String = String.Empty

        strSubject = FORM_MAIN.strCompanyName
        ' An empty company name falls back to the fixed product title used in this dialog's
        ' message boxes.
        If strSubject = String.Empty Then
            strSubject = "AccountServer"
        End If

        Try
            ' Only the company part of the subject is escaped; e.g. "A B" becomes "A%20B", while
            ' the resource text and client name are appended unescaped and the body is left empty.
            Process.Start("mailto:" & strEMailTo & "?subject=" & Uri.EscapeDataString(strSubject) & " " & FORM_MAIN.rm.GetString("String10") & " " & strMandant & "&Body=")
        Catch ex As Exception
            ' Shown when no program can handle the mailto link or the start fails for another
            ' reason.
            MsgBox(FORM_MAIN.rm.GetString("String20") & vbLf & FORM_MAIN.rm.GetString("String21"), MsgBoxStyle.Information)
            Exit Sub
        End Try

    End Sub

    '-----------------------------------------------------------------------------------------------
    Private Sub TabPage2_GotFocus(sender As Object, e As System.EventArgs) Handles TabPage2.GotFocus
        '-----------------------------------------------------------------------------------------------

        ClientSystemsDataGridView.ClearSelection()
        ' Refreshes the column header so the systems tab shows the current client's name.
        Call LabelClientNameRefresh()

    End Sub

    ' -----------------------------------------------------------------------------------------------
    Private Sub ListView1_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles ListView1.Click
        ' -----------------------------------------------------------------------------------------------

        ClientSystemsDataGridView.ClearSelection()

        ' Add and Remove are kept mutually exclusive: picking a file enables Add, clicking the
        ' grid enables Remove.
        ButtonRemove.Enabled = False
        ButtonAdd.Enabled = True

    End Sub

    ' -----------------------------------------------------------------------------------------------
    Private Sub ClientSystemsDataGridView_MouseClick(ByVal sender As System.Object,
                                                     ByVal e As System.Windows.Forms.MouseEventArgs) _
                                                     Handles ClientSystemsDataGridView.MouseClick
        ' -----------------------------------------------------------------------------------------------

        ButtonRemove.Enabled = True
        ' A grid click enables Remove even when no row is under the pointer; ButtonRemove_Click
        ' then works with an empty system name.
        ButtonAdd.Enabled = False

    End Sub

    ' -----------------------------------------------------------------------------------------------
    Private Sub ButtonAdd_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles ButtonAdd.Click
        ' -----------------------------------------------------------------------------------------------

        Dim ClientNumber As Integer
        Dim ClientName As String = String.Empty
        Dim SystemName As String = String.Empty
        Dim ClientNameFound As String = String.Empty

        Try
            ' No selected file (SelectedItems(0) throws) or a number CInt cannot convert ends the
            ' handler with no message.
            ClientNumber = CInt(Trim(ClientNumberTextBox.Text))
            ClientName = Trim(ClientNameTextBox.Text)
            SystemName = Trim(ListView1.SelectedItems(0).Text)
        Catch ex As Exception
            Exit Sub
        End Try

        Try
            Dim sqlInsertRec As Object
            Dim sqlSearchClient As String

            Try
                If OleDbConnection1.State = ConnectionState.Closed Then
                    OleDbConnection1.Open()
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            Try

                ' Looks up the system across all clients, so each system file can be assigned to
                ' one client only.
                sqlSearchClient = "SELECT ClientName FROM ClientSystems WHERE SystemName = ?"
                OleDbCommand1.CommandText = (sqlSearchClient)
                OleDbCommand1.Parameters.Clear()
                OleDbCommand1.Parameters.AddWithValue("?", SystemName)
                ' No matching row makes ExecuteScalar return Nothing, which CStr turns into an
                ' empty string and the insert goes ahead; a lookup error is ignored and the insert
                ' also goes ahead.
                ClientNameFound = CStr(OleDbCommand1.ExecuteScalar)

                If ClientNameFound <> String.Empty Then

                    If FORM_MAIN.CurrentLanguage = "en" OrElse FORM_MAIN.CurrentLanguage = "en-US" Then
                        MsgBox("This accounting system has already been assigned to '" & ClientNameFound & "'.", MsgBoxStyle.Information)
                    ElseIf FORM_MAIN.CurrentLanguage = "de" OrElse FORM_MAIN.CurrentLanguage = "de-DE" Then
                        MsgBox("Dieses Rechnungssystem wurde bereits '" & ClientNameFound & "' zugeordnet.", MsgBoxStyle.Information)
                    Else
                        MsgBox("This accounting system has already been assigned to '" & ClientNameFound & "'.", MsgBoxStyle.Information)
                    End If

                    ' After a refusal Add is disabled until another file is picked.
                    ButtonAdd.Enabled = False
                    Exit Sub

                End If

            Catch ex As Exception
            End Try

            ' The number is inserted as text; name and system name follow as positional parameters
            ' in that order.
            sqlInsertRec = "INSERT INTO ClientSystems " _
                     & "(ClientNumber, ClientName, SystemName) VALUES (" _
                     & ClientNumber & ", ?, ?)"

            OleDbCommand1.CommandText = (CStr(sqlInsertRec))
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("?", ClientName)
            OleDbCommand1.Parameters.AddWithValue("?", SystemName)
            OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)

        Finally
            Me.OleDbConnection1.Close()
        End Try

        ' The grid is refilled after every attempt that got past the input checks, so it shows the
        ' database state even after a failed insert.
        Me.ClientSystemsTableAdapter.Fill(Me.DataSetClientSystems.ClientSystems)
        ClientSystemsDataGridView.ClearSelection()

        ' Disabled again so the same file cannot be added twice by repeated clicks.
        ButtonAdd.Enabled = False

    End Sub

    ' -----------------------------------------------------------------------------------------------
    Private Function ClientNumberExists(ByVal ClientNumberToCheck) As Boolean
        ' -----------------------------------------------------------------------------------------------

        ClientNumberExists = False

        ' Checks the in-memory Clients table, not the database, so it sees only rows loaded by the
        ' last fill plus unsaved ones.
        For Each dr As DataRow In Me.DataSetClientSystems.Clients.Rows
            ' Compares text forms: typing "007" does not match a stored 7, while "7" does.
            If dr.Item(1).ToString = ClientNumberToCheck.ToString Then
                ClientNumberExists = True
                Exit For
            End If
        Next

    End Function

    ' -----------------------------------------------------------------------------------------------
    Private Sub ButtonRemove_Click(ByVal sender As System.Object,
                                   ByVal e As System.EventArgs) Handles ButtonRemove.Click
        ' -----------------------------------------------------------------------------------------------
        ' Depends on OLEDB.ADO references and "Imports System.Data.OleDb"

        Dim SystemName As Object = String.Empty
        Dim ClientNumber As Object = -1

        Try
            ' The system name comes from cell 3 of the current grid row; with no current row the
            ' error is ignored and SystemName stays an empty string.
            SystemName = Trim(ClientSystemsDataGridView.CurrentRow.Cells(3).Value.ToString)
        Catch ex As Exception
        End Try

        Try
            ' A number CInt cannot convert leaves -1, so the DELETE below then matches no client's
            ' rows.
            ClientNumber = CInt(Trim(ClientNumberTextBox.Text))   'the current client ID
        Catch ex As Exception
        End Try

        Try
            Dim sqlDeleteRec As String

            Try
                If OleDbConnection1.State = ConnectionState.Closed Then
                    OleDbConnection1.Open()
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' Deletes only the pairing of this system with the current client, never the same
            ' system's row under another client number.
            sqlDeleteRec = "DELETE FROM ClientSystems WHERE SystemName = ?" & _
                           " AND ClientNumber = " & ClientNumber
            OleDbCommand1.CommandText = sqlDeleteRec
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("?", SystemName)
            OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("'ButtonRemove_Click' failed!" & vbLf & ex.Message)
        Finally
            OleDbConnection1.Close()
        End Try

        ' Refilled after success or failure so the grid reflects the database.
        Me.ClientSystemsTableAdapter.Fill(Me.DataSetClientSystems.ClientSystems)
        ClientSystemsDataGridView.ClearSelection()

        ' Disabled until the user clicks the grid again.
        ButtonRemove.Enabled = False

    End Sub

    ' -----------------------------------------------------------------------------------------------
    Private Sub Button1_Click(ByVal sender As System.Object,
                              ByVal e As System.EventArgs) Handles Button1.Click
        ' -----------------------------------------------------------------------------------------------

        Me.Close()

    End Sub

    ' ----------------------------------------------------------------------------
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        ' ----------------------------------------------------------------------------

        ClientSystemsDataGridView.Columns(0).Visible = False
        ' Repeats the column hiding from Load on every tab click, so the first three columns stay
        ' hidden.
        ClientSystemsDataGridView.Columns(1).Visible = False
        ClientSystemsDataGridView.Columns(2).Visible = False

    End Sub

End Class
