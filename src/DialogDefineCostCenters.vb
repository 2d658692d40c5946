' Maintains the list of cost centers in a grid bound to the CostCenters table, and keeps a
' separate CC<number> table of transactions for each cost center number in the same database.
' Edits go from the text boxes, date pickers and radio buttons into the current grid row.
' UpdateRowIndex then renumbers the RowIndex column, and a click on the navigator's save item
' pushes the data set back through TableAdapterManager, after which most actions refill the grid
' with FillByRowIndex. The connection string in strConnPW is set on the adapter manager before
' saves and on OleDbConnection1, which the direct SQL commands for creating, probing and
' rebuilding tables all share. On close the table is saved and then rebuilt by CostCentersCleanUp.
Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' Grid cell indexes used throughout: 1 is RowIndex, 2 CCNumber, 3 Description, 4 StartDate, 5
''' EndDate, 6 Status. Status text is stored in whichever UI language was active when it was
''' written, so readers must accept both the English and the German words.
''' </summary>
Public Class DialogDefineCostCenters


    ''' <summary>
    ''' Read when the form is constructed and again in Load; the adapter manager and the OleDb
    ''' connection both get this value, so saves and direct SQL work on the same database.
    ''' </summary>
    Dim strConnPW As String = CStr(Module1_DBInfo.strConnPW())

    ''' <summary>
    ''' True only while the pointer is over the grid; the form-level MouseWheel handler checks it
    ''' before scrolling the grid.
    ''' </summary>
    Dim DGVMouseEntered As Boolean = False

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves pending grid edits on every close, including the close started by ButtonClose after
    ''' its own save and cleanup.
    ''' </summary>
    Private Sub DialogDefineCostCenters_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.TableAdapterManager.Connection.ConnectionString = strConnPW
        Me.CostCentersBindingNavigatorSaveItem.PerformClick()
    End Sub

    ''' <summary>
    ''' F1 opens the help file for the UI language at its table of contents and then at the cost
    ''' center keyword; any language other than English or German falls back to the English file.
    ''' </summary>
    Private Sub DialogDefineCostCenters_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Cost Centers")
                Case "de", "de-DE"
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Kostenstellen")
                Case Else
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Cost Centers")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The connection string is applied before the first fill, because the adapters need it to
    ''' reach the database.
    ''' </summary>
    Private Sub DialogDefineCostCenters_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strConnPW = CStr(Module1_DBInfo.strConnPW())
        Me.TableAdapterManager.Connection.ConnectionString = strConnPW
        Me.OleDbConnection1.ConnectionString = strConnPW
        Me.CostCentersTableAdapter.FillByRowIndex(Me.DataSetCostCenters.CostCenters)
        ' The form's own buttons reuse the navigator's save, delete and add icons so they match.
        ButtonCCOK.Image = CostCentersBindingNavigatorSaveItem.Image
        ButtonCCDelete.Image = CostCentersBindingNavigator.DeleteItem.Image
        ButtonInsertLine.Image = CostCentersBindingNavigator.AddNewItem.Image
        ButtonDeleteLine.Image = CostCentersBindingNavigator.DeleteItem.Image
        ' With no row selected and focus in the number box, the dialog opens ready for a new entry
        ' rather than showing row 0 in the editors.
        CostCentersDataGridView.ClearSelection()
        TextBoxCCNumber.Focus()
    End Sub

    ''' <summary>
    ''' Inserts a blank row at the current position, renumbers, saves and reloads, then restores the
    ''' scroll and the position. Example: with rows A, B, C and position 1, the new row lands
    ''' between A and B, and UpdateRowIndex writes 1, 2, 3, 4.
    ''' </summary>
    Private Sub ButtonInsertLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsertLine.Click

        ' Remembered so the reload below does not leave the grid scrolled back to the top.
        Dim Row As Integer = CostCentersDataGridView.FirstDisplayedScrollingRowIndex
        Dim dt As DataTable = Me.DataSetCostCenters.Tables("CostCenters")
        Dim dr As DataRow = dt.NewRow
        Dim Position As Integer
        Try
            Position = Me.CostCentersBindingSource.Position
            dt.Rows.InsertAt(dr, Position)
            Me.CostCentersBindingSource.Position = Position 'an der Selektionsposition einfuegen
        Catch ex As Exception
            ' InsertAt rejects a negative index. With an empty table Position is -1, so this retry
            ' inserts at -1 + 1 = 0.
            Position = Me.CostCentersBindingSource.Position + 1
            dt.Rows.InsertAt(dr, Position) 'Leerzeile einfuegen und zugleich selektieren
        End Try
        ' Must run before the save so the new RowIndex order reaches the database.
        UpdateRowIndex()
        Try
            Me.TableAdapterManager.Connection.ConnectionString = strConnPW
            Me.CostCentersBindingNavigatorSaveItem.PerformClick()
        Catch ex As Exception
            MsgBox("ButtonInsertLine_Click()" & vbLf & vbLf & ex.Message)
            Exit Sub
        End Try
        ' The refill replaces the rows with those read from the database. The scroll row and the
        ' position are then reapplied, and each may fail silently if that index no longer exists.
        Try
            Me.CostCentersTableAdapter.FillByRowIndex(Me.DataSetCostCenters.CostCenters)
        Catch ex As Exception
        End Try
        Try
            CostCentersDataGridView.FirstDisplayedScrollingRowIndex = Row 'DataGridView rollt in die vorherige Anzeigeposition zurueck
        Catch ex As Exception
        End Try
        Try
            Me.CostCentersBindingSource.Position = Position
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CostCentersBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Validate()
        Me.CostCentersBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.DataSetCostCenters)
    End Sub

    ''' <summary>
    ''' Writes 1..n into cell 1 in the grid's current display order, so RowIndex mirrors what the
    ''' user sees. It only changes bound values, which reach the database on the next save. Example:
    ''' after the second of four rows is deleted, the remaining three get 1, 2, 3.
    ''' </summary>
    Private Sub UpdateRowIndex()
        'Zeilenindex für die Spalte"RowIndex" aktualisieren
        ' DataGridView wird direkt über BindingDataSource gefüllt (über Eigenschaft "DataSource")
        'Für das DataGridView wird RowIndex ignoriert
        Dim row As DataGridViewRow
        Dim RowCount As Integer = 0
        For Each row In CostCentersDataGridView.Rows
            RowCount += 1
            row.Cells(1).Value = RowCount
        Next row
    End Sub

    ''' <summary>
    ''' Removes the current row only when both the number and the description are blank. A DBNull
    ''' cell converts to an empty string and counts as blank, while a Nothing value throws and is
    ''' ignored. The save afterwards runs whether or not a row was removed.
    ''' </summary>
    Private Sub ButtonDeleteLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteLine.Click
        Try
            If CostCentersDataGridView.CurrentRow.Cells(2).Value.ToString = String.Empty And _
               CostCentersDataGridView.CurrentRow.Cells(3).Value.ToString = String.Empty Then
                CostCentersBindingNavigator.DeleteItem.PerformClick()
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
            End If
        Catch ex As Exception
        End Try
        Try
            Me.TableAdapterManager.Connection.ConnectionString = strConnPW
            Me.CostCentersBindingNavigatorSaveItem.PerformClick()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Open saves the entered cost center and then creates its CC table. Closed only writes the end
    ''' date and a localized Closed status into the current row; those values reach the database
    ''' with the next save, for example when the dialog closes.
    ''' </summary>
    Private Sub ButtonCCOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCCOK.Click
        If RadioButtonOpen.Checked = True Then
            SaveCCInDatabaseTable()
            CreateCCAccount(TextBoxCCNumber.Text.ToString)
        End If
        If RadioButtonClosed.Checked = True Then
            ' A row without a cost center number cannot be closed.
            If CostCentersDataGridView.CurrentRow.Cells(2).Value.ToString <> String.Empty Then 'Datum speichern
                ' Going through the short date string drops the time of day, so 14:30 on a given
                ' day becomes midnight of that day.
                Dim EndDate As Date = CDate(DateTimePickerEndDate.Value.ToShortDateString)
                Dim Status As String = String.Empty

                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        Status = "Closed"
                    Case "de", "de-DE"
                        Status = "Geschlossen"
                    Case Else
                        Status = "Closed"
                End Select

                Me.CostCentersDataGridView.CurrentRow.Cells(5).Value = EndDate
                Me.CostCentersDataGridView.CurrentRow.Cells(6).Value = Status
            End If
        End If

        TextBoxCCNumber.Focus()
    End Sub

    ''' <summary>
    ''' Requires both a number and a description; any non-empty string compares greater than
    ''' String.Empty. The status becomes Reopened when the row already has an end date and Open
    ''' otherwise, in the current language. The values are written to the current grid row and
    ''' saved, then the data set is cleared and refilled, and the previous binding position is
    ''' restored.
    ''' </summary>
    Private Sub SaveCCInDatabaseTable()
        If TextBoxCCNumber.Text > String.Empty And TextBoxCCDescription.Text > String.Empty Then  'ok, es darf geschrieben werden

            Dim CCNumber As String = TextBoxCCNumber.Text.ToString
            Dim CCDescription As String = TextBoxCCDescription.Text.ToString
            Dim CCStartDate As Date = CDate(DateTimePickerStartDate.Value.ToShortDateString)
            Dim CCStatus As String = "Open"

            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-EN"
                    Select Case CostCentersDataGridView.CurrentRow.Cells(5).Value.ToString
                        Case String.Empty
                            CCStatus = "Open"
                        Case Is <> String.Empty
                            CCStatus = "Reopened"
                    End Select
                Case "de", "de-DE"
                    Select Case CostCentersDataGridView.CurrentRow.Cells(5).Value.ToString
                        Case String.Empty
                            CCStatus = "Offen"
                        Case Is <> String.Empty
                            CCStatus = "Wiedereröffnet"
                    End Select
                Case Else
                    Select Case CostCentersDataGridView.CurrentRow.Cells(5).Value.ToString
                        Case String.Empty
                            CCStatus = "Open"
                        Case Is <> String.Empty
                            CCStatus = "Reopened"
                    End Select
            End Select

            CostCentersDataGridView.CurrentRow.Cells(2).Value = CCNumber
            CostCentersDataGridView.CurrentRow.Cells(3).Value = CCDescription
            CostCentersDataGridView.CurrentRow.Cells(4).Value = CCStartDate
            CostCentersDataGridView.CurrentRow.Cells(6).Value = CCStatus

            ' Captured before the clear and refill, which would otherwise leave the binding at a
            ' different row.
            Dim Row As Integer = CostCentersBindingSource.Position
            CostCentersDataGridView.Refresh()

            Me.TableAdapterManager.Connection.ConnectionString = strConnPW
            Me.CostCentersBindingNavigatorSaveItem.PerformClick()

            ' Clearing first means the refill shows exactly what the database now holds, including
            ' new keys assigned on save.
            Me.DataSetCostCenters.Clear()
            Try
                Me.CostCentersTableAdapter.FillByRowIndex(Me.DataSetCostCenters.CostCenters)
            Catch ex As Exception
                MsgBox("SaveCCInDatabaseTable()" & vbLf & vbLf & ex.Message)
                Exit Sub
            End Try
            CostCentersBindingSource.Position = Row
            TextBoxCCNumber.Focus()

        Else
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MsgBox("Please enter a cost center number and a description!", MsgBoxStyle.Information)
                Case "de", "de-DE"
                    MsgBox("Bitte geben Sie eine Kostenstellennummer und eine Bezeichnung ein!", MsgBoxStyle.Information)
                Case Else
                    MsgBox("Please enter a cost center number and a description!", MsgBoxStyle.Information)
            End Select
            ' Focus goes to the first of the two fields that is empty.
            If TextBoxCCNumber.Text = "" Then 'Focus auf die Number
                TextBoxCCNumber.Focus()
            ElseIf TextBoxCCDescription.Text = "" Then 'Focus auf die Description
                TextBoxCCDescription.Focus()
            End If
            Exit Sub
        End If
    End Sub

    Private Sub CostCentersBindingNavigatorSaveItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CostCentersBindingNavigatorSaveItem.Click
        Me.Validate()
        Me.CostCentersBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.DataSetCostCenters)

    End Sub

    ''' <summary>
    ''' Creates the table CC&lt;number&gt; that holds the transactions of one cost center: an AutoID
    ''' key, a date, the account number and name, debit and credit defaulting to 0, and a tag. Only
    ''' numbers made of digits are accepted, because the number is concatenated into the table name;
    ''' anything else returns quietly. Any error while opening or executing is swallowed, and
    ''' Finally closes the shared connection.
    ''' </summary>
    Private Sub CreateCCAccount(ByVal CCAccountNumber As String)
        Try
            If CCAccountNumber Is Nothing OrElse Not Regex.IsMatch(CCAccountNumber, "^[0-9]+$") Then
                Exit Sub
            End If
            Dim strTable As String = "CREATE TABLE CC" & CCAccountNumber & "(AutoID AUTOINCREMENT, PRIMARY KEY (AutoID), TransDate DATE, " & _
                         "AccountNumber VARCHAR(10), AccountName VARCHAR(10), Debit DOUBLE DEFAULT 0, Credit DOUBLE DEFAULT 0, Tag VARCHAR(15))"
            If Me.OleDbConnection1.State = ConnectionState.Closed Then
                Me.OleDbConnection1.Open()
            End If
            Me.OleDbCommand1.CommandText = strTable
            Me.OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception

        Finally

            Me.OleDbConnection1.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Clears the entry fields and resets both dates to today. It then deletes the selected cost
    ''' center only if the row has a number, CostCenterEmpty reports no transactions, and the user
    ''' confirms.
    ''' </summary>
    Private Sub ButtonCCDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCCDelete.Click
        TextBoxCCNumber.Text = String.Empty
        TextBoxCCDescription.Text = String.Empty
        Try
            Me.DateTimePickerStartDate.Value = DateAndTime.Today
        Catch ex As Exception
            'nix tun Exception notwendig, weil Exception auch im Designer und nicht nur zur Laufzeit auftritt
        End Try
        Try
            DateTimePickerEndDate.Value = DateAndTime.Today
        Catch ex As Exception
            'nix tun Exception notwendig, weil Exception auch im Designer und nicht nur zur Laufzeit auftritt
        End Try
        RadioButtonOpen.Checked = True
        RadioButtonClosed.Checked = False

        Try
            If CostCentersDataGridView.CurrentRow.Cells(2).Value.ToString = String.Empty Then
                Exit Sub 'Wenn es eine leere Zeile ist und keine Kostenstelle, kann nichts geloescht werden
            End If
        Catch ex As Exception
        End Try

        Dim CCNumberToDelete As String
        Dim DeleteCaption As String = String.Empty
        Try
            CCNumberToDelete = CostCentersDataGridView.CurrentRow.Cells(2).Value.ToString
            If (CostCenterEmpty(CCNumberToDelete) = True) Then

                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-EN"
                        DeleteCaption = "Delete Cost Center "
                    Case "de", "de-DE"
                        DeleteCaption = "Lösche Kostenstelle "
                    Case Else
                        DeleteCaption = "Delete Cost Center "
                End Select

                ' The prompt shows the number in its text and the description as its caption;
                ' Cancel leaves everything as it was.
                Select Case MessageBox.Show(DeleteCaption & CostCentersDataGridView.CurrentRow.Cells(2).Value & " ?", _
                                       CType(CostCentersDataGridView.CurrentRow.Cells(3).Value, String), _
                                    MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

                    Case DialogResult.OK

                        Try
                            Me.CostCentersBindingSource.RemoveCurrent()
                        Catch ex As Exception
                        End Try
                        Try 'Wenn die letzte Kostenstellenzeile geloescht wurde, wird eine leere Zeile eingefuegt
                            ' ButtonInsertLine's handler adds a blank row at the freed position
                            ' and also saves and reloads, so the removal is written to the
                            ' database through this click.
                            Me.ButtonInsertLine.PerformClick()
                        Catch ex As Exception

                        End Try

                    Case DialogResult.Cancel
                        Exit Sub
                End Select

            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds CostCenters in RowIndex order in five steps: copy the rows sorted into a temporary
    ''' table, give the copy a new AUTOINCREMENT AutoID, drop the original, copy back, and drop the
    ''' temporary table. The copy must exist before the drop so the rows survive the rebuild. Every
    ''' step uses OleDbCommand1 on OleDbConnection1; an error ends the sequence silently, and
    ''' Finally closes the connection.
    ''' </summary>
    Private Sub CostCentersCleanUp()
        Try
            If Me.OleDbConnection1.State = ConnectionState.Closed Then
                Me.OleDbConnection1.Open()
            End If

            'Die Duplikate nach einer Programmaktualisierung wegbereinigen
            'Temporäre Tabelle anlegen, alle Datensätze in die Tabelle kopieren bei gleichzeitigem Sortieren, Alte Tabelle löschen, temporäre Tabelle umbenennen

            'Nur die CostCenters Datensätze mit Duplikaten werden noch sortiert und bereinigt
            Dim strTemporary As String = "SELECT RowIndex, CCNumber, Description, StartDate, EndDate, Status, Tag INTO CostCentersTemporary FROM CostCenters ORDER BY RowIndex"
            Me.OleDbCommand1.CommandText = strTemporary
            Me.OleDbCommand1.ExecuteNonQuery()

            'In dieser temporären Tabelle wird als erstes Feld eine Spalte AutoID mit AUTOINCREMENT eingefügt
            Dim strATI As String = "ALTER TABLE CostCentersTemporary ADD COLUMN AutoID AUTOINCREMENT"
            Me.OleDbCommand1.CommandText = strATI
            Me.OleDbCommand1.ExecuteNonQuery()

            Dim strDrop As String = "DROP TABLE CostCenters"
            Me.OleDbCommand1.CommandText = strDrop
            Me.OleDbCommand1.ExecuteNonQuery()

            Dim strRestore As String = "SELECT * INTO CostCenters FROM CostCentersTemporary ORDER BY RowIndex"
            Me.OleDbCommand1.CommandText = strRestore
            Me.OleDbCommand1.ExecuteNonQuery()

            Dim strDropTA As String = "DROP TABLE CostCentersTemporary"
            Me.OleDbCommand1.CommandText = strDropTA
            Me.OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception
        Finally
            Me.OleDbConnection1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when the cost center may be deleted. A number that is not all digits returns
    ''' True at once. Otherwise it reads MIN(AutoID) from CC&lt;number&gt;: a value of 1 or more
    ''' means transactions exist, shows a message and returns False. An empty table yields NULL,
    ''' which CInt cannot convert, so the catch returns True; the same happens if the table cannot
    ''' be queried.
    ''' </summary>
    Private Function CostCenterEmpty(ByVal CCNumberToDelete As String) As Boolean
        If CCNumberToDelete Is Nothing OrElse Not Regex.IsMatch(CCNumberToDelete, "^[0-9]+$") Then
            Return True
        End If
        Dim strGetMinNumber As Object = "SELECT MIN(AutoID) FROM CC" & CCNumberToDelete
        Me.OleDbCommand1.CommandText = strGetMinNumber

        Try
            If Me.OleDbConnection1.State = ConnectionState.Closed Then
                Me.OleDbConnection1.Open()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Dim MinAutoID As Integer
        Try
            MinAutoID = CInt(Me.OleDbCommand1.ExecuteScalar)

            Me.OleDbConnection1.Close()
            If MinAutoID >= 1 Then
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        MessageBox.Show("This Cost Center contains transactions and cannot be deleted!", CType(Me.CostCentersDataGridView.CurrentRow.Cells(3).Value, String), _
                                           MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case "de", "de-DE"
                        MessageBox.Show("Diese Kostenstelle enthält Buchungen und kann nicht gelöscht werden!", CType(Me.CostCentersDataGridView.CurrentRow.Cells(3).Value, String), _
                                           MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case Else
                        MessageBox.Show("This Cost Center contains transactions and cannot be deleted!", CType(Me.CostCentersDataGridView.CurrentRow.Cells(3).Value, String), _
                                           MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select

                Return False
            End If
            Return True
        Catch ex As Exception
            Return True
        Finally
            Me.OleDbConnection1.Close()
        End Try

    End Function

    ''' <summary>
    ''' Enter moves focus forward. Together with the two handlers below, it steps through number,
    ''' description, start date and then the OK button.
    ''' </summary>
    Private Sub TextBoxCCNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCCNumber.KeyDown
        'Zeichencheck über Keypress
        If e.KeyCode = Keys.Enter Then
            TextBoxCCDescription.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Lets only Backspace (8) and the digits 0-9 (48-57) through. Any other character, for example
    ''' 'a' = 97, is marked handled and never reaches the box. Pasted text does not pass through
    ''' KeyPress; Validating checks the whole text.
    ''' </summary>
    Private Sub TextBoxCCNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxCCNumber.KeyPress
        Dim Keyvalue As Integer = Convert.ToInt32(e.KeyChar)

        Select Case Keyvalue
            Case 8 'Backspace
            Case 48 To 57 'Zahlen 0-9
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Runs the duplicate check whenever the number box loses focus, then calls Validate on the
    ''' form.
    ''' </summary>
    Private Sub TextBoxCCNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxCCNumber.LostFocus
        CostCenterNumberExistsCheck()
        Me.Validate()
    End Sub

    ''' <summary>
    ''' Compares the entered number with cell 2 of every other grid row. The current row is skipped
    ''' so that an entry does not collide with itself. On the first match it warns, blanks both the
    ''' row's number cell and the text box, returns focus to the box and stops.
    ''' </summary>
    Private Sub CostCenterNumberExistsCheck()
        'Pruefen, ob Kostenstellennummer schon vorhanden ist (Eindeutigkeit)
        If TextBoxCCNumber.Text.ToString > "" Then
            Dim DGVrow As DataGridViewRow
            For Each DGVrow In CostCentersDataGridView.Rows
                If TextBoxCCNumber.Text.ToString = DGVrow.Cells(2).Value.ToString And DGVrow IsNot CostCentersDataGridView.CurrentRow Then 'Zeile ist vorhanden
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-EN"
                            MessageBox.Show("Cost Center number exists already!   " & vbLf & "Please choose another number.   ", _
                                            TextBoxCCNumber.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Case "de", "de-DE"
                            MessageBox.Show("Diese Kostenstelle ist bereits vorhanden!   " & vbLf & "Bitte wählen Sie eine andere Nummer.   ", _
                                            TextBoxCCNumber.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Case Else
                            MessageBox.Show("Cost Center number exists already!   " & vbLf & "Please choose another number.   ", _
                                            TextBoxCCNumber.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Select
                    CostCentersDataGridView.CurrentRow.Cells(2).Value = ""
                    TextBoxCCNumber.Text = ""
                    TextBoxCCNumber.Focus()
                    Exit Sub
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Checks each character against the Like pattern #, which matches one digit. Each bad
    ''' character shows the message and sets Cancel, so "1a2b" shows the message twice, and focus
    ''' stays in the box.
    ''' </summary>
    Private Sub TextBoxCCNumber_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBoxCCNumber.Validating
        Dim isMatch As Boolean
        Dim b As String = TextBoxCCNumber.Text
        Dim i As Integer
        'Diese Eingabe muss erfuellt werden: nur Zahlen 0-9
        For i = 0 To b.Length - 1 'Laenge des eingegebenen Textes ermitteln und abfragen
            Dim CheckedTextbox As String = Mid(b, i + 1, 1)
            isMatch = CheckedTextbox Like "#"
            If Not isMatch Then 'Ungueltige Eingabe
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-EN"
                        MsgBox("Use only 0-9.", MsgBoxStyle.Information)
                    Case "de", "de-DE"
                        MsgBox("Die Zahlen 0-9 können verwendet werden.", MsgBoxStyle.Information)
                    Case Else
                        MsgBox("Use only 0-9.", MsgBoxStyle.Information)
                End Select
                e.Cancel = True
            End If

        Next i
    End Sub

    ''' <summary>
    ''' Copies the clicked row into the editors. A date cell that is empty or not a date fails the
    ''' conversion, and its picker falls back to today. Status text in either language maps to the
    ''' radio buttons, and an empty status selects Open. Last, SetCCNumberReadOnly locks or unlocks
    ''' the number box for that row.
    ''' </summary>
    Private Sub CostCentersDataGridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CostCentersDataGridView.Click
        Try
            TextBoxCCNumber.Text = Me.CostCentersDataGridView.CurrentRow.Cells(2).Value.ToString
            TextBoxCCDescription.Text = Me.CostCentersDataGridView.CurrentRow.Cells(3).Value.ToString
        Catch ex As Exception
        End Try
        Try
            Me.DateTimePickerStartDate.Value = CType(Me.CostCentersDataGridView.CurrentRow.Cells(4).Value, Date)
        Catch ex As Exception
            Me.DateTimePickerStartDate.Value = DateAndTime.Today
        End Try
        Try
            DateTimePickerEndDate.Value = CType(Me.CostCentersDataGridView.CurrentRow.Cells(5).Value, Date)
        Catch ex As Exception
            DateTimePickerEndDate.Value = DateAndTime.Today
        End Try
        Try
            Select Case Me.CostCentersDataGridView.CurrentRow.Cells(6).Value.ToString
                Case "Open", "Reopened", "Offen", "Wiedereröffnet"
                    RadioButtonOpen.Checked = True
                Case "Closed", "Geschlossen"
                    RadioButtonClosed.Checked = True
                Case String.Empty
                    RadioButtonOpen.Checked = True
                    RadioButtonClosed.Checked = False
            End Select
        Catch ex As Exception
        End Try

        SetCCNumberReadOnly()

    End Sub

    ''' <summary>
    ''' An existing number is locked because it is also the suffix of the cost center's CC table.
    ''' Only a row without a number lets the user type one, and that row gets the focus.
    ''' </summary>
    Private Sub SetCCNumberReadOnly()

        Try
            If CostCentersDataGridView.CurrentRow.Cells(2).Value.ToString = "" Then
                TextBoxCCNumber.ReadOnly = False
                TextBoxCCNumber.Focus()
            ElseIf CostCentersDataGridView.CurrentRow.Cells(2).Value.ToString <> "" Then
                TextBoxCCNumber.ReadOnly = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Function getDatStr(ByVal dat As Date) As String
        Return "#" & dat.ToString("d", (New CultureInfo("en-US"))) & "#"
    End Function

    Private Sub TextBoxCCDescription_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCCDescription.KeyDown
        'Zeichencheck über Keypress
        If e.KeyCode = Keys.Enter Then
            DateTimePickerStartDate.Focus()
        End If
    End Sub

    Private Sub DateTimePickerCCStartDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePickerStartDate.KeyDown
        'Zeichencheck über Keypress
        If e.KeyCode = Keys.Enter Then
            ButtonCCOK.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Saves first so that pending edits are in the table before CostCentersCleanUp rebuilds it.
    ''' Close then raises FormClosing, which saves once more.
    ''' </summary>
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Try
            Me.TableAdapterManager.Connection.ConnectionString = strConnPW
            Me.CostCentersBindingNavigatorSaveItem.PerformClick()
        Catch ex As Exception
        End Try
        Try
            CostCentersCleanUp() 'Wegbereinigen der Duplikate

        Catch ex As Exception
        End Try
        Me.Close()
    End Sub

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Each radio button clears the other when it becomes checked; the column-header handler is the
    ''' one place that leaves both unchecked.
    ''' </summary>
    Private Sub RadioButtonOpen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonOpen.CheckedChanged
        If RadioButtonOpen.Checked = True Then
            RadioButtonClosed.Checked = False
        End If

    End Sub

    Private Sub RadioButtonClosed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonClosed.CheckedChanged
        If RadioButtonClosed.Checked = True Then
            RadioButtonOpen.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Clicking a column header deselects the grid and clears every editor, leaving neither status
    ''' selected and both dates at today.
    ''' </summary>
    Private Sub CostCentersDataGridView_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) _
                                       Handles CostCentersDataGridView.ColumnHeaderMouseClick
        CostCentersDataGridView.ClearSelection()
        TextBoxCCNumber.Text = String.Empty
        TextBoxCCDescription.Text = String.Empty
        RadioButtonOpen.Checked = False
        RadioButtonClosed.Checked = False
        Try
            Me.DateTimePickerStartDate.Value = DateAndTime.Today
        Catch ex As Exception
        End Try
        Try
            DateTimePickerEndDate.Value = DateAndTime.Today
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CostCentersDataGridView_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CostCentersDataGridView.MouseEnter
        DGVMouseEntered = True
    End Sub

    Private Sub CostCentersDataGridView_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CostCentersDataGridView.MouseLeave
        DGVMouseEntered = False
    End Sub

    ''' <summary>
    ''' Scrolls the grid three rows per wheel event, in the wheel's direction, while the pointer is
    ''' over the grid. Scrolling up from row 2 gives -1, which the grid rejects, so the catch sets
    ''' row 0. Scrolling down past the last row throws and is ignored.
    ''' </summary>
    Private Sub DialogDefineCostCenters_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        Try
            If DGVMouseEntered Then
                If e.Delta > 0 Then
                    Try
                        CostCentersDataGridView.FirstDisplayedScrollingRowIndex = CostCentersDataGridView.FirstDisplayedScrollingRowIndex - 3
                    Catch ex As Exception
                        CostCentersDataGridView.FirstDisplayedScrollingRowIndex = 0
                    End Try
                End If
                If e.Delta < 0 Then
                    Try
                        CostCentersDataGridView.FirstDisplayedScrollingRowIndex = CostCentersDataGridView.FirstDisplayedScrollingRowIndex + 3
                    Catch ex As Exception
                    End Try
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' On every horizontal scroll event the new value is forced to 0; vertical scrolling is left
    ''' unchanged.
    ''' </summary>
    Private Sub CostCentersDataGridView_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles CostCentersDataGridView.Scroll
        If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
            e.NewValue = 0
        End If
    End Sub

    ''' <summary>
    ''' Moves a cost center one row up by swapping data cells 2-6 with the row above; UpdateRowIndex
    ''' then rewrites cell 1, so the row order and RowIndex agree. Blank rows are not moved. On the
    ''' top row NewPosition is -1, and the Rows lookup throws before any cell is written, so nothing
    ''' changes.
    ''' </summary>
    Private Sub ButtonUp_Click(sender As System.Object, e As System.EventArgs) Handles ButtonUp.Click
        Try
            If CostCentersDataGridView.CurrentRow.Cells(2).Value.ToString = "" Then
                Exit Sub
            End If

            Try
                Dim Position As Integer = Me.CostCentersBindingSource.Position
                Dim NewPosition As Integer = Position - 1

                Dim V1 As Object
                Dim V2 As Object
                Dim V3 As Object
                Dim V4 As Object
                Dim V5 As Object

                Dim V7 As Object
                Dim V8 As Object
                Dim V9 As Object
                Dim V10 As Object
                Dim V11 As Object

                V1 = CostCentersDataGridView.CurrentRow.Cells(2).Value 'CCNumber
                V2 = CostCentersDataGridView.CurrentRow.Cells(3).Value 'Description
                V3 = CostCentersDataGridView.CurrentRow.Cells(4).Value 'StartDate
                V4 = CostCentersDataGridView.CurrentRow.Cells(5).Value 'EndDate
                V5 = CostCentersDataGridView.CurrentRow.Cells(6).Value 'Status

                V7 = CostCentersDataGridView.Rows(NewPosition).Cells(2).Value 'CCNumber
                V8 = CostCentersDataGridView.Rows(NewPosition).Cells(3).Value 'Description
                V9 = CostCentersDataGridView.Rows(NewPosition).Cells(4).Value 'StartDate
                V10 = CostCentersDataGridView.Rows(NewPosition).Cells(5).Value 'EndDate
                V11 = CostCentersDataGridView.Rows(NewPosition).Cells(6).Value 'Status

                CostCentersDataGridView.CurrentRow.Cells(2).Value = V7
                CostCentersDataGridView.CurrentRow.Cells(3).Value = V8
                CostCentersDataGridView.CurrentRow.Cells(4).Value = V9
                CostCentersDataGridView.CurrentRow.Cells(5).Value = V10
                CostCentersDataGridView.CurrentRow.Cells(6).Value = V11

                CostCentersDataGridView.Rows(NewPosition).Cells(2).Value = V1
                CostCentersDataGridView.Rows(NewPosition).Cells(3).Value = V2
                CostCentersDataGridView.Rows(NewPosition).Cells(4).Value = V3
                CostCentersDataGridView.Rows(NewPosition).Cells(5).Value = V4
                CostCentersDataGridView.Rows(NewPosition).Cells(6).Value = V5

                ' The selection follows the moved cost center. The swap reaches the database only
                ' with the next save.
                Me.CostCentersBindingSource.Position = NewPosition
                UpdateRowIndex()
            Catch ex As Exception
            End Try

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Works like ButtonUp_Click with NewPosition = Position + 1. All reads happen before any
    ''' write, so a failing lookup of the next row leaves both rows unchanged.
    ''' </summary>
    Private Sub ButtonDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDown.Click
        Try
            If CostCentersDataGridView.CurrentRow.Cells(2).Value.ToString = "" Then
                Exit Sub
            End If

            Try
                Dim Position As Integer = CostCentersBindingSource.Position
                Dim NewPosition As Integer = Position + 1

                Dim V1 As Object
                Dim V2 As Object
                Dim V3 As Object
                Dim V4 As Object
                Dim V5 As Object

                Dim V7 As Object
                Dim V8 As Object
                Dim V9 As Object
                Dim V10 As Object
                Dim V11 As Object

                V1 = CostCentersDataGridView.CurrentRow.Cells(2).Value 'CCNumber
                V2 = CostCentersDataGridView.CurrentRow.Cells(3).Value 'Description
                V3 = CostCentersDataGridView.CurrentRow.Cells(4).Value 'StartDate
                V4 = CostCentersDataGridView.CurrentRow.Cells(5).Value 'EndDate
                V5 = CostCentersDataGridView.CurrentRow.Cells(6).Value 'Status

                V7 = CostCentersDataGridView.Rows(NewPosition).Cells(2).Value 'CCNumber
                V8 = CostCentersDataGridView.Rows(NewPosition).Cells(3).Value 'Description
                V9 = CostCentersDataGridView.Rows(NewPosition).Cells(4).Value 'StartDate
                V10 = CostCentersDataGridView.Rows(NewPosition).Cells(5).Value 'EndDate
                V11 = CostCentersDataGridView.Rows(NewPosition).Cells(6).Value 'Status

                CostCentersDataGridView.CurrentRow.Cells(2).Value = V7
                CostCentersDataGridView.CurrentRow.Cells(3).Value = V8
                CostCentersDataGridView.CurrentRow.Cells(4).Value = V9
                CostCentersDataGridView.CurrentRow.Cells(5).Value = V10
                CostCentersDataGridView.CurrentRow.Cells(6).Value = V11

                CostCentersDataGridView.Rows(NewPosition).Cells(2).Value = V1
                CostCentersDataGridView.Rows(NewPosition).Cells(3).Value = V2
                CostCentersDataGridView.Rows(NewPosition).Cells(4).Value = V3
                CostCentersDataGridView.Rows(NewPosition).Cells(5).Value = V4
                CostCentersDataGridView.Rows(NewPosition).Cells(6).Value = V5

                Me.CostCentersBindingSource.Position = NewPosition
                UpdateRowIndex()
            Catch ex As Exception
            End Try

        Catch ex As Exception
        End Try
    End Sub

End Class
