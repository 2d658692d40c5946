' Maintains a grid of tax-receivable definition lines in a Windows Forms dialog. Each line pairs a
' percentage with a payable account, an optional control letter, a sales or turnover account and a
' linked flag. Clicking a row copies it into the entry boxes below the grid; Validating handlers
' check those boxes against the chart of accounts, foreign-currency accounts, control letters and
' linked accounts; ButtonOK writes them into the current row, saves through the navigator's save
' item and reloads the table. Setting a line marks its letter and sales account as used in the
' Ctrl and LinkedAccounts tables, and deleting a line releases them. All direct SQL helpers share
' OleDbConnection1 and OleDbCommand1, opening the connection only when closed and closing it in
' Finally.
Option Explicit On
Imports System.Data.DataTable, System.Data.OleDb

Public Class DialogVATReceivable
    ''' <summary>
    ''' Read once when the form is built; Load reads it again and hands it to OleDbConnection1 and
    ''' TableAdapterManager.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW()
    Dim dsChartAccounts As New DataSetChartAccounts
    ''' <summary>
    ''' Refers to the table inside dsChartAccounts, so rows that LoadDataSetChart fills through
    ''' daChartAccounts show up here without a second fill.
    ''' </summary>
    Dim dtChartAccounts As DataTable = dsChartAccounts.TableChartAccounts
    ''' <summary>
    ''' Skips accounts with an empty number. The adapter has its own connection string and does not
    ''' use OleDbConnection1.
    ''' </summary>
    Dim daChartAccounts As New OleDbDataAdapter("SELECT * FROM TableChartAccounts WHERE AccountNumber <>''", strConnPW)
    ''' <summary>
    ''' Set by the grid's MouseEnter and MouseLeave handlers; the form's MouseWheel handler scrolls
    ''' the grid only while it is True.
    ''' </summary>
    Dim DGVMouseEntered As Boolean = False

    ''' <summary>
    ''' Resets the five entry controls; called after a line is deleted and when a column header is
    ''' clicked.
    ''' </summary>
    Private Sub ClearDataLine()
        TextBoxPercent.Text = String.Empty
        TextBoxVATPayable.Text = String.Empty
        ComboBoxCtrl.Text = String.Empty
        TextBoxSales.Text = String.Empty
        CheckBoxLinked.CheckState = CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' Save and clean-up each have their own Try. A failed save is reported and the form stays
    ''' open, so the pending edits are kept.
    ''' </summary>
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Try
            TableAdapterManager.Connection.ConnectionString = strConnPW
            VATReceivableBindingNavigatorSaveItem.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Runs only after a successful save, so the rebuild copies the saved rows. Its errors are
        ' swallowed so the form still closes.
        Try
            VATReceivableCleanUp()
        Catch ex As Exception

        End Try
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes 1..N into column 7 in the grid's current row order, so the stored row index follows
    ''' what the user sees. For example, rows A, B, C with a blank row inserted after A become A=1,
    ''' blank=2, B=3, C=4.
    ''' </summary>
    Private Sub UpdateRowIndex()
        Dim Row As DataGridViewRow
        Dim LineCount As Integer = 0
        For Each Row In VATReceivableDataGridView.Rows
            LineCount += 1
            Row.Cells(7).Value = LineCount
        Next
    End Sub

    ''' <summary>
    ''' Inserts a blank line at the current position, renumbers, saves, reloads, and then restores
    ''' the previous scroll offset and selection.
    ''' </summary>
    Private Sub ButtonInsertLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsertLine.Click
        ' Captured before the insert and reload, because both change the grid's first visible row.
        Dim iRowScrollIndex As Integer = VATReceivableDataGridView.FirstDisplayedScrollingRowIndex
        Dim DataTableVATReceivable As DataTable = Me.DataSetVATReceivable.Tables(0)
        Dim DataRowVATReceivable As DataRow = DataTableVATReceivable.NewRow()
        Dim iRowPosition As Integer
        ' When the table is empty, Position is -1 and InsertAt rejects a negative index. The retry
        ' uses Position + 1, which is 0, so the first line goes at the top.
        Try
            iRowPosition = VATReceivableBindingSource.Position
            DataTableVATReceivable.Rows.InsertAt(DataRowVATReceivable, iRowPosition)
            VATReceivableBindingSource.Position = iRowPosition
        Catch ex As Exception
            iRowPosition = VATReceivableBindingSource.Position + 1
            DataTableVATReceivable.Rows.InsertAt(DataRowVATReceivable, iRowPosition)
        End Try
        ' Must run before the save so the new row indexes are written along with the new row.
        UpdateRowIndex()
        ' A failed save shows the error and stops here; the table is not reloaded, so the unsaved
        ' insert stays visible.
        Try
            TableAdapterManager.Connection.ConnectionString = strConnPW
            VATReceivableBindingNavigatorSaveItem.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Each restore step has its own Try, so a scroll index or position that is out of range
        ' after the reload does not block the other step.
        Try
            VATReceivableTableAdapter.FillByRowIndex(Me.DataSetVATReceivable.VATReceivable)
        Catch ex As Exception

        End Try
        Try
            VATReceivableDataGridView.FirstDisplayedScrollingRowIndex = iRowScrollIndex
        Catch ex As Exception

        End Try
        Try
            VATReceivableBindingSource.Position = iRowPosition
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared save routine; other handlers reach it through PerformClick. Validate runs the focused
    ''' box's validation, EndEdit commits the current row's edit, and UpdateAll then writes every
    ''' insert, update and delete in the dataset.
    ''' </summary>
    Private Sub VATReceivableBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VATReceivableBindingNavigatorSaveItem.Click
        Me.Validate()
        Me.VATReceivableBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.DataSetVATReceivable)
    End Sub

    ''' <summary>
    ''' Removes the current line only when both its percent cell and payable-account cell are empty,
    ''' then renumbers and saves.
    ''' </summary>
    Private Sub ButtonDeleteLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteLine.Click
        Try
            ' DBNull converts to an empty string, so cells that were never filled count as empty.
            ' Any exception, for example when there is no current row, is swallowed and the save
            ' below still runs.
            If VATReceivableDataGridView.CurrentRow.Cells(1).Value.ToString = String.Empty And VATReceivableDataGridView.CurrentRow.Cells(2).Value.ToString = String.Empty Then
                VATReceivableBindingNavigator.DeleteItem.PerformClick()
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
                ' Leaves before the save, so refusing a delete writes nothing.
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        Try
            TableAdapterManager.Connection.ConnectionString = strConnPW
            VATReceivableBindingNavigatorSaveItem.PerformClick()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes the entry boxes into the current grid row only when that row has no percentage yet. A
    ''' filled line cannot be edited; it must be deleted and entered again.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Dim SelectedRow As Integer

        Try
            ' A row that already has a definition is shown back in the entry boxes, so any typed
            ' changes are discarded.
            If VATReceivableDataGridView.CurrentRow.Cells(1).Value.ToString <> String.Empty Then
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        MsgBox("To change this definition delete the entire definition line and enter a new definition.", MsgBoxStyle.Information)
                    Case "de", "de-DE"
                        MsgBox("Definition ändern?" & vbLf & vbLf & "Löschen Sie diese Definition und geben Sie anschließend eine neue Definition ein.", MsgBoxStyle.Information)
                    Case Else
                        MsgBox("To change this definition delete the entire definition line and enter a new definition.", MsgBoxStyle.Information)
                End Select
                ShowDGVLineEntries()
                Exit Sub
            End If
        Catch ex As Exception
            ' With no current row, or when the cell value is Nothing, nothing is written.
            Exit Sub
        End Try
        ' Percent, payable account and sales account are all required. Focus goes to the first
        ' missing field among percent and payable; when only the sales account is missing, the
        ' message is shown without moving focus.
        If TextBoxPercent.Text = String.Empty Or TextBoxVATPayable.Text = String.Empty Or TextBoxSales.Text = String.Empty Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MsgBox("Please complete definition!", MsgBoxStyle.Information)
                Case "de", "de-DE"
                    MsgBox("Bitte Definition vervollständigen!", MsgBoxStyle.Information)
                Case Else
                    MsgBox("Please complete definition!", MsgBoxStyle.Information)
            End Select
            If TextBoxPercent.Text = String.Empty Then
                TextBoxPercent.Focus()
                Exit Sub
            End If
            If TextBoxVATPayable.Text = String.Empty Then
                TextBoxVATPayable.Focus()
                Exit Sub
            End If
        Else
            ' CSng follows the current culture. Text that cannot be converted raises
            ' InvalidCastException, which keeps the user in the percent box and writes nothing to
            ' the row.
            Try
                VATReceivableDataGridView.CurrentRow.Cells(1).Value = CSng(TextBoxPercent.Text.ToString)
            Catch ex As InvalidCastException
                MsgBox(ex.Message)
                TextBoxPercent.Focus()
                Exit Sub
            End Try
            VATReceivableDataGridView.CurrentRow.Cells(2).Value = TextBoxVATPayable.Text.ToString
            VATReceivableDataGridView.CurrentRow.Cells(3).Value = ComboBoxCtrl.Text.ToString
            VATReceivableDataGridView.CurrentRow.Cells(4).Value = TextBoxSales.Text.ToString
            ' Stores the CheckState value in the linked column.
            VATReceivableDataGridView.CurrentRow.Cells(5).Value = CheckBoxLinked.CheckState
            ' Saved because FillByRowIndex rebuilds the table and resets the binding position.
            SelectedRow = VATReceivableBindingSource.Position
            VATReceivableBindingNavigatorSaveItem.PerformClick()
            VATReceivableTableAdapter.FillByRowIndex(Me.DataSetVATReceivable.VATReceivable)
            VATReceivableBindingSource.Position = SelectedRow
            TextBoxPercent.Focus()
            ' Runs after the save. It marks the chosen letter as used and records the sales
            ' account in LinkedAccounts, so later validation rejects them for other lines.
            If ComboBoxCtrl.Text.ToString <> String.Empty Then
                CharInUse(ComboBoxCtrl.Text.ToString)
            End If
            If TextBoxSales.Text.ToString <> String.Empty Then
                LinkedAccounts(TextBoxSales.Text.ToString)
            End If
            ' Rebuilds the letter list so the letter just taken no longer appears in the combo
            ' box.
            RefreshComboBoxCtrl()
            TextBoxPercent.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the control-letter data, rebuilds the combo box list from dsCtrl and reloads the
    ''' linked accounts, all while OleDbConnection1 is open. Errors are swallowed, and the
    ''' connection is always closed.
    ''' </summary>
    Private Sub RefreshComboBoxCtrl()
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            LoadDataSetCtrl()
            CreateCtrlKeyList()
            LoadDataSetLinkedAccounts()
        Catch ex As Exception

        Finally
            OleDbConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets CharInUse to -1, which Access and VB read as True, for the given letter. OleDb binds
    ''' "?" placeholders by position, so the parameter name is only a label.
    ''' </summary>
    Private Sub CharInUse(ByVal KeyChar As String)
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            Dim SQLcommand As String = "UPDATE Ctrl SET CharInUse = -1 WHERE KeyChar = ?"
            OleDbCommand1.CommandText = SQLcommand
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("KeyChar", KeyChar)
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Cleared again because OleDbCommand1 is shared; leftover parameters would be bound to
            ' the next helper's statement.
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds one row marking the account as linked. It does not check for an existing row;
    ''' TextBoxSales_Validating is what keeps an account from being linked twice.
    ''' </summary>
    Private Sub LinkedAccounts(ByVal AccountNumber As String)
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            Dim SQLcommand As String = "INSERT INTO LinkedAccounts (AccountNumber, Linked) VALUES (?, -1 )"
            OleDbCommand1.CommandText = SQLcommand
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("AccountNumber", AccountNumber)
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every LinkedAccounts row for the account, then reloads dsLinkedAccounts in Finally
    ''' so the validation handlers see the release even if the delete failed.
    ''' </summary>
    Private Sub ReleaseLinkedAccount(ByVal AccountNumber As String)
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            Dim SQLcommand As String = "DELETE FROM LinkedAccounts WHERE AccountNumber = ?"
            OleDbCommand1.CommandText = SQLcommand
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("AccountNumber", AccountNumber)
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
            LoadDataSetLinkedAccounts()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds VATReceivable in RowIndex order. It copies the seven listed columns into a
    ''' temporary table, adds an AutoID autoincrement primary key, drops the original, copies the
    ''' temporary table back and drops the temporary table. Any column not listed is not carried
    ''' over.
    ''' </summary>
    Private Sub VATReceivableCleanUp()
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            ' SELECT INTO fails if VATReceivableTemporary already exists. The swallowed exception
            ' then stops the sequence before the original table is dropped.
            Dim SQLcommand1 As String = "SELECT VATPercent, VATAccNumber, Ctrl, TurnoverAccNumber, Linked, Tag, RowIndex INTO VATReceivableTemporary FROM VATReceivable ORDER BY RowIndex"
            OleDbCommand1.CommandText = SQLcommand1
            OleDbCommand1.ExecuteNonQuery()
            Dim SQLcommand2 As String = "ALTER TABLE VATReceivableTemporary ADD COLUMN AutoID AUTOINCREMENT, PRIMARY KEY (AutoID)"
            OleDbCommand1.CommandText = SQLcommand2
            OleDbCommand1.ExecuteNonQuery()
            ' The original is dropped only after the temporary copy and its key exist; reordering
            ' these steps would lose the data.
            Dim SQLcommand3 As String = "DROP TABLE VATReceivable"
            OleDbCommand1.CommandText = SQLcommand3
            OleDbCommand1.ExecuteNonQuery()
            Dim SQLcommand4 As String = "SELECT * INTO VATReceivable FROM VATReceivableTemporary ORDER BY RowIndex"
            OleDbCommand1.CommandText = SQLcommand4
            OleDbCommand1.ExecuteNonQuery()
            Dim SQLcommand5 As String = "DROP TABLE VATReceivableTemporary"
            OleDbCommand1.CommandText = SQLcommand5
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            OleDbConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus along percent, payable account, letter, sales account, linked box and OK.
    ''' Each move raises the left control's Validating handler, and a cancel there keeps the focus
    ''' where it is.
    ''' </summary>
    Private Sub TextBoxPercent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxPercent.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBoxVATPayable.Focus()
        End If
    End Sub

    Private Sub TextBoxVATPayable_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxVATPayable.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBoxCtrl.Focus()
        End If
    End Sub

    Private Sub ComboBoxCtrl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxCtrl.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBoxSales.Focus()
        End If
    End Sub

    Private Sub TextBoxSales_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSales.KeyDown
        If e.KeyCode = Keys.Enter Then
            CheckBoxLinked.Focus()
        End If
    End Sub

    Private Sub CheckBoxLinked_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxLinked.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonOK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Called from Load while OleDbConnection1 is open, although the adapter uses its own
    ''' connection.
    ''' </summary>
    Private Sub LoadDataSetChart()
        daChartAccounts.Fill(dsChartAccounts.TableChartAccounts)
    End Sub

    ''' <summary>
    ''' Feeds both account boxes with autocomplete entries for chart rows whose column 4 equals 3.
    ''' Each account gets two entries, "number  name" and the name alone; the Convert helpers later
    ''' reduce either form to the number.
    ''' </summary>
    Private Sub CreateChartKeyList()
        Dim AutoCompleteTextSourceChart As New AutoCompleteStringCollection
        AutoCompleteTextSourceChart.Clear()
        Dim AccountClass As String = String.Empty
        For Each r In dtChartAccounts.Rows
            AccountClass = r.Item(4).ToString
            ' The text is compared with the number 3, so VB converts it to a number before
            ' comparing.
            If AccountClass = 3 Then
                AutoCompleteTextSourceChart.Add(r.Item(2).ToString + "  " + r.Item(3).ToString)
                AutoCompleteTextSourceChart.Add(r.Item(3).ToString)
            End If
        Next
        TextBoxVATPayable.AutoCompleteCustomSource = AutoCompleteTextSourceChart
        TextBoxSales.AutoCompleteCustomSource = AutoCompleteTextSourceChart
    End Sub

    ''' <summary>
    ''' The list starts with an empty entry so a line can have no letter. After that it holds the
    ''' column 2 letters from dsCtrl rows whose column 3 is False, which are the letters not yet in
    ''' use.
    ''' </summary>
    Private Sub CreateCtrlKeyList()
        Dim AutoCompleteTextSourceCtrl As New AutoCompleteStringCollection
        AutoCompleteTextSourceCtrl.Clear()
        Dim CharInUse As String = String.Empty
        AutoCompleteTextSourceCtrl.Add(String.Empty)
        For Each r In dsCtrl.Tables("Table1").Rows
            If r.Item(3) = False Then
                AutoCompleteTextSourceCtrl.Add(r.Item(2).ToString)
            End If
        Next
        ' The collection is used as the combo box's item list, not as its autocomplete source.
        ComboBoxCtrl.DataSource = AutoCompleteTextSourceCtrl
    End Sub

    ''' <summary>
    ''' An exact account-name match is replaced by that account's number. Otherwise the text up to
    ''' the first space is kept, so "2200  Sales Tax" becomes "2200", and a bare number is left as
    ''' it is.
    ''' </summary>
    Private Sub ConvertVATPAccNameToNumber()
        Dim VATPayable As String = Me.TextBoxVATPayable.Text.ToString
        If VATPayable <> String.Empty Then
            For Each r In dtChartAccounts.Rows
                If r.Item(3).ToString = VATPayable Then
                    TextBoxVATPayable.Text = r.Item(2).ToString
                    Exit Sub
                End If
            Next
            Dim words(1) As String
            words = VATPayable.Split(CChar(" "))
            TextBoxVATPayable.Text = words(0)
        End If
    End Sub

    ''' <summary>
    ''' After converting a name to a number, the payable account must be a chart row whose column 7
    ''' is 1 or 2. It must also not appear in the foreign-currency account list. Both checks run, so
    ''' one entry can produce two messages; setting Cancel keeps focus in the box.
    ''' </summary>
    Private Sub TextBoxVATPayable_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBoxVATPayable.Validating
        If TextBoxVATPayable.Text = String.Empty Then Exit Sub
        ConvertVATPAccNameToNumber()
        '-----------------------------------------------------------------------------
        ' Check if VATPayable account number is included in chart of accounts:
        '-----------------------------------------------------------------------------
        Dim AccountClass As String
        Dim AccountInChart As Boolean = False
        Dim AccountNumberInChart As String = String.Empty
        For Each rChart In dtChartAccounts.Rows
            AccountNumberInChart = rChart.Item(2).ToString
            AccountClass = rChart.Item(7).ToString
            ' AccountClass is text; comparing it with the numbers 1 and 2 converts it to a number
            ' first.
            If AccountClass = 1 Or AccountClass = 2 Then
                If AccountNumberInChart = TextBoxVATPayable.Text.ToString Then
                    AccountInChart = True
                    Exit For
                End If
            End If
        Next
        If AccountInChart = False Then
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
        '-----------------------------------------------------------------------------
        ' Check if VATPayable account number is a forign currency account:
        '-----------------------------------------------------------------------------
        Dim AccountCurrency As String
        Dim ForCurAccountNumber As String
        Dim ForCurAccountCurrency As String
        Dim ForCurAccountName As String
        Dim ForeignCurrency As Boolean = False
        ' Matches on column 2 of the foreign-currency rows; column 1 gives the currency and column
        ' 3 the name used in the message.
        For Each rForCur In dsForCurAccounts.Tables("ForCurAccounts").Rows
            ForCurAccountNumber = rForCur.Item(2).ToString
            If ForCurAccountNumber = TextBoxVATPayable.Text.ToString Then
                ForeignCurrency = True
                AccountCurrency = rForCur.Item(1).ToString
                ForCurAccountName = rForCur.Item(3).ToString
                Exit For
            End If
        Next
        If ForeignCurrency Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MsgBox("Account '" & ForCurAccountName & "' is a '" & AccountCurrency & "' foreign currency account." & _
                           vbLf & vbLf & "Only local/reporting currency accounts can receive automatic Tax-Liability transactions!", _
                           MsgBoxStyle.Information)
                Case "de", "de-DE"
                    MsgBox("Konto '" & ForCurAccountName & "' ist ein '" & AccountCurrency & "' Fremdwährungskonto." & _
                           vbLf & vbLf & "Nur Konten in Berichtswährung können automatische Steuerbuchungen empfangen!", _
                           MsgBoxStyle.Information)
                Case Else
                    MsgBox("Account '" & ForCurAccountName & "' is a '" & AccountCurrency & "' foreign currency account." & _
                           vbLf & vbLf & "Only local/reporting currency accounts can receive automatic Tax-Liability transactions!", _
                           MsgBoxStyle.Information)
            End Select
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Same conversion as ConvertVATPAccNameToNumber, applied to the sales box.
    ''' </summary>
    Private Sub ConvertSalesAccNameToNumber()
        Dim SalesAccount As String = Me.TextBoxSales.Text.ToString
        If SalesAccount <> String.Empty Then
            For Each r In dtChartAccounts.Rows
                If r.Item(3).ToString = SalesAccount Then
                    TextBoxSales.Text = r.Item(2).ToString
                    Exit Sub
                End If
            Next
            Dim words(1) As String
            words = SalesAccount.Split(CChar(" "))
            TextBoxSales.Text = words(0)
        End If
    End Sub

    ''' <summary>
    ''' The sales account must be a chart row whose column 7 is 4, 5 or 1. It also must not already
    ''' be linked to another line.
    ''' </summary>
    Private Sub TextBoxSales_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBoxSales.Validating
        If TextBoxSales.Text = String.Empty Then Exit Sub
        ConvertSalesAccNameToNumber()
        '--------------------------------------------------------------------------------------------
        ' Check if sales account number is included in chart of accounts and allowed account class:
        '--------------------------------------------------------------------------------------------
        Dim AccountClass As String
        Dim AccountInChart As Boolean = False
        Dim AccountNumberInChart As String = String.Empty
        For Each rChart In dtChartAccounts.Rows
            AccountNumberInChart = rChart.Item(2).ToString
            AccountClass = rChart.Item(7).ToString
            If AccountClass = 4 Or AccountClass = 5 Or AccountClass = 1 Then
                If AccountNumberInChart = TextBoxSales.Text.ToString Then
                    AccountInChart = True
                    Exit For
                End If
            End If
        Next
        If AccountInChart = False Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MsgBox("This is no valid 'Revenue' or 'Expense' or 'Asset' account!", MsgBoxStyle.Information)
                Case "de", "de-DE"
                    MsgBox("Das ist kein gültiges 'Aufwands-', 'Ertrags-' oder 'Aktivkonto'!", MsgBoxStyle.Information)
                Case Else
                    MsgBox("This is no valid 'Revenue' or 'Expense' account!", MsgBoxStyle.Information)
            End Select
            e.Cancel = True
        End If
        '---------------------------------------------------------------------
        ' Check if sales account number is already in LinkedAccounts-Table:
        '---------------------------------------------------------------------
        Try
            ' Re-entering the account the current line already holds skips the linked check,
            ' because that line's own LinkedAccounts row would otherwise match. With no current
            ' row the linked check is also skipped.
            If TextBoxSales.Text.ToString = VATReceivableDataGridView.CurrentRow.Cells(4).Value.ToString Then Exit Sub
        Catch ex As Exception
            Exit Sub
        End Try
        Dim Linked As Short
        Dim LinkedAccountIncluded As Boolean = False
        For Each r In dsLinkedAccounts.Tables("Table1").Rows
            AccountNumberInChart = r.Item(1).ToString
            ' The Short receives the column value; comparing it with True matches the -1 that
            ' LinkedAccounts stores.
            Linked = r.Item(3)
            If AccountNumberInChart = TextBoxSales.Text.ToString And _
            Linked = True Then
                LinkedAccountIncluded = True
                Exit For
            End If
        Next
        If LinkedAccountIncluded Then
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
    ''' Clears the entry boxes and, after an OK/Cancel prompt, removes the current definition and
    ''' releases its letter and linked account.
    ''' </summary>
    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        TextBoxPercent.Text = String.Empty
        TextBoxVATPayable.Text = String.Empty
        ComboBoxCtrl.Text = String.Empty
        TextBoxSales.Text = String.Empty
        CheckBoxLinked.Checked = False
        Try
            ' A row without a percentage has nothing to release, so the method stops after
            ' clearing the boxes.
            If VATReceivableDataGridView.CurrentRow.Cells(1).Value.ToString = String.Empty Then
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        Try
            Dim Message As String = String.Empty
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-EN"
                    Message = "Delete Tax-Receivable Definition?"
                Case "de", "de-DE"
                    Message = "VSt-Definition löschen?"
                Case Else
                    Message = "Delete Tax-Receivable Definition?"
            End Select
            ' The prompt's caption shows the line's percentage, for example "7.7 %".
            Select Case MessageBox.Show(Message, VATReceivableDataGridView.CurrentRow.Cells(1).Value & " %", _
            MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.OK
                    ' The letter and account are read before RemoveCurrent, because afterwards the
                    ' current row is a different line.
                    Dim ReleaseKeyChar As String = VATReceivableDataGridView.CurrentRow.Cells(3).Value.ToString
                    Dim ReleaseLinkedAccountNumber As String = VATReceivableDataGridView.CurrentRow.Cells(4).Value.ToString
                    Try
                        VATReceivableBindingSource.RemoveCurrent()
                    Catch ex As Exception

                    End Try
                    Try
                        ' Puts a blank line where the removed one was; the insert handler also
                        ' renumbers, saves and reloads.
                        ButtonInsertLine.PerformClick()
                    Catch ex As Exception

                    End Try
                    Dim SelectedRow As Integer = VATReceivableBindingSource.Position
                    VATReceivableBindingNavigatorSaveItem.PerformClick()
                    VATReceivableTableAdapter.FillByRowIndex(Me.DataSetVATReceivable.VATReceivable)
                    VATReceivableBindingSource.Position = SelectedRow
                    TextBoxPercent.Focus()
                    ' Releases run after the save, and each release reloads the data the
                    ' validation handlers use.
                    ReleaseCharInUse(ReleaseKeyChar)
                    ReleaseLinkedAccount(ReleaseLinkedAccountNumber)
                    ClearDataLine()
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets CharInUse to 0 so the letter can be chosen again. Finally then reloads the letter data,
    ''' rebuilds the combo box list and reloads the linked accounts, even when the update failed.
    ''' </summary>
    Private Sub ReleaseCharInUse(ByVal KeyChar As String)
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            Dim SQLcommand As String = "UPDATE Ctrl SET CharInUse = 0 WHERE" _
                                & " KeyChar = ?"
            OleDbCommand1.CommandText = SQLcommand
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("KeyChar", KeyChar)
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbCommand1.Parameters.Clear()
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
    ''' Copies the clicked row into the entry boxes and opens the account-info popup for the clicked
    ''' column.
    ''' </summary>
    Private Sub VATReceivableDataGridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VATReceivableDataGridView.Click
        ShowDGVLineEntries()
        TextBoxPercent.Focus()
        Try
            ShowAccountInfo()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Grid columns map as 1 percent, 2 payable account, 3 letter, 4 sales account and 5 linked
    ''' flag. The linked text is converted to Boolean; an empty or NULL value throws, is swallowed,
    ''' and leaves the checkbox unchanged.
    ''' </summary>
    Private Sub ShowDGVLineEntries()
        Try
            TextBoxPercent.Text = VATReceivableDataGridView.CurrentRow.Cells(1).Value.ToString
            TextBoxVATPayable.Text = VATReceivableDataGridView.CurrentRow.Cells(2).Value.ToString
            ComboBoxCtrl.Text = VATReceivableDataGridView.CurrentRow.Cells(3).Value.ToString
            TextBoxSales.Text = VATReceivableDataGridView.CurrentRow.Cells(4).Value.ToString
            CheckBoxLinked.Checked = VATReceivableDataGridView.CurrentRow.Cells(5).Value.ToString
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clicking a header clears the selection and the boxes, so no stale line is left showing for
    ''' editing.
    ''' </summary>
    Private Sub VATReceivableDataGridView_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles VATReceivableDataGridView.ColumnHeaderMouseClick
        VATReceivableDataGridView.ClearSelection()
        ClearDataLine()
    End Sub

    ''' <summary>
    ''' Looks up the number in the clicked payable or sales column and shows its name and column 6
    ''' class. Any other column shows nothing. An unknown number still opens the popup, with an
    ''' empty name and class.
    ''' </summary>
    Private Sub ShowAccountInfo()
        Try
            ' Closing and disposing the default instance makes the next reference create a fresh
            ' window, so only one popup is open at a time.
            DialogShowAccountInfo.Close()
            DialogShowAccountInfo.Dispose()
        Catch ex As Exception

        End Try
        Dim SearchAccountNumber As String = String.Empty
        Select Case VATReceivableDataGridView.CurrentCell.ColumnIndex
            Case 2
                SearchAccountNumber = VATReceivableDataGridView.CurrentRow.Cells(2).Value.ToString
            Case 4
                SearchAccountNumber = VATReceivableDataGridView.CurrentRow.Cells(4).Value.ToString
            Case 3
                Exit Sub
            Case Else
                Exit Sub
        End Select
        If SearchAccountNumber = String.Empty Then Exit Sub
        Dim FoundAccountNumber As String = String.Empty
        Dim FoundAccountName As String = String.Empty
        Dim FoundClass As String = String.Empty
        For Each r In dsChartAccounts.Tables(0).Rows
            FoundAccountNumber = r.Item(2).ToString
            If FoundAccountNumber = SearchAccountNumber Then
                FoundAccountName = r.Item(3).ToString
                FoundClass = r.Item(6).ToString
                Exit For
            End If
        Next
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                DialogShowAccountInfo.LabelAccountName.Text = "Name:  " & FoundAccountName
                DialogShowAccountInfo.LabelAccountClass.Text = "Class:  " & FoundClass
                DialogShowAccountInfo.Text = "Account: " & SearchAccountNumber
            Case "de", "de-DE"
                DialogShowAccountInfo.LabelAccountName.Text = "Name:  " & FoundAccountName
                DialogShowAccountInfo.LabelAccountClass.Text = "Kontoklasse:  " & FoundClass
                DialogShowAccountInfo.Text = "Konto: " & SearchAccountNumber
            Case Else
                DialogShowAccountInfo.LabelAccountName.Text = "Name:  " & FoundAccountName
                DialogShowAccountInfo.LabelAccountClass.Text = "Class:  " & FoundClass
                DialogShowAccountInfo.Text = "Account: " & SearchAccountNumber
        End Select
        DialogShowAccountInfo.Show()
    End Sub

    ''' <summary>
    ''' Both "," and "." become the current culture's decimal separator before conversion, and the
    ''' result is shown with one decimal. With "," as separator, "7.7" gives "7,7" and "19" gives
    ''' "19,0". Text that still cannot be converted is left as typed.
    ''' </summary>
    Private Sub TextBoxPercent_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxPercent.Validated
        Try
            Dim strDec As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            Me.TextBoxPercent.Text = Format(CDbl(Me.TextBoxPercent.Text.Replace(",", strDec).Replace(".", strDec)), "F1")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Allows only digits, commas and periods; the first other character is selected and validation
    ''' is cancelled. It does not count separators, so the format step in the Validated handler
    ''' decides whether the number is usable.
    ''' </summary>
    Private Sub TextBoxPercent_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBoxPercent.Validating
        If TextBoxPercent.Text = String.Empty Then Exit Sub
        Dim c As String
        Dim bOk As Boolean
        Dim PercentText As String = Me.TextBoxPercent.Text
        For i As Integer = 0 To PercentText.Length - 1
            c = PercentText(i)
            bOk = (c Like "#" Or c Like "," Or c Like ".")      ' Evaluate current character.
            If bOk = False Then
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        MsgBox("Please use only percentage number!", MsgBoxStyle.Information)
                    Case "de", "de-DE"
                        MsgBox("Bitte VSt als Prozentsatz angeben!", MsgBoxStyle.Information)
                    Case Else
                        MsgBox("Please use only percentage number!", MsgBoxStyle.Information)
                End Select
                e.Cancel = True
                Me.TextBoxPercent.SelectionStart = i
                Me.TextBoxPercent.SelectionLength = 1
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Upper-cases the entry and requires each character to be A to Z, so a word of several letters
    ''' also passes this check. The in-use check below runs even after a bad character.
    ''' </summary>
    Private Sub ComboBoxCtrl_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxCtrl.Validating
        If ComboBoxCtrl.Text = String.Empty Then Exit Sub
        ComboBoxCtrl.Text = ComboBoxCtrl.Text.ToUpper
        Dim C1 As String
        Dim bOk As Boolean
        For Each C1 In Me.ComboBoxCtrl.Text
            bOk = (C1 Like "[A-Z]")      ' Evaluate current character.
            If bOk = False Then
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
        '---------------------------------------------------------------------
        ' Check if control character is already in use:
        '---------------------------------------------------------------------
        Try
            ' Keeping the line's own letter is allowed. If there is no current row, the exception
            ' is ignored and the in-use check still runs.
            If ComboBoxCtrl.Text.ToString = VATReceivableDataGridView.CurrentRow.Cells(3).Value.ToString Then Exit Sub
        Catch ex As Exception

        End Try
        Dim CharInUse As String
        Dim Linked As Short
        Dim KeyCharIncluded As Boolean = False
        For Each r In dsCtrl.Tables("Table1").Rows
            CharInUse = r.Item(2).ToString
            ' Column 3 of the letter rows is compared with True, which matches -1; the letter to
            ' match is in column 2.
            Linked = r.Item(3)
            If CharInUse = ComboBoxCtrl.Text.ToString And _
            Linked = True Then
                KeyCharIncluded = True
                Exit For
            End If
        Next
        If KeyCharIncluded Then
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

    ''' <summary>
    ''' F1 opens the help file for the current language at its contents, then at the index entry for
    ''' input tax.
    ''' </summary>
    Private Sub DialogVATReceivable_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Input Tax")
                Case "de", "de-DE"
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Vorsteuer")
                Case Else
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Input Tax")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The connection strings must be set before the first fill. The navigator's icons are copied
    ''' onto the form's buttons. The lookup tables load while OleDbConnection1 is open, and the
    ''' autocomplete and letter lists are built only after that, because they read those tables.
    ''' </summary>
    Private Sub DialogVATReceivable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        strConnPW = Module1_DBInfo.strConnPW()
        OleDbConnection1.ConnectionString = strConnPW
        TableAdapterManager.Connection.ConnectionString = strConnPW
        VATReceivableTableAdapter.FillByRowIndex(Me.DataSetVATReceivable.VATReceivable)
        ButtonOK.Image = VATReceivableBindingNavigatorSaveItem.Image
        ButtonDelete.Image = VATReceivableBindingNavigator.DeleteItem.Image
        ButtonInsertLine.Image = VATReceivableBindingNavigator.AddNewItem.Image
        ButtonDeleteLine.Image = VATReceivableBindingNavigator.DeleteItem.Image
        VATReceivableDataGridView.ClearSelection()
        TextBoxPercent.Focus()
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            LoadDataSetChart()
            LoadDataSetCtrl()
            LoadDataSetLinkedAccounts()
            LoadDataSetForCurAccounts()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbConnection1.Close()
        End Try
        ' Outside any Try, so an error while building the account list ends Load here.
        CreateChartKeyList()
        Try
            CreateCtrlKeyList()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub VATReceivableDataGridView_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles VATReceivableDataGridView.MouseEnter
        DGVMouseEntered = True
    End Sub

    Private Sub VATReceivableDataGridView_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles VATReceivableDataGridView.MouseLeave
        DGVMouseEntered = False
    End Sub

    ''' <summary>
    ''' Each wheel event scrolls the grid by three rows, whatever the size of Delta. Scrolling above
    ''' the first row throws and falls back to row 0; errors past the last row are ignored.
    ''' </summary>
    Private Sub DialogVATReceivable_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        Try
            If DGVMouseEntered = True Then
                If e.Delta > 0 Then
                    Try
                        VATReceivableDataGridView.FirstDisplayedScrollingRowIndex = VATReceivableDataGridView.FirstDisplayedScrollingRowIndex - 3
                    Catch ex As Exception
                        VATReceivableDataGridView.FirstDisplayedScrollingRowIndex = 0
                    End Try
                End If
                If e.Delta < 0 Then
                    Try
                        VATReceivableDataGridView.FirstDisplayedScrollingRowIndex = VATReceivableDataGridView.FirstDisplayedScrollingRowIndex + 3
                    Catch ex As Exception

                    End Try
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Horizontal scroll events have their NewValue set to 0; vertical scrolling is not touched.
    ''' </summary>
    Private Sub VATReceivableDataGridView_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VATReceivableDataGridView.Scroll
        If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
            e.NewValue = 0
        End If
    End Sub

End Class
