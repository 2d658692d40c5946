' Shows details for the account or cost center under the grid's current cell, reacts to
' search-option clicks, builds the journal search query and hands a copy of it to an RDL report
' viewer. ButtonSearch_Click sets the shared fields SQLSearchString, strSearchFor, strReportTitle
' and Period, and ShowSearchRDLReport reads them, so a report needs a search to run first;
' ButtonReport_Click ensures this by clicking ButtonSearch before opening the report. Database
' reads share OleDbConnection1 and OleDbCommand1, and the command's parameter list is cleared
' before and after use. The remaining handlers scroll the grid with the mouse wheel, set fixed
' column widths and filter keystrokes in the search box.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Globalization
Imports Microsoft.Office.Interop
Partial Public Class DialogSearch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the name and class of the account in the debit (column 4) or credit (column 5) cell
    ''' of the current row in TableChartAccounts, fills the localized labels of
    ''' DialogShowAccountInfoSearch and shows it without blocking; any other column leaves without
    ''' touching the database.
    ''' </summary>
    Private Sub ShowAccountInfo()

        ' Disposing the default instance first means the next reference to
        ' DialogShowAccountInfoSearch builds a fresh form; the error is ignored when there is no
        ' instance to dispose.
        Try
            DialogShowAccountInfoSearch.Dispose()
        Catch ex As Exception
        End Try

        Try
            ' Only the two account columns lead to a lookup; on every path, including the early
            ' Exit Sub lines, the outer Finally closes the connection.
            Select Case JournalTableDataGridView.CurrentCell.ColumnIndex

                Case 4  'DEBIT
                    ' An empty account cell ends the lookup before the connection is opened.
                    AccountNumber = JournalTableDataGridView.CurrentRow.Cells(4).Value
                    If AccountNumber = "" Then
                        Exit Sub
                    End If

                    Try
                        If Me.OleDbConnection1.State = ConnectionState.Closed Then
                            Me.OleDbConnection1.Open()
                        End If
                    Catch ex As Exception
                    End Try

                    Try
                        Me.OleDbCommand1.Parameters.Clear()
                        ' OleDb binds parameters by position, so this single "?" parameter stays
                        ' in place and serves both SELECT statements below.
                        Me.OleDbCommand1.Parameters.AddWithValue("?", AccountNumber)

                        Dim strSelect As String = "SELECT AccountName FROM TableChartAccounts WHERE AccountNumber = ?"
                        Me.OleDbCommand1.CommandText = strSelect
                        ' ExecuteScalar returns the first column of the first matching row, so a
                        ' duplicated account number yields the first row's name.
                        AccountName = CStr(Me.OleDbCommand1.ExecuteScalar)

                        Dim strSelect2 As String = "SELECT AccountClass FROM TableChartAccounts WHERE AccountNumber = ?"
                        Me.OleDbCommand1.CommandText = strSelect2
                        Dim AccountClass As String = CStr(Me.OleDbCommand1.ExecuteScalar)

                        Me.OleDbCommand1.Parameters.Clear()
                        ' The connection is closed before the dialog is filled, so no connection
                        ' stays open while the user reads the dialog.
                        Me.OleDbConnection1.Close()

                        ' The language branches differ only in the class label and the caption;
                        ' the name label is the same in all three, and Case Else repeats the
                        ' English text.
                        Select Case FORM_MAIN.CurrentLanguage

                            Case "en", "en-US"
                                DialogShowAccountInfoSearch.LinkLabelAccountName.Text = "Name:  " & AccountName
                                DialogShowAccountInfoSearch.LabelAccountClass.Text = "Class:  " & AccountClass
                                DialogShowAccountInfoSearch.Text = "Account: " & AccountNumber

                            Case "de", "de-DE"
                                DialogShowAccountInfoSearch.LinkLabelAccountName.Text = "Name:  " & AccountName
                                DialogShowAccountInfoSearch.LabelAccountClass.Text = "Kontoklasse:  " & AccountClass
                                DialogShowAccountInfoSearch.Text = "Konto: " & AccountNumber

                            Case Else
                                DialogShowAccountInfoSearch.LinkLabelAccountName.Text = "Name:  " & AccountName
                                DialogShowAccountInfoSearch.LabelAccountClass.Text = "Class:  " & AccountClass
                                DialogShowAccountInfoSearch.Text = "Account: " & AccountNumber

                        End Select

                        DialogShowAccountInfoSearch.Show()
                    Catch ex As Exception
                        ' On a query or display error the parameters are cleared and the
                        ' connection closed so the next lookup starts clean, and the dialog is not
                        ' shown.
                        Me.OleDbCommand1.Parameters.Clear()
                        Me.OleDbConnection1.Close()
                        Exit Sub
                    End Try

                ' Mirrors the debit branch for the credit account; the only difference is that an
                ' error when opening the connection is shown in a message box instead of being
                ' ignored.
                Case 5  'CREDIT
                    AccountNumber = JournalTableDataGridView.CurrentRow.Cells(5).Value
                    If AccountNumber = "" Then
                        Exit Sub
                    End If

                    Try
                        If Me.OleDbConnection1.State = ConnectionState.Closed Then
                            Me.OleDbConnection1.Open()
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try

                    Try
                        Me.OleDbCommand1.Parameters.Clear()
                        Me.OleDbCommand1.Parameters.AddWithValue("?", AccountNumber)

                        Dim strSelect As String = "SELECT AccountName FROM TableChartAccounts WHERE AccountNumber = ?"
                        Me.OleDbCommand1.CommandText = strSelect
                        AccountName = CStr(Me.OleDbCommand1.ExecuteScalar)

                        Dim strSelect2 As String = "SELECT AccountClass FROM TableChartAccounts WHERE AccountNumber = ?"
                        Me.OleDbCommand1.CommandText = strSelect2
                        Dim AccountClass As String = CStr(Me.OleDbCommand1.ExecuteScalar)

                        Me.OleDbCommand1.Parameters.Clear()
                        Me.OleDbConnection1.Close()

                        Select Case FORM_MAIN.CurrentLanguage

                            Case "en", "en-US"
                                DialogShowAccountInfoSearch.LinkLabelAccountName.Text = "Name:  " & AccountName
                                DialogShowAccountInfoSearch.LabelAccountClass.Text = "Class:  " & AccountClass
                                DialogShowAccountInfoSearch.Text = "Account: " & AccountNumber

                            Case "de", "de-DE"
                                DialogShowAccountInfoSearch.LinkLabelAccountName.Text = "Name:  " & AccountName
                                DialogShowAccountInfoSearch.LabelAccountClass.Text = "Kontoklasse:  " & AccountClass
                                DialogShowAccountInfoSearch.Text = "Konto: " & AccountNumber

                            Case Else
                                DialogShowAccountInfoSearch.LinkLabelAccountName.Text = "Name:  " & AccountName
                                DialogShowAccountInfoSearch.LabelAccountClass.Text = "Class:  " & AccountClass
                                DialogShowAccountInfoSearch.Text = "Account: " & AccountNumber

                        End Select

                        DialogShowAccountInfoSearch.Show()
                    Catch ex As Exception
                        Me.OleDbCommand1.Parameters.Clear()
                        Me.OleDbConnection1.Close()
                        Exit Sub
                    End Try

                Case Else
                    Exit Sub

            End Select
        Catch ex As Exception
        Finally
            ' OleDbConnection.Close may be called on a connection that is already closed, so this
            ' final close is harmless after the closes in the branches.
            Me.OleDbConnection1.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Shows the name and status of the cost center in column 9 of the current row, taken from the
    ''' in-memory cost center data set rather than from the database; any other column leaves at
    ''' once.
    ''' </summary>
    Private Sub ShowCCInfo()
        Dim strCCNum As String

        Try
            ' Closing and disposing the old dialog lets the default instance be recreated with
            ' fresh labels.
            DialogShowCCInfo.Close()
            DialogShowCCInfo.Dispose()
        Catch ex As Exception
        End Try

        strCCNum = String.Empty

        Select Case JournalTableDataGridView.CurrentCell.ColumnIndex

            Case 9  'DEBIT_CC
                ' The cell value is compared as text, so an empty cell ends here and no dialog
                ' opens.
                strCCNum = JournalTableDataGridView.CurrentRow.Cells(9).Value.ToString
                If strCCNum = String.Empty Then Exit Sub

            Case Else
                Exit Sub

        End Select

        Dim strCCName As String = String.Empty
        Dim strCCNumDB As String = String.Empty
        Dim CCStatus As String = String.Empty

        Dim dRow1 As DataRow
        ' Linear scan over Table1 comparing the text of column 1 with the cell text; the first
        ' match supplies the name (column 2) and status (column 5). With no match both stay empty,
        ' and the dialog still opens with blank values.
        For Each dRow1 In ModuleDataSets.dsCostCenter.Tables("Table1").Rows
            strCCNumDB = dRow1(1).ToString
            If strCCNumDB = strCCNum Then
                strCCName = dRow1(2).ToString
                CCStatus = dRow1(5).ToString
                Exit For
            End If
        Next

        ' Only the caption changes with the language; the name and status labels read the same in
        ' every branch.
        Select Case FORM_MAIN.CurrentLanguage

            Case "en", "en-US"
                DialogShowCCInfo.LabelCCName.Text = "Name:  " & strCCName
                DialogShowCCInfo.LabelStatus.Text = "Status:  " & CCStatus
                DialogShowCCInfo.Text = "Cost Center: " & strCCNum

            Case "de", "de-DE"
                DialogShowCCInfo.LabelCCName.Text = "Name:  " & strCCName
                DialogShowCCInfo.LabelStatus.Text = "Status:  " & CCStatus
                DialogShowCCInfo.Text = "Kostenstelle: " & strCCNum

            Case Else
                DialogShowCCInfo.LabelCCName.Text = "Name:  " & strCCName
                DialogShowCCInfo.LabelStatus.Text = "Status:  " & CCStatus
                DialogShowCCInfo.Text = "Cost Center: " & strCCNum

        End Select

        DialogShowCCInfo.Show()

    End Sub
    ''' <summary>
    ''' Switches to a foreign-currency amount search. CheckBoxExact only affects text-column
    ''' criteria in ButtonSearch_Click, so its state makes no difference to the amount query.
    ''' </summary>
    Private Sub CheckBoxFC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxFC.Click
        RadioButtonAmount.Checked = True

        ' The cancel button's Click handler runs first, and the options below are set after it.
        ButtonCancelSearch.PerformClick()

        ' Setting CheckState in code does not raise the Click event, so this does not start
        ' CheckBoxExact_Click's search.
        CheckBoxExact.CheckState = CheckState.Checked

        ComboBoxSearch.Focus()
        ComboBoxSearch.Text = String.Empty

    End Sub
    Private Sub RadioButtonID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonID.Click

        ButtonCancelSearch.PerformClick()
        ' ButtonSearch_Click treats only a fully Checked state as exact, so Indeterminate behaves
        ' like unchecked; the ID criterion already uses "= ?" and is not affected.
        CheckBoxExact.CheckState = CheckState.Indeterminate

        CheckBoxFC.Checked = False

        ComboBoxSearch.Focus()

    End Sub
    ''' <summary>
    ''' With Exact cleared, the MemoText search in ButtonSearch_Click becomes a partial LIKE match
    ''' with the term wrapped in % signs.
    ''' </summary>
    Private Sub RadioButtonMemoText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonMemoText.Click
        ButtonCancelSearch.PerformClick()
        CheckBoxExact.Checked = False

        CheckBoxFC.Checked = False

        ComboBoxSearch.Focus()

    End Sub
    ''' <summary>
    ''' Preset memo search: the term is fixed to "M" and the box is disabled, so ButtonSearch_Click
    ''' matches [Memo] = 'M' exactly, whatever the state of CheckBoxExact.
    ''' </summary>
    Private Sub RadioButtonMemo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonMemo.Click

        ButtonCancelSearch.PerformClick()
        CheckBoxExact.CheckState = CheckState.Indeterminate

        CheckBoxFC.Checked = False

        ComboBoxSearch.Focus()
        ComboBoxSearch.Text = "M"
        ComboBoxSearch.Enabled = False

    End Sub
    ''' <summary>
    ''' Toggling Exact reruns the search at once; ButtonSearch_Click ends without effect when the
    ''' search box is empty.
    ''' </summary>
    Private Sub CheckBoxExact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxExact.Click
        ButtonSearch.PerformClick()
    End Sub
    ''' <summary>
    ''' Same as the memo preset, but with the fixed term "X".
    ''' </summary>
    Private Sub RadioButtonX_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonX.Click

        ButtonCancelSearch.PerformClick()
        CheckBoxExact.CheckState = CheckState.Indeterminate

        CheckBoxFC.Checked = False

        ComboBoxSearch.Focus()
        ComboBoxSearch.Text = "X"
        ComboBoxSearch.Enabled = False

    End Sub
    ''' <summary>
    ''' With every option cleared, ButtonSearch_Click falls through to its Description search, and
    ''' an unchecked Exact makes that a partial match.
    ''' </summary>
    Private Sub ClearRadioButtons()
        RadioButtonAmount.Checked = False
        RadioButtonCC.Checked = False
        RadioButtonDescription.Checked = False
        RadioButtonID.Checked = False
        RadioButtonMemo.Checked = False
        RadioButtonMemoText.Checked = False
        RadioButtonVoucher.Checked = False
        RadioButtonX.Checked = False
        CheckBoxFC.Checked = False
        CheckBoxExact.Checked = False

    End Sub
    ''' <summary>
    ''' The search is run before the report so that the shared SQL, search text, title and period
    ''' fields match the current term and dates.
    ''' </summary>
    Private Sub ButtonReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonReport.Click

        If Me.ComboBoxSearch.Text = "" Then
            Exit Sub
        End If

        ButtonSearch.PerformClick()

        Try
            ' Errors from building or showing the report reach this point through the Throw in
            ' ShowSearchRDLReport and are shown in a message box.
            ShowSearchRDLReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Loads the RDL file for the report language into the viewer on FormRDLJournal and passes it
    ''' the connection string, the literal SQL built by ButtonSearch_Click, the period, the search
    ''' text, the system name and the title.
    ''' </summary>
    Private Sub ShowSearchRDLReport()

        Try
            ' Disposing the previous report form gives the viewer a fresh default instance; the
            ' error is ignored when none exists.
            FormRDLJournal.Close()
            FormRDLJournal.Dispose()
        Catch ex As Exception
        End Try

        Dim connectionString As String = strConnPW   ' prepared connection string
        Dim strAccountingSystem As String = DialogSelectAccSystem.GetAccountingSystemName()  ' name of accounting system

        Dim strReportFile As String = String.Empty
        Dim strRDLTitle As String = String.Empty

        ' strSearchFor is prefixed in place, so it relies on ButtonSearch_Click having reset it to
        ' the bare term; for example "Rent" becomes "Search for:  Rent". A second call without a
        ' new search would add the prefix again.
        Select Case My.Settings.ReportLanguage  'sets name of reportfile
            Case "en", "EN"
                strReportFile = My.Settings.RdlFolder & "\RdlSearchEN.rdl"
                FormRDLJournal.Text = "Search Results"
                strSearchFor = "Search for:  " & strSearchFor

            Case "de", "DE"
                strReportFile = My.Settings.RdlFolder & "\RdlSearchDE.rdl"
                FormRDLJournal.Text = "Suchergebnisse"
                strSearchFor = "Suche nach:  " & strSearchFor

            Case Else
                strReportFile = My.Settings.RdlFolder & "\RdlSearchEN.rdl"
                FormRDLJournal.Text = "Search Results"
                strSearchFor = "Search for:  " & strSearchFor

        End Select

        Dim strCCNumberForJournal As String = ""    'if report will be created for one cost center only, title will show the name of the selected CC
        ' The cost center name is added to the search text only when the cost center option is
        ' checked and DialogSelectCCToView is visible with a number entered; otherwise just a
        ' trailing space is appended.
        If RadioButtonCC.Checked And DialogSelectCCToView.Visible And DialogSelectCCToView.TextBoxCCNumber.Text <> "" Then
            strCCNumberForJournal = DialogSelectCCToView.CCNameToView
        Else
            strCCNumberForJournal = ""
        End If

        strSearchFor = strSearchFor & " " & strCCNumberForJournal

        Dim strClientDividerForTitle As String

        ' When ReportHeaderClient is set, the client tag of the current system replaces the
        ' accounting system name shown in the report.
        If My.Settings.ReportHeaderClient Then  'Use the client tag as accounting system title
            strClientDividerForTitle = FORM_MAIN.CurrentSystemClient
            strAccountingSystem = strClientDividerForTitle
        End If

        ' The copy with the values written in, since the report receives its SQL as plain text
        ' rather than as a command with parameters.
        Dim strRDLSQL As String = SQLSearchString

        FormRDLJournal.RdlViewerJournal.SourceFile = strReportFile
        ' The values are passed as name=value pairs joined with &.
        FormRDLJournal.RdlViewerJournal.Parameters = "strConn=" & connectionString & "&strSQL=" & strRDLSQL & "&strPeriod=" & Period & "&strSearchFor=" & strSearchFor & "&AccSystem=" & strAccountingSystem & "&strReportTitle=" & strReportTitle

        ' --- REFRESH TO SHOW REPORT

        Try
            ' All values are supplied through Parameters, so the panel for entering them is
            ' hidden.
            FormRDLJournal.RdlViewerJournal.ShowParameterPanel = False   'hides the parameter panel
            FormRDLJournal.RdlViewerJournal.Refresh()
            FormRDLJournal.RdlViewerJournal.Rebuild()   ' Rebuild will cause a requery of the report

            FormRDLJournal.Show()

        Catch ex As Exception
            ' Rethrows to ButtonReport_Click, which shows the message.
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Formats a date as a Jet/Access date literal. The en-US short date pattern gives
    ''' month/day/year with slashes and no leading zeros, wrapped in # signs.
    ''' </summary>
    Private Function getDatStr(ByVal dat As Date) As String

        Dim sSpec As String = "d"
        Dim cultE As New CultureInfo("en-US")
        Return "#"c + dat.ToString(sSpec, cultE) + "#"c  'sets as MM-dd-yyyy

    End Function
    ''' <summary>
    ''' Limits both date pickers to the period start and end stored in SystemInfo. Any failure, such
    ''' as a missing row or a null date, is ignored and leaves the remaining limits unchanged.
    ''' </summary>
    Private Sub SetDateTimePickerMinMaxDate()

        Try
            ' The connection string can only be assigned while the connection is closed; the
            ' Finally below ensures it is closed after each use.
            Me.OleDbConnection1.ConnectionString = Me.strConnPW
            If Me.OleDbConnection1.State = ConnectionState.Closed Then
                Me.OleDbConnection1.Open()
            End If

            Dim strSelect As String = "SELECT PeriodStartDate FROM SystemInfo"
            Me.OleDbCommand1.CommandText = strSelect
            ' ExecuteScalar reads the first SystemInfo row; CDate throws when the value is null or
            ' no row exists, and the Catch ends the method there.
            PeriodStartDate = CDate(Me.OleDbCommand1.ExecuteScalar)

            Dim strSelect2 As String = "SELECT PeriodEndDate FROM SystemInfo"
            Me.OleDbCommand1.CommandText = strSelect2

            PeriodEndDate = CDate(Me.OleDbCommand1.ExecuteScalar)

            Me.OleDbConnection1.Close()

            ' Both pickers get the same range, so the From and To dates can only be chosen within
            ' the stored period.
            Me.DateTimePickerFrom.MinDate = PeriodStartDate
            Me.DateTimePickerFrom.MaxDate = PeriodEndDate

            Me.DateTimePickerTo.MinDate = PeriodStartDate
            Me.DateTimePickerTo.MaxDate = PeriodEndDate
        Catch ex As Exception
        Finally
            Me.OleDbConnection1.Close()
        End Try

    End Sub
    Private Sub JournalTableDataGridView_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles JournalTableDataGridView.MouseEnter
        ' The flag records whether the pointer is over the grid; the form's MouseWheel handler
        ' reads it.
        DGVMouseEntered = True
    End Sub
    Private Sub JournalTableDataGridView_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles JournalTableDataGridView.MouseLeave
        DGVMouseEntered = False
    End Sub
    ''' <summary>
    ''' Each wheel event moves the grid by three rows, whatever the size of Delta. For example, with
    ''' row 10 at the top, scrolling up shows row 7 first; from row 1 the target would be -2, which
    ''' throws, and the Catch jumps to row 0.
    ''' </summary>
    Private Sub DialogSearch_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        'scrolling the grid with the MouseWheel

        Try
            If DGVMouseEntered Then
                If e.Delta > 0 Then
                    Try
                        Me.JournalTableDataGridView.FirstDisplayedScrollingRowIndex = _
                                Me.JournalTableDataGridView.FirstDisplayedScrollingRowIndex - 3
                    Catch ex As Exception
                        Me.JournalTableDataGridView.FirstDisplayedScrollingRowIndex = 0
                    End Try
                End If

                If e.Delta < 0 Then
                    Try
                        ' Past the last row the grid throws, and the error is ignored, so the view
                        ' stays where it is.
                        Me.JournalTableDataGridView.FirstDisplayedScrollingRowIndex = _
                                Me.JournalTableDataGridView.FirstDisplayedScrollingRowIndex + 3
                    Catch ex As Exception
                    End Try
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub
    Private Sub CheckBoxTotal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxTotal.Click
        ' Toggling this option reruns the current search at once.
        ButtonSearch.PerformClick()
    End Sub

    ''' <summary>
    ''' In amount, ID and cost center mode only backspace (8), comma (44), period (46) and the
    ''' digits 48 to 57 are accepted; e.Handled = True drops any other key before it reaches the
    ''' box.
    ''' </summary>
    Private Sub ComboBoxSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxSearch.KeyPress

        If RadioButtonAmount.Checked Then

            Dim EnteredChar As Integer = Convert.ToInt32(e.KeyChar)

            Select Case EnteredChar

                Case 8, 44, 46 'allowed are Backspace, , and .
                    'whatever (no action)

                Case 48 To 57   'Ziffern
                    'whatever (no action)


                Case Else
                    e.Handled = True

            End Select

            ' Maps the typed separator to the current culture's decimal separator. With "," as
            ' separator, a typed "." becomes ","; with ".", a typed "," becomes "."; for any other
            ' separator nothing changes.
            If My.Settings.ForceAmountSeparator Then     'if yes enforce amount separator
                Try

                    Dim strSEP As String = My.Application.Culture.NumberFormat.NumberDecimalSeparator.ToString
                    If strSEP = "," Then   'SysSep=, so change . to ,
                        ' Exit Sub leaves the whole handler, not only this block, so the ID and
                        ' cost center checks below are skipped for this key.
                        If e.KeyChar <> "." Then Exit Sub
                        e.KeyChar = ","
                    ElseIf strSEP = "." Then
                        If e.KeyChar = "," Then
                            e.KeyChar = "."
                        End If
                    End If

                Catch ex As Exception
                End Try
            End If

        End If


        ' ID mode uses the same whitelist as amounts but does not map separators;
        ' ButtonSearch_Click later leaves without searching if CInt cannot convert the term.
        If RadioButtonID.Checked Then
            Dim EnteredChar As Integer = Convert.ToInt32(e.KeyChar)

            Select Case EnteredChar

                Case 8, 44, 46 'allowed are Backspace, , and .
                    'whatever (no action)

                Case 48 To 57   'Ziffern
                    'whatever (no action)

                Case Else
                    e.Handled = True

            End Select
        End If

        ' Cost center mode uses the same whitelist of digits, separators and backspace.
        If RadioButtonCC.Checked Then
            Dim EnteredChar As Integer = Convert.ToInt32(e.KeyChar)

            Select Case EnteredChar

                Case 8, 44, 46 'allowed are Backspace, , and .
                    'whatever (no action)

                Case 48 To 57   'Ziffern
                    'whatever (no action)

                Case Else
                    e.Handled = True

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Sets fixed widths on the grid columns and turns off automatic filling, so the widths set
    ''' here stay as they are.
    ''' </summary>
    Private Sub LinkLabelColumnWidth_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelColumnWidth.LinkClicked

        'set column widths

        Try
            Me.DataGridViewTextBoxColumn2.Width = 80

            ' Fill is set here but reset to None at the end, so this column finally has no
            ' automatic sizing either.
            Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill

            Me.DataGridViewTextBoxColumn4.Width = 30

            Me.DataGridViewTextBoxColumn5.Width = 85
            Me.DataGridViewTextBoxColumn6.Width = 85
            Me.DataGridViewTextBoxColumn7.Width = 100
            Me.DataGridViewTextBoxColumn1.Width = 50

            Me.DataGridViewTextBoxColumn9.Width = 90

            Me.DataGridViewTextBoxColumn8.Width = 80

            Me.DataGridViewTextBoxColumn10.Width = 100

            Me.DataGridViewTextBoxColumn11.Width = 100

            'set gridview so the columns will NOT fill
            Me.JournalTableDataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None

            ' After the grid-wide mode is None, this column is set to None as well, so no column
            ' keeps a fill mode of its own.
            Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Builds the search over JournalTable from the chosen option, the term and the period, and shows
    ''' the matching entries. The values go to the grid's query as parameters; the report receives the
    ''' same query with the values written in, since its strSQL carries no parameters.
    ''' </summary>
    Private Sub ButtonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSearch.Click

        Dim Term As String = Trim(ComboBoxSearch.Text)
        ' Trim makes a term of only spaces count as empty, so nothing is searched or changed.
        If Term = "" Then Exit Sub

        Call BackColorClear()

        Dim Criterion As String
        Dim Value As Object = Term
        Dim SearchColumn As Integer

        ' The fixed open-item phrases, in English or German, take priority over the selected
        ' option and search [Memo] for fixed code values.
        Select Case Term
            Case "Receivables - Open Items", "Offene Forderungen"
                Criterion = "[Memo] = ?" : Value = "+|" : SearchColumn = 3
            Case "Payables - Open Items", "Offene Verbindlichkeiten"
                Criterion = "[Memo] = ?" : Value = "|-" : SearchColumn = 3
            Case "Other Open Items", "Offene Posten - Allgemein"
                Criterion = "[Memo] = ?" : Value = "O" : SearchColumn = 3
            Case Else
                ' The memo and X options use an exact match on the term, which their click
                ' handlers preset to "M" or "X".
                If RadioButtonX.Checked Or RadioButtonMemo.Checked Then
                    Criterion = "[Memo] = ?" : SearchColumn = 3
                ElseIf RadioButtonAmount.Checked Then
                    Try
                        ' CDbl parses with the current culture, so with "," as decimal separator
                        ' "12,50" becomes 12.5; text that is not a number ends the search.
                        Value = CDbl(Term)
                    Catch ex As Exception
                        Exit Sub
                    End Try
                    If CheckBoxFC.Checked Then
                        ' The same value is bound to both sides of the OR; a later check adds it
                        ' to Values a second time for this reason.
                        Criterion = "(FCDebitAmount = ? OR FCCreditAmount = ?)" : SearchColumn = 10
                        JournalTableDataGridView.Columns(10).Visible = True
                        JournalTableDataGridView.Columns(11).Visible = True
                    Else
                        Criterion = "Amount = ?" : SearchColumn = 6
                    End If
                ElseIf RadioButtonID.Checked Then
                    Try
                        Value = CInt(Term)
                    Catch ex As Exception
                        Exit Sub
                    End Try
                    Criterion = "JournalDataID = ?" : SearchColumn = 7
                ElseIf RadioButtonCC.Checked Then
                    Criterion = "CostCenter = ?" : SearchColumn = 9
                ElseIf RadioButtonVoucher.Checked Then
                    ' Voucher, MemoText and Description get no "?" yet; the exact/partial rule
                    ' below completes them. Description is used when no option is checked.
                    Criterion = "Voucher" : SearchColumn = 8
                ElseIf RadioButtonMemoText.Checked Then
                    Criterion = "MemoText" : SearchColumn = 14
                Else
                    Criterion = "Description" : SearchColumn = 2
                End If
                ' text columns: exact or partial per CheckBoxExact
                If Not Criterion.Contains("?") Then
                    ' Only a fully Checked Exact gives equality; Unchecked and Indeterminate give
                    ' a LIKE match, so "rent" becomes "%rent%".
                    If CheckBoxExact.CheckState = CheckState.Checked Then
                        Criterion = Criterion & " = ?"
                    Else
                        Criterion = Criterion & " LIKE ?" : Value = "%" & Term & "%"
                    End If
                End If
        End Select

        Dim Values As New List(Of Object)
        Values.Add(Value)
        ' Values must follow the order of the "?" marks: the term (twice for the foreign-currency
        ' OR), then the From and To dates. Only the foreign-currency criterion contains "OR".
        If Criterion.Contains("OR") Then Values.Add(Value)
        ' .Date removes the time of day from the picker values before they are used as BETWEEN
        ' bounds.
        Values.Add(DateTimePickerFrom.Value.Date)
        Values.Add(DateTimePickerTo.Value.Date)

        ' SearchColumn values match the positions of the fields in this select list: Description
        ' 2, Memo 3, Amount 6, JournalDataID 7, Voucher 8, CostCenter 9, FCDebitAmount 10 and
        ' MemoText 14.
        Dim SearchSQL As String = "SELECT Locked, [Date], Description, [Memo], DebitAccount, CreditAccount, Amount, JournalDataID, Voucher, CostCenter, " & _
            "FCDebitAmount, FCCreditAmount, FCRate, FCSymbol, MemoText, PostedBy, Tag FROM JournalTable WHERE " & Criterion & _
            " AND [Date] BETWEEN ? AND ? ORDER BY [Date], JournalDataID"

        ' the report's copy of the query, with the values written in
        Dim Parts() As String = SearchSQL.Split("?"c)
        ' The values are never inserted into SearchSQL, so its only "?" characters are the
        ' placeholders and Parts has one more item than Values; a Description LIKE search, for
        ' example, gives 4 parts and 3 values.
        SQLSearchString = Parts(0)
        For i As Integer = 0 To Values.Count - 1
            Select Case True
                Case TypeOf Values(i) Is Date
                    ' Dates become invariant month/day/year literals in # signs, independent of
                    ' the user's culture.
                    SQLSearchString &= "#" & CDate(Values(i)).ToString("M/d/yyyy", CultureInfo.InvariantCulture) & "#"
                Case TypeOf Values(i) Is String
                    ' Strings are quoted with single quotes doubled, so O'Neil becomes 'O''Neil'.
                    SQLSearchString &= "'" & Replace(CStr(Values(i)), "'", "''") & "'"
                Case Else
                    ' Numbers use the invariant culture, so 12.5 is written as 12.5 even when the
                    ' UI uses a comma.
                    SQLSearchString &= Convert.ToString(Values(i), CultureInfo.InvariantCulture)
            End Select
            SQLSearchString &= Parts(i + 1)
        Next

        ' Resetting to the bare term lets ShowSearchRDLReport add its language prefix exactly
        ' once.
        strSearchFor = Term
        strReportTitle = Me.Text
        Select Case My.Settings.ReportLanguage
            Case "de", "DE"
                ' The period text follows the report language, while the dates use the current
                ' culture's short date format.
                Period = "Zeitraum: " & DateTimePickerFrom.Value.ToShortDateString & " - " & DateTimePickerTo.Value.ToShortDateString
            Case Else
                Period = "Period: " & DateTimePickerFrom.Value.ToShortDateString & " - " & DateTimePickerTo.Value.ToShortDateString
        End Select

        ' Highlights the searched column in the grid.
        JournalTableDataGridView.Columns(SearchColumn).DefaultCellStyle.BackColor = Color.LightYellow

        OleDbCommand1.Parameters.Clear()
        For Each v As Object In Values
            ' The values are added in the order of the "?" marks, since OleDb ignores parameter
            ' names.
            OleDbCommand1.Parameters.AddWithValue("?", v)
        Next
        Try
            ' Finally clears the parameters even if the search throws, so later users of the
            ' shared OleDbCommand1 start with an empty list.
            PerformSearch(SearchSQL)
        Finally
            OleDbCommand1.Parameters.Clear()
        End Try

    End Sub

End Class
