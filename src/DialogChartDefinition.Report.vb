Partial Public Class DialogChartDefinition
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the chart of accounts as an RDL report in FormRDLJournal, as DialogSearch does with its
    ''' search report. Runs on the default instance without the dialog being shown (Structure menu),
    ''' so it reads the connection string itself and uses nothing filled in Load; the rows come from
    ''' TableChartAccounts in chart order. FormRDLJournal.Activated ends the caller's wait indicator.
    ''' </summary>
    Public Sub PrepareRDLChartReport()

        Try
            FormRDLJournal.Close()
            FormRDLJournal.Dispose()
        Catch ex As Exception
        End Try

        Dim strReportFile As String
        Dim strReportTitle As String
        Dim strAccountingSystem As String = DialogSelectAccSystem.GetAccountingSystemName()

        Select Case My.Settings.ReportLanguage
            Case "de", "DE"
                strReportFile = My.Settings.RdlFolder & "\RDLChartDE.rdl"
                strReportTitle = "Kontenplan"
            Case Else
                strReportFile = My.Settings.RdlFolder & "\RDLChartEN.rdl"
                strReportTitle = "Chart of Accounts"
        End Select

        ' With ReportHeaderClient set, the header shows the client instead of the accounting system.
        If My.Settings.ReportHeaderClient Then strAccountingSystem = FORM_MAIN.CurrentSystemClient

        Dim strChartSQL As String = "SELECT RowIndex, AccountNumber, AccountName, AccountLevel, AccountType, AccountClass, AccountClassID, L2GroupName, L1GroupName FROM TableChartAccounts WHERE AccountNumber <> '' ORDER BY RowIndex"

        Try
            FormRDLJournal.Text = strReportTitle
            FormRDLJournal.RdlViewerJournal.SourceFile = strReportFile
            FormRDLJournal.RdlViewerJournal.Parameters = "strConn=" & CStr(Module1_DBInfo.strConnPW()) & "&strSQL=" & strChartSQL & "&AccSystem=" & strAccountingSystem & "&strReportTitle=" & strReportTitle
            FormRDLJournal.RdlViewerJournal.ShowParameterPanel = False
            FormRDLJournal.RdlViewerJournal.Refresh()
            FormRDLJournal.RdlViewerJournal.Rebuild()

            FormRDLJournal.Show()
        Catch ex As Exception
            FORM_MAIN.PleaseWait(False)
            Select Case FORM_MAIN.CurrentLanguage
                Case "de", "de-DE"
                    MsgBox("Bericht 'RDLChart.rdl' ist im Programmverzeichnis nicht vorhanden! Bitte installieren Sie diesen Bericht neu.", MsgBoxStyle.Exclamation)
                Case Else
                    MsgBox("Report file 'RDLChart.rdl' does not exist in the application folder! Please reinstall report file.", MsgBoxStyle.Exclamation)
            End Select
        End Try

    End Sub

End Class
