' Journal searches run against an OleDb database and show their results in a grid, with optional
' total rows, a localized result count and a memo popup per transaction. On load, the form reads
' flags on FORM_MAIN, fills ComboBoxSearch and clicks ButtonSearch in code; that handler's SQL
' reaches PerformSearch, which fills DataSetJournalSearch and then calls NumberSearchResults. The
' radio-button handlers all start by clicking ButtonCancelSearch, which empties the dataset, hides
' the foreign-currency columns and restores the title and period. PerformSearch and ShowMemoText
' share OleDbConnection1 and OleDbCommand1, opening the connection only if it is closed and
' closing it when done. Column widths are read from My.Settings on load and written back on
' closing.
Imports Microsoft.Office
Imports System.IO
Imports System.Globalization
Imports System.Data.OleDb

Partial Public Class DialogSearch
    Inherits System.Windows.Forms.Form

    ' REVIEWED + CLEANED
    ' Clear the background color
    Private Sub BackColorClear()
        ' Columns 1 through 11 are reset to white by index; column 0 keeps whatever style it has.
        JournalTableDataGridView.Columns(1).DefaultCellStyle.BackColor = Color.White
        JournalTableDataGridView.Columns(2).DefaultCellStyle.BackColor = Color.White
        JournalTableDataGridView.Columns(3).DefaultCellStyle.BackColor = Color.White
        JournalTableDataGridView.Columns(4).DefaultCellStyle.BackColor = Color.White
        JournalTableDataGridView.Columns(5).DefaultCellStyle.BackColor = Color.White
        JournalTableDataGridView.Columns(6).DefaultCellStyle.BackColor = Color.White
        JournalTableDataGridView.Columns(7).DefaultCellStyle.BackColor = Color.White
        JournalTableDataGridView.Columns(8).DefaultCellStyle.BackColor = Color.White
        JournalTableDataGridView.Columns(9).DefaultCellStyle.BackColor = Color.White
        JournalTableDataGridView.Columns(10).DefaultCellStyle.BackColor = Color.White
        JournalTableDataGridView.Columns(11).DefaultCellStyle.BackColor = Color.White
    End Sub

    ' REVIEWED + CLEANED
    ' Perform search
    Private Sub PerformSearch(ByVal SQLSearchString As String)

        ' First clear the table
        Me.DataSetJournalSearch.Clear()

        ' Select search command
        OleDbCommand1.CommandText = SQLSearchString
        ' The adapter's select command is replaced by the shared OleDbCommand1, so Fill runs
        ' exactly the caller's SQL string. ShowMemoText later overwrites the CommandText of the
        ' same command object.
        JournalTableTableAdapter.Adapter.SelectCommand = OleDbCommand1

        ' Get search result into datatable
        Dim DataTableSearchResult As DataTable = Me.DataSetJournalSearch.Tables("SearchResult")

        ' The Finally on this outer Try closes the connection on every path, including after a
        ' failed open.
        Try

            ' Opening only when closed avoids an exception if the connection is already open from
            ' an earlier call.
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If

            ' Fill cost center data set
            Try
                ' A failure loading cost centers is swallowed so the journal search still runs.
                LoadModuleDataSetCostCenters()
            Catch ex As Exception

            End Try

            ' Fill journal data table
            Try

                ' DataTableSearchResult was fetched by name before Fill, so the dataset must
                ' already contain a "SearchResult" table for the rows added below to land in the
                ' same table Fill just loaded.
                JournalTableTableAdapter.Adapter.Fill(Me.DataSetJournalSearch, "SearchResult")

                ' When the setting is on, exactly three rows are appended: a separator, the total
                ' and an empty row. NumberSearchResults subtracts 3 from the grid count to account
                ' for them.
                If My.Settings.SearchTotal = True Then

                    ' Add a horizontal line
                    Dim dr_Line As DataRow = DataTableSearchResult.NewRow()
                    ' The separator row has only a Description, so its Amount is DBNull when the
                    ' loop below reaches it.
                    dr_Line("Description") = "_________________________"
                    DataTableSearchResult.Rows.Add(dr_Line)

                    ' Add a Total Row at the end
                    Dim dr_Total As DataRow = DataTableSearchResult.NewRow()
                    Dim Total As Double = 0
                    Dim Amount As Double = 0
                    ' The loop also visits the separator row. Converting its DBNull Amount to
                    ' Double throws and takes the catch path, which adds 0. For example, amounts
                    ' 12.50 and 7.25 plus the separator give a total of 19.75.
                    For Each dr As DataRow In DataTableSearchResult.Rows

                        Try
                            Amount = dr.Item("Amount")
                        Catch ex As Exception
                            ' Resetting to 0 matters because Amount lives outside the loop;
                            ' without it, a failed row would add the previous row's amount a
                            ' second time.
                            Amount = 0
                        End Try

                        Try
                            Total = Total + Amount
                        Catch ex As Exception

                        End Try

                    Next
                    ' Format with "F2" rounds to two decimals using the current culture's decimal
                    ' separator. The result is then converted to the Amount column's type when it
                    ' is assigned.
                    dr_Total.Item("Amount") = Format(Total, "F2")
                    ' Only "de" and "de-DE" get the German label; every other language code,
                    ' including unknown ones, gets the English text.
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-EN"
                            dr_Total("Description") = "GRAND TOTAL:"
                        Case "de", "de-DE"
                            dr_Total("Description") = "GESAMTSUMME:"
                        Case Else
                            dr_Total("Description") = "GRAND TOTAL:"
                    End Select
                    DataTableSearchResult.Rows.Add(dr_Total)

                    ' Add an extra row at the end
                    Dim dr_Empty As DataRow = DataTableSearchResult.NewRow()
                    DataTableSearchResult.Rows.Add(dr_Empty)

                End If

                ' Binding to the table's DefaultView shows the fetched rows and the appended total
                ' rows together. ClearSelection leaves no row highlighted after the refresh.
                JournalTableDataGridView.DataSource = Me.DataSetJournalSearch.Tables("SearchResult").DefaultView
                JournalTableDataGridView.ClearSelection()

            Catch ex As Exception
                ' A fill error is reported here, but execution continues, so the result count
                ' below is still updated.
                MsgBox(ex.Message)
            End Try

            ' Count Results
            NumberSearchResults()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbConnection1.Close()

        End Try

    End Sub

    ' REVIEWED + CLEANED
    ' Number of Search Results
    Private Sub NumberSearchResults()

        ' The grid's RowCount is the basis, not the number of rows the query returned.
        Dim ResultsCount As Integer

        ' With the total box checked, a grid of 8 rows (5 journal rows plus the 3 appended rows)
        ' gives 5. An empty grid gives -3, which falls to the "0 Results" branch because it is not
        ' greater than 0.
        Select Case CheckBoxTotal.Checked
            Case False
                ResultsCount = JournalTableDataGridView.RowCount
            Case True
                ResultsCount = JournalTableDataGridView.RowCount - 3
        End Select

        ' Here only the exact code "en" matches the first case; "en-EN" reaches Case Else, which
        ' produces the same English text.
        Select Case FORM_MAIN.CurrentLanguage

            Case "en"
                If ResultsCount > 0 Then
                    If ResultsCount = 1 Then
                        LabelResults.Text = ResultsCount & " Result"
                    Else
                        LabelResults.Text = ResultsCount & " Results"
                    End If
                Else
                    LabelResults.Text = "0 Results"
                End If
            ' Both "de" and "de-DE" match here.
            Case "de", "de-DE"
                If ResultsCount > 0 Then
                    If ResultsCount = 1 Then
                        LabelResults.Text = ResultsCount & " Ergebnis"
                    Else
                        LabelResults.Text = ResultsCount & " Ergebnisse"
                    End If
                Else
                    LabelResults.Text = "0 Ergebnisse"
                End If
            Case Else
                If ResultsCount > 0 Then
                    If ResultsCount = 1 Then
                        LabelResults.Text = ResultsCount & " Result"
                    Else
                        LabelResults.Text = ResultsCount & " Results"
                    End If
                Else
                    LabelResults.Text = "0 Results"
                End If

        End Select

        ' Show FC Amount if desired
        If ResultsCount > 0 And CheckBoxFC.Checked = True Then
            ' Columns 10 and 11 are only ever shown here; nothing in this method hides them, so
            ' they stay visible until ButtonCancelSearch hides them.
            JournalTableDataGridView.Columns(10).Visible = True
            JournalTableDataGridView.Columns(11).Visible = True
        End If

    End Sub

    ' BEISPIEL
    Private Sub SearchSampleCode()
        ' Builds its own connection, command and adapter from strConnPW and fills a local DataSet.
        ' That DataSet is neither returned nor bound, so the grid and DataSetJournalSearch are
        ' unaffected.
        Dim dataSet As New DataSet()
        dataSet.Clear()
        Dim conn As New System.Data.OleDb.OleDbConnection
        conn.ConnectionString = strConnPW
        Dim cmd As New System.Data.OleDb.OleDbCommand
        cmd.Connection = conn
        cmd.CommandText = "SELECT Date, Description, Memo, DebitAccount, CreditAccount, Amount, CostCenter, Voucher FROM JournalTable WHERE (Description = 'Mustermann') ORDER BY (JournalDataID, [Date])"
        Dim DataTableSearchResult As DataTable = dataSet.Tables("SearchResult")
        Dim dataAdapter = New System.Data.OleDb.OleDbDataAdapter
        conn.Open()
        dataAdapter.SelectCommand = cmd
        dataAdapter.Fill(dataSet, "SearchResult")
        conn.Close()
    End Sub

    ' REVIEWED + CLEANED
    ' Save journal table
    Private Sub JournalTableBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JournalTableBindingNavigatorSaveItem.Click
        ' Order matters: Validate commits the grid's pending cell edit, EndEdit pushes it into the
        ' bound row, and only then does UpdateAll write the dataset's changes back to the
        ' database.
        Me.Validate()
        Me.JournalTableBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.DataSetJournalSearch)
    End Sub

    ' REVIEWED + CLEANED
    ' Close search and show accounting data
    Private Sub DialogSearch_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing resets the search label and combo box on FormJournal, returns focus there and
        ' stores the current column widths.
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                FormJournal.LabelSearchResults.Text = "Search Results"
            Case "de", "de-DE"
                FormJournal.LabelSearchResults.Text = "Suchergebnisse"
            Case Else
                FormJournal.LabelSearchResults.Text = "Search Results"
        End Select
        FormJournal.ComboBoxSearch.Text = String.Empty
        FormJournal.ComboBoxSearch.Focus()
        Try
            ' A failure while storing widths is swallowed so the form can still close.
            SaveDataGridViewColumnWidth()
        Catch ex As Exception
        End Try
    End Sub

    ' BEREITS BEREINIGT
    ' INITIALIZE
    Private Sub DialogSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Put me in the center of the screen
        If Me.Location = New Point(0, 0) Then
            ' A location of exactly (0, 0) is treated as never positioned; any other location is
            ' kept.
            Me.CenterToScreen()
        End If

        ' Set the DB path if not already done
        strConnPW = Module1_DBInfo.strConnPW
        ' The same connection string is copied to both the shared connection and the adapter's own
        ' connection, so either path reaches the same database.
        OleDbConnection1.ConnectionString = strConnPW
        JournalTableTableAdapter.Connection.ConnectionString = strConnPW

        ' Clear the dataset table
        Me.DataSetJournalSearch.Clear()

        ' Clear/initialize ComboBox
        ComboBoxSearch.Text = String.Empty
        ' The combo box is cleared here, before the open-item branches below fill it with their
        ' own search text.
        ComboBoxSearch.Focus()

        ' Clear/initialize Results
        LabelResults.Text = String.Empty

        ' Set DateTimePicker Min/Max
        SetDateTimePickerMinMaxDate()

        Try
            ' Assigning a date outside the range set by SetDateTimePickerMinMaxDate throws; the
            ' error is swallowed and the picker keeps its previous value.
            DateTimePickerFrom.Value = PeriodStartDate
        Catch ex As Exception
        End Try
        Try
            DateTimePickerTo.Value = PeriodEndDate
        Catch ex As Exception
        End Try

        ' SHOW OPEN RECEIVABLES?
        If FORM_MAIN.ShowOpenReceivableItems = True Then
            ' ButtonSearch.PerformClick runs the search handler synchronously, so LabelResults
            ' already holds the new count when it is copied to FormJournal. The flags are checked
            ' independently, so if several are set, each runs its search in turn and the last one
            ' decides the title.
            Select Case FORM_MAIN.CurrentLanguage
                Case "de", "de-DE"
                    Me.Text = "Offene Posten - Forderungen"
                    ComboBoxSearch.Text = "Offene Forderungen"
                Case "en", "en-EN"
                    Me.Text = "Open Items - Receivables"
                    ComboBoxSearch.Text = "Receivables - Open Items"
                Case Else
                    Me.Text = "Open Items - Receivables"
                    ComboBoxSearch.Text = "Receivables - Open Items"
            End Select
            ButtonSearch.PerformClick()
            ' Update count in search results label
            FormJournal.LabelSearchResults.Text = LabelResults.Text
        End If

        ' SHOW OPEN PAYABLES?
        If FORM_MAIN.ShowOpenPayableItems = True Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "de", "de-DE"
                    Me.Text = "Offene Posten - Verbindlichkeiten"
                    ComboBoxSearch.Text = "Offene Verbindlichkeiten"
                Case "en", "en-EN"
                    Me.Text = "Open Items - Payables"
                    ComboBoxSearch.Text = "Payables - Open Items"
                Case Else
                    Me.Text = "Open Items - Payables"
                    ComboBoxSearch.Text = "Payables - Open Items"
            End Select
            ButtonSearch.PerformClick()
            ' Update count in search results label
            FormJournal.LabelSearchResults.Text = LabelResults.Text
        End If

        ' SHOW OTHER OPEN ITEMS?
        If FORM_MAIN.ShowOtherOpenItems = True Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "de", "de-DE"
                    Me.Text = "Offene Posten - Allgemein"
                    ComboBoxSearch.Text = "Offene Posten - Allgemein"
                Case "en", "en-EN"
                    Me.Text = "Open Items - Other"
                    ComboBoxSearch.Text = "Other Open Items"
                Case Else
                    Me.Text = "Open Items - Other"
                    ComboBoxSearch.Text = "Other Open Items"
            End Select
            ButtonSearch.PerformClick()
            ' Update count in search results label
            FormJournal.LabelSearchResults.Text = LabelResults.Text
        End If

        ' SHOW REVERSED ENTRIES?
        If FORM_MAIN.ShowReversedEntries = True Then
            ' The click resets the title (RadioButtonX_Click cancels the search), so it comes first.
            RadioButtonX.PerformClick()
            ' Setting the title after the radio click keeps it; setting it before would be
            ' overwritten by the cancel that the click triggers.
            Select Case FORM_MAIN.CurrentLanguage
                Case "de", "de-DE"
                    Me.Text = "Stornobuchungen"
                Case "en", "en-EN"
                    Me.Text = "Reversed Entries"
                Case Else
                    Me.Text = "Reversed Entries"
            End Select
            ButtonSearch.PerformClick()
        End If

        ' SHOW COST CENTER?
        If FORM_MAIN.ShowCCEntries = True Then
            ' RadioButtonCC_Click clears ComboBoxSearch through ButtonCancelSearch, so the cost
            ' center number must be set after this click and before the search.
            RadioButtonCC.PerformClick()
            ComboBoxSearch.Text = DialogSelectCCToView.CCNumberToView
            Select Case FORM_MAIN.CurrentLanguage
                Case "de", "de-DE"
                    Me.Text = "Kostenstelle: " & DialogSelectCCToView.CCNameToView
                Case "en", "en-EN"
                    Me.Text = "Cost Center: " & DialogSelectCCToView.CCNameToView
                Case Else
                    Me.Text = "Cost Center: " & DialogSelectCCToView.CCNameToView
            End Select
            ButtonSearch.PerformClick()
        End If

        Try
            ' Widths are restored last, after any automatic searches have rebound the grid.
            SetDataGridViewColumnWidth()
        Catch ex As Exception
        End Try

    End Sub

    ' REVIEWED + CLEANED
    ' Set dataGridView column width
    Private Sub SetDataGridViewColumnWidth()

        Try
            ' The column field numbers do not follow the settings order; for example,
            ' DataGridViewTextBoxColumn1 takes the "No" width. If one assignment throws, the
            ' widths already assigned stay applied and the rest keep their current values.
            DataGridViewTextBoxColumn2.Width = My.Settings.SearchDateWidth
            DataGridViewTextBoxColumn3.Width = My.Settings.SearchDescrWidth
            DataGridViewTextBoxColumn4.Width = My.Settings.SearchMemoWidth
            DataGridViewTextBoxColumn5.Width = My.Settings.SearchDebitAccWidth
            DataGridViewTextBoxColumn6.Width = My.Settings.SearchCreditAccWidth
            DataGridViewTextBoxColumn7.Width = My.Settings.SearchAmountWidth
            DataGridViewTextBoxColumn1.Width = My.Settings.SearchNoWidth
            DataGridViewTextBoxColumn9.Width = My.Settings.SearchVoucherWidth
            DataGridViewTextBoxColumn8.Width = My.Settings.SearchCCWidth
            DataGridViewTextBoxColumn10.Width = My.Settings.SearchFCDebit
            DataGridViewTextBoxColumn11.Width = My.Settings.SearchFCCredit

        Catch ex As Exception
        End Try

    End Sub

    ' REVIEWED + CLEANED
    ' Save dataGridView column width
    Private Sub SaveDataGridViewColumnWidth()

        Try
            ' This mirrors SetDataGridViewColumnWidth field for field, so each width round-trips
            ' to the same setting it was read from.
            My.Settings.SearchDateWidth = DataGridViewTextBoxColumn2.Width
            My.Settings.SearchDescrWidth = DataGridViewTextBoxColumn3.Width
            My.Settings.SearchMemoWidth = DataGridViewTextBoxColumn4.Width
            My.Settings.SearchDebitAccWidth = DataGridViewTextBoxColumn5.Width
            My.Settings.SearchCreditAccWidth = DataGridViewTextBoxColumn6.Width
            My.Settings.SearchAmountWidth = DataGridViewTextBoxColumn7.Width
            My.Settings.SearchNoWidth = DataGridViewTextBoxColumn1.Width
            My.Settings.SearchVoucherWidth = DataGridViewTextBoxColumn9.Width
            My.Settings.SearchCCWidth = DataGridViewTextBoxColumn8.Width
            My.Settings.SearchFCDebit = DataGridViewTextBoxColumn10.Width
            My.Settings.SearchFCCredit = DataGridViewTextBoxColumn11.Width
        Catch ex As Exception
        End Try
    End Sub

    ' REVIEWED + CLEANED
    ' Restore Period as it was before
    Private Sub ButtonCancelSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancelSearch.Click
        ' Cancelling resets the whole search state: it re-enables and clears the combo box, clears
        ' the count and the dataset, hides the foreign-currency columns, restores the title and
        ' resets the period.
        LinkLabelColumnWidth.Visible = True
        ComboBoxSearch.Focus()
        ComboBoxSearch.Text = String.Empty
        ComboBoxSearch.Enabled = True
        LabelResults.Text = String.Empty
        Me.DataSetJournalSearch.Clear()

        ' Hide FC Amount columns
        JournalTableDataGridView.Columns(10).Visible = False
        ' This is the only place here that hides the foreign-currency columns again after
        ' NumberSearchResults has shown them.
        JournalTableDataGridView.Columns(11).Visible = False

        ' Show Original Title Text
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                Me.Text = "Suchen"
            Case "en", "en-EN"
                Me.Text = "Search"
            Case Else
                Me.Text = "Search"
        End Select


        ' Restore Default Search Period
        Try
            ' As on load, a date outside the pickers' range is swallowed and the old value stays.
            DateTimePickerFrom.Value = PeriodStartDate
        Catch ex As Exception
        End Try
        Try
            DateTimePickerTo.Value = PeriodEndDate
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Every radio handler first clicks ButtonCancelSearch so results from the previous mode are
    ''' cleared. The description mode then turns exact matching and the foreign-currency option off.
    ''' </summary>
    Private Sub RadioButtonDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonDescription.Click
        ButtonCancelSearch.PerformClick()
        CheckBoxExact.Checked = False
        ComboBoxSearch.Focus()
        CheckBoxFC.Checked = False
    End Sub

    ''' <summary>
    ''' The amount mode forces exact matching but leaves CheckBoxFC as it is, unlike the other
    ''' modes.
    ''' </summary>
    Private Sub RadioButtonAmount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAmount.Click
        ButtonCancelSearch.PerformClick()
        CheckBoxExact.CheckState = CheckState.Checked
        ComboBoxSearch.Focus()
        ComboBoxSearch.Text = String.Empty
    End Sub

    ''' <summary>
    ''' The cost center mode forces exact matching and turns the foreign-currency option off.
    ''' </summary>
    Private Sub RadioButtonCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonCC.Click
        ButtonCancelSearch.PerformClick()
        CheckBoxExact.CheckState = CheckState.Checked
        CheckBoxFC.Checked = False
        ComboBoxSearch.Focus()
        ComboBoxSearch.Text = String.Empty
    End Sub

    ''' <summary>
    ''' The voucher mode applies the same settings as the cost center mode.
    ''' </summary>
    Private Sub RadioButtonVoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonVoucher.Click
        ButtonCancelSearch.PerformClick()
        CheckBoxExact.CheckState = CheckState.Checked
        CheckBoxFC.Checked = False
        ComboBoxSearch.Focus()
        ComboBoxSearch.Text = String.Empty
    End Sub

    ' REVIEWED + CLEANED
    ' GET STRING OF AMOUNT
    Private Function getBetragStr(ByVal Betrag As Decimal) As String
        ' The fixed en-US culture makes the output independent of the machine's settings: 1234.5
        ' becomes "1,234.50", with comma grouping and a point for decimals.
        Dim myCultureInfo As New CultureInfo("en-US")
        Return Betrag.ToString("N2", myCultureInfo)
    End Function

    ' @ LIVE UPDATE
    Private Sub JournalTableDataGridView_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles JournalTableDataGridView.CellClick
        ' The memo lookup runs only when the clicked cell's text is one of the marker strings.
        ' Each of the three steps has its own Try, so a failure in one does not stop the others;
        ' an empty cell makes ToString throw, which skips the memo step silently.
        Try
            Select Case JournalTableDataGridView.CurrentCell.Value.ToString
                Case "M", "X", "O", "+|", "|-"
                    FORM_MAIN.MemoRequestor = "Search"
                    ShowMemoText()
                Case Else
            End Select
        Catch ex As Exception
        End Try

        Try
            ShowAccountInfo()
        Catch ex As Exception
        End Try

        Try
            ShowCCInfo()
        Catch ex As Exception
        End Try

    End Sub

    ' REVIEWED + CLEANED
    ' SHOW TRANSACTION MEMO TEXT
    Private Sub ShowMemoText()
        ' The memo is looked up by the transaction ID in the current row's column 7 and shown in
        ' DialogMemo with its flags taken from the row's column 3 marker.
        Dim JournalDataID As Integer
        Dim MemoText As String

        ' Closing and disposing the default DialogMemo instance means the next reference below
        ' gets a fresh default instance, so no state carries over from an earlier memo.
        Try
            DialogMemo.Close()
            DialogMemo.Dispose()
        Catch ex As Exception
            ' go ahead, just in case it's not open already
        End Try

        Try
            ' An open failure is reported but does not stop the method; the query below then fails
            ' and is swallowed by the next catch.
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            ' The value is converted to Integer before it is concatenated into the SQL. A
            ' non-numeric or empty cell, such as one in the appended total rows, throws and skips
            ' the whole display.
            JournalDataID = JournalTableDataGridView.CurrentRow.Cells(7).Value
            Dim strMemoCommand = "SELECT MemoText FROM JournalTable WHERE JournalDataID = " & JournalDataID
            OleDbCommand1.CommandText = strMemoCommand
            ' ExecuteScalar returns the first column of the first row, so the query yields the
            ' memo text of the single matching transaction.
            MemoText = OleDbCommand1.ExecuteScalar
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-EN"
                    DialogMemo.Text = "Memo attached to transaction " & JournalDataID
                Case "de", "de-DE"
                    DialogMemo.Text = "Memo zu Buchung Nr. " & JournalDataID
                Case Else
                    DialogMemo.Text = "Memo attached to transaction " & JournalDataID
            End Select

            DialogMemo.RichTextBoxMemoAccount.Text = MemoText
            ' The connection is closed before the dialog is shown; the Finally below closes it
            ' again on every path, including failures.
            OleDbConnection1.Close()

            ' DISPLAY MEMO DIALOG
            DialogMemo.Show()

            ' The flags follow the marker in column 3 of the current row, not the clicked cell.
            ' "X" clears and disables all three checkboxes, and any other value leaves them at the
            ' dialog's defaults.
            Select Case JournalTableDataGridView.CurrentRow.Cells(3).Value.ToString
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
                Case Else
            End Select

        Catch ex As Exception
        Finally
            OleDbConnection1.Close()
        End Try

    End Sub

End Class
