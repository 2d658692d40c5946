' Lets the user keep a list of VAT-payable definition lines in a grid bound to the VATPayable
' table. Each line holds a percentage, a tax account, an optional control letter, a turnover
' account and a linked flag. Clicking a row copies its cells into the edit boxes, and ButtonOK
' writes the boxes back into an empty current row, saves through the TableAdapterManager and
' reloads the grid with FillByRowIndex. After saving, it marks the letter as used in Ctrl and
' records the turnover account in LinkedAccounts; deleting a definition reverses both marks. The
' Validating handlers check the boxes against dtChartAccounts, dsCtrl, dsLinkedAccounts and
' dsForCurAccounts. Every direct SQL call shares OleDbConnection1 and OleDbCommand1, opening the
' connection only when it is closed and closing it in Finally.
Imports System.ComponentModel
Imports System.Data.OleDb

Public Class DialogVATPayable

    ''' <summary>
    ''' Read once when the form is built and again in Load; the save paths copy it onto the
    ''' TableAdapterManager connection before each PerformClick of the save item.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW()

    ''' <summary>
    ''' Chart of accounts used for lookups. Code reads column 2 as the account number, 3 as the
    ''' name, 4 for the autocomplete filter, 6 for the class shown in ShowAccountInfo and 7 for the
    ''' class checks in the validators.
    ''' </summary>
    Dim dsChartAccounts As New DataSetChartAccounts
    Dim dtChartAccounts As DataTable = dsChartAccounts.TableChartAccounts  ' Tabelle mit Auswahl
    ''' <summary>
    ''' Loads every chart row whose AccountNumber is not an empty string, so accounts without a
    ''' number never reach the autocomplete list or the validators.
    ''' </summary>
    Dim daChartAccounts As New OleDbDataAdapter("SELECT * FROM TableChartAccounts WHERE AccountNumber <>''", strConnPW)

    ''' <summary>
    ''' Set by the grid's MouseEnter and MouseLeave handlers; the form's MouseWheel handler scrolls
    ''' the grid only while this is True.
    ''' </summary>
    Dim DGVMouseEntered As Boolean = False  ' Wert ob Maus im VATPayableDataGridView tätig ist

    ''' <summary>
    ''' F1 opens the help file's table of contents and then its keyword index at the VAT topic.
    ''' German UI codes get the German file; every other language falls back to English.
    ''' </summary>
    Private Sub DialogVATPayable_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Sales Tax / VAT")
                Case "de", "de-DE"
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Umsatzsteuer")
                Case Else
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Sales Tax / VAT")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' The connection strings must be set before FillByRowIndex, because the adapters would
    ''' otherwise use their designer defaults. The lookup tables are then loaded on one open
    ''' connection that Finally closes; a load error is only shown and the form still opens.
    ''' CreateChartKeyList runs outside that Try, so after a failed load it builds from whatever
    ''' dtChartAccounts holds, possibly nothing.
    ''' </summary>
    Private Sub DialogVATPayable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        strConnPW = Module1_DBInfo.strConnPW()

        Me.OleDbConnection1.ConnectionString = strConnPW
        Me.TableAdapterManager.Connection.ConnectionString = strConnPW
        Me.VATPayableTableAdapter.FillByRowIndex(Me.DataSetVATPayable.VATPayable)
        Me.ButtonOK.Image = Me.VATPayableBindingNavigatorSaveItem.Image
        Me.ButtonDelete.Image = Me.VATPayableBindingNavigator.DeleteItem.Image
        Me.ButtonInsertLine.Image = Me.VATPayableBindingNavigator.AddNewItem.Image
        Me.ButtonDeleteLine.Image = Me.VATPayableBindingNavigator.DeleteItem.Image
        ' Nothing appears selected at start, so the edit boxes and the grid do not seem to refer
        ' to the same row before the user clicks one.
        Me.VATPayableDataGridView.ClearSelection()
        Me.TextBoxPercent.Focus()

        Try
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            LoadDataSetChart()
            LoadDataSetCtrl()
            LoadDataSetLinkedAccounts()
            LoadDataSetForCurAccounts()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbConnection1.Close()
        End Try

        ' AutoComplete Funktion für VAT Payables und Sales
        CreateChartKeyList()  ' Chart Key List laden

        ' AutoComplete Funktion für Ctrl
        Try
            ' Errors here are swallowed, leaving the letter dropdown empty instead of stopping the
            ' form from opening.
            CreateCtrlKeyList()  ' CTRL Key List laden
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Resets only the edit boxes; the grid and the database keep their values.
    ''' </summary>
    Private Sub ClearDataLine()
        Me.TextBoxPercent.Text = String.Empty
        Me.TextBoxVATPayable.Text = String.Empty
        Me.ComboBoxCtrl.Text = String.Empty
        Me.TextBoxSales.Text = String.Empty
        Me.CheckBoxLinked.CheckState = CheckState.Unchecked
    End Sub
    ''' <summary>
    ''' Saves first and cleans up second. The cleanup copies from the database table, so edits still
    ''' held only in the DataSet would not be carried over. A failed save is reported and keeps the
    ''' form open; cleanup errors are ignored.
    ''' </summary>
    Private Sub ButtonClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonClose.Click

        Try
            Me.TableAdapterManager.Connection.ConnectionString = strConnPW
            Me.VATPayableBindingNavigatorSaveItem.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Try
            VATPayableCleanUp()
        Catch ex As Exception
        End Try

        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes 1..n into cell 7 in the grid's current display order, so removing the second of four
    ''' rows leaves the others numbered 1, 2, 3. The numbers only reach the database when a later
    ''' save runs.
    ''' </summary>
    Private Sub UpdateRowIndex()   ' In Spalte 7 DGV wird RowIndex angelegt. Währenddessen für VAT Reihenfolge nach Löschung
        Dim NewRowNum As Integer = 0
        For Each gRow As DataGridViewRow In VATPayableDataGridView.Rows
            NewRowNum += 1
            gRow.Cells(7).Value = NewRowNum
        Next
    End Sub

    ''' <summary>
    ''' Inserts a blank row above the current one, renumbers, saves and reloads. It then restores
    ''' both the scroll offset and the cursor so the view does not jump.
    ''' </summary>
    Private Sub ButtonInsertLine_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonInsertLine.Click

        Dim maxrows As Integer
        Dim destrow As Integer
        Dim dtSeparator As DataTable

        ' Remembered so the scroll offset can be restored after FillByRowIndex rebuilds the rows.
        maxrows = VATPayableDataGridView.FirstDisplayedScrollingRowIndex   ' Höchste Zeile in der VAT Seperator Tabelle unter dem Cursor merken

        dtSeparator = Me.DataSetVATPayable.Tables(0)
        Dim drSeparator As DataRow = dtSeparator.NewRow()

        Try    ' normales Einfügen
            ' Normal case: with the cursor on position 2, the new row takes index 2, the old third
            ' row moves to index 3, and UpdateRowIndex gives the new row RowIndex 3.
            destrow = Me.VATPayableBindingSource.Position
            dtSeparator.Rows.InsertAt(drSeparator, destrow)
            Me.VATPayableBindingSource.Position = destrow

        Catch ex As Exception  ' Einfügen erste Zeile oder cursor auf letzter Zeile

            ' Fallback when the first InsertAt throws, for example on an empty table where
            ' Position is -1; -1 + 1 places the row at index 0.
            destrow = VATPayableBindingSource.Position + 1
            dtSeparator.Rows.InsertAt(drSeparator, destrow)

        End Try

        ' Renumbering has to come before the save so that the reload ordered by RowIndex puts the
        ' new row where it was inserted.
        UpdateRowIndex()

        Try
            Me.TableAdapterManager.Connection.ConnectionString = strConnPW
            Me.VATPayableBindingNavigatorSaveItem.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Try
            ' Reloading replaces the rows with fresh ones from the database, which drops the
            ' scroll offset and the cursor; the next two blocks restore both.
            Me.VATPayableTableAdapter.FillByRowIndex(Me.DataSetVATPayable.VATPayable)
        Catch ex As Exception
        End Try

        Try
            Me.VATPayableDataGridView.FirstDisplayedScrollingRowIndex = maxrows  ' zurück in die Maus Position
        Catch ex As Exception
        End Try

        Try
            VATPayableBindingSource.Position = destrow  ' Cursor auf Row über einzufügender Zeile

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every save in this form goes through here via PerformClick. Validate raises the focused
    ''' control's Validating and Validated events, EndEdit commits any pending grid edit to the
    ''' DataSet, and UpdateAll then writes the inserts, updates and deletes.
    ''' </summary>
    Private Sub VATPayableBindingNavigatorSaveItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles VATPayableBindingNavigatorSaveItem.Click
        Me.Validate()
        Me.VATPayableBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.DataSetVATPayable)
    End Sub
    ''' <summary>
    ''' Deletes only rows whose percent cell and VAT account cell are both empty; a DBNull cell
    ''' gives an empty string from ToString, so never-filled rows qualify. Removing a filled
    ''' definition goes through ButtonDelete instead, so that its letter and linked account are
    ''' released.
    ''' </summary>
    Private Sub ButtonDeleteLine_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonDeleteLine.Click
        Try
            If Me.VATPayableDataGridView.CurrentRow.Cells(1).Value.ToString = String.Empty And Me.VATPayableDataGridView.CurrentRow.Cells(2).Value.ToString = String.Empty = True Then  ' Empty rows deletable
                Me.VATPayableBindingNavigator.DeleteItem.PerformClick()   ' Delete current line
                ' Closes the gap left by the removed row before the save below writes the numbers.
                UpdateRowIndex()
            Else
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        MsgBox("Only empty rows can be deleted!", MsgBoxStyle.Information)
                    Case "de", "de-DE"
                        MsgBox("Nur leere Zeilen können gelöscht werden!", MsgBoxStyle.Information)
                    Case Else
                        MsgBox("Only empty rows can be deleted!", MsgBoxStyle.Information)
                End Select
                Exit Sub
            End If
        Catch ex As Exception
        End Try

        ' Also reached when the check above throws, for example with no current row, so a save is
        ' attempted even then.
        Try
            Me.TableAdapterManager.Connection.ConnectionString = strConnPW
            Me.VATPayableBindingNavigatorSaveItem.PerformClick()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Fills only a row whose percent cell is empty; a filled row must be deleted and entered
    ''' again. A missing current row makes the first check throw, and the method then leaves without
    ''' a message.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonOK.Click

        ' Prüfen ob Definition im DGV nicht vorhanden ist, keine Änderung MWST %-Satzes
        Try
            If Me.VATPayableDataGridView.CurrentRow.Cells(1).Value.ToString <> String.Empty = True Then
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        MsgBox("To change this definition delete the entire definition line and enter a new definition.", MsgBoxStyle.Information)
                    Case "de", "de-DE"
                        MsgBox("Definition ändern?" & vbLf & vbLf & "Löschen Sie diese Definition und geben Sie anschließend eine neue Definition ein.", MsgBoxStyle.Information)
                    Case Else
                        MsgBox("To change this definition delete the entire definition line and enter a new definition.", MsgBoxStyle.Information)
                End Select
                ' Restores the row's stored values into the boxes, undoing what the user typed.
                ShowDGVLineEntries()  ' Alte Werte in Textboxen zurück
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        ' The percent, VAT account and turnover account are required and the control letter is
        ' optional. Focus moves to the first empty box among the percent and the VAT account; if
        ' only the turnover account is missing, the message is shown and focus stays where it was.
        If Me.TextBoxPercent.Text = String.Empty Or Me.TextBoxVATPayable.Text = String.Empty Or Me.TextBoxSales.Text = String.Empty Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MsgBox("Please complete definition!", MsgBoxStyle.Information)
                Case "de", "de-DE"
                    MsgBox("Bitte Definition vervollständigen!", MsgBoxStyle.Information)
                Case Else
                    MsgBox("Please complete definition!", MsgBoxStyle.Information)
            End Select

            If Me.TextBoxPercent.Text = String.Empty Then
                Me.TextBoxPercent.Focus()
                Exit Sub
            End If

            If Me.TextBoxVATPayable.Text = String.Empty Then
                Me.TextBoxVATPayable.Focus()
                Exit Sub
            End If
        Else
            Try
                ' CSng parses with the current culture; input it cannot read raises
                ' InvalidCastException, which is handled here before any other cell is written.
                Me.VATPayableDataGridView.CurrentRow.Cells(1).Value = CSng(Me.TextBoxPercent.Text.ToString)
            Catch ex As InvalidCastException
                MsgBox(ex.Message)
                Me.TextBoxPercent.Focus()
                Exit Sub
            End Try
            Me.VATPayableDataGridView.CurrentRow.Cells(2).Value = Me.TextBoxVATPayable.Text.ToString
            Me.VATPayableDataGridView.CurrentRow.Cells(3).Value = Me.ComboBoxCtrl.Text.ToString
            Me.VATPayableDataGridView.CurrentRow.Cells(4).Value = Me.TextBoxSales.Text.ToString
            ' Stores the CheckState enumeration value, not a Boolean.
            Me.VATPayableDataGridView.CurrentRow.Cells(5).Value = Me.CheckBoxLinked.CheckState

            ' The reload below rebuilds the rows, so the position is saved now and restored
            ' afterwards.
            Dim PosIndex As Integer = VATPayableBindingSource.Position  ' Aktuelle Position vertikaler Scrollbar

            Me.VATPayableBindingNavigatorSaveItem.PerformClick()

            Me.VATPayableTableAdapter.FillByRowIndex(Me.DataSetVATPayable.VATPayable)

            VATPayableBindingSource.Position = PosIndex  ' Vertikalen Scrollbalken wieder an die alte Position bringen

            Me.TextBoxPercent.Focus()

            ' The letter and the linked account are marked only after the save and reload have
            ' run, so a failed save that throws leaves both unmarked.
            If Me.ComboBoxCtrl.Text.ToString <> String.Empty = True Then CharInUse(Me.ComboBoxCtrl.Text.ToString)
            If Me.TextBoxSales.Text.ToString <> String.Empty = True Then LinkedAccounts(Me.TextBoxSales.Text.ToString)
            ' Rebuilds the dropdown so the letter just marked as used is no longer offered.
            RefreshComboBoxCtrl()
            Me.TextBoxPercent.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Reloads the letter and linked-account tables and rebuilds the dropdown on one connection;
    ''' errors are ignored and the connection is always closed.
    ''' </summary>
    Private Sub RefreshComboBoxCtrl()   ' Für Ctrl ComboBox über me.
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            LoadDataSetCtrl()
            CreateCtrlKeyList()
            LoadDataSetLinkedAccounts()
        Catch ex As Exception
        Finally
            OleDbConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Marks the letter as used by storing -1, the value ComboBoxCtrl_Validating and
    ''' CreateCtrlKeyList test against. OleDb binds "?" placeholders by position, so the parameter
    ''' name has no effect.
    ''' </summary>
    Private Sub CharInUse(ByVal KeyChar As String)  ' 1 lock, 0 release
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            Dim strUpdate As String = "UPDATE Ctrl SET CharInUse = -1 WHERE KeyChar = ?"
            Me.OleDbCommand1.CommandText = strUpdate
            Me.OleDbCommand1.Parameters.AddWithValue("@KeyChar", KeyChar)
            Me.OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The shared command must be left with no parameters, otherwise the next statement
            ' that uses it would receive this stale value as well.
            Me.OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a LinkedAccounts row with Linked set to -1, which TextBoxSales_Validating treats as
    ''' meaning the account already has a definition.
    ''' </summary>
    Private Sub LinkedAccounts(ByVal AccountNumber As String)
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            Dim strInsert As String = "INSERT INTO LinkedAccounts (AccountNumber, Linked) VALUES (?, -1 )"
            Me.OleDbCommand1.CommandText = strInsert
            Me.OleDbCommand1.Parameters.AddWithValue("@AccountNumber", AccountNumber)
            Me.OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every LinkedAccounts row for the account, then reloads the in-memory copy so the
    ''' Sales validation sees the account as free again.
    ''' </summary>
    Private Sub ReleaseLinkedAccount(ByVal AccountNumber As String)
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            Dim strDeleteLinkedAccounts As String = "DELETE FROM LinkedAccounts WHERE AccountNumber = ?"
            Me.OleDbCommand1.CommandText = strDeleteLinkedAccounts
            Me.OleDbCommand1.Parameters.AddWithValue("@AccountNumber", AccountNumber)
            Me.OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
            LoadDataSetLinkedAccounts()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds VATPayable so that its AutoID values follow RowIndex order. The rows are first
    ''' copied into VATPayableTemporary in RowIndex order and the AUTOINCREMENT key is added
    ''' afterwards, so it numbers rows already in that order. VATPayable is then dropped, recreated
    ''' from the temporary table, and the temporary table dropped. If VATPayableTemporary already
    ''' exists, the first statement fails and the rest is skipped, leaving VATPayable unchanged.
    ''' Every error is ignored and the connection is always closed.
    ''' </summary>
    Private Sub VATPayableCleanUp()   ' AutoID Neu anlegen in Reihenfolen der Buchungszeilen.

        Try

            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()

            Dim strcreateTemporarytable As String = "SELECT VATPercent, VATAccNumber, Ctrl, TurnoverAccNumber, Linked, Tag, RowIndex INTO VATPayableTemporary FROM VATPayable ORDER BY RowIndex"
            Me.OleDbCommand1.CommandText = strcreateTemporarytable
            Me.OleDbCommand1.ExecuteNonQuery()

            Dim strcreateAutoNumber As String = "ALTER TABLE VATPayableTemporary ADD COLUMN AutoID AUTOINCREMENT, PRIMARY KEY (AutoID)"
            Me.OleDbCommand1.CommandText = strcreateAutoNumber
            Me.OleDbCommand1.ExecuteNonQuery()

            Dim strDropVATPayable As String = "DROP TABLE VATPayable"
            Me.OleDbCommand1.CommandText = strDropVATPayable
            Me.OleDbCommand1.ExecuteNonQuery()

            Dim strreCreatVATPayableTable As String = "SELECT * INTO VATPayable FROM VATPayableTemporary ORDER BY RowIndex"   ' Convert Temporary Table to VATPayable
            Me.OleDbCommand1.CommandText = strreCreatVATPayableTable
            Me.OleDbCommand1.ExecuteNonQuery()

            Dim strDropTemporaryTable As String = "DROP TABLE VATPayableTemporary"
            Me.OleDbCommand1.CommandText = strDropTemporaryTable
            Me.OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception
        Finally
            OleDbConnection1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Together with the four handlers below, Enter moves focus in entry order: percent, VAT
    ''' account, letter, turnover account, linked check box and finally the OK button.
    ''' </summary>
    Private Sub TextBoxPercent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxPercent.KeyDown
        If e.KeyCode = Keys.Enter Then Me.TextBoxVATPayable.Focus()
    End Sub
    Private Sub TextBoxVATPayable_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxVATPayable.KeyDown
        If e.KeyCode = Keys.Enter Then Me.ComboBoxCtrl.Focus()
    End Sub
    Private Sub ComboBoxCtrl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxCtrl.KeyDown
        If e.KeyCode = Keys.Enter Then Me.TextBoxSales.Focus()
    End Sub
    Private Sub TextBoxSales_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSales.KeyDown
        If e.KeyCode = Keys.Enter Then Me.CheckBoxLinked.Focus()
    End Sub
    Private Sub CheckBoxLinked_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxLinked.KeyDown
        If e.KeyCode = Keys.Enter Then Me.ButtonOK.Focus()
    End Sub
    ''' <summary>
    ''' Fills the chart table through its own adapter; Load calls this on the already-open
    ''' OleDbConnection1.
    ''' </summary>
    Private Sub LoadDataSetChart() '///////////////////  AutoComplete key board list and inputs for TextBoxPercent, TextBoxVATPayable  \\\\\\\\\\\\\\\\\\\\
        Me.daChartAccounts.Fill(Me.dsChartAccounts.TableChartAccounts)
    End Sub
    ''' <summary>
    ''' Both account boxes share one suggestion list. It holds only rows whose column 4 compares
    ''' equal to 3, and each such row adds two entries: "number  name" and the name alone. For an
    ''' account 2200 named VAT Payable, these are "2200  VAT Payable" and "VAT Payable".
    ''' </summary>
    Private Sub CreateChartKeyList()  '///////////////////  AutoComplete key board list and inputs for TextBoxPercent, TextBoxVATPayable  \\\\\\\\\\\\\\\\\\\\
        Dim sKey As String
        Dim AutoCompleteChartKey As New AutoCompleteStringCollection
        AutoCompleteChartKey.Clear()

        sKey = String.Empty

        For Each Row As DataRow In dtChartAccounts.Rows
            sKey = Row.Item(4).ToString
            If sKey = 3 Then   ' nur 1= Balance Account, 2= Reference Account, 3= Actual Account
                AutoCompleteChartKey.Add(Row.Item(2).ToString + "  " + Row.Item(3).ToString)
                AutoCompleteChartKey.Add(Row.Item(3).ToString)
            End If
        Next

        TextBoxVATPayable.AutoCompleteCustomSource = AutoCompleteChartKey
        TextBoxSales.AutoCompleteCustomSource = AutoCompleteChartKey
    End Sub
    ''' <summary>
    ''' Rebuilds the letter dropdown from dsCtrl's Table1. An empty first entry allows "no letter",
    ''' and only rows whose column 3 is False are added, so letters marked -1 by CharInUse are left
    ''' out.
    ''' </summary>
    Private Sub CreateCtrlKeyList()   '///////////////////  AutoComplete key board list and inputs for CtrlCharacter  \\\\\\\\\\\\\\\\\\\\

        Dim AutoCompleteKey As New AutoCompleteStringCollection
        AutoCompleteKey.Clear()

        Dim sKeyChar As String = String.Empty

        AutoCompleteKey.Add(String.Empty)
        For Each Row As DataRow In dsCtrl.Tables("Table1").Rows
            If Row(3) = False Then  ' nur freie Buchstaben fürs Dropdown 
                AutoCompleteKey.Add(Row(2).ToString)
            End If
        Next

        ComboBoxCtrl.DataSource = AutoCompleteKey

    End Sub

    ''' <summary>
    ''' Turns what autocomplete put in the box into a bare account number. An exact name match, such
    ''' as "VAT Payable", is replaced by that row's number. Any other text keeps only what comes
    ''' before its first space, so "2200  VAT Payable" becomes "2200". Text with a leading space
    ''' therefore ends up empty.
    ''' </summary>
    Private Sub ConvertVATPAccNameToNumber()   '///////////////////  VATPayable  \\\\\\\\\\\\\\\\\\\\
        Dim VATPAcc As String = Me.TextBoxVATPayable.Text.ToString   ' Customer

        If VATPAcc <> String.Empty Then

            For Each itm As DataRow In dtChartAccounts.Rows
                If itm(3).ToString = VATPAcc Then
                    Me.TextBoxVATPayable.Text = itm(2).ToString  ' Write in TextBox AccNumber
                    Exit Sub

                End If
            Next

            Dim words As String() = New String(1) {}   ' Text ohne Acc-Number aus TextBoxVATPAcc  entfernen
            words = VATPAcc.Split(New Char() {" "c})
            Me.TextBoxVATPayable.Text = words(0)   ' Turn AccNumber into TextBox
        End If
    End Sub

    ''' <summary>
    ''' An empty box passes here; ButtonOK enforces that it is filled. After conversion, the number
    ''' must belong to a chart row whose column 7 is 1 or 2. The second check then rejects any match
    ''' in the foreign-currency list. Both checks always run, so one entry can produce two messages,
    ''' and either one sets Cancel, which keeps focus in the box.
    ''' </summary>
    Private Sub TextBoxVATPayable_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBoxVATPayable.Validating
        If Me.TextBoxVATPayable.Text = String.Empty Then
            Exit Sub
        End If

        ConvertVATPAccNameToNumber()

        Dim AccClass As String
        Dim AllowedAccount As Boolean = False
        Dim strCompany As String = String.Empty

        For Each rowCompanyAccounts As DataRow In dtChartAccounts.Rows  ' Lesen aller Konten-Klassen und Nummern
            strCompany = rowCompanyAccounts.Item(2).ToString

            AccClass = rowCompanyAccounts.Item(7).ToString
            If AccClass = 1 Or AccClass = 2 Then   ' Class Prüfung Konto Aktiv oder Debitor oder Passiv oder Kreditor
                If strCompany = Me.TextBoxVATPayable.Text.ToString = True Then
                    AllowedAccount = True
                    Exit For
                End If
            End If
        Next

        If AllowedAccount = False Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MsgBox("This is no valid 'Asset', 'Receivable', 'Liability' or 'Payable' account!", MsgBoxStyle.Information)
                Case "de", "de-DE"
                    MsgBox("Das ist kein gültiges 'Aktiv-', 'Debitoren-', 'Passiv-' bzw. 'Kreditorenkonto'!", MsgBoxStyle.Information)
                Case Else
                    MsgBox("This is no valid 'Asset', 'Receivable', 'Liability' or 'Payable' account!", MsgBoxStyle.Information)
            End Select
            e.Cancel = True
        End If

        '///////////////////  Check if Turnover, VATPayable and Ctrl accounts are local currency accounts  \\\\\\\\\\\\\\\\\\\\
        Dim GoOut As Boolean = False

        Dim AccValuta As String = String.Empty   ' Account Value in EU, USD, CHF ... 
        Dim AccNumber As String = String.Empty   ' Account Number
        Dim AccName As String = String.Empty   ' Account Name

        ' Column 2 of ForCurAccounts is matched as the account number; columns 1 and 3 supply the
        ' currency and the name shown in the message.
        For Each rowCheck As DataRow In dsForCurAccounts.Tables("ForCurAccounts").Rows
            AccNumber = rowCheck.Item(2).ToString

            If AccNumber = Me.TextBoxVATPayable.Text.ToString Then
                GoOut = True

                AccValuta = rowCheck.Item(1).ToString
                AccName = rowCheck.Item(3).ToString

                Exit For
            End If
        Next

        If GoOut = True Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MsgBox("Account '" & AccName & "' is a '" & AccValuta & "' foreign currency account." & vbLf & vbLf & "Only local/reporting currency accounts can receive automatic Tax-Liability transactions!", MsgBoxStyle.Information)
                Case "de", "de-DE"
                    MsgBox("Konto '" & AccName & "' ist ein '" & AccValuta & "' Fremdwährungskonto." & vbLf & vbLf & "Nur Konten in Berichtswährung können automatische Steuerbuchungen empfangen!", MsgBoxStyle.Information)
                Case Else
                    MsgBox("Account '" & AccName & "' is a '" & AccValuta & "' foreign currency account." & vbLf & vbLf & "Only local/reporting currency accounts can receive automatic Tax-Liability transactions!", MsgBoxStyle.Information)
            End Select
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as ConvertVATPAccNameToNumber, but on the turnover account box.
    ''' </summary>
    Private Sub ConvertSalesAccNameToNumber()   '///////////////////  Sales  \\\\\\\\\\\\\\\\\\\\
        Dim SalesAcc As String = Me.TextBoxSales.Text.ToString   ' Expense or Revenue

        If SalesAcc <> String.Empty Then

            For Each itm As DataRow In dtChartAccounts.Rows
                If itm(3).ToString = SalesAcc Then

                    Me.TextBoxSales.Text = itm(2).ToString  ' Write in TextBox AccNumber

                    Exit Sub
                End If
            Next

            Dim words As String() = New String(1) {}   ' Text ohne Acc-Number aus TextBoxSalesAcc  entfernen
            words = SalesAcc.Split(New Char() {" "c})
            Me.TextBoxSales.Text = words(0)   ' Turn AccNumber into TextBox
        End If
    End Sub

    ''' <summary>
    ''' The turnover account must be a chart row whose column 7 is 4 or 5. It must also not already
    ''' appear as linked (-1) in LinkedAccounts, unless it is the value the current row already
    ''' holds.
    ''' </summary>
    Private Sub TextBoxSales_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBoxSales.Validating
        If Me.TextBoxSales.Text = String.Empty Then Exit Sub

        ConvertSalesAccNameToNumber()

        Dim AccClass As String
        Dim AllowedAccount As Boolean = False

        Dim shOBD As Short   ' Boolean-Wert um zu sehen ob Open Balance Done oder nicht
        Dim strCompany As String = String.Empty

        For Each rowCompanyAccounts As DataRow In dtChartAccounts.Rows  ' Lesen aller Konten-Klassen und Nummern
            strCompany = rowCompanyAccounts.Item(2).ToString

            AccClass = rowCompanyAccounts.Item(7).ToString

            If AccClass = 4 Or AccClass = 5 Then   ' Class Prüfung Expense oder Revenue

                If strCompany = Me.TextBoxSales.Text.ToString = True Then
                    AllowedAccount = True
                    Exit For
                End If

            End If
        Next


        If AllowedAccount = False Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MsgBox("This is no valid 'Revenue' or 'Expense' account!", MsgBoxStyle.Information)
                Case "de", "de-DE"
                    MsgBox("Das ist kein gültiges 'Aufwands-' oder 'Ertragskonto'!", MsgBoxStyle.Information)
                Case Else
                    MsgBox("This is no valid 'Revenue' or 'Expense' account!", MsgBoxStyle.Information)
            End Select
            e.Cancel = True
        End If

        ' check if account already in the list
        Try
            ' Re-validating the row's own account must not be reported as a duplicate. If there is
            ' no current row, the method also exits here, so the duplicate check is skipped.
            If Me.TextBoxSales.Text.ToString = Me.VATPayableDataGridView.CurrentRow.Cells(4).Value.ToString Then
                Exit Sub         'this account is already in the list 
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        shOBD = 0
        Dim Validate As Boolean = False

        ' Column 1 of Table1 is compared as the account number and column 3 as the linked marker;
        ' -1 is the value LinkedAccounts writes.
        For Each row As DataRow In dsLinkedAccounts.Tables("Table1").Rows  ' Lesen aller Linked Accounts 
            strCompany = row(1).ToString
            shOBD = row(3)

            If strCompany = Me.TextBoxSales.Text.ToString And shOBD = -1 Then
                Validate = True
                Exit For
            End If

        Next

        If Validate = True Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MsgBox("This account has already a definition line!", MsgBoxStyle.Information)
                Case "de", "de-DE"
                    MsgBox("Dieses Konto hat bereits eine Steuerdefinition!", MsgBoxStyle.Information)
                Case Else
                    MsgBox("This account has already a definition line!", MsgBoxStyle.Information)
            End Select
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Deletes a filled definition after confirmation, leaves a blank line in its place, and frees
    ''' its letter and linked account. Rows whose percent cell is empty are left alone.
    ''' </summary>
    Private Sub ButtonDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonDelete.Click
        Me.TextBoxPercent.Text = String.Empty
        Me.TextBoxVATPayable.Text = String.Empty
        Me.ComboBoxCtrl.Text = String.Empty
        Me.TextBoxSales.Text = String.Empty
        Me.CheckBoxLinked.Checked = False

        Try
            If Me.VATPayableDataGridView.CurrentRow.Cells(1).Value.ToString = String.Empty Then    ' empty line, nothing to delete
                Exit Sub
            End If
        Catch ex As Exception
        End Try


        Try
            Dim msg As String = String.Empty
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-EN"
                    msg = "Delete Tax-Payable Definition?"
                Case "de", "de-DE"
                    msg = "USt-Definition löschen?"
                Case Else
                    msg = "Delete Tax-Payable Definition?"
            End Select

            ' The dialog caption shows the row's percentage, for example "7.7 %", so the user can
            ' see which definition is affected.
            Select Case MessageBox.Show(msg, Me.VATPayableDataGridView.CurrentRow.Cells(1).Value & " %", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.OK

                    ' Read before RemoveCurrent, since afterwards CurrentRow refers to a different
                    ' row.
                    Dim strCtrlChar As String = Me.VATPayableDataGridView.CurrentRow.Cells(3).Value.ToString
                    Dim strLinkedAccount As String = Me.VATPayableDataGridView.CurrentRow.Cells(4).Value.ToString
                    Dim GetIndex As Integer

                    Try
                        Me.VATPayableBindingSource.RemoveCurrent()
                    Catch ex As Exception
                    End Try

                    Try
                        ' Inserting a blank line where the definition was keeps the other rows in
                        ' their positions. That click also renumbers, saves and reloads.
                        Me.ButtonInsertLine.PerformClick()
                    Catch ex As Exception
                    End Try

                    GetIndex = VATPayableBindingSource.Position
                    Me.VATPayableBindingNavigatorSaveItem.PerformClick()
                    Me.VATPayableTableAdapter.FillByRowIndex(Me.DataSetVATPayable.VATPayable)
                    Me.VATPayableBindingSource.Position = GetIndex  ' Line into view

                    Me.TextBoxPercent.Focus()
                    ' Releasing after the save makes the letter and the account available to the
                    ' next definition.
                    ReleaseCharInUse(strCtrlChar)
                    ReleaseLinkedAccount(strLinkedAccount)
                    ClearDataLine()

                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Frees the letter by storing 0, then reloads the letter table, rebuilds the dropdown and
    ''' reloads the linked accounts, so both validators and the dropdown reflect the change. A
    ''' reload error is shown but does not undo the update.
    ''' </summary>
    Private Sub ReleaseCharInUse(ByVal KeyChar As String)  ' 1 lock, 0 release
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            Dim strUpdate As String = "UPDATE Ctrl SET CharInUse = 0 WHERE KeyChar = ?"
            Me.OleDbCommand1.CommandText = strUpdate
            Me.OleDbCommand1.Parameters.AddWithValue("@KeyChar", KeyChar)
            Me.OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
            Try
                LoadDataSetCtrl()
                CreateCtrlKeyList()
                LoadDataSetLinkedAccounts()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Shows the clicked row in the edit boxes and, for an account column, a small window with that
    ''' account's name and class.
    ''' </summary>
    Private Sub VATPayableDataGridView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VATPayableDataGridView.Click
        ShowDGVLineEntries()  ' Anzeige DGV Linien-Eingabe in Text Boxen
        Me.TextBoxPercent.Focus()

        Try
            ShowAccountInfo()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Copies cells 1 to 5 into the boxes and stops at the first failure. A DBNull in cell 5 gives
    ''' an empty string, which cannot convert to Boolean, so the check box keeps its previous state.
    ''' </summary>
    Private Sub ShowDGVLineEntries()
        Try
            Me.TextBoxPercent.Text = Me.VATPayableDataGridView.CurrentRow.Cells(1).Value.ToString
            Me.TextBoxVATPayable.Text = Me.VATPayableDataGridView.CurrentRow.Cells(2).Value.ToString
            Me.ComboBoxCtrl.Text = Me.VATPayableDataGridView.CurrentRow.Cells(3).Value.ToString
            Me.TextBoxSales.Text = Me.VATPayableDataGridView.CurrentRow.Cells(4).Value.ToString
            Me.CheckBoxLinked.Checked = Me.VATPayableDataGridView.CurrentRow.Cells(5).Value.ToString
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the selection and the boxes after a header click keeps the boxes from showing
    ''' values of a row that is no longer selected.
    ''' </summary>
    Private Sub VATPayableDataGridView_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles VATPayableDataGridView.ColumnHeaderMouseClick
        Me.VATPayableDataGridView.ClearSelection()
        ClearDataLine()
    End Sub
    ''' <summary>
    ''' Closing and disposing the default instance first means the next access to
    ''' DialogShowAccountInfo creates a fresh window. Only columns 2 and 4 hold account numbers; any
    ''' other column exits. An account missing from the chart still opens the window, with an empty
    ''' name and class.
    ''' </summary>
    Private Sub ShowAccountInfo()  ' Kontoname und Kontonummer aus Buchungszeile anzeigen
        Try
            DialogShowAccountInfo.Close()
            DialogShowAccountInfo.Dispose()
        Catch ex As Exception
        End Try

        Dim CheckAccount As String = String.Empty

        Select Case Me.VATPayableDataGridView.CurrentCell.ColumnIndex
            Case 2
                CheckAccount = Me.VATPayableDataGridView.CurrentRow.Cells(2).Value.ToString
            Case 4
                CheckAccount = Me.VATPayableDataGridView.CurrentRow.Cells(4).Value.ToString
            Case 3
                Exit Sub
            Case Else
                Exit Sub
        End Select

        If CheckAccount = String.Empty Then Exit Sub

        Dim AccNumber As String = String.Empty
        Dim AccName As String = String.Empty
        Dim AccClass As String = String.Empty

        For Each row As DataRow In dsChartAccounts.Tables(0).Rows  ' Lesen aller Konten-Klassen und Nummern
            AccNumber = row(2).ToString
            If AccNumber = CheckAccount Then
                AccName = row(3).ToString
                AccClass = row(6).ToString
                Exit For
            End If
        Next

        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                DialogShowAccountInfo.LabelAccountName.Text = "Name:  " & AccName
                DialogShowAccountInfo.LabelAccountClass.Text = "Class:  " & AccClass
                DialogShowAccountInfo.Text = "Account: " & CheckAccount

            Case "de", "de-DE"
                DialogShowAccountInfo.LabelAccountName.Text = "Name:  " & AccName
                DialogShowAccountInfo.LabelAccountClass.Text = "Kontoklasse:  " & AccClass
                DialogShowAccountInfo.Text = "Konto: " & CheckAccount
            Case Else
                DialogShowAccountInfo.LabelAccountName.Text = "Name:  " & AccName
                DialogShowAccountInfo.LabelAccountClass.Text = "Class:  " & AccClass
                DialogShowAccountInfo.Text = "Account: " & CheckAccount
        End Select

        DialogShowAccountInfo.Show()

    End Sub

    ''' <summary>
    ''' Accepts either decimal mark by changing both ',' and '.' to the culture's separator and then
    ''' formats with one decimal. In en-US, "7,7" becomes "7.7" and "19" becomes "19.0"; "1.234,5"
    ''' becomes "1.234.5", fails to convert, and the text is left unchanged.
    ''' </summary>
    Private Sub TextBoxPercent_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxPercent.Validated
        Try
            Dim strDec As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            TextBoxPercent.Text = Format(CType(Me.TextBoxPercent.Text.Replace(",", strDec).Replace(".", strDec), Double), "F1")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Allows only digits, commas and periods; Like "#" matches a single digit. For "7%", the '%'
    ''' at index 1 is selected and Cancel keeps focus in the box. Whether the text is a valid number
    ''' is not checked here.
    ''' </summary>
    Private Sub TextBoxPercent_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles TextBoxPercent.Validating

        If Me.TextBoxPercent.Text = String.Empty Then
            Exit Sub
        End If

        Dim boolTest As Boolean
        Dim intIndex As Integer
        Dim iLen As Integer
        Dim strPercent As String

        iLen = Me.TextBoxPercent.Text.Length

        For intIndex = 0 To iLen - 1
            strPercent = Me.TextBoxPercent.Text(intIndex)

            boolTest = strPercent Like "#" Or
               strPercent Like "," Or
               strPercent Like "."

            If boolTest = False Then
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        MsgBox("Please use only percentage number!", MsgBoxStyle.Information)
                    Case "de", "de-DE"
                        MsgBox("Bitte USt als Prozentsatz angeben!", MsgBoxStyle.Information)
                    Case Else
                        MsgBox("Please use only percentage number!", MsgBoxStyle.Information)
                End Select
                e.Cancel = True
                Me.TextBoxPercent.SelectionStart = intIndex
                Me.TextBoxPercent.SelectionLength = 1
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' The text is upper-cased first so the A–Z test accepts lower-case input. This check does not
    ''' limit the length, so several letters can pass. The in-use check still runs after a failed
    ''' character check.
    ''' </summary>
    Private Sub ComboBoxCtrl_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles ComboBoxCtrl.Validating

        If Me.ComboBoxCtrl.Text = String.Empty Then
            Exit Sub
        End If
        Me.ComboBoxCtrl.Text = Me.ComboBoxCtrl.Text.ToUpper

        Dim boolTest As Boolean
        Dim intIndex As Integer
        Dim iLen As Integer
        Dim strCtrl As String

        iLen = Me.ComboBoxCtrl.Text.Length

        For intIndex = 0 To iLen - 1
            strCtrl = Me.ComboBoxCtrl.Text(intIndex)

            boolTest = strCtrl Like "[A-Z]"
            If boolTest = False Then
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        MsgBox("Please use only characters A-Z!", MsgBoxStyle.Information)
                    Case "de", "de-DE"
                        MsgBox("Die Buchstaben A-Z können verwendet werden!", MsgBoxStyle.Information)
                    Case Else
                        MsgBox("Please use only characters A-Z!", MsgBoxStyle.Information)
                End Select
                e.Cancel = True
                Exit For
            End If

        Next

        Try
            ' Re-validating the row's own letter must not be reported as in use; any exception
            ' here is ignored, and the in-use check follows.
            If Me.ComboBoxCtrl.Text.ToString = Me.VATPayableDataGridView.CurrentRow.Cells(3).Value.ToString Then
                Exit Sub         'is this key in use ? ja true wenn ja false wenn nein
            End If
        Catch ex As Exception
        End Try

        Dim strCtrlChar As String = String.Empty

        Dim CharInUse As Short   ' Boolean-Wert um zu sehen ob Buchstabencode in Benutzung oder nicht

        CharInUse = 0
        Dim Validate As Boolean = False

        ' Column 2 is compared as the letter and column 3 as the in-use marker, where -1 is what
        ' CharInUse writes.
        For Each row As DataRow In dsCtrl.Tables("Table1").Rows  ' Lesen aller Buchstaben von Ctrl

            strCtrlChar = row(2).ToString
            CharInUse = row(3)

            If strCtrlChar = Me.ComboBoxCtrl.Text.ToString And CharInUse = -1 Then
                Validate = True     ' ja, will exit
                Exit For
            End If
        Next

        If Validate = True Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MsgBox("This character is already in use!", MsgBoxStyle.Information)
                Case "de", "de-DE"
                    MsgBox("Dieser Buchstabe wird bereits verwendet!", MsgBoxStyle.Information)
                Case Else
                    MsgBox("This character is already in use!", MsgBoxStyle.Information)
            End Select
            e.Cancel = True
        End If

    End Sub


    '/////////////////////////////////////////////////////////  Mouse Wheel scroll \\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\
    Private Sub VATPayableDataGridView_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles VATPayableDataGridView.MouseEnter
        Me.DGVMouseEntered = True
    End Sub
    Private Sub VATPayableDataGridView_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles VATPayableDataGridView.MouseLeave
        Me.DGVMouseEntered = False
    End Sub
    ''' <summary>
    ''' Scrolls the grid three rows per wheel notch while the pointer is over it. Scrolling up past
    ''' the top throws, and the catch sets the first row instead; scrolling down past the end throws
    ''' and is ignored.
    ''' </summary>
    Private Sub DialogVATPayable_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
        Try
            If DGVMouseEntered Then
                If e.Delta > 0 Then
                    Try
                        Me.VATPayableDataGridView.FirstDisplayedScrollingRowIndex -= 3
                    Catch ex As Exception
                        Me.VATPayableDataGridView.FirstDisplayedScrollingRowIndex = 0
                    End Try
                End If
                If e.Delta < 0 Then
                    Try
                        Me.VATPayableDataGridView.FirstDisplayedScrollingRowIndex += 3
                    Catch ex As Exception
                    End Try
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets every horizontal scroll to 0, so the grid stays at its left edge; vertical scrolling
    ''' is untouched.
    ''' </summary>
    Private Sub VATPayableDataGridView_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VATPayableDataGridView.Scroll
        If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
            e.NewValue = 0
        End If
    End Sub

End Class
