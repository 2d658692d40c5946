''' <summary>
''' Balance sheet as an RDL report: the balances of the asset accounts (AccountClassID '1') against
''' those of the liability and equity accounts ('2' and '3') and the profit and loss account ('80')
''' on the chosen date, by detail account or by control account of level 2 or 1.
''' CreateAccountBalancesTable builds the balances table that this report and FormRDLIncomeStatement read.
''' </summary>
Public Class FormRDLBalanceSheet
    Dim strConnPW As String = Module1_DBInfo.strConnPW()
    Dim intLevel As Integer
    Dim ZeroValues As Boolean = False
    Dim PeriodStartDate As Date
    Dim PeriodEndDate As Date
    Dim strBalance As String = "Balance"

    Private Sub FormRDLBalanceSheet_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The menu and toolbar handlers turn the wait indicator on before ShowDialog.
        FORM_MAIN.PleaseWait(False)
    End Sub

    Private Sub FormRDLBalanceSheet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FORM_MAIN.PleaseWait(False)
    End Sub

    Private Sub FormRDLBalanceSheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strConnPW = Module1_DBInfo.strConnPW()

        ' Setting ComboBoxZoom.Text fires ComboBoxZoom_TextChanged, which applies the zoom mode.
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                Me.Text = "Bilanz"
                strBalance = "Bilanz"
                ComboBoxZoom.Items.AddRange(New Object() {"Seitenbreite", "Gesamte Seite", "500%", "200%", "150%", "100%", "75%", "50%", "25%"})
                ComboBoxZoom.Text = "Seitenbreite"
                ButtonZeroValues.Text = "Mit 0"
                ButtonSave.ToolTipText = "Speichern unter"
                ButtonSearch.ToolTipText = "Suchen"
                SplitButtonPrint.ToolTipText = "Drucken"
                PrintDialogToolStripMenuItem.Text = "Drucken mit Dialog..."
                PrintToolStripMenuItem.Text = "Drucken"
                ToolStripDateHost.ToolTipText = "Bilanzstichtag"
                ToolStripButtonRefresh.ToolTipText = "Aktualisieren"
                ToolStripButtonClose.Text = "Schließen"
            Case Else
                Me.Text = "Balance Sheet"
                strBalance = "Balance"
                ComboBoxZoom.Items.AddRange(New Object() {"Page Width", "Whole Page", "500%", "200%", "150%", "100%", "75%", "50%", "25%"})
                ComboBoxZoom.Text = "Page Width"
                ButtonZeroValues.Text = "Show 0"
                ButtonSave.ToolTipText = "Save as"
                ButtonSearch.ToolTipText = "Find"
                SplitButtonPrint.ToolTipText = "Print"
                PrintDialogToolStripMenuItem.Text = "Print with dialog..."
                PrintToolStripMenuItem.Text = "Print"
                ToolStripDateHost.ToolTipText = "Balance sheet date"
                ToolStripButtonRefresh.ToolTipText = "Refresh"
                ToolStripButtonClose.Text = "Close"
        End Select
        ' "Show 0" / "Mit 0" means zero balances are hidden, as in the income statement.
        ZeroValues = True
        ButtonLevel.Text = "Detail"
        intLevel = 3

        SetDateTimePickerMinMaxDate()

        Try
            DateTimePickerBalance.Value = Today
        Catch ex As Exception
            Try
                ' Today lies outside the period: the balance sheet is taken at the end of the period.
                DateTimePickerBalance.Value = PeriodEndDate
            Catch exe As Exception
            End Try
        End Try

        CreateAndShowBalanceSheet()
    End Sub

    ''' <summary>
    ''' Limits the picker to the period in SystemInfo.
    ''' </summary>
    Private Sub SetDateTimePickerMinMaxDate()
        Try
            Using conn As New OleDb.OleDbConnection(strConnPW)
                conn.Open()
                Dim cmd As New OleDb.OleDbCommand("SELECT PeriodStartDate FROM SystemInfo", conn)
                PeriodStartDate = CDate(cmd.ExecuteScalar)
                cmd.CommandText = "SELECT PeriodEndDate FROM SystemInfo"
                PeriodEndDate = CDate(cmd.ExecuteScalar)
            End Using

            ' MinDate is set before MaxDate; a MinDate later than the current MaxDate would throw.
            DateTimePickerBalance.MinDate = PeriodStartDate
            DateTimePickerBalance.MaxDate = PeriodEndDate
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub CreateAndShowBalanceSheet()
        ' The short date string drops the time part of the picker value.
        Dim BalanceDate As Date = CDate(DateTimePickerBalance.Value.ToShortDateString)

        Try
            CreateAccountBalancesTable(getDatStr(BalanceDate))
            ShowRDLBalanceSheet(BalanceDate)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' (Re)creates the table AccountBalances &amp; ComputerUser(): every row of the chart of accounts
    ''' with the column AccountBalance, its balance on strDate ("#M/d/yyyy#"). A detail account
    ''' (level 3) has the Balance of its last entry in AC&lt;number&gt; on or before that date (0 if
    ''' there is none), the profit and loss account its dated entries plus the revenue and expense
    ''' balances; a control account of level 2 or 1 has the sum of the detail accounts of its
    ''' group (L2GroupName / L1GroupName = its name). Works without the form being shown.
    ''' </summary>
    Public Sub CreateAccountBalancesTable(ByVal strDate As String)
        Dim strTable As String = "AccountBalances" & ComputerUser()
        Dim BalanceDate As Date = Date.Parse(strDate.Trim("#"c), New Globalization.CultureInfo("en-US"))
        Dim dtAccounts As New DataTable
        Dim L2Sums As New Dictionary(Of String, Double)
        Dim L1Sums As New Dictionary(Of String, Double)

        ' The connection string is read on every call: this runs on the default instance, which
        ' outlives a change of the accounting system.
        Using conn As New OleDb.OleDbConnection(Module1_DBInfo.strConnPW())
            conn.Open()
            Dim cmd As New OleDb.OleDbCommand("DROP TABLE " & strTable, conn)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' No table from an earlier run.
            End Try

            cmd.CommandText = "SELECT * INTO " & strTable & " FROM TableChartAccounts"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "ALTER TABLE " & strTable & " ADD COLUMN AccountBalance DOUBLE"
            cmd.ExecuteNonQuery()

            Dim adapter As New OleDb.OleDbDataAdapter("SELECT ChartDataID, AccountNumber, AccountName, AccountLevel, AccountClassID, L2GroupName, L1GroupName FROM " & strTable, conn)
            adapter.Fill(dtAccounts)
            dtAccounts.Columns.Add("Balance", GetType(Double))
            Dim YearResult As Double = 0

            For Each row As DataRow In dtAccounts.Rows
                If row("AccountLevel").ToString = "3" And row("AccountClassID").ToString <> "80" Then
                    Dim Balance As Double = GetAccountBalance(conn, row("AccountNumber").ToString, BalanceDate)
                    row("Balance") = Balance
                    If row("AccountClassID").ToString = "4" Or row("AccountClassID").ToString = "5" Then YearResult += Balance
                    Dim L2Group As String = row("L2GroupName").ToString
                    Dim L1Group As String = row("L1GroupName").ToString
                    If L2Group <> String.Empty Then L2Sums(L2Group) = If(L2Sums.ContainsKey(L2Group), L2Sums(L2Group), 0) + Balance
                    If L1Group <> String.Empty Then L1Sums(L1Group) = If(L1Sums.ContainsKey(L1Group), L1Sums(L1Group), 0) + Balance
                End If
            Next

            For Each row As DataRow In dtAccounts.Rows
                Dim Balance As Double = 0
                Dim AccountName As String = row("AccountName").ToString
                Select Case row("AccountLevel").ToString
                    Case "3"
                        If row("AccountClassID").ToString = "80" Then
                            ' The profit and loss account: its dated entries (the result carried over)
                            ' and the year's result of the revenue and expense accounts up to the date.
                            ' Its undated '2PL' row holds the whole year's result and is left out.
                            Dim cmdPL As New OleDb.OleDbCommand("SELECT SUM(Debit - Credit) FROM AC" & row("AccountNumber").ToString & " WHERE TransDate <= ?", conn)
                            cmdPL.Parameters.AddWithValue("@TransDate", BalanceDate)
                            Dim PLPosted As Object = cmdPL.ExecuteScalar()
                            row("Balance") = If(PLPosted Is DBNull.Value OrElse PLPosted Is Nothing, 0, CDbl(PLPosted)) + YearResult
                        End If
                        Balance = CDbl(row("Balance"))
                    Case "2"
                        If L2Sums.ContainsKey(AccountName) Then Balance = L2Sums(AccountName)
                    Case "1"
                        If L1Sums.ContainsKey(AccountName) Then Balance = L1Sums(AccountName)
                End Select

                Dim cmdUpdate As New OleDb.OleDbCommand("UPDATE " & strTable & " SET AccountBalance = ? WHERE ChartDataID = ?", conn)
                cmdUpdate.Parameters.AddWithValue("@AccountBalance", Math.Round(Balance, 2))
                cmdUpdate.Parameters.AddWithValue("@ChartDataID", row("ChartDataID"))
                cmdUpdate.ExecuteNonQuery()
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Balance of the last entry (highest AutoID) of the account on or before BalanceDate; 0 when
    ''' there is none or the account has no table.
    ''' </summary>
    Private Function GetAccountBalance(ByVal conn As OleDb.OleDbConnection, ByVal AccountNumber As String, ByVal BalanceDate As Date) As Double
        Try
            Dim cmd As New OleDb.OleDbCommand("SELECT MAX(AutoID) FROM AC" & AccountNumber & " WHERE TransDate <= ?", conn)
            cmd.Parameters.AddWithValue("@TransDate", BalanceDate)
            Dim LastID As Object = cmd.ExecuteScalar()
            If LastID Is Nothing OrElse LastID Is DBNull.Value Then Return 0

            Dim cmdBalance As New OleDb.OleDbCommand("SELECT Balance FROM AC" & AccountNumber & " WHERE AutoID = ?", conn)
            cmdBalance.Parameters.AddWithValue("@AutoID", LastID)
            Dim Balance As Object = cmdBalance.ExecuteScalar()
            If Balance Is Nothing OrElse Balance Is DBNull.Value Then Return 0
            Return CDbl(Balance)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Query of one side of the balance sheet at the current level, with or without zero balances;
    ''' strResultCondition adds the profit and loss account, which has no control accounts.
    ''' </summary>
    Private Function BalanceSheetSQL(ByVal strClassCondition As String, Optional ByVal strResultCondition As String = "") As String
        Dim strSQL As String = "SELECT * FROM AccountBalances" & ComputerUser() & " WHERE (" & strClassCondition & " AND AccountLevel = '" & intLevel & "'" & strResultCondition & ")"
        If ZeroValues Then strSQL = strSQL & " AND AccountBalance <> 0"
        Return strSQL & " ORDER BY RowIndex"
    End Function

    Private Sub ShowRDLBalanceSheet(ByVal BalanceDate As Date)
        Dim strReportPath As String
        Dim strDSResult As String
        Dim strAccSystem As String = DialogSelectAccSystem.GetAccountingSystemName
        Dim ReportCulture As Globalization.CultureInfo

        Select Case My.Settings.ReportLanguage
            Case "de", "DE"
                strReportPath = My.Settings.RdlFolder & "\RDLBalanceDE.rdl"
                ReportCulture = New Globalization.CultureInfo("de-DE")
                Select Case intLevel
                    Case 2
                        strDSResult = "Kontogruppe (Stufe 2)"
                    Case 1
                        strDSResult = "Kontogruppe (Stufe 1)"
                    Case Else
                        strDSResult = "Detailkonten"
                End Select
            Case Else
                strReportPath = My.Settings.RdlFolder & "\RDLBalanceEN.rdl"
                ReportCulture = New Globalization.CultureInfo("en-US")
                Select Case intLevel
                    Case 2
                        strDSResult = "Control Accounts (Level 2)"
                    Case 1
                        strDSResult = "Control Accounts (Level 1)"
                    Case Else
                        strDSResult = "Detail Accounts"
                End Select
        End Select

        ' A visible chart status label marks the report as not valid, as in the income statement.
        If FORM_MAIN.ToolStripStatusLabelChart.Visible = True Then
            Select Case My.Settings.ReportLanguage
                Case "de", "DE"
                    strDSResult = "FEHLER IM KONTENPLAN - Kein gültiger Bericht!"
                Case Else
                    strDSResult = "ERROR IN CHART OF ACCOUNTS - No valid Report!"
            End Select
        End If

        If My.Settings.ReportHeaderClient Then strAccSystem = FORM_MAIN.CurrentSystemClient

        Try
            RdlViewerBalance.SourceFile = strReportPath
            ' Parameters are "name=value" pairs joined by "&"; the names are those declared in the
            ' RDL files.
            RdlViewerBalance.Parameters = "ConnectionString=" & strConnPW & "&BalanceDate=" & BalanceDate.ToString("d", ReportCulture) & "&DSAssets=" & BalanceSheetSQL("AccountClassID = '1'") & "&DSLiabilities=" & BalanceSheetSQL("(AccountClassID = '2' OR AccountClassID = '3')", " OR AccountClassID = '80'") & "&Level=" & strDSResult & "&AccSystem=" & strAccSystem
            RdlViewerBalance.ShowParameterPanel = False
            RdlViewerBalance.Refresh()
            RdlViewerBalance.Rebuild()
        Catch ex As Exception
            Select Case FORM_MAIN.CurrentLanguage
                Case "de", "de-DE"
                    MsgBox("Bericht 'RDLBalance.rdl' ist im Programmverzeichnis nicht vorhanden! Bitte installieren Sie diesen Bericht neu.", MsgBoxStyle.Exclamation)
                Case Else
                    MsgBox("Report file 'RDLBalance.rdl' does not exist in the application folder! Please reinstall report file.", MsgBoxStyle.Exclamation)
            End Select
        End Try
    End Sub

    ''' <summary>
    ''' The date as a month/day/year literal whatever the user's culture, e.g. "#11/6/2008#".
    ''' </summary>
    Function getDatStr(ByVal dat As Date) As String
        Return "#" & dat.ToString("d", New Globalization.CultureInfo("en-US")) & "#"
    End Function

    Private Sub ComboBoxZoom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxZoom.TextChanged
        Select Case ComboBoxZoom.Text
            Case "Page Width", "Seitenbreite"
                RdlViewerBalance.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.FitWidth
            Case "Whole Page", "Gesamte Seite"
                RdlViewerBalance.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.FitPage
            Case "500%"
                RdlViewerBalance.Zoom = 5
            Case "200%"
                RdlViewerBalance.Zoom = 2
            Case "150%"
                RdlViewerBalance.Zoom = 1.5
            Case "100%"
                RdlViewerBalance.Zoom = 1
            Case "75%"
                RdlViewerBalance.Zoom = 0.75
            Case "50%"
                RdlViewerBalance.Zoom = 0.5
            Case "25%"
                RdlViewerBalance.Zoom = 0.25
        End Select
    End Sub

    Private Sub ButtonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSearch.Click
        RdlViewerBalance.ShowFindPanel = Not RdlViewerBalance.ShowFindPanel
    End Sub

    ''' <summary>
    ''' The button text holds the state: while it reads "Show 0", zero balances are hidden.
    ''' </summary>
    Private Sub ButtonZeroValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonZeroValues.Click
        FORM_MAIN.PleaseWait(True)
        Select Case ButtonZeroValues.Text
            Case "Hide 0"
                ButtonZeroValues.Text = "Show 0"
                ZeroValues = True
            Case "Show 0"
                ButtonZeroValues.Text = "Hide 0"
                ZeroValues = False
            Case "Ohne 0"
                ButtonZeroValues.Text = "Mit 0"
                ZeroValues = True
            Case "Mit 0"
                ButtonZeroValues.Text = "Ohne 0"
                ZeroValues = False
        End Select
        CreateAndShowBalanceSheet()
        FORM_MAIN.PleaseWait(False)
    End Sub

    ''' <summary>
    ''' Cycles Detail (3) to level 2 to level 1 and back to Detail.
    ''' </summary>
    Private Sub ButtonLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLevel.Click
        FORM_MAIN.PleaseWait(True)
        Select Case intLevel
            Case 3
                intLevel = 2
            Case 2
                intLevel = 1
            Case Else
                intLevel = 3
        End Select
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                ButtonLevel.Text = If(intLevel = 3, "Detail", "Stufe " & intLevel)
            Case Else
                ButtonLevel.Text = If(intLevel = 3, "Detail", "Level " & intLevel)
        End Select
        CreateAndShowBalanceSheet()
        FORM_MAIN.PleaseWait(False)
    End Sub

    ''' <summary>
    ''' Rebuilds the balances and the report for the date, level and zero filter currently chosen.
    ''' </summary>
    Private Sub ToolStripButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRefresh.Click
        FORM_MAIN.PleaseWait(True)
        CreateAndShowBalanceSheet()
        FORM_MAIN.PleaseWait(False)
    End Sub

    Private Sub SaveReportAs(ByVal strFilter As String, ByVal strType As String)
        SaveFileDialog1.Filter = strFilter
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = strBalance

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                RdlViewerBalance.SaveAs(SaveFileDialog1.FileName, strType)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub PDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDFToolStripMenuItem.Click
        SaveReportAs("PDF-File (*.pdf)|*.pdf", "pdf")
    End Sub

    Private Sub CSVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSVToolStripMenuItem.Click
        SaveReportAs("CSV-File (*.csv)|*.csv", "csv")
    End Sub

    Private Sub HTMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HTMLToolStripMenuItem.Click
        SaveReportAs("HTML-File (*.html)|*.html", "html")
    End Sub

    Private Sub XMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XMLToolStripMenuItem.Click
        SaveReportAs("xml-File (*.xml)|*.xml", "xml")
    End Sub

    Private Sub XLSXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XLSXToolStripMenuItem.Click
        SaveReportAs("xlsx-File (*.xlsx)|*.xlsx", "xlsx")
    End Sub

    Private Sub RTFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTFToolStripMenuItem.Click
        SaveReportAs("RTF-File (*.rtf)|*.rtf", "rtf")
    End Sub

    Private Sub XPSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XPSToolStripMenuItem.Click
        Try
            Dim pdocument As New System.Drawing.Printing.PrintDocument
            PrintDialog1.Document = pdocument
            ' Only the printer is preselected; the dialog still lets the user change it.
            pdocument.PrinterSettings.PrinterName = "Microsoft XPS Document Writer"
            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                RdlViewerBalance.Print(pdocument)
            End If
            pdocument.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub PrintDialogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintDialogToolStripMenuItem.Click
        Dim pdocument As New System.Drawing.Printing.PrintDocument
        pdocument.DocumentName = strBalance
        PrintDialog1.Document = pdocument

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            RdlViewerBalance.Print(pdocument)
        End If
        pdocument.Dispose()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click, SplitButtonPrint.ButtonClick
        ' No dialog: a new PrintDocument starts from the default printer settings.
        Dim pdocument As New System.Drawing.Printing.PrintDocument
        pdocument.DocumentName = strBalance
        RdlViewerBalance.Print(pdocument)
        pdocument.Dispose()
    End Sub

    Private Sub ToolStripButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonClose.Click
        Me.Close()
    End Sub

End Class
