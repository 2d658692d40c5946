' Builds one combined ledger report from several booked accounts the user ticks in a checklist. On
' load, the form keeps only the chart accounts whose AC tables hold journal rows and lists them.
' Preview drops and recreates a per-user temp table, then copies each ticked account's rows into
' it with number and name stamped. It then fills a DataSet from that table and renders an RDLC
' report chosen by orientation and language. The shared OleDbConnection1 and OleDbCommand1 are
' opened and closed around each step, and the list order must stay aligned with the rows of
' dsChartBookedAcc.
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms

Public Class DialogPrintAllAccInOne

    Private strConnPW As String = CStr(Module1_DBInfo.strConnPW())
    ''' <summary>
    ''' Holds a schema copy of dsChart3 containing only the accounts that have journal entries; its
    ''' row order matches the order of CheckedListBox1 items.
    ''' </summary>
    Private dsChartBookedAcc As DataSet

    ''' <summary>
    ''' Both bounds are set by GetMinMaxIndex and are -1 when nothing is checked.
    ''' </summary>
    Private CheckedIndexMin As Integer
    Private CheckedIndexMax As Integer

    Private UniqueUser As String = CStr(ComputerUser())
    ''' <summary>
    ''' The table name is suffixed with the ComputerUser() value, so each distinct value works in
    ''' its own temp table within the shared database.
    ''' </summary>
    Private tempAccount As String = "tempAcc" & UniqueUser

    Private CurrentAccToPrintIndex As Integer = 0
    Private CurrentAccToPrintNumber As String = String.Empty
    Private CurrentAccToPrintName As String = String.Empty
    Private CurrentAccToPrintClass As String = String.Empty


#Region "FormEvents"
    Private Sub DialogPrintAllAccInOne_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Size is stored as Short, so a dimension above 32767 would make CShort throw.
        My.Settings.DPrintAllAccInOneHeight = CShort(Me.Height)
        My.Settings.DPrintAllAccInOneWidth = CShort(Me.Width)
    End Sub

    Private Sub DialogPrintAllAccInOne_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim nullPoint As New Point(0, 0)
        Me.Height = CInt(My.Settings.DPrintAllAccInOneHeight)
        Me.Width = CInt(My.Settings.DPrintAllAccInOneWidth)

        ' A location of (0,0) is treated as unpositioned, and the form is centered instead.
        If Me.Location = nullPoint Then
            Me.CenterToScreen()
        End If

        strConnPW = CStr(Module1_DBInfo.strConnPW())
        Me.OleDbConnection1.ConnectionString = strConnPW
        Me.OleDbCommand1.Connection.ConnectionString = strConnPW

        Try
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()

            FilldsChartAllAcc()
            ' FilldsChartBookedAcc closes the connection in its own Finally, so it must run after
            ' FilldsChartAllAcc; the Finally below closes it again harmlessly.
            FilldsChartBookedAcc()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbConnection1.Close()
        End Try

        If FORM_MAIN.LabelAccSystem.Text <> String.Empty Then
            Try
                ' The list is only built when an accounting system is shown on FORM_MAIN; failures
                ' leave the list empty without a message.
                CreateChartList()
            Catch ex As Exception
            End Try
        End If

        ' Highlights the orientation button matching the setting that CreateDataSetAndReport uses
        ' to pick the report file.
        Select Case My.Settings.AccViewOrient
            Case "P"
                Me.ButtonP.BackColor = Color.LightSteelBlue
                Me.ButtonL.BackColor = Color.WhiteSmoke
            Case "L"
                Me.ButtonP.BackColor = Color.WhiteSmoke
                Me.ButtonL.BackColor = Color.LightSteelBlue
        End Select

    End Sub
#End Region

#Region "Methods"
    Private Sub FilldsChartBookedAcc()

        Try
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
        Catch ex As Exception
        End Try

        Try
            ' Clone copies only the table structure, so the loop below decides which rows go in.
            dsChartBookedAcc = dsChart3.Clone

            Dim strAccID As String = String.Empty
            Dim JournalCount As Integer = 0
            Dim strFillChartBookedAcc As String

            Dim dtChartBookedAcc As DataTable
            dtChartBookedAcc = dsChartBookedAcc.Tables("ChartTable3")

            For Each rowChart As DataRow In dsChart3.Tables("ChartTable3").Rows
                strAccID = rowChart(0).ToString
                ' Asks for the highest AutoID in the account's table; a non-zero value means at
                ' least one booking exists.
                strFillChartBookedAcc = "SELECT MAX(AutoID) FROM AC" & strAccID
                OleDbCommand1.CommandText = strFillChartBookedAcc
                Try
                    JournalCount = 0
                    ' An empty table yields NULL and a missing table raises an error; both land in
                    ' the Catch and count as 0. For example, AC1000 holding AutoIDs 1 to 7 gives 7
                    ' and the account is kept, while an empty AC1000 gives 0 and is skipped.
                    JournalCount = CInt(OleDbCommand1.ExecuteScalar)
                Catch ex As Exception
                    JournalCount = 0
                End Try

                Select Case JournalCount
                    Case Is <> 0
                        Dim rowBookedAcc As DataRow
                        rowBookedAcc = dtChartBookedAcc.NewRow
                        rowBookedAcc.Item(0) = rowChart(0).ToString
                        rowBookedAcc.Item(1) = rowChart(1).ToString
                        rowBookedAcc.Item(2) = rowChart(2).ToString
                        dtChartBookedAcc.Rows.Add(rowBookedAcc)
                End Select
            Next

        Catch ex As Exception
            MsgBox("1: " & ex.Message)
        Finally
            OleDbConnection1.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Items are added in the same order as the dsChartBookedAcc rows, which EnterAllAccToPrint
    ''' relies on to map a checked item back to its row.
    ''' </summary>
    Private Sub CreateChartList()
        CheckedListBox1.Items.Clear()
        CheckedListBox1.ClearSelected()
        Try
            For Each rowAcc As DataRow In dsChartBookedAcc.Tables("ChartTable3").Rows
                CheckedListBox1.Items.Add(rowAcc(0).ToString & "  " & rowAcc(1).ToString)
            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "CheckedListBox1-Buttons"
    Private Sub RadioButtonAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonAll.CheckedChanged

        ' This also runs when ButtonClear sets Checked to False, so clearing the radio button
        ' unticks every item.
        Select Case RadioButtonAll.Checked
            Case True
                For i As Integer = 0 To CheckedListBox1.Items.Count - 1
                    CheckedListBox1.SetItemChecked(i, True)
                Next
            Case False
                For i As Integer = 0 To CheckedListBox1.Items.Count - 1
                    CheckedListBox1.SetItemChecked(i, False)
                Next
        End Select

    End Sub
    ''' <summary>
    ''' CheckedIndices is ordered by ascending index, so the first entry is the minimum and the last
    ''' is the maximum.
    ''' </summary>
    Private Sub GetMinMaxIndex()

        CheckedIndexMin = -1
        CheckedIndexMax = -1

        Dim itemChecked As Integer

        For Each itemChecked In CheckedListBox1.CheckedIndices
            CheckedIndexMin = CInt(itemChecked.ToString)
            Exit For
        Next

        For Each itemChecked In CheckedListBox1.CheckedIndices
            CheckedIndexMax = CInt(itemChecked.ToString)
        Next

    End Sub
    Private Sub RadioButtonRange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonRange.Click
        GetMinMaxIndex()

        Try
            ' Fills the gap between the outermost ticks, e.g. ticks on items 2 and 5 also check 3
            ' and 4. With nothing checked, both bounds are -1, SetItemChecked(-1) throws and the
            ' Catch leaves the list unchanged.
            For i As Integer = CheckedIndexMin To CheckedIndexMax
                CheckedListBox1.SetItemChecked(i, True)
            Next
        Catch ex As Exception
        End Try

    End Sub
    Private Sub ButtonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear.Click

        ClearAllCheckedAccounts()

        Me.RadioButtonAll.Checked = False
        Me.RadioButtonRange.Checked = False

        ' Clears the viewer and the designer DataSet so no previously rendered accounts stay
        ' visible.
        Me.ReportViewer1.Clear()
        Me.DataSetAllAccInOne.Clear()

        ReportViewer1.CancelRendering(0)
        ReportViewer1.ResetText()
        ReportViewer1.Clear()

    End Sub
    Private Sub ClearAllCheckedAccounts()
        For i As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, False)
        Next
    End Sub
#End Region

#Region "Buttons"
    ''' <summary>
    ''' Handles the Preview button. With nothing ticked it only blanks the viewer; otherwise it
    ''' rebuilds the temp table and renders the report.
    ''' </summary>
    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreview.Click

        Dim numChecked As Integer = 0
        numChecked = CheckedListBox1.CheckedItems.Count

        Select Case numChecked
            Case 0
                ReportViewer1.Clear()
                ReportViewer1.ResetText()
                Exit Sub
            Case Is > 0
        End Select

        FORM_MAIN.PleaseWait(True)
        Me.Cursor = Cursors.WaitCursor

        If OleDbConnection1.State = ConnectionState.Closed Then
            Try
                OleDbConnection1.Open()
            Catch ex As Exception
            End Try
        End If
        Try
            ' The three steps must run in this order on the open connection: a fresh empty table,
            ' then the rows, then the read-back.
            CreateEmptyTempAccount()
            EnterAllAccToPrint()
            CreateDataSetAndReport()

            FORM_MAIN.PleaseWait(False)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbConnection1.Close()
            FORM_MAIN.PleaseWait(False)
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' The DROP fails silently when the table does not exist yet. If the CREATE fails, its error
    ''' propagates to the caller's message box.
    ''' </summary>
    Private Sub CreateEmptyTempAccount()
        Try
            Dim strDropTempAcc As String = "DROP TABLE " & tempAccount
            OleDbCommand1.CommandText = strDropTempAcc
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        ' AccountNumber and AccountName are left empty by the inserts and filled afterwards by the
        ' UPDATE in EnterAllAccToPrint.
        Dim strCreateTempAcc As String = "CREATE TABLE " & tempAccount & " (AutoID AUTOINCREMENT, AccountNumber VARCHAR(15), " & _
                                                                  "AccountName VARCHAR(50), " & _
                                                                  "TransDate DATE, " & _
                                                                  "Description VARCHAR(50), " & _
                                                                  "Memorandum VARCHAR(3), " & _
                                                                  "CounterAcc VARCHAR(15), " & _
                                                                  "Debit DOUBLE, " & _
                                                                  "Credit DOUBLE, " & _
                                                                  "Balance DOUBLE, " & _
                                                                  "JournalDataID LONG, " & _
                                                                  "Voucher VARCHAR(20), " & _
                                                                  "CCenter VARCHAR(50), " & _
                                                                  "Tag VARCHAR(15))"
        OleDbCommand1.CommandText = strCreateTempAcc
        OleDbCommand1.ExecuteNonQuery()
    End Sub
    Private Sub EnterAllAccToPrint()

        For i As Integer = 0 To CheckedListBox1.CheckedItems.Count - 1
            ' Maps the checked item back to its list position, which equals its row index in
            ' dsChartBookedAcc because CreateChartList added items in row order.
            CurrentAccToPrintIndex = CheckedListBox1.Items.IndexOf(CheckedListBox1.CheckedItems(i))

            CurrentAccToPrintNumber = dsChartBookedAcc.Tables("ChartTable3").Rows(CurrentAccToPrintIndex).Item(0).ToString
            CurrentAccToPrintName = dsChartBookedAcc.Tables("ChartTable3").Rows(CurrentAccToPrintIndex).Item(1).ToString
            CurrentAccToPrintClass = dsChartBookedAcc.Tables("ChartTable3").Rows(CurrentAccToPrintIndex).Item(2).ToString

            ' Rows are inserted sorted by date and journal ID, so the AUTOINCREMENT AutoID
            ' preserves that order within each account and places accounts in the order they were
            ' ticked.
            Dim strInsertTempAcc As String = "INSERT INTO " & tempAccount & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter, Tag)" & _
                                             " SELECT TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter, Tag" & _
                                             " FROM AC" & (CurrentAccToPrintNumber) & _
                                             " ORDER BY TransDate, JournalDataID"
            OleDbCommand1.CommandText = strInsertTempAcc
            OleDbCommand1.ExecuteNonQuery()

            ' Only rows just inserted for this account still have a NULL AccountName, so this
            ' stamps exactly them. It must run before the next account's INSERT.
            Dim strUpdateTempAcc As String = "UPDATE " & tempAccount & _
                                              " SET AccountNumber = ?, AccountName = ?" & _
                                              " WHERE AccountName IS NULL"
            OleDbCommand1.CommandText = strUpdateTempAcc
            ' The shared command is cleared before and after, so the next iteration's INSERT
            ' carries no leftover parameters.
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("AccountNumber", CurrentAccToPrintNumber)
            OleDbCommand1.Parameters.AddWithValue("AccountName", CurrentAccToPrintName)
            OleDbCommand1.ExecuteNonQuery()
            OleDbCommand1.Parameters.Clear()
        Next
    End Sub
    Private Sub CreateDataSetAndReport()
        Dim strUniqueUser As String = CStr(ComputerUser())
        ' Rebuilds the same name as the tempAccount field from the same ComputerUser() value.
        Dim strTempAcc As String = "tempAcc" & strUniqueUser

        Dim strPeriod As String
        Select Case My.Settings.ReportLanguage
            Case "en", "EN"
                strPeriod = "Period: " & "Financial Year"
            Case "de", "DE"
                strPeriod = "Zeitraum: " & "Geschäftsjahr"
            Case Else
                strPeriod = "Period: " & "Financial Year"
        End Select

        Dim strAccSystem As String = FORM_MAIN.LabelAccSystem.Text
        ' When the setting is on, the report header shows the client instead of the accounting
        ' system label.
        If My.Settings.ReportHeaderClient = True Then strAccSystem = FORM_MAIN.CurrentSystemClient

        Dim dataAdapterAllAccInOne As New OleDbDataAdapter()
        ' Reads every temp-table column except Tag, in AutoID order as stored.
        Dim commandAllAccInOne As New OleDbCommand("SELECT AutoID, AccountNumber, AccountName, TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter FROM " & strTempAcc, OleDbConnection1)
        Dim dsAllAccInOne As New DataSet()
        Dim dtAllAccInOne As DataTable = dsAllAccInOne.Tables("dtAllAccInOne")

        dataAdapterAllAccInOne.SelectCommand = commandAllAccInOne
        dataAdapterAllAccInOne.Fill(dsAllAccInOne, "dtAllAccInOne")

        ' The data is already in dsAllAccInOne, so the connection is not needed for rendering.
        OleDbConnection1.Close()

        Dim Chart As String = String.Empty

        ' The file name encodes orientation (L or P) and language (EN or DE), with English as the
        ' fallback. If the orientation is neither L nor P, Chart stays empty.
        Select Case My.Settings.AccViewOrient
            Case "L"
                Select Case My.Settings.ReportLanguage
                    Case "en", "EN"
                        Chart = My.Settings.RdlFolder & "\AllAccountsLEN.rdlc"
                    Case "de", "DE"
                        Chart = My.Settings.RdlFolder & "\AllAccountsLDE.rdlc"
                    Case Else
                        Chart = My.Settings.RdlFolder & "\AllAccountsLEN.rdlc"
                End Select
            Case "P"
                Select Case My.Settings.ReportLanguage
                    Case "en", "EN"
                        Chart = My.Settings.RdlFolder & "\AllAccountsPEN.rdlc"
                    Case "de", "DE"
                        Chart = My.Settings.RdlFolder & "\AllAccountsPDE.rdlc"
                    Case Else
                        Chart = My.Settings.RdlFolder & "\AllAccountsPEN.rdlc"
                End Select
        End Select

        Me.ReportViewer1.LocalReport.ReportPath = Chart
        Me.ReportViewer1.SetDisplayMode(DisplayMode.Normal)
        Me.ReportViewer1.ZoomMode = ZoomMode.PageWidth

        ' Points the binding source at the freshly filled table, replacing any earlier preview's
        ' data.
        Me.tempAccBindingSource.DataSource = dsAllAccInOne
        Me.tempAccBindingSource.DataMember = "dtAllAccInOne"

        ' Passes the period text and header name into the report as the named parameters prmPeriod
        ' and prmAccSystem.
        Dim parameters() As ReportParameter = {New ReportParameter("prmPeriod", strPeriod), _
                                                New ReportParameter("prmAccSystem", strAccSystem)
                                                }
        Me.ReportViewer1.LocalReport.SetParameters(parameters)

        Try
            Me.ReportViewer1.LocalReport.ReportPath = Chart
            ReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
    Private Sub ButtonPrint_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        Try
            ' Errors from the print dialog, for example before any report has been rendered, are
            ' ignored.
            ReportViewer1.PrintDialog()
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
