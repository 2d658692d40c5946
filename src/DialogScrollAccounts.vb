Imports System.Data.OleDb

''' <summary>
''' Shows the ledger (table AC plus number) of one level-3 account after another in chart order.
''' DataGridView1 is bound to the AC10000 table of DataSetScrollAccounts, so its cells follow the
''' ledger columns: 0 AutoID, 1 TransDate, 2 Description, 3 Memorandum, 4 CounterAcc, 5 Debit,
''' 6 Credit, 7 Balance, 8-10 FC amounts, 11 JournalDataID, 12 CCenter, 13 Voucher, 14 Tag.
''' DialogMemo reads cells 3, 4, 5 and 11 of the current row when MemoRequestor is "ScrollAccounts".
''' </summary>
Public Class DialogScrollAccounts

    ''' <summary>
    ''' The initializer runs when the form is constructed. Load fetches the string again, so the
    ''' connection reflects the accounting system that is current when the dialog is loaded.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW()
    ''' <summary>
    ''' Level-3 accounts in chart order: column 0 number, column 1 name.
    ''' </summary>
    Dim dtAccounts As New DataTable
    ''' <summary>
    ''' A value of -1 means no account has been shown yet. ShowAccount sets this index only after
    ''' its range check, so Previous and Next always step from the account that is actually shown.
    ''' </summary>
    Dim CurrentAccountIndex As Integer = -1
    ''' <summary>
    ''' An empty value means the shown account has no FCSymbol in ForCurAccounts. It decides both
    ''' whether grid columns 8 to 10 are visible and whether ShowTotals adds the foreign-currency
    ''' balance.
    ''' </summary>
    Dim CurrentFCSymbol As String = String.Empty
    ''' <summary>
    ''' The grid makes its columns when it is bound; headers and formats are set once they exist.
    ''' </summary>
    Dim ColumnsSet As Boolean = False

    Private Sub DialogScrollAccounts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Page Up / Page Down with Ctrl scroll to the previous / next account.
        If e.Control = True And e.KeyCode = Keys.PageDown Then
            ' PerformClick does nothing on a disabled button. At the first or last account, the
            ' buttons ShowAccount has disabled therefore make these keys do nothing.
            ButtonNext.PerformClick()
            e.Handled = True
        ElseIf e.Control = True And e.KeyCode = Keys.PageUp Then
            ButtonPrevious.PerformClick()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The order matters. Binding must come before SetColumns so the grid has made its columns, and
    ''' LoadAccounts must fill dtAccounts before ShowAccount(0) can pick the first account.
    ''' </summary>
    Private Sub DialogScrollAccounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        strConnPW = Module1_DBInfo.strConnPW()
        ' This command connection is used by LoadAccounts, ShowAccount and ShowMemoText. Each of
        ' them opens it only for its own query and closes it afterwards.
        OleDbConnection1.ConnectionString = strConnPW

        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                Me.Text = "Konten durchblättern"
                Label1.Text = "Konto:"
                ButtonClose.Text = "Schließen"
            Case Else
                Me.Text = "Scroll Accounts"
                Label1.Text = "Account:"
                ButtonClose.Text = "Close"
        End Select

        DataGridView1.DataSource = DataSetScrollAccounts1.AC10000
        ' If the grid has no columns yet, SetColumns leaves ColumnsSet False, and the call in
        ' ShowAccount tries again after the fill.
        SetColumns()
        LoadAccounts()

        ' An empty account list, including one left by a failed query, leaves the grid empty, the
        ' labels blank and CurrentAccountIndex at -1. Every later ShowAccount call then exits at
        ' its range check.
        If dtAccounts.Rows.Count > 0 Then
            ShowAccount(0)
        Else
            LabelPosition.Text = String.Empty
            LabelAccountName.Text = String.Empty
            LabelTotals.Text = String.Empty
        End If

    End Sub

    Private Sub SetColumns()
        ' ColumnsSet makes this setup run once per form.
        If ColumnsSet = True Or DataGridView1.Columns.Count = 0 Then Exit Sub
        ColumnsSet = True
        Dim Headers() As String
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                Headers = New String() {"ID", "Datum", "Buchungstext", "Memo", "Gegenkonto", "Soll", "Haben", "Saldo", "FW Soll", "FW Haben", "FW Saldo", "Nr.", "Kostenstelle", "Beleg", "Tag"}
            Case Else
                Headers = New String() {"ID", "Date", "Description", "Memo", "Counter Acc.", "Debit", "Credit", "Balance", "FC Debit", "FC Credit", "FC Balance", "No.", "Cost Center", "Voucher", "Tag"}
        End Select
        For i As Integer = 0 To DataGridView1.Columns.Count - 1
            ' Headers are assigned by position. Any column beyond the fifteen headers keeps its
            ' own header text but still becomes not sortable.
            If i <= Headers.GetUpperBound(0) Then DataGridView1.Columns(i).HeaderText = Headers(i)
            DataGridView1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' The fixed indexes expect the fifteen ledger columns. If the grid has fewer, the first
        ' missing index throws, and the empty Catch silently skips the remaining formats and
        ' widths.
        Try
            DataGridView1.Columns(0).Visible = False
            DataGridView1.Columns(14).Visible = False
            ' "d" is the short date of the current culture. "N2" gives two decimals with group
            ' separators, so 1234.5 shows as 1,234.50 under en-US.
            DataGridView1.Columns(1).DefaultCellStyle.Format = "d"
            For i As Integer = 5 To 10
                DataGridView1.Columns(i).DefaultCellStyle.Format = "N2"
                DataGridView1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
            DataGridView1.Columns(1).Width = 80
            DataGridView1.Columns(2).Width = 220
            DataGridView1.Columns(3).Width = 45
            DataGridView1.Columns(4).Width = 90
            DataGridView1.Columns(11).Width = 50
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LoadAccounts()
        ' Clear removes the rows but keeps the columns that an earlier Fill created.
        dtAccounts.Clear()
        Dim AutoList As New AutoCompleteStringCollection()
        Try
            Dim da As New OleDbDataAdapter("SELECT AccountNumber, AccountName FROM TableChartAccounts WHERE AccountLevel = ? ORDER BY RowIndex", OleDbConnection1)
            ' OleDb binds parameters by the position of "?", not by name. The level is passed as
            ' the text "3", and ORDER BY RowIndex keeps the accounts in chart order.
            da.SelectCommand.Parameters.AddWithValue("@AccountLevel", "3")
            da.Fill(dtAccounts)
            OleDbConnection1.Close()
        Catch ex As Exception
            OleDbConnection1.Close()
            ' After a failure the message is shown, and the list keeps only the rows filled before
            ' the error.
            MsgBox(ex.Message)
        End Try
        ' Rows without a number are no accounts.
        For i As Integer = dtAccounts.Rows.Count - 1 To 0 Step -1
            ' The loop runs backwards so that RemoveAt does not shift rows that have not been
            ' checked yet.
            If dtAccounts.Rows(i).Item(0).ToString = String.Empty Then dtAccounts.Rows.RemoveAt(i)
        Next
        For Each row As DataRow In dtAccounts.Rows
            ' Number and name are joined with two spaces. The Enter handler trims the text and
            ' keeps only the part before the first space, so choosing the suggestion "1000  Cash"
            ' finds account 1000.
            AutoList.Add(row.Item(0).ToString & "  " & row.Item(1).ToString)
        Next
        TextBoxAccNumber.AutoCompleteCustomSource = AutoList
    End Sub

    ''' <summary>
    ''' Fills the grid with the ledger of the account at the given position of the list.
    ''' </summary>
    Private Sub ShowAccount(ByVal AccountIndex As Integer)
        ' Out-of-range calls return without changing anything. These include Previous at index 0,
        ' Next at the last account, and Last or First on an empty list.
        If AccountIndex < 0 Or AccountIndex > dtAccounts.Rows.Count - 1 Then Exit Sub
        CurrentAccountIndex = AccountIndex
        Dim strAccount As String = dtAccounts.Rows(AccountIndex).Item(0).ToString
        TextBoxAccNumber.Text = strAccount
        LabelAccountName.Text = dtAccounts.Rows(AccountIndex).Item(1).ToString
        LabelPosition.Text = (AccountIndex + 1).ToString & " / " & dtAccounts.Rows.Count.ToString

        ' Clearing first stops rows of the previous account from staying in the grid. Resetting
        ' the symbol makes a failed lookup count as a local-currency account.
        DataSetScrollAccounts1.AC10000.Clear()
        CurrentFCSymbol = String.Empty
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            ' The number comes from the chart list, so only chart numbers reach the table name.
            Dim strSQL As String = "SELECT AutoID, TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, FCDebit, FCCredit, FCBalance, JournalDataID, CCenter, Voucher, Tag FROM [AC" & Replace(strAccount, "]", "]]") & "] ORDER BY AutoID"
            Dim da As New OleDbDataAdapter(strSQL, OleDbConnection1)
            da.Fill(DataSetScrollAccounts1.AC10000)

            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.CommandText = "SELECT FCSymbol FROM ForCurAccounts WHERE AccountNumber = ?"
            OleDbCommand1.Parameters.AddWithValue("@AccountNumber", strAccount)
            Dim objSymbol As Object = OleDbCommand1.ExecuteScalar
            If Not objSymbol Is Nothing AndAlso Not IsDBNull(objSymbol) Then CurrentFCSymbol = objSymbol.ToString
        Catch ex As Exception
        Finally
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
        End Try

        SetColumns()
        ' The foreign-currency columns only for foreign-currency accounts.
        Try
            For i As Integer = 8 To 10
                DataGridView1.Columns(i).Visible = (CurrentFCSymbol <> String.Empty)
            Next
        Catch ex As Exception
        End Try
        ' ClearSelection keeps the grid from showing a selected row after each switch of account.
        DataGridView1.ClearSelection()
        ShowTotals()
        ' The buttons follow the position in the list. With 5 accounts, index 0 disables First and
        ' Previous, and index 4 disables Next and Last.
        ButtonFirst.Enabled = (AccountIndex > 0)
        ButtonPrevious.Enabled = (AccountIndex > 0)
        ButtonNext.Enabled = (AccountIndex < dtAccounts.Rows.Count - 1)
        ButtonLast.Enabled = (AccountIndex < dtAccounts.Rows.Count - 1)
    End Sub

    ''' <summary>
    ''' The totals are summed over the loaded table rows, not the grid. The balance is debit minus
    ''' credit: debits of 500 and 200 with a credit of 300 give a balance of 400.
    ''' </summary>
    Private Sub ShowTotals()
        Dim TotalDebit As Double = 0
        Dim TotalCredit As Double = 0
        Dim TotalFCBalance As Double = 0
        For Each row As DataRow In DataSetScrollAccounts1.AC10000.Rows
            ' DBNull amounts are skipped, so they count as zero.
            If Not IsDBNull(row.Item("Debit")) Then TotalDebit += row.Item("Debit")
            If Not IsDBNull(row.Item("Credit")) Then TotalCredit += row.Item("Credit")
            ' The foreign-currency balance is FCDebit minus FCCredit, summed over all rows.
            If Not IsDBNull(row.Item("FCDebit")) Then TotalFCBalance += row.Item("FCDebit")
            If Not IsDBNull(row.Item("FCCredit")) Then TotalFCBalance -= row.Item("FCCredit")
        Next
        Dim strTotals As String
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                strTotals = "Buchungen: " & DataSetScrollAccounts1.AC10000.Rows.Count & "     Soll: " & Format(TotalDebit, "N2") & _
                    "     Haben: " & Format(TotalCredit, "N2") & "     Saldo: " & Format(TotalDebit - TotalCredit, "N2")
            Case Else
                strTotals = "Entries: " & DataSetScrollAccounts1.AC10000.Rows.Count & "     Debit: " & Format(TotalDebit, "N2") & _
                    "     Credit: " & Format(TotalCredit, "N2") & "     Balance: " & Format(TotalDebit - TotalCredit, "N2")
        End Select
        ' The foreign-currency part is appended only for foreign-currency accounts, for example
        ' "(EUR 1,250.00)".
        If CurrentFCSymbol <> String.Empty Then
            strTotals = strTotals & "     (" & CurrentFCSymbol & " " & Format(TotalFCBalance, "N2") & ")"
        End If
        LabelTotals.Text = strTotals
    End Sub

    Private Sub ButtonFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFirst.Click
        ShowAccount(0)
    End Sub

    Private Sub ButtonPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrevious.Click
        ShowAccount(CurrentAccountIndex - 1)
    End Sub

    Private Sub ButtonNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNext.Click
        ShowAccount(CurrentAccountIndex + 1)
    End Sub

    Private Sub ButtonLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLast.Click
        ShowAccount(dtAccounts.Rows.Count - 1)
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter jumps to the typed account ("1000" or the suggestion "1000  Cash"); an unknown number
    ''' brings the current account back.
    ''' </summary>
    Private Sub TextBoxAccNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxAccNumber.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        e.SuppressKeyPress = True
        ' Trim comes first, so that leading spaces do not produce an empty first part.
        Dim strKey As String = TextBoxAccNumber.Text.Trim.Split(New Char() {" "c})(0)
        For i As Integer = 0 To dtAccounts.Rows.Count - 1
            ' The comparison is exact text, so "01000" does not match account "1000".
            If dtAccounts.Rows(i).Item(0).ToString = strKey Then
                ShowAccount(i)
                Exit Sub
            End If
        Next
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                MessageBox.Show("Dieses Konto existiert nicht!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case Else
                MessageBox.Show("This account doesn't exist!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Select
        ' Showing the current account again reloads it and puts its number back in the box. With
        ' index -1, ShowAccount exits and the typed text stays.
        ShowAccount(CurrentAccountIndex)
    End Sub

    ''' <summary>
    ''' Zero amounts of a posting are shown blank; the cell keeps the 0 that DialogMemo reads.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Only Debit (5), Credit (6), FC Debit (8) and FC Credit (9) are blanked. Balance (7) and
        ' FC Balance (10) still show zero.
        If e.ColumnIndex >= 5 And e.ColumnIndex <= 9 And e.ColumnIndex <> 7 Then
            If Not e.Value Is Nothing AndAlso Not IsDBNull(e.Value) AndAlso IsNumeric(e.Value) AndAlso CDbl(e.Value) = 0 Then
                e.Value = String.Empty
                ' FormattingApplied tells the grid that the empty text is final, so it does not
                ' apply N2 to it.
                e.FormattingApplied = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' A click on a memo marker opens the memo of that entry.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' The header row (-1) is ignored. A DBNull memo cell throws at ToString, and the Catch
            ' makes the click do nothing.
            If e.RowIndex >= 0 And e.ColumnIndex = 3 Then
                ' A single click opens only an existing memo. An empty marker cell is left to the
                ' double-click handler.
                If DataGridView1.CurrentRow.Cells(3).Value.ToString <> "" Then
                    ShowMemoText()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A double-click on an empty memo cell opens a blank memo for that entry.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            If e.RowIndex >= 0 And e.ColumnIndex = 3 Then
                If DataGridView1.CurrentRow.Cells(3).Value.ToString = "" Then
                    ShowMemoText()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ShowMemoText()
        Dim IDjrNo As Integer
        Dim strText As String = String.Empty
        Try
            ' Closing and disposing the default instance discards any open memo window, so the
            ' next use of DialogMemo gets a fresh form.
            DialogMemo.Close()
            DialogMemo.Dispose()
        Catch ex As Exception
        End Try

        Try
            ' Cell 11 holds JournalDataID. A DBNull value fails the Integer conversion, and the
            ' Catch then exits without opening a memo.
            IDjrNo = DataGridView1.CurrentRow.Cells(11).Value
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.CommandText = "SELECT MemoText FROM JournalTable WHERE JournalDataID = ?"
            OleDbCommand1.Parameters.AddWithValue("@JournalDataID", IDjrNo)
            Dim objText As Object = OleDbCommand1.ExecuteScalar
            If Not objText Is Nothing AndAlso Not IsDBNull(objText) Then strText = objText.ToString
        Catch ex As Exception
            ' Exit Sub inside Catch still runs Finally, so the parameters are cleared and the
            ' connection is closed.
            Exit Sub
        Finally
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
        End Try

        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                DialogMemo.Text = "Memo zu Buchung Nr. " & IDjrNo
            Case Else
                DialogMemo.Text = "Memo attached to transaction " & IDjrNo
        End Select
        DialogMemo.RichTextBoxMemoAccount.Text = strText
        ' DialogMemo updates this grid's current row on OK.
        FORM_MAIN.MemoRequestor = "ScrollAccounts"
        DialogMemo.Show()

        ' The marker in cell 3 sets the check boxes after Show. "O" checks general, "+|" checks
        ' receivable, "|-" checks payable, and "X" clears and disables all three. Any other value
        ' leaves the boxes as the fresh dialog has them.
        Select Case DataGridView1.CurrentRow.Cells(3).Value.ToString
            Case "O"
                DialogMemo.CheckBoxGeneral.Checked = True
            Case "+|"
                DialogMemo.CheckBoxReceivable.Checked = True
            Case "|-"
                DialogMemo.CheckBoxPayable.Checked = True
            Case "X"
                DialogMemo.CheckBoxGeneral.Checked = False
                DialogMemo.CheckBoxReceivable.Checked = False
                DialogMemo.CheckBoxPayable.Checked = False
                DialogMemo.CheckBoxGeneral.Enabled = False
                DialogMemo.CheckBoxReceivable.Enabled = False
                DialogMemo.CheckBoxPayable.Enabled = False
        End Select
    End Sub

End Class
