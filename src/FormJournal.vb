' Shows the journal in a grid, filtered either by a date range or by a range of transaction
' numbers, and builds RDL reports over the same range. Load sets the date picker limits from
' SystemInfo, fills the grid through the table adapter, then opens OleDbConnection1 for two
' further loads. The other handlers open and close that shared connection around single
' ExecuteScalar queries on OleDbCommand1. Grid clicks route by column index (3 memo flag, 4 and 5
' accounts, 7 transaction number, 9 cost center) to info dialogs. The search box either selects
' matching cells or opens the open-items dialog, and widths, row color and report orientation
' persist in My.Settings.
Imports System.Data.OleDb
Imports System.Globalization
Imports System.Drawing.Printing
Partial Public Class FormJournal
    ''' <summary>
    ''' Built from Module1_DBInfo.strConnPW when the form is constructed and fetched again in Load;
    ''' it serves OleDbConnection1, the table adapter's connection and the report viewer's strConn
    ''' parameter.
    ''' </summary>
    Private strConnPW As String = Module1_DBInfo.strConnPW()
    Private ReportName As String = "SQLJournalReport"
    ''' <summary>
    ''' Both public fields are filled by ShowAccountInfo with the clicked account's number and name,
    ''' and both are reset to empty when the clicked account cell is empty.
    ''' </summary>
    Public AccountNumberInfoBox As String = String.Empty
    Public AccountNameInfoBox As String = String.Empty
    Private DGVMouseEntered As Boolean = False 'To check if the mouse wheel is over the DGV
    ''' <summary>
    ''' Set to FormJournal by ButtonStorno_Click just before DialogStorno is shown; until then it
    ''' stays empty.
    ''' </summary>
    Public StornoSender As String = String.Empty

    ''' <summary>
    ''' Runs on every activation. It calls PleaseWait(False), the counterpart of PleaseWait(True) in
    ''' ButtonRDLReport_Click, and re-applies auditor mode whenever FORM_MAIN.AuditorMode is True;
    ''' False does nothing.
    ''' </summary>
    Private Sub FormJournal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        FORM_MAIN.PleaseWait(False)
        Select Case FORM_MAIN.AuditorMode
            Case Is = False

            Case Is = True
                SetAuditorMode()
        End Select
    End Sub

    ''' <summary>
    ''' Saves the current column widths into My.Settings; the Catch swallows any failure, so saving
    ''' can never block the form from closing.
    ''' </summary>
    Private Sub FormJournal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            SaveJournalTableDataGridViewColumnWidth()
        Catch ex As Exception

        End Try
        
    End Sub

    Private Sub FormJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A location of (0,0) is taken to mean no position has been set yet, so the form is
        ' centred; any other position is kept.
        Dim LocTest As New Point(0, 0)
        If Me.Location = LocTest Then
            Me.CenterToScreen()
        End If
        JournalTableDataGridView1.AlternatingRowsDefaultCellStyle.BackColor = My.Settings.DGVJournalColor
        ' The shared OleDbConnection1 and the adapter's own connection both get the same
        ' connection string here, before any query runs.
        strConnPW = Module1_DBInfo.strConnPW()
        OleDbConnection1.ConnectionString = strConnPW
        Me.JournalTableTableAdapter1.Connection.ConnectionString = strConnPW
        ' The grid and navigator start hidden; ButtonDGV_Click makes the grid visible once a fill
        ' has run.
        JournalTableDataGridView1.Visible = False
        JournalTableBindingNavigator.Visible = False

        ButtonDGV.Focus()
        RadioButtonDate.Checked = True
        LabelTransFrom.Visible = False
        LabelTransTo.Visible = False
        TextBoxTransFrom.Visible = False
        TextBoxTransTo.Visible = False

        LabelPostedBy.Text = ""
        LabelNumber.Text = String.Empty

        ' Highlights the button of the stored report orientation; a value other than P or L leaves
        ' both buttons in their designer colors.
        Select Case My.Settings.JournalOrient
            Case Is = "P"
                ButtonP.BackColor = Color.LightSteelBlue
                ButtonL.BackColor = Color.WhiteSmoke
            Case Is = "L"
                ButtonP.BackColor = Color.WhiteSmoke
                ButtonL.BackColor = Color.LightSteelBlue
        End Select

        ' The limits must be set before the values below, because a DateTimePicker rejects a Value
        ' outside MinDate..MaxDate; a journal date outside the period throws, and the Catch skips
        ' the rest of the assignment.
        SetDateTimePickerMinMaxDate()

        Try
            DateTimePickerFrom.Value = JournalTableTableAdapter1.JournalMinDate()
            DateTimePickerTo.Value = JournalTableTableAdapter1.JournalMaxDate()
        Catch ex As Exception

        End Try

        ' With RadioButtonDate checked, this fills the grid for the date range just assigned,
        ' through ButtonDGV_Click.
        ButtonDGV.PerformClick()

        ' FilldsChartAllAcc and LoadModuleDataSetCostCenters run with OleDbConnection1 open, and
        ' it is closed right after. ShowAccountInfo and ShowCCInfo later look accounts and cost
        ' centers up in dsChart3 and dsCostCenter in memory, with no query per click.
        If OleDbConnection1.State = ConnectionState.Closed Then
            OleDbConnection1.Open()
        End If

        FilldsChartAllAcc()
        LoadModuleDataSetCostCenters()

        OleDbConnection1.Close()
        Try
            ' Restores the widths that SaveJournalTableDataGridViewColumnWidth stored on the last
            ' close.
            SetJournalTableDataGridView1ColumnWidth()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Reads the accounting period bounds from SystemInfo with two ExecuteScalar calls on the
    ''' shared command. It uses them as MinDate and MaxDate of both pickers, so no date outside the
    ''' period can be picked. On any failure the Catch keeps the limits already in place, and the
    ''' Finally closes the connection.
    ''' </summary>
    Private Sub SetDateTimePickerMinMaxDate()
        Try
            Dim PeriodStartDate As Date
            Dim PeriodEndDate As Date
            OleDbConnection1.ConnectionString = strConnPW
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If

            Dim command1 As String = "SELECT PeriodStartDate FROM SystemInfo"
            OleDbCommand1.CommandText = command1
            PeriodStartDate = OleDbCommand1.ExecuteScalar

            Dim command2 As String = "SELECT PeriodEndDate FROM SystemInfo"
            OleDbCommand1.CommandText = command2
            PeriodEndDate = OleDbCommand1.ExecuteScalar

            OleDbConnection1.Close()

            DateTimePickerFrom.MinDate = PeriodStartDate
            DateTimePickerFrom.MaxDate = PeriodEndDate
            DateTimePickerTo.MinDate = PeriodStartDate
            DateTimePickerTo.MaxDate = PeriodEndDate


        Catch ex As Exception

        Finally
            OleDbConnection1.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Copies widths from My.Settings. The pairs are column 13 date, 14 description, 15 memo, 16
    ''' debit, 17 credit, 18 amount, 12 number, 20 voucher and 19 cost center. They must stay in
    ''' step with SaveJournalTableDataGridViewColumnWidth and the defaults in
    ''' LinkLabelColumnWidth_LinkClicked.
    ''' </summary>
    Private Sub SetJournalTableDataGridView1ColumnWidth()
        Try
            DataGridViewTextBoxColumn13.Width = My.Settings.JournalDateWidth
            DataGridViewTextBoxColumn14.Width = My.Settings.JournalDescrWidth
            DataGridViewTextBoxColumn15.Width = My.Settings.JournalMemoWidth
            DataGridViewTextBoxColumn16.Width = My.Settings.JournalDebitAccWidth
            DataGridViewTextBoxColumn17.Width = My.Settings.JournalCreditAccWidth
            DataGridViewTextBoxColumn18.Width = My.Settings.JournalAmountWidth
            DataGridViewTextBoxColumn12.Width = My.Settings.JournalNumberWidth
            DataGridViewTextBoxColumn20.Width = My.Settings.JournalVoucherWidth
            DataGridViewTextBoxColumn19.Width = My.Settings.JournalCCWidth
        Catch ex As Exception
            ' Do nothing
        End Try

    End Sub
    ''' <summary>
    ''' Mirror of SetJournalTableDataGridView1ColumnWidth, writing the same nine column-to-setting
    ''' pairs back; it is called from FormClosing.
    ''' </summary>
    Private Sub SaveJournalTableDataGridViewColumnWidth()
        Try
            My.Settings.JournalDateWidth = DataGridViewTextBoxColumn13.Width
            My.Settings.JournalDescrWidth = DataGridViewTextBoxColumn14.Width
            My.Settings.JournalMemoWidth = DataGridViewTextBoxColumn15.Width
            My.Settings.JournalDebitAccWidth = DataGridViewTextBoxColumn16.Width
            My.Settings.JournalCreditAccWidth = DataGridViewTextBoxColumn17.Width
            My.Settings.JournalAmountWidth = DataGridViewTextBoxColumn18.Width
            My.Settings.JournalNumberWidth = DataGridViewTextBoxColumn12.Width
            My.Settings.JournalVoucherWidth = DataGridViewTextBoxColumn20.Width
            My.Settings.JournalCCWidth = DataGridViewTextBoxColumn19.Width
        Catch ex As Exception
            ' Do nothing
        End Try

    End Sub
    ''' <summary>
    ''' Loads DataSetJournal.JournalTable for whichever mode is checked through the matching adapter
    ''' query. It then shows the grid with no row selected and moves focus to ButtonCancelGrid.
    ''' </summary>
    Private Sub ButtonDGV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDGV.Click
        Dim DateFrom As String
        Dim DateTo As String
        Dim TransFrom As String
        Dim TransTo As String
        If RadioButtonDate.Checked = True Then
            ' Builds a year/month/day text from the picker parts in # delimiters; for example,
            ' month 3, day 5 gives #, the four-digit year, /3/5#. CDate converts it before
            ' FillByDate. Only year, month and day are used, so the pickers' time part is dropped.
            DateFrom = "#" & DateTimePickerFrom.Value.Year & "/" & DateTimePickerFrom.Value.Month & "/" & DateTimePickerFrom.Value.Day & "#"
            DateTo = "#" & DateTimePickerTo.Value.Year & "/" & DateTimePickerTo.Value.Month & "/" & DateTimePickerTo.Value.Day & "#"
            Me.JournalTableTableAdapter1.FillByDate(Me.DataSetJournal.JournalTable, CDate(DateFrom), CDate(DateTo))
            JournalTableDataGridView1.Visible = True
            JournalTableDataGridView1.ClearSelection()
            ButtonCancelGrid.Focus()
        End If
        If RadioButtonTransNumber.Checked = True Then
            ' From here on a runtime error skips to the next statement. If either box is not a
            ' whole number, the table is emptied and the sub exits before FillByID.
            On Error Resume Next
            TransFrom = TextBoxTransFrom.Text
            TransTo = TextBoxTransTo.Text
            Dim TransFromNumber As Integer
            Dim TransToNumber As Integer
            ' Integer.TryParse rejects empty text, decimals and values beyond Integer range, such
            ' as 3000000000, so any of these empties the grid instead of querying.
            If Not Integer.TryParse(TransFrom, TransFromNumber) OrElse Not Integer.TryParse(TransTo, TransToNumber) Then
                Me.DataSetJournal.JournalTable.Clear()
                Exit Sub
            End If
            Me.JournalTableTableAdapter1.FillByID(Me.DataSetJournal.JournalTable, TransFromNumber, TransToNumber)
            JournalTableDataGridView1.Visible = True
            JournalTableDataGridView1.ClearSelection()
            ButtonCancelGrid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Switching to date mode discards the loaded rows and any open report, shows the date inputs
    ''' and resets the pickers to the earliest and latest journal dates. CheckedChanged also fires
    ''' when the button is unchecked, and this handler does not test Checked, so it runs on any
    ''' switch away from date mode too.
    ''' </summary>
    Private Sub RadioButtonDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonDate.CheckedChanged
        CancelGrid()
        DateTimePickerFrom.Visible = True
        DateTimePickerTo.Visible = True
        LabelDateFrom.Visible = True
        LabelDateTo.Visible = True
        LabelTransFrom.Visible = False
        LabelTransTo.Visible = False
        TextBoxTransFrom.Visible = False
        TextBoxTransTo.Visible = False
        Try
            DateTimePickerFrom.Value = JournalTableTableAdapter1.JournalMinDate()
            DateTimePickerTo.Value = JournalTableTableAdapter1.JournalMaxDate()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Counterpart for transaction-number mode: shows the two text boxes and prefills them with the
    ''' lowest and highest JournalDataID from the adapter. If that lookup throws, the boxes keep
    ''' their previous text.
    ''' </summary>
    Private Sub RadioButtonTransNumber_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonTransNumber.CheckedChanged
        CancelGrid()
        TextBoxTransFrom.Visible = True
        TextBoxTransTo.Visible = True
        LabelTransFrom.Visible = True
        LabelTransTo.Visible = True
        LabelDateFrom.Visible = False
        LabelDateTo.Visible = False
        DateTimePickerFrom.Visible = False
        DateTimePickerTo.Visible = False
        Try
            TextBoxTransFrom.Text = JournalTableTableAdapter1.JournalMinID()
            TextBoxTransTo.Text = JournalTableTableAdapter1.JournalMaxID()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hides both the date inputs and the transaction-number inputs, leaving no range input
    ''' visible.
    ''' </summary>
    Private Sub RadioButtonAccountNumber_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        LabelDateFrom.Visible = False
        LabelDateTo.Visible = False
        DateTimePickerFrom.Visible = False
        DateTimePickerTo.Visible = False
        LabelTransFrom.Visible = False
        LabelTransTo.Visible = False
        TextBoxTransFrom.Visible = False
        TextBoxTransTo.Visible = False
    End Sub
    ''' <summary>
    ''' Shared reset for a mode change: empties every table of DataSetJournal, closes and disposes
    ''' the report viewer form so it no longer shows the old range, and returns focus to ButtonDGV.
    ''' </summary>
    Private Sub CancelGrid()
        Me.DataSetJournal.Clear()
        FormRDLJournal.Close()
        FormRDLJournal.Dispose()
        ButtonDGV.Focus()
    End Sub
    ''' <summary>
    ''' Builds and shows an RDL report for the same kind of range the grid uses. The caption is
    ''' localized by ReportLanguage, and the .rdl file is picked from RdlFolder by language and
    ''' JournalOrient. The SQL is built here as text, and all four values go to RdlViewerJournal as
    ''' one ampersand-joined parameter string.
    ''' </summary>
    Public Sub ButtonRDLReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRDLReport.Click
        Try
            FORM_MAIN.PleaseWait(True)
        Catch ex As Exception

        End Try

        Try
            FormRDLJournal.Close()
        Catch ex As Exception

        End Try

        Dim strConn As String = strConnPW 'is set to the Access acc DB in Module1
        Dim strDBName As String = DialogSelectAccSystem.GetAccountingSystemName
        Dim SQLString As String = String.Empty
        Dim strPeriod As String = String.Empty
        Dim rdlFilename As String = String.Empty

        If RadioButtonDate.Checked = True Then
            Dim DateFromValue As Date = Convert.ToDateTime(DateTimePickerFrom.Value)
            Dim DateToValue As Date = Convert.ToDateTime(DateTimePickerTo.Value)
            Select Case My.Settings.ReportLanguage
                Case Is = "en", "EN"
                    ' The caption uses the short date pattern of the report language's culture,
                    ' not the machine culture; month 3, day 5 appears as 3/5/yyyy in en-US and as
                    ' 05.03.yyyy in de-DE.
                    strPeriod = "    Period:  " & DateFromValue.ToString("d", New System.Globalization.CultureInfo("en-US")) & " - " & DateToValue.ToString("d", New System.Globalization.CultureInfo("en-US"))
                Case Is = "de", "DE"
                    strPeriod = "    Zeitraum:  " & DateFromValue.ToString("d", New System.Globalization.CultureInfo("de-DE")) & " - " & DateToValue.ToString("d", New System.Globalization.CultureInfo("de-DE"))
                Case Else
                    strPeriod = "    Period:  " & DateFromValue.ToString("d", New System.Globalization.CultureInfo("en-US")) & " - " & DateToValue.ToString("d", New System.Globalization.CultureInfo("en-US"))
            End Select

            ' getDatStr gives en-US month/day/year literals in # delimiters, the form Access SQL
            ' reads as dates, whatever the caption language.
            Dim DateFrom As String = getDatStr(Convert.ToDateTime(DateTimePickerFrom.Value))
            Dim DateTo As String = getDatStr(Convert.ToDateTime(DateTimePickerTo.Value))

            ' Only upper-case EN and DE match here, although the caption above also accepts lower
            ' case; any other value, lower-case de included, takes the English file. P picks the
            ' RDLJournalP variant; L or any other orientation picks the plain file.
            Select Case My.Settings.ReportLanguage
                Case Is = "EN"
                    Select Case My.Settings.JournalOrient
                        Case Is = "L"
                            rdlFilename = My.Settings.RdlFolder & "\" & "RdlJournalEN.rdl"
                        Case Is = "P"
                            rdlFilename = My.Settings.RdlFolder & "\" & "RDLJournalPEN.rdl"
                        Case Else
                            rdlFilename = My.Settings.RdlFolder & "\" & "RdlJournalEN.rdl"
                    End Select
                Case Is = "DE"
                    Select Case My.Settings.JournalOrient
                        Case Is = "L"
                            rdlFilename = My.Settings.RdlFolder & "\" & "RdlJournalDE.rdl"
                        Case Is = "P"
                            rdlFilename = My.Settings.RdlFolder & "\" & "RDLJournalPDE.rdl"
                        Case Else
                            rdlFilename = My.Settings.RdlFolder & "\" & "RdlJournalDE.rdl"
                    End Select
                Case Else
                    Select Case My.Settings.JournalOrient
                        Case Is = "L"
                            rdlFilename = My.Settings.RdlFolder & "\" & "RdlJournalEN.rdl"
                        Case Is = "P"
                            rdlFilename = My.Settings.RdlFolder & "\" & "RDLJournalPEN.rdl"
                        Case Else
                            rdlFilename = My.Settings.RdlFolder & "\" & "RdlJournalEN.rdl"
                    End Select
            End Select
            ' BETWEEN includes both end dates. Ordering by Date, then Tag, then JournalDataID
            ' groups same-day entries by Tag before number.
            SQLString = "SELECT JournalDataID, Date, Description, Memo, DebitAccount, CreditAccount, Amount, CostCenter, Voucher FROM JournalTable WHERE Date BETWEEN " & DateFrom & " AND " & DateTo & " ORDER BY Date, Tag, JournalDataID"
        End If

        If RadioButtonTransNumber.Checked = True Then
            Dim TransFrom As String = ""
            Dim TransTo As String = ""
            ' The caption echoes the box text as typed, while the SQL below uses the parsed
            ' numbers, so the two differ for non-numeric input.
            Try

                TransFrom = TextBoxTransFrom.Text
                TransTo = TextBoxTransTo.Text
                Select Case My.Settings.ReportLanguage
                    Case Is = "en", "EN"
                        strPeriod = "    Transaction Number:  " & TransFrom & " - " & TransTo
                    Case Is = "de", "DE"
                        strPeriod = "    Buchungsnummer:  " & TransFrom & " - " & TransTo
                    Case Else
                        strPeriod = "    Transaction Number:  " & TransFrom & " - " & TransTo
                End Select
            Catch ex As Exception

            End Try
            Select Case My.Settings.ReportLanguage
                Case Is = "EN"
                    Select Case My.Settings.JournalOrient
                        Case Is = "L"
                            rdlFilename = My.Settings.RdlFolder & "\" & "RdlJournalEN.rdl"
                        Case Is = "P"
                            rdlFilename = My.Settings.RdlFolder & "\" & "RDLJournalPEN.rdl"
                        Case Else
                            rdlFilename = My.Settings.RdlFolder & "\" & "RdlJournalEN.rdl"
                    End Select
                Case Is = "DE"
                    Select Case My.Settings.JournalOrient
                        Case Is = "L"
                            rdlFilename = My.Settings.RdlFolder & "\" & "RdlJournalDE.rdl"
                        Case Is = "P"
                            rdlFilename = My.Settings.RdlFolder & "\" & "RDLJournalPDE.rdl"
                        Case Else
                            rdlFilename = My.Settings.RdlFolder & "\" & "RdlJournalDE.rdl"
                    End Select
                Case Else
                    Select Case My.Settings.JournalOrient
                        Case Is = "L"
                            rdlFilename = My.Settings.RdlFolder & "\" & "RdlJournalEN.rdl"
                        Case Is = "P"
                            rdlFilename = My.Settings.RdlFolder & "\" & "RDLJournalPEN.rdl"
                        Case Else
                            rdlFilename = My.Settings.RdlFolder & "\" & "RdlJournalEN.rdl"
                    End Select
            End Select

            ' A box that fails to parse leaves its number at 0; for example, From blank and To 40
            ' gives BETWEEN 0 AND 40. Unlike ButtonDGV_Click, bad input does not stop the report
            ' here.
            Dim TransFromNumber As Integer = 0
            Dim TransToNumber As Integer = 0
            Integer.TryParse(TransFrom, TransFromNumber)
            Integer.TryParse(TransTo, TransToNumber)
            SQLString = "SELECT JournalDataID, Date, Description, Memo, DebitAccount, CreditAccount, Amount, CostCenter, Voucher FROM JournalTable WHERE JournalDataID BETWEEN " & TransFromNumber & " AND " & TransToNumber & " ORDER BY JournalDataID, Date"
        End If

        ' With ReportHeaderClient on, the AccSystem parameter carries
        ' FORM_MAIN.CurrentSystemClient instead of the accounting system name.
        If My.Settings.ReportHeaderClient = True Then
            strDBName = FORM_MAIN.CurrentSystemClient
        End If

        ' If neither radio button is checked, rdlFilename, SQLString and strPeriod are still empty
        ' when they reach the viewer.
        With FormRDLJournal.RdlViewerJournal
            .SourceFile = rdlFilename
            .Parameters = "strConn=" & strConn & "&strSQL=" & SQLString & "&strPeriod=" & strPeriod & "&AccSystem=" & strDBName
            .ShowParameterPanel = False
            .Refresh()
            .Rebuild()
        End With
        FormRDLJournal.Show()
    End Sub
    ''' <summary>
    ''' Each click puts the grid back into single full-row selection, which ends any multi-cell
    ''' selection left by Search. It then dispatches by column: 3 memo flags, 4 and 5 account
    ''' numbers, 9 cost center. Each check has its own Try, so a failure in one still lets the next
    ''' run.
    ''' </summary>
    Private Sub JournalTableDataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles JournalTableDataGridView1.CellClick
        Try
            JournalTableDataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            JournalTableDataGridView1.MultiSelect = False
        Catch ex As Exception

        End Try

        Try
            ' And evaluates both sides. When the current cell holds no value, ToString throws even
            ' outside column 3, and the Catch skips only this check. MemoRequestor is set before
            ' ShowMemoText opens the dialog.
            If JournalTableDataGridView1.CurrentCell.ColumnIndex = 3 And JournalTableDataGridView1.CurrentCell.Value.ToString <> "" Then
                FORM_MAIN.MemoRequestor = "Journal"
                ShowMemoText()
            End If
        Catch ex As Exception

        End Try

        Try
            If JournalTableDataGridView1.CurrentCell.ColumnIndex = 4 Or JournalTableDataGridView1.CurrentCell.ColumnIndex = 5 Then
                ShowAccountInfo()
            End If
        Catch ex As Exception

        End Try

        Try
            If JournalTableDataGridView1.CurrentCell.ColumnIndex = 9 And JournalTableDataGridView1.CurrentCell.Value.ToString <> "" Then
                ShowCCInfo()
            End If
        Catch ex As Exception

        End Try

     End Sub
    ''' <summary>
    ''' Opens DialogMemo for a row whose memo column holds one of the five flag values. It loads
    ''' MemoText for the row's JournalDataID from column 7 and ticks the box matching the flag. An
    ''' empty flag returns at once, and any other value does nothing. Any earlier dialog is closed
    ''' and disposed first.
    ''' </summary>
    Private Sub ShowMemoText()
        Select Case JournalTableDataGridView1.CurrentCell.Value.ToString
            Case "M", "X", "O", "+|", "|-"
                Try
                    DialogMemo.Close()
                    DialogMemo.Dispose()
                Catch ex As Exception

                End Try
                Dim TransNumber As Integer
                Dim dm_Memo_Account As String
                Try
                    If OleDbConnection1.State = ConnectionState.Closed Then
                        OleDbConnection1.Open()
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try


                Try
                    ' Column 7 holds JournalDataID. The cell converts implicitly to Integer, and a
                    ' value that cannot convert throws into the Catch, so no dialog appears.
                    TransNumber = JournalTableDataGridView1.CurrentRow.Cells(7).Value
                    Dim command As String = "SELECT MemoText FROM JournalTable WHERE JournalDataID = " & TransNumber
                    OleDbCommand1.CommandText = command
                    dm_Memo_Account = (OleDbCommand1.ExecuteScalar)

                    Select Case FORM_MAIN.CurrentLanguage
                        Case Is = "en", "en-US"
                            DialogMemo.Text = "Memo attached to transaction " & TransNumber
                        Case Is = "de", "de-DE"
                            DialogMemo.Text = "Memo zu Buchung Nr. " & TransNumber
                        Case Else
                            DialogMemo.Text = "Memo attached to transaction " & TransNumber
                    End Select

                    DialogMemo.RichTextBoxMemoAccount.Text = dm_Memo_Account
                    ' The connection is closed before the dialog shows and again in Finally;
                    ' closing an already closed OleDbConnection has no effect.
                    OleDbConnection1.Close()
                    DialogMemo.Show()
                    ' M leaves the boxes as the dialog has them; O, +| and |- each tick one box; X
                    ' clears and disables all three.
                    Select Case JournalTableDataGridView1.CurrentRow.Cells(3).Value.ToString
                        Case Is = "O"
                            DialogMemo.CheckBoxGeneral.Checked = True
                        Case Is = "+|"
                            DialogMemo.CheckBoxReceivable.Checked = True
                        Case Is = "|-"
                            DialogMemo.CheckBoxPayable.Checked = True
                        Case Is = "X" 'When a posting has been reversed, no memo is possible
                            DialogMemo.CheckBoxGeneral.Checked = False
                            DialogMemo.CheckBoxReceivable.Checked = False
                            DialogMemo.CheckBoxPayable.Checked = False
                            DialogMemo.CheckBoxGeneral.Enabled = False
                            DialogMemo.CheckBoxReceivable.Enabled = False
                            DialogMemo.CheckBoxPayable.Enabled = False
                    End Select
                Catch ex As Exception
                Finally
                    OleDbConnection1.Close()
                End Try
            Case String.Empty
                Exit Sub
        End Select

    End Sub
    ''' <summary>
    ''' Finds the clicked debit or credit account by a linear scan of ChartTable3 on column 0,
    ''' taking the name from column 1 and the class from column 2. It then fills and shows
    ''' DialogShowAccountInfoJournal. An account missing from the chart, such as 9999, still opens
    ''' the dialog with blank name and class.
    ''' </summary>
    Private Sub ShowAccountInfo()
        Try
            DialogShowAccountInfoJournal.Close()
            DialogShowAccountInfoJournal.Dispose()
        Catch ex As Exception

        End Try
        Dim strAccount As String = String.Empty
        Select Case JournalTableDataGridView1.CurrentCell.ColumnIndex
            Case Is = 4
                strAccount = JournalTableDataGridView1.CurrentRow.Cells(4).Value.ToString
            Case Is = 5
                strAccount = JournalTableDataGridView1.CurrentRow.Cells(5).Value.ToString
            Case Else
                Exit Sub
        End Select

        ' An empty account cell opens no dialog.
        If strAccount = String.Empty Then
            AccountNumberInfoBox = String.Empty
            AccountNameInfoBox = String.Empty
            Exit Sub
        End If

        Dim strAccountValue As String = String.Empty
        Dim strAccountName As String = String.Empty
        Dim strAccountClass As String = String.Empty
        For Each dr As DataRow In dsChart3.Tables("ChartTable3").Rows
            strAccountValue = dr.Item(0).ToString
            If strAccountValue = strAccount Then
                strAccountName = dr.Item(1).ToString
                strAccountClass = dr.Item(2).ToString
                Exit For
            End If
        Next
        ' The branches differ only in the class and title labels; each one sets the two public
        ' fields to the same values.
        Select Case FORM_MAIN.CurrentLanguage
            Case Is = "en", "en-US"
                DialogShowAccountInfoJournal.LinkLabelAccountName.Text = "Name:  " & strAccountName
                DialogShowAccountInfoJournal.LabelAccountClass.Text = "Class:  " & strAccountClass
                DialogShowAccountInfoJournal.Text = "Account: " & strAccount
                AccountNumberInfoBox = strAccount
                AccountNameInfoBox = strAccountName
            Case Is = "de", "de-DE"
                DialogShowAccountInfoJournal.LinkLabelAccountName.Text = "Name:  " & strAccountName
                DialogShowAccountInfoJournal.LabelAccountClass.Text = "Kontoklasse:  " & strAccountClass
                DialogShowAccountInfoJournal.Text = "Konto: " & strAccount
                AccountNumberInfoBox = strAccount
                AccountNameInfoBox = strAccountName
            Case Else
                DialogShowAccountInfoJournal.LinkLabelAccountName.Text = "Name:  " & strAccountName
                DialogShowAccountInfoJournal.LabelAccountClass.Text = "Class:  " & strAccountClass
                DialogShowAccountInfoJournal.Text = "Account: " & strAccount
                AccountNumberInfoBox = strAccount
                AccountNameInfoBox = strAccountName
        End Select
        DialogShowAccountInfoJournal.Show()
    End Sub

    ''' <summary>
    ''' Same pattern for cost centers: matches column 9 against column 1 of Table1 in dsCostCenter,
    ''' showing column 2 as the name and column 5 as the status. An unknown code still opens
    ''' DialogShowCCInfo with blank values, and an empty cell opens nothing.
    ''' </summary>
    Private Sub ShowCCInfo()
        Try
            DialogShowCCInfo.Close()
            DialogShowCCInfo.Dispose()
        Catch ex As Exception

        End Try
        Dim strCostCenter As String = String.Empty
        Dim strCCValue As String = String.Empty
        Select Case JournalTableDataGridView1.CurrentCell.ColumnIndex
            Case Is = 9
                strCostCenter = JournalTableDataGridView1.CurrentRow.Cells(9).Value.ToString
                If strCostCenter = String.Empty Then
                    Exit Sub
                End If
                Dim strCCDescription As String = String.Empty
                Dim strCCStatus As String = String.Empty
                For Each dr As DataRow In dsCostCenter.Tables("Table1").Rows
                    strCCValue = dr.Item(1).ToString
                    If strCCValue = strCostCenter Then
                        strCCDescription = dr.Item(2).ToString
                        strCCStatus = dr.Item(5).ToString
                        Exit For
                    End If
                Next
                Select Case FORM_MAIN.CurrentLanguage
                    Case Is = "en", "en-US"
                        DialogShowCCInfo.LabelCCName.Text = "Name:  " & strCCDescription
                        DialogShowCCInfo.LabelStatus.Text = "Status:  " & strCCStatus
                        DialogShowCCInfo.Text = "Cost Center: " & strCostCenter
                    Case Is = "de", "de-DE"
                        DialogShowCCInfo.LabelCCName.Text = "Name:  " & strCCDescription
                        DialogShowCCInfo.LabelStatus.Text = "Status:  " & strCCStatus
                        DialogShowCCInfo.Text = "Kostenstelle: " & strCostCenter
                    Case Else
                        DialogShowCCInfo.LabelCCName.Text = "Name:  " & strCCDescription
                        DialogShowCCInfo.LabelStatus.Text = "Status:  " & strCCStatus
                        DialogShowCCInfo.Text = "Cost Center: " & strCostCenter
                End Select
                DialogShowCCInfo.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Fetches PostedBy for the current row's JournalDataID into LabelPostedBy. With no current
    ''' row, or a PostedBy of DBNull, the implicit conversion throws. The Catch then leaves the
    ''' label as the caller set it, and the Finally closes the connection.
    ''' </summary>
    Private Sub ShowPostedBy()
        Dim TransNumber As Integer
        Dim dm_PostedBy As String = ""

        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
        Catch ex As Exception

        End Try

        Try
            TransNumber = JournalTableDataGridView1.CurrentRow.Cells(7).Value
            Dim command As String = "SELECT PostedBy FROM JournalTable WHERE JournalDataID = " & TransNumber
            OleDbCommand1.CommandText = command
            dm_PostedBy = (OleDbCommand1.ExecuteScalar)
            LabelPostedBy.Text = dm_PostedBy
            OleDbConnection1.Close()


        Catch ex As Exception

        Finally
            OleDbConnection1.Close()
        End Try

    End Sub
    ''' <summary>
    ''' The combo text doubles as a command: the three open-items entries, in English or German
    ''' regardless of the interface language, open DialogSearch in the matching mode. Any other text
    ''' is a free search of the grid; for example, Offene Forderungen runs SearchReceivables and
    ''' Rent runs Search.
    ''' </summary>
    Private Sub ButtonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSearch.Click
        Select Case ComboBoxSearch.Text
            Case Is = "Receivables - Open Items", "Offene Forderungen"
                SearchReceivables()
            Case Is = "Payables - Open Items", "Offene Verbindlichkeiten"
                SearchPayables()
            Case Is = "Other Open Items", "Offene Posten - Allgemein"
                SearchOtherOpenItems()
            Case Else
                Search()
        End Select

    End Sub

    ''' <summary>
    ''' Selects every grid cell whose text contains the search text, using Like with * on both
    ''' sides, and reports how many cells matched. The three language branches differ only in the
    ''' result label. i keeps the row index of the first hit for the scroll at the end, and stays -1
    ''' when nothing matched or the text is empty.
    ''' </summary>
    Private Sub Search()
        Dim i As Integer = -1
        JournalTableDataGridView1.ClearSelection() ' .NET clears the row selection when SelectionMode changes below; Mono keeps it
        Select Case FORM_MAIN.CurrentLanguage
            Case Is = "en", "en-US"
                If ComboBoxSearch.Text.ToString() <> "" Then
                    JournalTableDataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect ' Return the selection behaviour to the default
                    JournalTableDataGridView1.MultiSelect = True
                    For Each DGVRw As DataGridViewRow In JournalTableDataGridView1.Rows  'Test each row of the DGV
                        For Each DGVCll As DataGridViewCell In DGVRw.Cells 'and each cell in the row
                            Try 'to avoid the IndexOutOfRangeException
                                ' Like treats ?, # and [ in the search text as pattern characters,
                                ' so searching for # matches any single digit. A cell with no
                                ' value throws on ToString and is skipped by the Catch.
                                If CheckBoxMatchCase.CheckState = CheckState.Unchecked Then
                                    'If the MatchCase checkbox is NOT checked, all uppercase and lowercase letters are searched in the same way!!
                                    If DGVCll.Value.ToString.ToLower Like "*" & ComboBoxSearch.Text.ToString.ToLower & "*" Then   'If the string value in the cell corresponds with the search text...
                                        DGVCll.Selected = True ' Select the cell
                                        If i = -1 Then ' and if the cell is the first found cell
                                            i = DGVRw.Index ' set the Index of the containing row
                                        End If
                                    End If

                                Else
                                    If DGVCll.Value.ToString Like "*" & ComboBoxSearch.Text.ToString & "*" Then 'If the string value in the cell corresponds with the search text...
                                        DGVCll.Selected = True ' Select the cell
                                        If i = -1 Then ' and if the cell is the first found cell
                                            i = DGVRw.Index ' set the Index of the containing row
                                        End If

                                    End If
                                End If

                            Catch ex As Exception
                                ' do nothing
                            End Try

                        Next
                    Next
                    ' The count is of cells, not rows, so a row whose Description and Memo both
                    ' contain the text adds 2. An empty search text skips this block, and the
                    ' label keeps its previous text.
                    Dim x As Integer = JournalTableDataGridView1.SelectedCells.Count()
                    If x = 1 Then
                        LabelSearchResults.Text = x & " Search Result"
                    ElseIf x > 1 Or x = 0 Then
                        LabelSearchResults.Text = x & " Search Results"
                    End If
                End If
            Case Is = "de", "de-DE"
                If ComboBoxSearch.Text.ToString() <> "" Then
                    JournalTableDataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect ' Return the selection behaviour to the default
                    JournalTableDataGridView1.MultiSelect = True
                    For Each DGVRw As DataGridViewRow In JournalTableDataGridView1.Rows  'Test each row of the DGV
                        For Each DGVCll As DataGridViewCell In DGVRw.Cells 'and each cell in the row
                            Try 'to avoid the IndexOutOfRangeException
                                If CheckBoxMatchCase.CheckState = CheckState.Unchecked Then
                                    'If the MatchCase checkbox is NOT checked, all uppercase and lowercase letters are searched in the same way!!
                                    If DGVCll.Value.ToString.ToLower Like "*" & ComboBoxSearch.Text.ToString.ToLower & "*" Then   'If the string value in the cell corresponds with the search text...
                                        DGVCll.Selected = True ' Select the cell
                                        If i = -1 Then ' and if the cell is the first found cell
                                            i = DGVRw.Index ' set the Index of the containing row
                                        End If
                                    End If

                                Else
                                    If DGVCll.Value.ToString Like "*" & ComboBoxSearch.Text.ToString & "*" Then 'If the string value in the cell corresponds with the search text...
                                        DGVCll.Selected = True ' Select the cell
                                        If i = -1 Then ' and if the cell is the first found cell
                                            i = DGVRw.Index ' set the Index of the containing row
                                        End If

                                    End If
                                End If

                            Catch ex As Exception
                                ' do nothing
                            End Try

                        Next
                    Next
                    Dim x As Integer = JournalTableDataGridView1.SelectedCells.Count()
                    If x = 1 Then
                        LabelSearchResults.Text = x & " Suchergebnis"
                    ElseIf x > 1 Or x = 0 Then
                        LabelSearchResults.Text = x & " Suchergebnisse"
                    End If
                End If
            Case Else
                If ComboBoxSearch.Text.ToString() <> "" Then
                    JournalTableDataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect ' Return the selection behaviour to the default
                    JournalTableDataGridView1.MultiSelect = True
                    For Each DGVRw As DataGridViewRow In JournalTableDataGridView1.Rows  'Test each row of the DGV
                        For Each DGVCll As DataGridViewCell In DGVRw.Cells 'and each cell in the row
                            Try 'to avoid the IndexOutOfRangeException
                                If CheckBoxMatchCase.CheckState = CheckState.Unchecked Then
                                    'If the MatchCase checkbox is NOT checked, all uppercase and lowercase letters are searched in the same way!!
                                    If DGVCll.Value.ToString.ToLower Like "*" & ComboBoxSearch.Text.ToString.ToLower & "*" Then   'If the string value in the cell corresponds with the search text...
                                        DGVCll.Selected = True ' Select the cell
                                        If i = -1 Then ' and if the cell is the first found cell
                                            i = DGVRw.Index ' set the Index of the containing row
                                        End If
                                    End If

                                Else
                                    If DGVCll.Value.ToString Like "*" & ComboBoxSearch.Text.ToString & "*" Then 'If the string value in the cell corresponds with the search text...
                                        DGVCll.Selected = True ' Select the cell
                                        If i = -1 Then ' and if the cell is the first found cell
                                            i = DGVRw.Index ' set the Index of the containing row
                                        End If

                                    End If
                                End If

                            Catch ex As Exception
                                ' do nothing
                            End Try

                        Next
                    Next

                    Dim x As Integer = JournalTableDataGridView1.SelectedCells.Count()
                    If x = 1 Then
                        LabelSearchResults.Text = x & " Search Result"
                    ElseIf x > 1 Or x = 0 Then
                        LabelSearchResults.Text = x & " Search Results"
                    End If
                End If
        End Select

        If i > -1 Then
            Try
                ' Scrolls so the row above the first hit is at the top. A hit in row 0 puts row 0
                ' at the top.
                JournalTableDataGridView1.FirstDisplayedScrollingRowIndex = Math.Max(i - 1, 0)
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Disposes any earlier DialogSearch and sets ShowOpenReceivableItems as the only True flag of
    ''' the four before the modal dialog opens.
    ''' </summary>
    Private Sub SearchReceivables()
        Try
            DialogSearch.Dispose()
        Catch ex As Exception

        End Try
        FORM_MAIN.ShowOpenReceivableItems = True
        FORM_MAIN.ShowOpenPayableItems = False
        FORM_MAIN.ShowOtherOpenItems = False
        FORM_MAIN.ShowReversedEntries = False
        DialogSearch.ShowDialog()
    End Sub
    ''' <summary>
    ''' Payables variant of SearchReceivables: the same steps, with only ShowOpenPayableItems True.
    ''' </summary>
    Private Sub SearchPayables()
        Try
            DialogSearch.Dispose()
        Catch ex As Exception

        End Try
        FORM_MAIN.ShowOpenReceivableItems = False
        FORM_MAIN.ShowOpenPayableItems = True
        FORM_MAIN.ShowOtherOpenItems = False
        FORM_MAIN.ShowReversedEntries = False
        DialogSearch.ShowDialog()
    End Sub
    ''' <summary>
    ''' Variant for other open items: the same steps, with only ShowOtherOpenItems True.
    ''' </summary>
    Private Sub SearchOtherOpenItems()
        Try
            DialogSearch.Dispose()
        Catch ex As Exception

        End Try
        FORM_MAIN.ShowOpenReceivableItems = False
        FORM_MAIN.ShowOpenPayableItems = False
        FORM_MAIN.ShowOtherOpenItems = True
        FORM_MAIN.ShowReversedEntries = False
        DialogSearch.ShowDialog()
    End Sub
    ''' <summary>
    ''' Resets the search button caption to the interface language; any language other than en or de
    ''' gets the English caption.
    ''' </summary>
    Private Sub TextBoxSearchString_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Select Case FORM_MAIN.CurrentLanguage
            Case Is = "en", "en-US"
                ButtonSearch.Text = "Search"
            Case Is = "de", "de-DE"
                ButtonSearch.Text = "Suchen"
            Case Else
                ButtonSearch.Text = "Search"
        End Select
    End Sub
    ''' <summary>
    ''' A double-click on an empty memo cell opens DialogMemo titled with the row's transaction
    ''' number, loading no text. It sets MemoRequestor to Journal, as the single-click path does for
    ''' existing memos.
    ''' </summary>
    Private Sub JournalTableDataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles JournalTableDataGridView1.CellDoubleClick
        If JournalTableDataGridView1.CurrentCell.ColumnIndex = 3 And JournalTableDataGridView1.CurrentCell.Value.ToString = "" Then
            Try
                DialogMemo.Close()
                DialogMemo.Dispose()
            Catch ex As Exception

            End Try

            Try
                Dim TransNumber As Integer = JournalTableDataGridView1.CurrentRow.Cells(7).Value
                Select Case FORM_MAIN.CurrentLanguage
                    Case Is = "en", "en-US"
                        DialogMemo.Text = "Memo attached to transaction " & TransNumber
                    Case Is = "de", "de-DE"
                        DialogMemo.Text = "Memo zu Buchung Nr. " & TransNumber
                    Case Else
                        DialogMemo.Text = "Memo attached to transaction " & TransNumber
                End Select
                FORM_MAIN.MemoRequestor = "Journal"
                DialogMemo.Show()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Both labels follow the current row: LabelPostedBy by a query through ShowPostedBy, and
    ''' LabelNumber from column 7.
    ''' </summary>
    Private Sub JournalTableDataGridView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JournalTableDataGridView1.Click
        LabelPostedBy.Text = String.Empty
        Try
            ShowPostedBy()
        Catch ex As Exception
            LabelPostedBy.Text = String.Empty
        End Try

        Try
            LabelNumber.Text = JournalTableDataGridView1.CurrentRow.Cells(7).Value.ToString
        Catch ex As Exception
            
        End Try
    End Sub
    ''' <summary>
    ''' Enter in the search text box takes the same path as the search button.
    ''' </summary>
    Private Sub TextBoxSearchString_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ButtonSearch.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Empties every table of DataSetJournal and both row labels; the grid stays visible but holds
    ''' no rows.
    ''' </summary>
    Private Sub ButtonCancelGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancelGrid.Click
        Me.DataSetJournal.Clear()
        LabelPostedBy.Text = String.Empty
        LabelNumber.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Clears the loaded data before closing; FormClosing then saves the column widths.
    ''' </summary>
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.DataSetJournal.Clear()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Formats a date as an Access SQL literal with the en-US short date pattern, so day 5 of month
    ''' 3 becomes #3/5/ plus the four-digit year and #, whatever the machine culture.
    ''' </summary>
    Private Function getDatStr(ByVal dat As DateTime) As String
        Return "#" & dat.ToString("d", New System.Globalization.CultureInfo("en-US")) & "#"
    End Function

    ''' <summary>
    ''' Together with MouseLeave, this tracks whether the pointer is over the grid, which
    ''' FormJournal_MouseWheel checks before scrolling.
    ''' </summary>
    Private Sub JournalTableDataGridView1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles JournalTableDataGridView1.MouseEnter
        DGVMouseEntered = True
    End Sub

    Private Sub JournalTableDataGridView1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles JournalTableDataGridView1.MouseLeave
        DGVMouseEntered = False
    End Sub

    ''' <summary>
    ''' Any selection change blanks LabelPostedBy, so it shows a name only after a click has
    ''' refilled it for the current row.
    ''' </summary>
    Private Sub JournalTableDataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles JournalTableDataGridView1.SelectionChanged
        LabelPostedBy.Text = String.Empty
    End Sub
    ''' <summary>
    ''' While the pointer is over the grid, scrolls three rows per wheel event; only the sign of
    ''' Delta is used. Scrolling up past the top gives a negative index, which throws, and the Catch
    ''' pins row 0; for example, first row 1 minus 3 is -2, so the top becomes 0. Scrolling past the
    ''' end throws and is ignored.
    ''' </summary>
    Private Sub FormJournal_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        Try
            If DGVMouseEntered = True Then

                If e.Delta > 0 Then
                    Try
                        JournalTableDataGridView1.FirstDisplayedScrollingRowIndex = JournalTableDataGridView1.FirstDisplayedScrollingRowIndex - 3
                    Catch ex As Exception
                        JournalTableDataGridView1.FirstDisplayedScrollingRowIndex = 0
                    End Try
                End If

                If e.Delta < 0 Then
                    Try
                        JournalTableDataGridView1.FirstDisplayedScrollingRowIndex = JournalTableDataGridView1.FirstDisplayedScrollingRowIndex + 3
                    Catch ex As Exception

                    End Try

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens DialogStorno for the selected transaction after three checks: column 3 must not be X,
    ''' LabelNumber must name the current row, and the Tag must be 3CD unless LicensedVersion is SE.
    ''' Messages are picked by interface language first. Any exception, such as no current row, ends
    ''' the method silently in the outer Catch.
    ''' </summary>
    Private Sub ButtonStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStorno.Click
        Dim msg1 As String = String.Empty
        Dim msg2 As String = String.Empty
        Dim msg3 As String = String.Empty

        Select Case FORM_MAIN.CurrentLanguage
            Case Is = "en", "en-US"
                msg1 = "This transaction has already been reversed or is a reversal transaction." & vbLf & "It is not possible to reverse such a transaction a second time!"
                msg2 = "Please select a transaction to reverse!"
                msg3 = "Automatic entries made by the system should not be reversed!"
            Case Is = "de", "de-DE"
                msg1 = "Diese Buchung wurde bereits storniert oder ist eine Stornobuchung." & vbLf & "Es ist nicht möglich, diese Buchung nochmals zu stornieren!"
                msg2 = "Wählen Sie eine Buchung, die storniert werden soll!"
                msg3 = "Buchungen, die durch das System automatisch erstellt wurden, sollten nicht storniert werden!"
            Case Else
                msg1 = "This transaction has already been reversed or is a reversal transaction." & vbLf & "It is not possible to reverse such a transaction a second time!"
                msg2 = "Please select a transaction to reverse!"
                msg3 = "Automatic entries made by the system should not be reversed!"
        End Select

        Try
            Dim SelectedTransactionStatus As String = JournalTableDataGridView1.CurrentRow.Cells(3).Value.ToString
            If SelectedTransactionStatus = "X" Then '"X" means the transaction has been reversed previously, and it is a reversal transaction already
                MsgBox(msg1, vbInformation)
                Exit Sub
            End If

            ' LabelNumber is filled only by a click on the grid, and emptied by Load and
            ' ButtonCancelGrid. So it names the row last clicked; it must match the current row,
            ' because it is the row the Tag lookup below uses.
            If LabelNumber.Text = String.Empty OrElse LabelNumber.Text <> JournalTableDataGridView1.CurrentRow.Cells(7).Value.ToString Then
                MsgBox(msg2, vbInformation)
                Exit Sub
            End If

            Dim strTag As String = String.Empty
            Try
                If OleDbConnection1.State = ConnectionState.Closed Then
                    OleDbConnection1.Open()
                End If

                ' The Tag is read for the row LabelNumber names, which the check above matched to
                ' the current row. If the query fails, the message is shown and strTag stays
                ' empty, which leads to Case Else below.
                Dim command As String = "SELECT Tag FROM JournalTable WHERE JournalDataID = " & CInt(LabelNumber.Text)
                OleDbCommand1.CommandText = command
                strTag = CStr(OleDbCommand1.ExecuteScalar)

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                OleDbConnection1.Close()
            End Try

            ' Tag 3CD opens the dialog; any other Tag, empty included, opens it only when
            ' LicensedVersion is SE and otherwise shows msg3.
            Select Case strTag
                Case Is = "3CD"
                    Try
                        DialogStorno.Dispose()
                    Catch ex As Exception

                    End Try
                    ' Any earlier DialogStorno is disposed and StornoSender is set before the
                    ' modal ShowDialog call.
                    StornoSender = "FormJournal"
                    Try
                       DialogStorno.ShowDialog()
                    Catch ex As Exception

                    End Try

                Case Else
                    Select Case LicensedVersion
                        Case Is = "SE"
                            Try
                                DialogStorno.Dispose()
                            Catch ex As Exception

                            End Try
                            StornoSender = "FormJournal"
                            Try
                                DialogStorno.ShowDialog()
                            Catch ex As Exception

                            End Try
                        Case Else
                            MsgBox(msg3, vbInformation)
                            Exit Sub
                    End Select
            End Select

        Catch ex As Exception

        End Try



    End Sub

    ''' <summary>
    ''' A confirmed color is stored in DGVJournalColor and applied to alternating rows at once, and
    ''' Load applies it again on the next open; Cancel changes nothing.
    ''' </summary>
    Private Sub ButtonColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonColor.Click
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Settings.DGVJournalColor = ColorDialog1.Color
            JournalTableDataGridView1.AlternatingRowsDefaultCellStyle.BackColor = My.Settings.DGVJournalColor
        End If
    End Sub

    ''' <summary>
    ''' Resets the search: the label, the combo text and the single full-row selection that Search
    ''' switched off. The English case lists en-EN, so en-US falls to Case Else, which shows the
    ''' same English text.
    ''' </summary>
    Private Sub ButtonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear.Click
        Select Case FORM_MAIN.CurrentLanguage
            Case Is = "en", "en-EN"
                LabelSearchResults.Text = "Search Results"
            Case Is = "de", "de-DE"
                LabelSearchResults.Text = "Suchergebnisse"
            Case Else
                LabelSearchResults.Text = "Search Results"
        End Select
        ComboBoxSearch.Text = String.Empty
        ComboBoxSearch.Focus()
        JournalTableDataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect 'Return the selection behaviour to the default 
        JournalTableDataGridView1.MultiSelect = False
    End Sub

    ''' <summary>
    ''' Toggling MatchCase resets the label and selection mode, then reruns ButtonSearch with the
    ''' new case rule; an open-items entry in the combo opens its dialog again instead.
    ''' </summary>
    Private Sub CheckBoxMatchCase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxMatchCase.CheckedChanged
        Select Case FORM_MAIN.CurrentLanguage
            Case Is = "en", "en-EN"
                LabelSearchResults.Text = "Search Results"
            Case Is = "de", "de-DE"
                LabelSearchResults.Text = "Suchergebnisse"
            Case Else
                LabelSearchResults.Text = "Search Results"
        End Select
        JournalTableDataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect 'Return the selection behaviour to the default 
        JournalTableDataGridView1.MultiSelect = False
        ButtonSearch.PerformClick()

    End Sub

    Private Sub FormJournal_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
       
    End Sub
    ''' <summary>
    ''' The orientation is stored in My.Settings, where ButtonRDLReport_Click reads it for the next
    ''' report and Load reads it for the button colors; an open report is not rebuilt.
    ''' </summary>
    Private Sub ButtonP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonP.Click
        My.Settings.JournalOrient = "P"
        ButtonP.BackColor = Color.LightSteelBlue
        ButtonL.BackColor = Color.WhiteSmoke
    End Sub
    Private Sub ButtonL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonL.Click
        My.Settings.JournalOrient = "L"
        ButtonL.BackColor = Color.LightSteelBlue
        ButtonP.BackColor = Color.WhiteSmoke
    End Sub
    ''' <summary>
    ''' Only the reversal button is disabled; viewing, searching and reports stay available.
    ''' </summary>
    Private Sub SetAuditorMode()
        ButtonStorno.Enabled = False
     End Sub

    ''' <summary>
    ''' Restores default widths, then turns off automatic column sizing for the grid. FormClosing
    ''' saves whatever widths result, so these defaults carry into the next open.
    ''' </summary>
    Private Sub LinkLabelColumnWidth_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelColumnWidth.LinkClicked
        Try
            DataGridViewTextBoxColumn13.Width = 80 'Date
            DataGridViewTextBoxColumn14.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            DataGridViewTextBoxColumn15.Width = 30 'Memo
            DataGridViewTextBoxColumn16.Width = 85 'Debit Acc
            DataGridViewTextBoxColumn17.Width = 85 'Credit Acc
            DataGridViewTextBoxColumn18.Width = 100 'Amount
            DataGridViewTextBoxColumn12.Width = 50 'Number
            DataGridViewTextBoxColumn20.Width = 90 'Voucher
            DataGridViewTextBoxColumn19.Width = 80 'CC
            JournalTableDataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

            'Set the Description column to Fill again  -- otherwise, if Journal Form is open, and the page is set to Ldsp, the
            'columns remain in that setting, when the page is set back to Portrait. This causes a blank area to exist at the
            'right of the JournalGrid.
            DataGridViewTextBoxColumn14.AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        Catch ex As Exception

        End Try
    End Sub
End Class
