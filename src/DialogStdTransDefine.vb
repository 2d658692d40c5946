' Maintains standard transaction templates: a grid bound to the StdTrans table, plus one line of
' entry fields for description, amount, debit account, credit account, cost center and control
' character. Load fills the grid ordered by RowIndex and reads accounts, cost centers and control
' characters into memory tables, which feed the autocomplete lists and the validation lookups. OK
' writes the entry fields into an empty current row, saves, refills, restores the position and
' marks the chosen character as used; Delete blanks a definition and releases its character.
' Insert and delete renumber RowIndex from grid order, and closing rebuilds StdTrans sorted by
' RowIndex. All SQL goes through the shared OleDbConnection1 and OleDbCommand1, which each routine
' opens and closes itself.
Imports System.Data.OleDb

Public Class DialogStdTransDefine
    ''' <summary>
    ''' Read once at construction and again in Load, where it is copied into the designer connection
    ''' and the table adapter manager, so direct SQL and adapter saves use the same string.
    ''' </summary>
    Private strConnPW As String = Module1_DBInfo.strConnPW()

    Private dsCostCenters As New DataSetCostCenters
    Private dtCostCenters As DataTable = dsCostCenters.CostCenters
    ''' <summary>
    ''' Only cost centers with a non-empty number and a status other than Closed or Geschlossen are
    ''' loaded, so every lookup and autocomplete entry built from dtCostCenters sees open, numbered
    ''' cost centers only.
    ''' </summary>
    Private daCostCenters As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM CostCenters WHERE CCNumber <> '' AND Status <> 'Closed' AND Status <> 'Geschlossen'", strConnPW)

    Private dsChartAccounts As New DataSetChartAccounts
    ''' <summary>
    ''' Alias of the typed table inside dsChartAccounts, so the Fill in LoadDataSetChart and the
    ''' lookup loops work on the same rows.
    ''' </summary>
    Private dtChartAccounts As DataTable = dsChartAccounts.TableChartAccounts
    ''' <summary>
    ''' Accounts with an empty AccountNumber are excluded, so they can never match in the debit and
    ''' credit validation.
    ''' </summary>
    Private daChartAccounts As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM TableChartAccounts WHERE AccountNumber <>''", strConnPW)

    ''' <summary>
    ''' Set by the grid's MouseEnter and MouseLeave handlers and read by the form's MouseWheel
    ''' handler, so the wheel scrolls the grid only while the pointer is over it.
    ''' </summary>
    Private DGVMouseEntered As Boolean = False

#Region "Form Events"
    ''' <summary>
    ''' F1 opens the help file for the menu language, first at the table of contents and then at the
    ''' keyword index entry for this dialog; any language other than en or de falls back to the
    ''' English file.
    ''' </summary>
    Private Sub DialogStdTransDefine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim CurrentLang As String = FORM_MAIN.CurrentLanguage
            Select Case CurrentLang
                Case "en", "en-US"
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Standard Transactions (Templates)")
                Case "de", "de-DE"
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Standardbuchungen")
                Case Else
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Standard Transactions (Templates)")
            End Select
        End If
    End Sub

    Private Sub DialogStdTransDefine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strConnPW = Module1_DBInfo.strConnPW()
        ' The connection string must be applied before any fill or save runs, because both the
        ' direct SQL commands and the adapter updates depend on it.
        Me.OleDbConnection1.ConnectionString = strConnPW
        Me.TableAdapterManager.Connection.ConnectionString = strConnPW

        'show all std trans entries on entry
        Me.StdTransTableAdapter.FillByRowIndex(Me.DataSetStdTrans.StdTrans)

        'settings for button images
        Me.ButtonOK.Image = Me.StdTransBindingNavigatorSaveItem.Image
        ' The buttons reuse the binding navigator's images, so they look the same as the matching
        ' navigator actions.
        Me.ButtonDelete.Image = Me.StdTransBindingNavigator.DeleteItem.Image
        Me.ButtonInsertLine.Image = Me.StdTransBindingNavigator.AddNewItem.Image
        Me.ButtonDeleteLine.Image = Me.StdTransBindingNavigator.DeleteItem.Image

        ' No row starts selected, and the entry fields stay empty until the user clicks a row.
        Me.StdTransDataGridView.ClearSelection()

        Me.TextBoxDescription.Focus()

        'load AC dataset
        Try
            ' The connection is opened once so that the four loads below share it; Finally closes
            ' it even if one load fails, and Load then goes on with whatever data was read.
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            LoadDataSetChart()
            LoadDataSetCtrl()
            LoadDataSetCostCenters()
            LoadModuleDataSetCostCenters()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbConnection1.Close()
        End Try

        ' Must run after LoadDataSetChart, because it reads the rows of dtChartAccounts.
        CreateChartKeyList()
        'create key char safe key list for Ctrl char combobox
        Try
            ' Errors are swallowed here, so a failure in the control character data leaves the
            ' combo box without a list but does not stop the form from opening.
            CreateCtrlKeyList()
        Catch ex As Exception

        End Try

        'create CostCenters list for std trans define DGV
        CreateCCKeyList()
    End Sub

#End Region

#Region "Standard Transaction Procedure"
    ''' <summary>
    ''' Pending edits are saved first, and then the table is rebuilt in RowIndex order; each step
    ''' swallows its own errors, so the dialog closes in every case.
    ''' </summary>
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Try
            Me.TableAdapterManager.Connection.ConnectionString = strConnPW
            'update table if modified
            Me.StdTransBindingNavigatorSaveItem.PerformClick()
        Catch ex As Exception

        End Try
        Try
            'delete potentially empty rows and update table
            StdTransCleanUp()
        Catch ex As Exception

        End Try

        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds StdTrans physically in RowIndex order through five Jet SQL statements on the shared
    ''' command, in this order: copy, add key, drop, copy back, drop temporary. An exception skips
    ''' all the statements after it, and the empty Catch hides it.
    ''' </summary>
    Private Sub StdTransCleanUp()

        'Rebuild StdTrans in order of RowIndex:
        'first copy entries of StdTrans in order of RowIndex to StdTransTemporary
        'add AutoID as Primary Key
        'delete StdTrans
        'copy enteries to new StdTrans

        Dim strSQL As String


        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If

            ' SELECT INTO creates StdTransTemporary with only these columns, filled in RowIndex
            ' order; the old key column of StdTrans is not carried over.
            strSQL = "SELECT TransDate, Description, Amount, DebitAccount, CreditAccount, CostCenter, Ctrl, Tag, RowIndex INTO StdTransTemporary FROM StdTrans ORDER BY RowIndex"
            OleDbCommand1.CommandText = strSQL
            OleDbCommand1.ExecuteNonQuery()

            ' AutoID is added only after the ordered copy exists, so each copied row gets a key;
            ' the rebuilt StdTrans takes it along through SELECT *.
            strSQL = "ALTER TABLE StdTransTemporary ADD COLUMN AutoID AUTOINCREMENT, PRIMARY KEY (AutoID)"
            OleDbCommand1.CommandText = strSQL
            OleDbCommand1.ExecuteNonQuery()

            ' StdTrans is dropped only after the copy and the key statements have succeeded,
            ' because a failure in either of them skips this line.
            strSQL = "DROP TABLE StdTrans"
            OleDbCommand1.CommandText = strSQL
            OleDbCommand1.ExecuteNonQuery()

            strSQL = "SELECT * INTO StdTrans FROM StdTransTemporary ORDER BY RowIndex"
            OleDbCommand1.CommandText = strSQL
            OleDbCommand1.ExecuteNonQuery()

            ' The temporary table has to be removed, because the next rebuild's SELECT INTO cannot
            ' create a table that already exists.
            strSQL = "DROP TABLE StdTransTemporary"
            OleDbCommand1.CommandText = strSQL
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            OleDbConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the current grid row from the entry fields. A row that already holds data in any of
    ''' cells 2 to 7 is refused, so a definition can only be changed by deleting it and entering a
    ''' new one.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        'checks if current row contains data and warns user if it does
        'every line can only be defined once

        Try
            ' The conditions are joined with Or, so one filled cell is enough to block, for
            ' example a row with only a description. If there is no current row, the exception
            ' leads to the silent exit below.
            If StdTransDataGridView.CurrentRow.Cells(2).Value.ToString <> String.Empty Or StdTransDataGridView.CurrentRow.Cells(3).Value.ToString <> String.Empty Or StdTransDataGridView.CurrentRow.Cells(4).Value.ToString <> String.Empty Or StdTransDataGridView.CurrentRow.Cells(5).Value.ToString <> String.Empty Or StdTransDataGridView.CurrentRow.Cells(6).Value.ToString <> String.Empty Or StdTransDataGridView.CurrentRow.Cells(7).Value.ToString <> String.Empty Then
                Dim CurrentLang As String = FORM_MAIN.CurrentLanguage
                Select Case CurrentLang
                    Case "en", "en-US"
                        MsgBox("To change this standard transaction delete the entire definition line and enter a new standard transaction.", MsgBoxStyle.Information)
                    Case "de", "de-DE"
                        MsgBox("Standardbuchung ändern?" & ControlChars.NewLine & ControlChars.NewLine & "Löschen Sie diese Definition und geben Sie anschließend eine neue Standardbuchung ein.", MsgBoxStyle.Information)
                    Case Else
                        MsgBox("To change this standard transaction delete the entire definition line and enter a new standard transaction.", MsgBoxStyle.Information)
                End Select
                ' Reloads the entry fields from the row, so the user sees the stored values
                ' instead of the ones just typed.
                ShowDGVLineEntries()
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        StdTransDataGridView.CurrentRow.Cells(2).Value = Me.TextBoxDescription.Text.ToString
        If Me.AmountTextBox.Text <> String.Empty Then
            ' Written only when an amount is present, reformatted with F2 and without group
            ' separators; under en-US the field text "1,234.50" from the Validating handler is
            ' stored as "1234.50".
            StdTransDataGridView.CurrentRow.Cells(3).Value = Format(CDbl(AmountTextBox.Text), "F2")
        End If
        StdTransDataGridView.CurrentRow.Cells(4).Value = Me.TextBoxDebitAcc.Text
        StdTransDataGridView.CurrentRow.Cells(5).Value = Me.TextBoxCreditAcc.Text
        StdTransDataGridView.CurrentRow.Cells(6).Value = Me.TextBoxCCNumber.Text.ToString
        StdTransDataGridView.CurrentRow.Cells(7).Value = Me.ComboBoxCtrl.Text.ToString

        ' The save and the refill below reset the binding position, so it is saved here and
        ' restored afterwards to keep the same row current.
        Dim pos As Integer = Me.StdTransBindingSource.Position
        Me.StdTransBindingNavigatorSaveItem.PerformClick()
        Me.StdTransTableAdapter.FillByRowIndex(Me.DataSetStdTrans.StdTrans)
        Me.StdTransBindingSource.Position = pos
        Me.TextBoxDescription.Focus()

        ' The character is flagged only when one was chosen; RefreshComboBoxCtrl then rebuilds the
        ' list, so the character disappears from the choices.
        If Me.ComboBoxCtrl.Text.ToString <> String.Empty Then
            CharInUse(Me.ComboBoxCtrl.Text.ToString)
        End If

        RefreshComboBoxCtrl()
    End Sub

    ''' <summary>
    ''' Reloads the control character data and rebuilds the combo box list; errors are swallowed, so
    ''' on a failure the list keeps its previous entries.
    ''' </summary>
    Private Sub RefreshComboBoxCtrl()
        'remove newly used char from list from std trans define combo
        Try
            OleDbConnection1.Open()
            LoadDataSetCtrl()
            CreateCtrlKeyList()
        Catch ex As Exception

        Finally
            OleDbConnection1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets the flag to -1, which is True in Jet, through a positional parameter. The parameters
    ''' are cleared before and after, so the shared OleDbCommand1 carries no leftover parameters
    ''' into the other statements that reuse it.
    ''' </summary>
    Private Sub CharInUse(ByVal KeyChar As String)
        'set CharInUse to True (-1) for most recently used char
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            Dim strSQL As String = "UPDATE Ctrl SET CharInUse = -1 WHERE KeyChar = ?"

            OleDbCommand1.CommandText = strSQL
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("@KeyChar", KeyChar)
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binds the combo box to a new list: an empty first entry, so that "no character" can be
    ''' chosen, followed by the character in column 2 of each row whose flag in column 3 is False.
    ''' </summary>
    Private Sub CreateCtrlKeyList()
        'autocomplete for combobox
        Dim findString As String
        Dim acBox As New AutoCompleteStringCollection()
        acBox.Clear()
        findString = String.Empty

        ' Use a foreach loop to add the text of each control to a string.
        Dim r As DataRow ' CtrlTable row for variable r

        acBox.Add(String.Empty)
        For Each r In dsCtrl.Tables("Table1").Rows
            ' A flag stored as -1 converts to True and is skipped, while 0 converts to False and
            ' is listed; so characters flagged by CharInUse disappear, and those reset by
            ' ReleaseCharInUse come back.
            If r(3) = False Then
                acBox.Add(r(2).ToString) 'add all unused keys to autocomplete listbox
            End If
        Next

        ComboBoxCtrl.DataSource = acBox

    End Sub
    ''' <summary>
    ''' Adds two entries for each open cost center, "number name" and the name alone, so typing
    ''' either one completes. For a row with number 100 and name Sales this gives "100 Sales" and
    ''' "Sales", and ConvertCCNameToNumber turns both back into "100".
    ''' </summary>
    Private Sub CreateCCKeyList()
        'autocomplete for CC textbox
        Dim acBox As New AutoCompleteStringCollection()
        acBox.Clear()

        ' Use a foreach loop to add the text of each control to a string.
        Dim r As DataRow

        For Each r In dtCostCenters.Rows
            acBox.Add(r(2).ToString + " " + r(3).ToString)
            acBox.Add(r(3).ToString)
        Next

        TextBoxCCNumber.AutoCompleteCustomSource = acBox

    End Sub
    Private Sub LoadDataSetCostCenters()
        ' Fill adds rows to the existing typed table; Load is the only caller here.
        daCostCenters.Fill(dsCostCenters.CostCenters)
    End Sub

    Private Sub LoadDataSetChart()
        daChartAccounts.Fill(dsChartAccounts.TableChartAccounts)
    End Sub

    ''' <summary>
    ''' Builds a single autocomplete list that both the debit and the credit text box use.
    ''' </summary>
    Private Sub CreateChartKeyList()
        Dim findString As String
        Dim acBox As New AutoCompleteStringCollection()
        acBox.Clear()
        findString = String.Empty

        Dim r As DataRow

        For Each r In dtChartAccounts.Rows
            findString = r(4).ToString
            ' With late binding the string is compared numerically against 3, so only rows whose
            ' column 4 holds that value are offered.
            If findString = 3 Then
                ' Number and name are joined with two spaces; splitting on a single space still
                ' gives the number first, so "4000  Revenue" becomes "4000" in the Convert
                ' routines.
                acBox.Add(r(2).ToString + "  " + r(3).ToString)
                acBox.Add(r(3).ToString)
            End If
        Next

        TextBoxDebitAcc.AutoCompleteCustomSource = acBox
        TextBoxCreditAcc.AutoCompleteCustomSource = acBox

    End Sub

    ''' <summary>
    ''' Every save goes through this handler, through PerformClick. Validate runs the pending
    ''' control validation, EndEdit commits the current grid edit into the DataSet, and UpdateAll
    ''' writes all inserts, updates and deletes.
    ''' </summary>
    Private Sub StdTransBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StdTransBindingNavigatorSaveItem.Click
        Me.Validate()
        Me.StdTransBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.DataSetStdTrans)
    End Sub

#End Region

#Region "DataGridViewStdTrans Events"

    ''' <summary>
    ''' Inserts an empty row at the current position, so the rows below move down. RowIndex is then
    ''' renumbered from grid order, the table is saved and refilled in RowIndex order, and both the
    ''' scroll offset and the position are restored.
    ''' </summary>
    Private Sub ButtonInsertLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonInsertLine.Click
        'remember DGV First Displayed Scrolling Row Index
        Dim DGVScrollIndex As Integer = StdTransDataGridView.FirstDisplayedScrollingRowIndex

        'inserts a new line at the selected position
        Dim myDataTable As DataTable = Me.DataSetStdTrans.Tables(0)
        ' The row is created outside the Try, so the fallback insert below reuses the same row
        ' object.
        Dim myNewDataRow As DataRow = myDataTable.NewRow()
        Dim Index As Integer
        Try
            Index = Me.StdTransBindingSource.Position
            ' If the position is invalid, for example -1 in an empty table, InsertAt throws, and
            ' the Catch inserts at position + 1, which gives 0.
            myDataTable.Rows.InsertAt(myNewDataRow, Index)

            'set index to current position
            Me.StdTransBindingSource.Position = Index
        Catch ex As Exception
            'if error then insert after current selection
            Index = Me.StdTransBindingSource.Position + 1
            myDataTable.Rows.InsertAt(myNewDataRow, Index)
        End Try

        'now update RowIndex to reflect changes
        UpdateRowIndex()

        'update the table
        Try
            Me.TableAdapterManager.Connection.ConnectionString = strConnPW
            Me.StdTransBindingNavigatorSaveItem.PerformClick()
        Catch ex As Exception
            MsgBox("ButtonInsertLine_Click()" & vbLf & vbLf & ex.Message)
            ' If the save fails, the refill and the restores below are skipped, and the grid keeps
            ' the unsaved row.
            Exit Sub
        End Try

        'refill the table
        Try
            ' The refill in RowIndex order makes the grid match the numbers just written.
            Me.StdTransTableAdapter.FillByRowIndex(Me.DataSetStdTrans.StdTrans)
        Catch ex As Exception

        End Try

        'set DGV First Dispayed Scrolling Row Index to the original value
        Try
            ' Restoring can throw when the old index no longer exists; the error is ignored, and
            ' the grid keeps its own scroll offset.
            StdTransDataGridView.FirstDisplayedScrollingRowIndex = DGVScrollIndex
        Catch ex As Exception

        End Try

        'set Binding Source Position back to selected row
        Try
            StdTransBindingSource.Position = Index
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 and so on into cell 9 of each grid row in display order, so the next save
    ''' stores the visible order. For example, after inserting a row at position 1 among three rows,
    ''' the new row becomes 2 and the former rows 2 and 3 become 3 and 4.
    ''' </summary>
    Private Sub UpdateRowIndex()
        '================================================================
        'fill dgv rowindex field with row index according to home position
        '================================================================
        Dim dgvRow As DataGridViewRow
        Dim i As Integer = 0
        For Each dgvRow In StdTransDataGridView.Rows
            i = i + 1
            dgvRow.Cells(9).Value = i
        Next
    End Sub
    ''' <summary>
    ''' Removes the current row only when cells 2 to 7 are all empty, then renumbers and saves; a
    ''' filled row only produces a message. If the check throws, the code falls through to the save.
    ''' </summary>
    Private Sub ButtonDeleteLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDeleteLine.Click
        Try
            If StdTransDataGridView.CurrentRow.Cells(2).Value.ToString = String.Empty And StdTransDataGridView.CurrentRow.Cells(3).Value.ToString = String.Empty And StdTransDataGridView.CurrentRow.Cells(4).Value.ToString = String.Empty And StdTransDataGridView.CurrentRow.Cells(5).Value.ToString = String.Empty And StdTransDataGridView.CurrentRow.Cells(6).Value.ToString = String.Empty And StdTransDataGridView.CurrentRow.Cells(7).Value.ToString = String.Empty Then
                Me.StdTransBindingNavigator.DeleteItem.PerformClick()
                UpdateRowIndex()
            Else
                Dim CurrentLang As String = FORM_MAIN.CurrentLanguage
                Select Case CurrentLang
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

        Try
            Me.TableAdapterManager.Connection.ConnectionString = strConnPW
            Me.StdTransBindingNavigatorSaveItem.PerformClick()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Removes a filled definition after confirmation and puts a blank row in its place, so the
    ''' other rows keep their positions, then releases the row's control character. An empty row
    ''' returns at once.
    ''' </summary>
    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        'check if line is empty then do nothing
        Try
            If StdTransDataGridView.CurrentRow.Cells(2).Value.ToString = String.Empty And StdTransDataGridView.CurrentRow.Cells(3).Value.ToString = String.Empty And StdTransDataGridView.CurrentRow.Cells(4).Value.ToString = String.Empty And StdTransDataGridView.CurrentRow.Cells(5).Value.ToString = String.Empty And StdTransDataGridView.CurrentRow.Cells(6).Value.ToString = String.Empty And StdTransDataGridView.CurrentRow.Cells(7).Value.ToString = String.Empty Then
                Exit Sub
            End If
        Catch ex As Exception

        End Try

        'ask for confirmation, then delete the line
        Try

            Dim msg As String = String.Empty

            Dim CurrentLang As String = FORM_MAIN.CurrentLanguage
            Select Case CurrentLang
                Case "en", "en-EN"
                    msg = "Delete Standard Transaction?"
                Case "de", "de-DE"
                    msg = "Standardbuchung löschen?"
                Case Else
                    msg = "Delete Standard Transaction?"
            End Select

            ' Only OK goes on; Cancel leaves the row unchanged.
            Select Case MessageBox.Show(msg, "AccountServer", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.OK
                    'save char in "Ctrl" as "RemovedKey"
                    Dim removedchar As String = StdTransDataGridView.CurrentRow.Cells(7).Value.ToString

                    'delete current row
                    Try
                        ' The character has to be read before this line, because after the removal
                        ' the current row is a different one.
                        Me.StdTransBindingSource.RemoveCurrent()
                    Catch ex As Exception

                    End Try

                    'insert a new empty line in its place
                    Try
                        ' Runs ButtonInsertLine_Click, which inserts the blank row where the
                        ' removed one was, renumbers, saves and refills.
                        Call ButtonInsertLine.PerformClick()
                    Catch ex As Exception

                    End Try

                    'current or new index at last entry
                    Dim pos As Integer = Me.StdTransBindingSource.Position

                    'update table
                    Me.StdTransBindingNavigatorSaveItem.PerformClick()

                    'refill and binding navigator to current(new index)
                    Me.StdTransTableAdapter.FillByRowIndex(Me.DataSetStdTrans.StdTrans)
                    ' The position after the insert is restored, so the blank replacement row
                    ' stays current.
                    Me.StdTransBindingSource.Position = pos
                    Me.TextBoxDescription.Focus()

                    ReleaseCharInUse(removedchar) 'if removed line contained bound key char then release it
                    ' Empties the entry fields, so the deleted values cannot be entered again
                    ' straight away by pressing OK.
                    ClearDataLine()
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Empties the six entry fields; called after a deletion and after a column header click.
    ''' </summary>
    Private Sub ClearDataLine()

        Me.TextBoxDescription.Text = String.Empty
        Me.AmountTextBox.Text = String.Empty
        Me.TextBoxDebitAcc.Text = String.Empty
        Me.TextBoxCreditAcc.Text = String.Empty
        Me.TextBoxCCNumber.Text = String.Empty
        Me.ComboBoxCtrl.Text = String.Empty

    End Sub
    ''' <summary>
    ''' Clears the flag for the given character through a parameter. The reloads in Finally always
    ''' rebuild the combo box list, so the freed character can be picked again even if the update
    ''' failed.
    ''' </summary>
    Private Sub ReleaseCharInUse(ByVal KeyChar As String)
        'set CharInUse to false (0) for deleted char
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            Dim strSQL As String = "UPDATE Ctrl SET CharInUse = 0 WHERE KeyChar = ?"

            OleDbCommand1.CommandText = strSQL
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("@KeyChar", KeyChar)
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
            ' The reload runs after the connection has been closed, and its errors are shown
            ' separately from those of the update.
            Try
                LoadDataSetCtrl()
                CreateCtrlKeyList()
                LoadDataSetLinkedAccounts()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Try

    End Sub

#Region "KeyPress, Vaidating, Keydown Events"

#Region "Amount Textbox Events"

    ''' <summary>
    ''' Enter moves the focus along the entry line: Description, Amount, Debit, Credit, Cost Center,
    ''' Ctrl and finally the OK button.
    ''' </summary>
    Private Sub AmountTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AmountTextBox.KeyDown
        Select Case e.KeyCode

            Case Keys.Enter
                Me.TextBoxDebitAcc.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Only backspace, comma, period and digits pass; any other key is marked handled and not
    ''' inserted.
    ''' </summary>
    Private Sub AmountTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AmountTextBox.KeyPress
        'restrict key entries to numbers ".", ",", Chr8 (delete)

        Dim KeyAscii As Integer = Convert.ToInt32(e.KeyChar)

        Select Case KeyAscii
            Case 8 'Bs
            Case 44 ',comma
            Case 46 '.
            Case 48 To 57 '0-9
            Case Else
                e.Handled = True
        End Select

        'format input for language culture
        Select Case My.Settings.ForceAmountSeparator
            Case True
                Try
                    Dim decimalseparator As String = My.Application.Culture.NumberFormat.NumberDecimalSeparator.ToString
                    If decimalseparator = "," Then
                        If CStr(e.KeyChar) = "." Then
                            e.KeyChar = Chr(44) 'replace with ,
                        End If
                    ElseIf decimalseparator = "." Then
                        If CStr(e.KeyChar) = "," Then
                            e.KeyChar = Chr(46) 'replace with .
                        End If
                    End If
                Catch ex As Exception

                End Try
            Case False
                'do nothing
        End Select

    End Sub

    ''' <summary>
    ''' An empty amount is accepted. Otherwise each character must be a digit, "," or "."; the first
    ''' other character is selected and focus is kept. Text that passes is converted with CDec under
    ''' the current culture and shown in N2 format, so "1234.5" becomes "1,234.50" under en-US.
    ''' </summary>
    Private Sub AmountTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AmountTextBox.Validating
        'Amount may only contain "." or ",", digits
        'finaly convert to decimal
        'let try fail on invalid conversion to decimal and ask for reentry.

        Dim msg As String = String.Empty
        Dim msg2 As String = String.Empty

        Dim CurrentLang As String = FORM_MAIN.CurrentLanguage
        Select Case CurrentLang
            Case "en", "en-US"
                msg = "Please enter a valid Amount!"
                msg2 = "Please use proper amount format!" & ControlChars.NewLine & "Consider language specific settings."
            Case "de", "de-DE"
                msg = "Bitte geben Sie einen gültigen Betrag ein!"
                msg2 = "Bitte beachten Sie die landesspezifische Zahlenformatierung"
            Case Else
                msg = "Please enter a valid Amount!"
                msg2 = "Please use proper amount format!" & ControlChars.NewLine & "Consider language specific settings."
        End Select

        'leave empty input
        If AmountTextBox.Text = String.Empty Then
            Exit Sub
        End If

        Dim amt As String = Me.AmountTextBox.Text
        Dim amtLength As Integer = amt.Length - 1
        Dim findString As String
        Dim res As Boolean

        For i = 0 To amtLength

            ' extract one letter of the string
            findString = CStr(amt.Chars(i))
            'check if letter is a digit or "," or "."
            res = findString Like "#" Or findString Like "," Or findString Like "."
            'if not a number or "," or "." then display error message and exit sub
            If Not res Then
                MsgBox(msg, MsgBoxStyle.Exclamation)
                e.Cancel = True
                AmountTextBox.Focus()
                ' Highlights the offending character; for "12a4" the "a" at index 2 is selected.
                AmountTextBox.SelectionStart = i
                AmountTextBox.SelectionLength = 1
                Exit For
            End If
        Next

        'amount input is valid at this stage:
        'before updating the table make sure text can be converted to decimal
        Try
            ' res holds the result for the last character checked; after an Exit For it is False,
            ' so the conversion runs only when every character passed.
            If res Then
                ' Text made only of allowed characters can still fail here, for example "..",
                ' which leads to the Catch.
                Dim amtConv As Decimal = CDec(AmountTextBox.Text)
                'display amount in local currency format
                Me.AmountTextBox.Text = Format(amtConv, "N2")
            End If
        Catch ex As Exception
            ' e.Cancel is set here too, so the user cannot leave the field with unreadable text.
            MsgBox(msg2, MsgBoxStyle.Information)
            e.Cancel = True
            Me.AmountTextBox.Focus()
        End Try

    End Sub
#End Region

#Region "Textbox Std Trans Events"

    Private Sub TextBoxDebitAcc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDebitAcc.KeyDown
        Select Case e.KeyCode

            Case Keys.Enter
                Me.TextBoxCreditAcc.Focus()
        End Select
    End Sub
    Private Sub TextBoxCreditAcc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCreditAcc.KeyDown
        Select Case e.KeyCode

            Case Keys.Enter
                Me.TextBoxCCNumber.Focus()
        End Select
    End Sub
    Private Sub TextBoxCCNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCCNumber.KeyDown
        Select Case e.KeyCode

            Case Keys.Enter
                Me.ComboBoxCtrl.Focus()
        End Select
    End Sub
    Private Sub ComboBoxCtrl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxCtrl.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ButtonOK.Focus()
        End Select
    End Sub
    Private Sub TextBoxDescription_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDescription.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Me.AmountTextBox.Focus()
        End Select
    End Sub
    Private Sub TextBoxDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxDescription.KeyPress
        'exclude "'" char from Description field so it isn't corrupting update and insert SQL statements
        If CStr(e.KeyChar) = "'" Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Both popups are tried on every click; each one first closes its previous instance and then
    ''' shows itself only for its own columns, 4 and 5 for accounts and 6 for the cost center.
    ''' </summary>
    Private Sub StdTransDataGridView_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StdTransDataGridView.CellClick
        'this is for the MouseEvent in this form. this is to show which CC is which in the list of CCs
        'when a cell in the CC column is clicked, display the cost center name to the user
        Try
            ShowAccountInfo()
        Catch ex As Exception

        End Try
        Try
            ShowCCInfo()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Closes and disposes the previous popup, so the default form instance used below is a fresh
    ''' one. Clicking any other column therefore just closes an open cost center popup.
    ''' </summary>
    Private Sub ShowCCInfo()
        Try
            DialogShowCCInfo.Close()
            DialogShowCCInfo.Dispose()
        Catch ex As Exception

        End Try
        Dim CCNr As String = String.Empty
        Dim CCName As String
        Dim CCStatus As String

        Dim ColIndex As Integer = StdTransDataGridView.CurrentCell.ColumnIndex

        Select Case ColIndex

            Case 6 'concerns only Displayed colum index not real one.
                CCNr = Me.StdTransDataGridView.CurrentRow.Cells(6).Value.ToString 'cell 6 = CCNR, 7 = Control
                If CCNr = String.Empty Then Exit Sub


                Dim strKeyCC As String = String.Empty
                CCName = String.Empty
                CCStatus = String.Empty

                Dim r As DataRow
                ' Looks the number up in column 1 of dsCostCenter and takes the name from column 2
                ' and the status from column 5; if nothing matches, the popup still shows the
                ' number, with an empty name and status.
                For Each r In dsCostCenter.Tables("Table1").Rows
                    strKeyCC = r(1).ToString
                    If strKeyCC = CCNr Then
                        CCName = r(2).ToString
                        CCStatus = r(5).ToString
                        Exit For
                    End If
                Next

                'warning in language of menu
                Dim CurrentLang As String = FORM_MAIN.CurrentLanguage
                Select Case CurrentLang
                    Case "en", "en-US"
                        DialogShowCCInfo.LabelCCName.Text = "Name:  " + CCName
                        DialogShowCCInfo.LabelStatus.Text = "Status:  " + CCStatus
                        DialogShowCCInfo.Text = "Cost Center: " + CCNr
                    Case "de", "de-DE"
                        DialogShowCCInfo.LabelCCName.Text = "Name:  " + CCName
                        DialogShowCCInfo.LabelStatus.Text = "Status:  " + CCStatus
                        DialogShowCCInfo.Text = "Kostenstelle: " + CCNr
                    Case Else
                        DialogShowCCInfo.LabelCCName.Text = "Name:  " + CCName
                        DialogShowCCInfo.LabelStatus.Text = "Status:  " + CCStatus
                        DialogShowCCInfo.Text = "Cost Center: " + CCNr
                End Select

                DialogShowCCInfo.Show()
        End Select
    End Sub
    ''' <summary>
    ''' Copies the clicked row into the entry fields and puts the focus at the start of the entry
    ''' line.
    ''' </summary>
    Private Sub StdTransDataGridView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StdTransDataGridView.Click
        'when clicking on a line in grid then automatically load the line data and let 1st textbox gain focus
        ShowDGVLineEntries()
        Me.TextBoxDescription.Focus()
    End Sub
    ''' <summary>
    ''' The amount is shown in N2 format when it parses, otherwise as stored; an empty amount fails
    ''' CDbl and is shown empty. The whole copy is skipped when there is no current row.
    ''' </summary>
    Private Sub ShowDGVLineEntries()
        Try

            Me.TextBoxDescription.Text = Me.StdTransDataGridView.CurrentRow.Cells(2).Value.ToString
            Try
                Me.AmountTextBox.Text = Format(CDbl(Me.StdTransDataGridView.CurrentRow.Cells(3).Value.ToString), "N2")
            Catch ex As Exception
                Me.AmountTextBox.Text = Me.StdTransDataGridView.CurrentRow.Cells(3).Value.ToString
            End Try

            Me.TextBoxDebitAcc.Text = Me.StdTransDataGridView.CurrentRow.Cells(4).Value.ToString
            Me.TextBoxCreditAcc.Text = Me.StdTransDataGridView.CurrentRow.Cells(5).Value.ToString
            Me.TextBoxCCNumber.Text = Me.StdTransDataGridView.CurrentRow.Cells(6).Value.ToString
            Me.ComboBoxCtrl.Text = Me.StdTransDataGridView.CurrentRow.Cells(7).Value.ToString
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Uses the number in cell 4 for a debit column click or in cell 5 for a credit column click,
    ''' and looks it up in column 2 of the chart table, taking the name from column 3 and the class
    ''' from column 6. Unknown numbers still show the popup, with empty name and class.
    ''' </summary>
    Private Sub ShowAccountInfo()
        'this is for the MouseEvent in this form. this is to show which account is which in the list of accounts
        'when a cell in the account column is clicked, display the account name to the user

        Try
            DialogShowAccountInfo.Close()
            DialogShowAccountInfo.Dispose()
        Catch ex As Exception

        End Try
        Dim ColIndex As Integer = StdTransDataGridView.CurrentCell.ColumnIndex
        Dim AccNr As String = String.Empty
        Dim AccName As String
        Dim AccClass As String

        Select Case ColIndex

            Case 4 'concerns only Displayed colum index not real one.
                AccNr = Me.StdTransDataGridView.CurrentRow.Cells(4).Value.ToString
            Case 5 'concerns only Displayed colum index not real one.
                AccNr = Me.StdTransDataGridView.CurrentRow.Cells(5).Value.ToString
            Case Else
                Exit Sub
        End Select
        If AccNr = String.Empty Then Exit Sub

        Dim strKey As String = String.Empty

        AccName = String.Empty
        AccClass = String.Empty

        Dim r As DataRow
        For Each r In dsChartAccounts.Tables(0).Rows
            strKey = r(2).ToString
            If strKey = AccNr Then
                AccName = r(3).ToString
                AccClass = r(6).ToString
                Exit For
            End If
        Next

        'warning in language of menu
        Dim CurrentLang As String = FORM_MAIN.CurrentLanguage
        Select Case CurrentLang
            Case "en", "en-US"
                DialogShowAccountInfo.LabelAccountName.Text = "Name:  " + AccName
                DialogShowAccountInfo.LabelAccountClass.Text = "Class:  " + AccClass
                DialogShowAccountInfo.Text = "Account: " + AccNr
            Case "de", "de-DE"
                DialogShowAccountInfo.LabelAccountName.Text = "Name:  " + AccName
                DialogShowAccountInfo.LabelAccountClass.Text = "Kontoklasse:  " + AccClass
                DialogShowAccountInfo.Text = "Konto: " + AccNr
            Case Else
                DialogShowAccountInfo.LabelAccountName.Text = "Name:  " + AccName
                DialogShowAccountInfo.LabelAccountClass.Text = "Class:  " + AccClass
                DialogShowAccountInfo.Text = "Account: " + AccNr
        End Select

        DialogShowAccountInfo.Show()

    End Sub
#End Region

#Region "Validate debit and credit account number"
    'Validate Debit/Credit Account numbers and lookup number for name if used 

    Private Sub ComboBoxCtrl_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxCtrl.Validating
        ' An empty combo box means the definition has no control character and is accepted.
        If ComboBoxCtrl.Text = String.Empty Then
            Exit Sub
        Else
            ' Upper-casing first lets "a" pass the [A-Z] test as "A"; the stored character is
            ' therefore always upper case.
            Me.ComboBoxCtrl.Text = ComboBoxCtrl.Text.ToUpper

            Dim ctrlText As String = Me.ComboBoxCtrl.Text
            Dim lettersinstring As Integer = ComboBoxCtrl.Text.Length - 1
            Dim i As Integer
            Dim findString As String
            Dim res As Boolean
            'test if all character are letters
            For i = 0 To lettersinstring

                ' extract one letter of the string
                findString = CStr(ctrlText.Chars(i))
                res = findString Like "[A-Z]"
                If res = False Then
                    Dim CurrentLang As String = FORM_MAIN.CurrentLanguage
                    Select Case CurrentLang
                        Case "en", "en-US"
                            MsgBox("Please use only characters A-Z!", MsgBoxStyle.Information)
                        Case "de", "de-DE"
                            MsgBox("Die Buchstaben A-Z können verwendet werden!", MsgBoxStyle.Information)
                        Case Else
                            MsgBox("Please use only characters A-Z!", MsgBoxStyle.Information)
                    End Select
                    ' Only the first bad character is reported; the in-use check below still runs
                    ' after the cancel.
                    e.Cancel = True
                    Exit For
                End If
            Next
            'now check if char is in use
            'if the char equals the one of the current row nothing has changed
            Try
                ' If the character is unchanged from the current row it is accepted, because the
                ' row's own flag would otherwise mark it as in use.
                If ComboBoxCtrl.Text.ToString = StdTransDataGridView.CurrentRow.Cells(7).Value.ToString Then Exit Sub
            Catch ex As Exception

            End Try

            Dim strKey As String = String.Empty
            Dim CharInUse As Short = 0
            Dim blnCharInUse As Boolean = False

            For Each r As DataRow In dsCtrl.Tables("Table1").Rows
                strKey = r(2).ToString
                ' The flag is read into a Short; True converts to -1 in the comparison, so a
                ' stored -1 counts as in use and 0 does not.
                CharInUse = r(3)
                If strKey = ComboBoxCtrl.Text.ToString And CharInUse = True Then
                    blnCharInUse = True
                    Exit For
                End If
            Next
            If blnCharInUse = True Then
                Dim CurrentLang As String = FORM_MAIN.CurrentLanguage
                Select Case CurrentLang
                    Case "en", "en-US"
                        MsgBox("This character is already in use!", MsgBoxStyle.Information)
                    Case "de", "de-DE"
                        MsgBox("Dieser Buchstabe wird bereits verwendet!", MsgBoxStyle.Information)
                    Case Else
                        MsgBox("This character is already in use!", MsgBoxStyle.Information)
                End Select
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty is allowed. Otherwise the text is first turned into an account number, then it must
    ''' match column 2 of a loaded account, or focus is kept.
    ''' </summary>
    Private Sub TextBoxDebitAcc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBoxDebitAcc.Validating
        If TextBoxDebitAcc.Text = String.Empty Then Exit Sub
        'Convert left account name into number
        Me.ConvertDebitAccNameToNumber()

        'Beginn Validate Transaction Account Number/Name

        Dim strKey As String = String.Empty
        Dim blnHit As Boolean = False

        For Each r As DataRow In dtChartAccounts.Rows
            strKey = r(2).ToString
            If strKey = TextBoxDebitAcc.Text.ToString Then
                blnHit = True
                Exit For
            End If
        Next
        If blnHit = False Then
            Dim CurrentLang As String = FORM_MAIN.CurrentLanguage
            Select Case CurrentLang
                Case "en", "en-US"
                    MsgBox("This account does not exist!", MsgBoxStyle.Information)
                Case "de", "de-DE"
                    MsgBox("Dieses Konto existiert nicht!", MsgBoxStyle.Information)
                Case Else
                    MsgBox("This account does not exist!", MsgBoxStyle.Information)
            End Select
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' An exact match on the account name, column 3, is replaced by the number in column 2. Any
    ''' other text keeps its first space-separated part, so "4000  Revenue" gives "4000", and "Petty
    ''' cash" gives "Petty", which then fails validation.
    ''' </summary>
    Private Sub ConvertDebitAccNameToNumber()
        Dim strKeyName As String = TextBoxDebitAcc.Text.ToString
        If strKeyName = String.Empty Then Exit Sub
        Dim r As DataRow
        For Each r In dtChartAccounts.Rows
            If r(3).ToString = strKeyName Then
                Me.TextBoxDebitAcc.Text = r(2).ToString
                Exit Sub
            End If
        Next
        ' The declared size does not matter, because Split returns a new array that always has at
        ' least one element.
        Dim split(1) As String
        'split accountnumber and name
        split = strKeyName.Split(" "c)

        Me.TextBoxDebitAcc.Text = split(0)
    End Sub

    ''' <summary>
    ''' Same rules as the debit field, applied to the credit account.
    ''' </summary>
    Private Sub TextBoxCreditAcc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBoxCreditAcc.Validating
        If TextBoxCreditAcc.Text = String.Empty Then Exit Sub
        'Convert left account name into number
        Me.ConvertCreditAccNameToNumber()

        'Beginn Validate Transaction Account Number/Name

        Dim strKey As String = String.Empty
        Dim blnHit As Boolean = False

        For Each r As DataRow In dtChartAccounts.Rows
            strKey = r(2).ToString
            If strKey = TextBoxCreditAcc.Text.ToString Then
                blnHit = True
                Exit For
            End If
        Next

        If blnHit = False Then
            Dim CurrentLang As String = FORM_MAIN.CurrentLanguage
            Select Case CurrentLang
                Case "en", "en-US"
                    MsgBox("This account does not exist!", MsgBoxStyle.Information)
                Case "de", "de-DE"
                    MsgBox("Dieses Konto existiert nicht!", MsgBoxStyle.Information)
                Case Else
                    MsgBox("This account does not exist!", MsgBoxStyle.Information)
            End Select
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Same conversion as ConvertDebitAccNameToNumber, applied to the credit field.
    ''' </summary>
    Private Sub ConvertCreditAccNameToNumber()
        Dim strKeyName As String = TextBoxCreditAcc.Text.ToString
        If strKeyName = String.Empty Then Exit Sub
        Dim r As DataRow
        For Each r In dtChartAccounts.Rows
            If r(3).ToString = strKeyName Then
                Me.TextBoxCreditAcc.Text = r(2).ToString
                Exit Sub
            End If
        Next

        Dim split(1) As String
        'split accountnumber and name
        split = strKeyName.Split(" "c)

        Me.TextBoxCreditAcc.Text = split(0)
    End Sub

    ''' <summary>
    ''' Converts a picked name or "number name" entry to the number, then requires that number among
    ''' the loaded cost centers; the message box title is the prefix followed by the number.
    ''' </summary>
    Private Sub TextBoxCCNumber_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBoxCCNumber.Validating
        'Convert left cost center name into number
        Dim strValNr As String
        Dim msg As String = String.Empty
        Dim msg2 As String = String.Empty

        Dim CurrentLang As String = FORM_MAIN.CurrentLanguage
        Select Case CurrentLang
            Case "en", "en-US"
                msg = "This Cost Center does not exist or has already been closed!"
                msg2 = "Cost Center "
            Case "de", "de-DE"
                msg = "Diese Kostenstelle existiert nicht oder wurde bereits geschlossen!"
                msg2 = "Kostenstelle "
            Case Else
                msg = "This Cost Center does not exist or has already been closed!"
                msg2 = "Cost Center "
        End Select

        Call ConvertCCNameToNumber() 'if cost center name then convert into number

        'beginn validate cost center number/name

        strValNr = Me.TextBoxCCNumber.Text.ToString

        ' An empty cost center is allowed and is not checked.
        If strValNr <> String.Empty Then
            'does CC number exist in CostCenters
            If Not CostCenterNumberExists(strValNr) Then
                MsgBox(msg, MsgBoxStyle.Information, msg2 + strValNr)
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' An exact name match, column 3, becomes the number in column 2; otherwise the first
    ''' space-separated part is kept, so "100 Sales" gives "100".
    ''' </summary>
    Private Sub ConvertCCNameToNumber()
        Dim strKeyName As String = TextBoxCCNumber.Text.ToString
        If strKeyName = "" Then Exit Sub
        Dim r As DataRow
        For Each r In dtCostCenters.Rows
            If r(3).ToString = strKeyName Then
                Me.TextBoxCCNumber.Text = r(2).ToString
                Exit Sub
            End If
        Next

        Dim split(1) As String
        split = strKeyName.Split(" "c)

        Me.TextBoxCCNumber.Text = split(0)
    End Sub

    ''' <summary>
    ''' Scans the loaded cost centers for the number in column 2. Because the adapter loads only
    ''' open cost centers, a closed one returns False, which matches the "closed" wording of the
    ''' message.
    ''' </summary>
    Private Function CostCenterNumberExists(ByVal CCNumberToCheck) As Boolean
        'take currentheader number and test if it exists
        Dim intcounter As Boolean = False
        For Each r As DataRow In dtCostCenters.Rows
            If r(2).ToString = CCNumberToCheck Then
                intcounter = True
                Exit For
            End If
        Next
        CostCenterNumberExists = intcounter
    End Function
#End Region

#End Region

#End Region

    ''' <summary>
    ''' A header click clears the selection and the entry fields and renumbers RowIndex from the
    ''' order the grid shows at that moment, which the next save stores.
    ''' </summary>
    Private Sub StdTransDataGridView_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles StdTransDataGridView.ColumnHeaderMouseClick
        StdTransDataGridView.ClearSelection()
        UpdateRowIndex()
        ClearDataLine()
    End Sub

    Private Sub StdTransDataGridView_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles StdTransDataGridView.MouseEnter
        'when mouse enters in DGV then capture scroll wheel event
        DGVMouseEntered = True
    End Sub

    Private Sub StdTransDataGridView_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles StdTransDataGridView.MouseLeave
        'when mouse leaves DGV then stop capturing mouse whell event
        DGVMouseEntered = False
    End Sub

    ''' <summary>
    ''' Each wheel notch over the grid moves the first displayed row by 3. Going below row 0 throws
    ''' and is set to 0, so with row 2 shown first, scrolling up goes to 0; going past the end is
    ''' ignored.
    ''' </summary>
    Private Sub DialogStdTransDefine_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
        Try
            If DGVMouseEntered Then
                If e.Delta > 0 Then
                    'scroll up
                    Try
                        StdTransDataGridView.FirstDisplayedScrollingRowIndex = StdTransDataGridView.FirstDisplayedScrollingRowIndex - 3
                    Catch ex As Exception
                        StdTransDataGridView.FirstDisplayedScrollingRowIndex = 0
                    End Try
                End If
                If e.Delta < 0 Then
                    'scroll down
                    Try
                        StdTransDataGridView.FirstDisplayedScrollingRowIndex = StdTransDataGridView.FirstDisplayedScrollingRowIndex + 3
                    Catch ex As Exception

                    End Try
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The new value of a horizontal scroll is set to 0, keeping the grid at its left edge.
    ''' </summary>
    Private Sub StdTransDataGridView_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles StdTransDataGridView.Scroll
        If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
            e.NewValue = 0
        End If
    End Sub

End Class
