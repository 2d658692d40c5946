''' <summary>
''' Sums and balances (trial balance) as an RDL report: for every detail account its debit sum,
''' credit sum and balance (debit minus credit) of the entries up to the chosen date. The rows are
''' built in the table AccountSums &amp; ComputerUser(), which the report reads.
''' </summary>
Public Class FormRDLAccountSums
    ''' <summary>
    ''' Connection string for the queries here, also handed to the report as its strConn parameter;
    ''' Load reads it again so the value is the one current when the form loads.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW()
    ''' <summary>
    ''' When True, ShowRDLAccountSums leaves out rows whose debit and credit sums are both 0; Load
    ''' sets it to True and ButtonZeroValues_Click toggles it.
    ''' </summary>
    Dim ZeroValues As Boolean = False
    ''' <summary>
    ''' Filled by SetDateTimePickerMinMaxDate; the start date opens the period text of the report.
    ''' </summary>
    Dim PeriodStartDate As Date
    ''' <summary>
    ''' Upper limit of the picker and its fallback value when today lies outside the period.
    ''' </summary>
    Dim PeriodEndDate As Date
    ''' <summary>
    ''' Default file name for saving and document name for printing; Load replaces it with the text
    ''' for the form language.
    ''' </summary>
    Dim strSums As String = "Sums"

    Private Sub FormRDLAccountSums_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The menu handler turns the wait indicator on before ShowDialog.
        FORM_MAIN.PleaseWait(False)
    End Sub

    Private Sub FormRDLAccountSums_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FORM_MAIN.PleaseWait(False)
    End Sub

    ''' <summary>
    ''' The order matters: texts and zoom first, then the period limits, then the picker value
    ''' (which must lie inside those limits), and only then the table and the report for that value.
    ''' </summary>
    Private Sub FormRDLAccountSums_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strConnPW = Module1_DBInfo.strConnPW()

        ' Setting ComboBoxZoom.Text fires ComboBoxZoom_TextChanged, which applies the zoom mode.
        Select Case FORM_MAIN.CurrentLanguage
            ' Both "de" and "de-DE" get the German texts; any other language gets English.
            Case "de", "de-DE"
                Me.Text = "Summen und Salden"
                strSums = "Summen"
                ' These item texts must match the cases in ComboBoxZoom_TextChanged, or choosing
                ' them changes nothing.
                ComboBoxZoom.Items.AddRange(New Object() {"Seitenbreite", "Gesamte Seite", "500%", "200%", "150%", "100%", "75%", "50%", "25%"})
                ComboBoxZoom.Text = "Seitenbreite"
                ' The button text is the state that ButtonZeroValues_Click reads; both languages
                ' start with the text that means zeros are hidden, matching ZeroValues = True.
                ButtonZeroValues.Text = "Mit 0"
                ButtonSave.ToolTipText = "Speichern unter"
                ButtonSearch.ToolTipText = "Suchen"
                SplitButtonPrint.ToolTipText = "Drucken"
                PrintDialogToolStripMenuItem.Text = "Drucken mit Dialog..."
                PrintToolStripMenuItem.Text = "Drucken"
                ToolStripDateHost.ToolTipText = "Buchungen bis"
                ToolStripButtonRefresh.ToolTipText = "Aktualisieren"
                ToolStripButtonClose.Text = "Schließen"
            Case Else
                Me.Text = "Sums and Balances"
                strSums = "Sums"
                ComboBoxZoom.Items.AddRange(New Object() {"Page Width", "Whole Page", "500%", "200%", "150%", "100%", "75%", "50%", "25%"})
                ComboBoxZoom.Text = "Page Width"
                ButtonZeroValues.Text = "Show 0"
                ButtonSave.ToolTipText = "Save as"
                ButtonSearch.ToolTipText = "Find"
                SplitButtonPrint.ToolTipText = "Print"
                PrintDialogToolStripMenuItem.Text = "Print with dialog..."
                PrintToolStripMenuItem.Text = "Print"
                ToolStripDateHost.ToolTipText = "Entries up to"
                ToolStripButtonRefresh.ToolTipText = "Refresh"
                ToolStripButtonClose.Text = "Close"
        End Select
        ' "Show 0" / "Mit 0" means accounts without entries are hidden, as in the income statement.
        ZeroValues = True

        ' Must run before Value is set: a value outside MinDate..MaxDate throws, and the catch
        ' below relies on that.
        SetDateTimePickerMinMaxDate()

        ' Today is accepted only when it lies between the period start and end read above.
        Try
            DateTimePickerSums.Value = Today
        Catch ex As Exception
            ' If the end date is not accepted either, for example because the period could not be
            ' read, the picker keeps its current value and the report is still built for it.
            Try
                ' Today lies outside the period: the sums run to the end of the period.
                DateTimePickerSums.Value = PeriodEndDate
            Catch exe As Exception
            End Try
        End Try

        CreateAndShowAccountSums()
    End Sub

    ''' <summary>
    ''' Limits the picker to the period in SystemInfo.
    ''' </summary>
    Private Sub SetDateTimePickerMinMaxDate()
        ' Any failure (no connection, a missing or empty date) is shown in a message box; the
        ' period fields and picker limits then keep their earlier values.
        Try
            Using conn As New OleDb.OleDbConnection(strConnPW)
                conn.Open()
                ' ExecuteScalar returns the first column of the first row, so only one row of
                ' SystemInfo is used.
                Dim cmd As New OleDb.OleDbCommand("SELECT PeriodStartDate FROM SystemInfo", conn)
                PeriodStartDate = CDate(cmd.ExecuteScalar)
                cmd.CommandText = "SELECT PeriodEndDate FROM SystemInfo"
                PeriodEndDate = CDate(cmd.ExecuteScalar)
            End Using

            ' MinDate is set before MaxDate; a MinDate later than the current MaxDate would throw
            ' and leave both limits unchanged.
            DateTimePickerSums.MinDate = PeriodStartDate
            DateTimePickerSums.MaxDate = PeriodEndDate
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Public entry point used by Load, the zero filter button and refresh; it always rebuilds the
    ''' table before showing the report.
    ''' </summary>
    Public Sub CreateAndShowAccountSums()
        ' The short date string drops the time part of the picker value.
        Dim SumsDate As Date = CDate(DateTimePickerSums.Value.ToShortDateString)

        ' A failure in either step is shown as a message; the table may then hold only part of the
        ' accounts.
        Try
            ' The report reads this table, so it must be complete before ShowRDLAccountSums runs.
            CreateAccountSumsTable(SumsDate)
            ShowRDLAccountSums(SumsDate)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' (Re)creates AccountSums &amp; ComputerUser() with one row per detail account, in chart order:
    ''' the sums of Debit and Credit of its entries up to SumsDate and the balance Debit - Credit.
    ''' An account without a table or without entries has 0.
    ''' </summary>
    Private Sub CreateAccountSumsTable(ByVal SumsDate As Date)
        ' ShowRDLAccountSums builds the same name from ComputerUser(), so both must agree on the
        ' suffix.
        Dim strTable As String = "AccountSums" & ComputerUser()
        Dim dtAccounts As New DataTable

        Using conn As New OleDb.OleDbConnection(strConnPW)
            conn.Open()
            ' DROP throws when the table does not exist yet; that error is ignored so CREATE
            ' always starts from an empty table.
            Dim cmd As New OleDb.OleDbCommand("DROP TABLE " & strTable, conn)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' No table from an earlier run.
            End Try

            ' RowIndex copies the chart order so the report can sort by it; AutoID is not read
            ' here.
            cmd.CommandText = "CREATE TABLE " & strTable & " (AutoID AUTOINCREMENT, RowIndex LONG, AccountNumber VARCHAR(15), AccountName VARCHAR(50), AccountClass VARCHAR(20), Debit DOUBLE, Credit DOUBLE, Balance DOUBLE)"
            cmd.ExecuteNonQuery()

            ' AccountLevel is compared as text '3': only detail accounts get a row, control
            ' accounts none.
            Dim adapter As New OleDb.OleDbDataAdapter("SELECT RowIndex, AccountNumber, AccountName, AccountClass FROM TableChartAccounts WHERE AccountLevel = '3' ORDER BY RowIndex", conn)
            adapter.Fill(dtAccounts)

            For Each row As DataRow In dtAccounts.Rows
                Dim AccountNumber As String = row("AccountNumber").ToString
                ' Two queries per account; each yields 0 instead of failing, so every detail
                ' account gets a row.
                Dim SumDebit As Double = GetAccountSum(conn, AccountNumber, "Debit", SumsDate)
                Dim SumCredit As Double = GetAccountSum(conn, AccountNumber, "Credit", SumsDate)

                ' OleDb parameters are positional: they must be added in the order of the ? marks,
                ' and their names are ignored.
                Dim cmdInsert As New OleDb.OleDbCommand("INSERT INTO " & strTable & " (RowIndex, AccountNumber, AccountName, AccountClass, Debit, Credit, Balance) VALUES (?, ?, ?, ?, ?, ?, ?)", conn)
                cmdInsert.Parameters.AddWithValue("@RowIndex", row("RowIndex"))
                cmdInsert.Parameters.AddWithValue("@AccountNumber", AccountNumber)
                cmdInsert.Parameters.AddWithValue("@AccountName", row("AccountName").ToString)
                cmdInsert.Parameters.AddWithValue("@AccountClass", row("AccountClass").ToString)
                ' Rounded to two decimals; Balance is taken from the unrounded sums, e.g. Debit
                ' 1200.50 and Credit 300.25 give Balance 900.25.
                cmdInsert.Parameters.AddWithValue("@Debit", Math.Round(SumDebit, 2))
                cmdInsert.Parameters.AddWithValue("@Credit", Math.Round(SumCredit, 2))
                cmdInsert.Parameters.AddWithValue("@Balance", Math.Round(SumDebit - SumCredit, 2))
                cmdInsert.ExecuteNonQuery()
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Sums one column of the account's table AC&lt;number&gt; over entries dated up to SumsDate;
    ''' strColumn is joined into the SQL text, and the callers pass only "Debit" or "Credit".
    ''' </summary>
    Private Function GetAccountSum(ByVal conn As OleDb.OleDbConnection, ByVal AccountNumber As String, ByVal strColumn As String, ByVal SumsDate As Date) As Double
        Try
            Dim cmd As New OleDb.OleDbCommand("SELECT SUM(" & strColumn & ") FROM AC" & AccountNumber & " WHERE TransDate <= ?", conn)
            ' The date goes in as a parameter, so no culture-dependent date literal is needed in
            ' the SQL.
            cmd.Parameters.AddWithValue("@TransDate", SumsDate)
            Dim Sum As Object = cmd.ExecuteScalar()
            ' SUM over no matching rows gives DBNull, which counts as 0.
            If Sum Is Nothing OrElse Sum Is DBNull.Value Then Return 0
            Return CDbl(Sum)
        Catch ex As Exception
            ' Any error, such as an account without its AC table, also counts as 0.
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Chooses the RDL file and period text by the report language, builds the row query with the
    ''' zero filter and hands both to the viewer.
    ''' </summary>
    Private Sub ShowRDLAccountSums(ByVal SumsDate As Date)
        Dim strReportPath As String
        Dim strPeriod As String
        ' Header name of the accounting system; replaced by the client below when the
        ' ReportHeaderClient setting is on.
        Dim strAccSystem As String = DialogSelectAccSystem.GetAccountingSystemName

        ' The report language setting is separate from FORM_MAIN.CurrentLanguage, which decides
        ' the form texts and messages.
        Select Case My.Settings.ReportLanguage
            Case "de", "DE"
                strReportPath = My.Settings.RdlFolder & "\RDLAccountSumsDE.rdl"
                ' The period runs from the period start to the chosen date; de-DE writes
                ' day.month.year, en-US month/day/year.
                strPeriod = "Zeitraum:  " & PeriodStartDate.ToString("d", New Globalization.CultureInfo("de-DE")) & " - " & SumsDate.ToString("d", New Globalization.CultureInfo("de-DE"))
            Case Else
                strReportPath = My.Settings.RdlFolder & "\RDLAccountSumsEN.rdl"
                strPeriod = "Period:  " & PeriodStartDate.ToString("d", New Globalization.CultureInfo("en-US")) & " - " & SumsDate.ToString("d", New Globalization.CultureInfo("en-US"))
        End Select

        ' A visible chart status label marks the report as not valid, as in the income statement.
        If FORM_MAIN.ToolStripStatusLabelChart.Visible = True Then
            Select Case My.Settings.ReportLanguage
                Case "de", "DE"
                    ' The warning is appended to the period text, so it is passed to the report as
                    ' part of the strPeriod parameter.
                    strPeriod = strPeriod & "  -  FEHLER IM KONTENPLAN - Kein gültiger Bericht!"
                Case Else
                    strPeriod = strPeriod & "  -  ERROR IN CHART OF ACCOUNTS - No valid Report!"
            End Select
        End If

        If My.Settings.ReportHeaderClient Then strAccSystem = FORM_MAIN.CurrentSystemClient

        ' Reads the table filled by CreateAccountSumsTable for the same ComputerUser() suffix.
        Dim strSQL As String = "SELECT AccountNumber, AccountName, AccountClass, Debit, Credit, Balance FROM AccountSums" & ComputerUser()
        ' A row stays when either sum is non-zero, so an account with Debit 50 and Credit 50 is
        ' shown with Balance 0.
        If ZeroValues Then strSQL = strSQL & " WHERE Debit <> 0 OR Credit <> 0"
        ' RowIndex puts the rows in chart order.
        strSQL = strSQL & " ORDER BY RowIndex"

        Try
            ' Any error while loading or rendering ends in the missing-file message below,
            ' whatever its cause.
            RdlViewerSums.SourceFile = strReportPath
            ' Parameters are "name=value" pairs joined by "&"; the names are those declared in the
            ' RDL files.
            RdlViewerSums.Parameters = "strConn=" & strConnPW & "&strSQL=" & strSQL & "&strPeriod=" & strPeriod & "&AccSystem=" & strAccSystem
            RdlViewerSums.ShowParameterPanel = False
            RdlViewerSums.Refresh()
            RdlViewerSums.Rebuild()
        Catch ex As Exception
            ' The message follows the form language, not the report language.
            Select Case FORM_MAIN.CurrentLanguage
                Case "de", "de-DE"
                    MsgBox("Bericht 'RDLAccountSums.rdl' ist im Programmverzeichnis nicht vorhanden! Bitte installieren Sie diesen Bericht neu.", MsgBoxStyle.Exclamation)
                Case Else
                    MsgBox("Report file 'RDLAccountSums.rdl' does not exist in the application folder! Please reinstall report file.", MsgBoxStyle.Exclamation)
            End Select
        End Try
    End Sub

    ''' <summary>
    ''' Text that matches no case, such as a typed value, leaves the zoom unchanged; Zoom 1 is 100%.
    ''' </summary>
    Private Sub ComboBoxZoom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxZoom.TextChanged
        Select Case ComboBoxZoom.Text
            Case "Page Width", "Seitenbreite"
                RdlViewerSums.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.FitWidth
            Case "Whole Page", "Gesamte Seite"
                RdlViewerSums.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.FitPage
            Case "500%"
                RdlViewerSums.Zoom = 5
            Case "200%"
                RdlViewerSums.Zoom = 2
            Case "150%"
                RdlViewerSums.Zoom = 1.5
            Case "100%"
                RdlViewerSums.Zoom = 1
            Case "75%"
                RdlViewerSums.Zoom = 0.75
            Case "50%"
                RdlViewerSums.Zoom = 0.5
            Case "25%"
                RdlViewerSums.Zoom = 0.25
        End Select
    End Sub

    Private Sub ButtonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSearch.Click
        ' Each click shows or hides the viewer's find panel.
        RdlViewerSums.ShowFindPanel = Not RdlViewerSums.ShowFindPanel
    End Sub

    ''' <summary>
    ''' The button text holds the state: while it reads "Show 0", accounts without entries are hidden.
    ''' </summary>
    Private Sub ButtonZeroValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonZeroValues.Click
        ' CreateAndShowAccountSums catches its own errors, so the indicator is always turned off
        ' again below.
        FORM_MAIN.PleaseWait(True)
        ' Each text switches to its counterpart, e.g. "Show 0" becomes "Hide 0" with ZeroValues
        ' False, so zero rows are listed; any other text leaves ZeroValues as it is but still
        ' rebuilds.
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
        ' The whole table is recreated even though only the report query changes.
        CreateAndShowAccountSums()
        FORM_MAIN.PleaseWait(False)
    End Sub

    ''' <summary>
    ''' Rebuilds table and report for the date now in the picker and the current zero filter.
    ''' </summary>
    Private Sub ToolStripButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRefresh.Click
        FORM_MAIN.PleaseWait(True)
        CreateAndShowAccountSums()
        FORM_MAIN.PleaseWait(False)
    End Sub

    ''' <summary>
    ''' strFilter limits the dialog to one file type and strType tells the viewer which format to
    ''' write; AddExtension appends the filter's extension when the user types none.
    ''' </summary>
    Private Sub SaveReportAs(ByVal strFilter As String, ByVal strType As String)
        SaveFileDialog1.Filter = strFilter
        SaveFileDialog1.AddExtension = True
        ' The localized report name is offered as the file name.
        SaveFileDialog1.FileName = strSums

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                RdlViewerSums.SaveAs(SaveFileDialog1.FileName, strType)
            Catch ex As Exception
                ' Errors while writing are shown, and the dialog is not opened again.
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

    ''' <summary>
    ''' A cancelled dialog prints nothing; errors are shown in a message box.
    ''' </summary>
    Private Sub XPSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XPSToolStripMenuItem.Click
        Try
            Dim pdocument As New System.Drawing.Printing.PrintDocument
            PrintDialog1.Document = pdocument
            ' Only the printer is preselected; the dialog still lets the user change it.
            pdocument.PrinterSettings.PrinterName = "Microsoft XPS Document Writer"
            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                RdlViewerSums.Print(pdocument)
            End If
            pdocument.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Because the document is given to the dialog, the settings chosen there are kept in pdocument
    ''' and used for printing.
    ''' </summary>
    Private Sub PrintDialogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintDialogToolStripMenuItem.Click
        Dim pdocument As New System.Drawing.Printing.PrintDocument
        ' The document name is the localized report name.
        pdocument.DocumentName = strSums
        PrintDialog1.Document = pdocument

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            RdlViewerSums.Print(pdocument)
        End If
        pdocument.Dispose()
    End Sub

    ''' <summary>
    ''' Handles both the menu item and the main part of the split button.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click, SplitButtonPrint.ButtonClick
        ' No dialog: a new PrintDocument starts from the default printer settings.
        Dim pdocument As New System.Drawing.Printing.PrintDocument
        pdocument.DocumentName = strSums
        ' Prints at once to the default printer, with no dialog.
        RdlViewerSums.Print(pdocument)
        pdocument.Dispose()
    End Sub

    Private Sub ToolStripButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonClose.Click
        ' Closing raises FormClosed, which turns the wait indicator off.
        Me.Close()
    End Sub

End Class
