' Shows an income statement for the accounting period in a report viewer, and lets the user change
' the date, the account level and whether zero balances are shown, then print or export the
' result. On load, the period bounds are read from SystemInfo into the date picker, and the first
' report is built. Every rebuild goes through CreateAndShowIncomeStatement. It prepares the
' per-user balance table for the picked date, then ShowRDLIncomeStatement picks an RDL file and
' builds SQL filters from the intLevel and ZeroValues fields. These are passed to the viewer as
' one parameter string. The level and zero buttons change those two fields and then call
' CreateAndShowIncomeStatement again.
Imports System.Drawing.Printing
Public Class FormRDLIncomeStatement
    ''' <summary>
    ''' Read once when the form is constructed. The same string is used both for the local OleDb
    ''' connection and as the report's ConnectionString parameter.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW()
    ''' <summary>
    ''' Account level used in the report queries: 3 means detail accounts, 2 and 1 the
    ''' control-account levels. Any other value leaves every query string empty.
    ''' </summary>
    Dim intLevel As Integer
    ''' <summary>
    ''' When True, the queries add AccountBalance &lt;&gt; 0, so zero-balance rows are left out; the
    ''' button then offers "Show 0"/"Mit 0" as the next action.
    ''' </summary>
    Dim ZeroValues As Boolean = False
    ''' <summary>
    ''' Filled by SetDateTimePickerMinMaxDate. It must be set before ShowRDLIncomeStatement, which
    ''' uses it as the start of the printed period.
    ''' </summary>
    Dim PeriodStartDate As Date
    Dim PeriodEndDate As Date

    Private Sub DialogIncomeStatement_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Turns the main form's wait indicator off once this form is on screen.
        FORM_MAIN.PleaseWait(False)
    End Sub

    Private Sub FormRDLIncomeStatement_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FORM_MAIN.PleaseWait(False)
    End Sub

    Private Sub FormRDLIncomeStatement_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stores the window size so that the Load handler can restore it the next time.
        My.Settings.IncomeStatementHeight = Me.Height
        My.Settings.IncomeStatementWidth = Me.Width
    End Sub

    Private Sub DialogIncomeStatement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OleDbConnection1.ConnectionString = strConnPW

        Me.Height = My.Settings.IncomeStatementHeight
        Me.Width = My.Settings.IncomeStatementWidth

        ' A location of (0,0) is taken to mean the form was never placed, so it is centered
        ' instead.
        If Me.Location = New Point(0, 0) Then
            Me.CenterToScreen()
        End If

        ' Every branch sets the same starting state (detail level, zero rows hidden); only the
        ' button and zoom texts differ. These texts must match the strings the click handlers
        ' compare against.
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                ComboBoxZoom.Text = "Page Width"
                ButtonZeroValues.Text = "Show 0"
                ZeroValues = True
                ButtonLevel.Text = "Detail"
                intLevel = 3
            Case "de", "de-DE"
                ComboBoxZoom.Text = "Seitenbreite"
                ButtonZeroValues.Text = "Mit 0"
                ZeroValues = True
                ButtonLevel.Text = "Detail"
                intLevel = 3
            Case Else
                ComboBoxZoom.Text = "Page Width"
                ButtonZeroValues.Text = "Show 0"
                ZeroValues = True
                ButtonLevel.Text = "Detail"
                intLevel = 3
        End Select

        ' Must run before the date is set, because the picker's bounds come from the period and
        ' the fallback below uses PeriodEndDate.
        SetDateTimePickerMinMaxDate()

        Try
            ' Setting a value outside MinDate/MaxDate throws, so a today outside the period falls
            ' back to the period end. If that also fails, the error is ignored and the picker
            ' keeps its current value.
            DateTimePickerIncome.Value = Today
        Catch ex As Exception
            Try
                DateTimePickerIncome.Value = PeriodEndDate
            Catch exe As Exception

            End Try

        End Try
       

        CreateAndShowIncomeStatement()
    End Sub

    ''' <summary>
    ''' Reads the period start and end with two scalar queries on the same command. It then bounds
    ''' the date picker with them, so only dates inside the period can be picked.
    ''' </summary>
    Private Sub SetDateTimePickerMinMaxDate()
        Dim strSQL As String
        Dim strSQL2 As String

        Try
            OleDbConnection1.ConnectionString = strConnPW
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            strSQL = "SELECT PeriodStartDate FROM SystemInfo"
            OleDbCommand1.CommandText = strSQL
            ' CDate on the first column of the first row; a null or missing value throws and is
            ' handled by the Catch below, leaving both period dates unchanged.
            PeriodStartDate = CDate(OleDbCommand1.ExecuteScalar)

            strSQL2 = "SELECT PeriodEndDate FROM SystemInfo"
            OleDbCommand1.CommandText = strSQL2
            PeriodEndDate = CDate(OleDbCommand1.ExecuteScalar)

            OleDbConnection1.Close()

            ' On any error the bounds are not applied, and the message is shown in a box; the
            ' Finally closes the connection even if the query throws.
            DateTimePickerIncome.MinDate = PeriodStartDate
            DateTimePickerIncome.MaxDate = PeriodEndDate

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbConnection1.Close()
        End Try

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Single entry point for every rebuild (load, refresh, level and zero toggles). Errors from
    ''' either step are shown here and not passed on, so callers' Catch blocks rarely run.
    ''' </summary>
    Public Sub CreateAndShowIncomeStatement()
        ' Round-tripping through ToShortDateString drops the time part of the picker value.
        Dim IncomeDate As Date = CDate(DateTimePickerIncome.Value.ToShortDateString)
        Dim tt As String
        ' Example: 5 March 2023 becomes "#3/5/2023#", the en-US date between # signs that
        ' Access-style SQL expects whatever the machine culture.
        tt = getDatStr(IncomeDate)

        Try
            ' Runs first because the queries built in ShowRDLIncomeStatement read the
            ' AccountBalances table named for the current computer user.
            FormRDLBalanceSheet.CreateAccountBalancesTable(tt)
            ShowRDLIncomeStatement(IncomeDate)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        
    End Sub

    ''' <summary>
    ''' Builds the report's parameters from the language setting, intLevel and ZeroValues, then
    ''' loads the RDL file into the viewer and rebuilds it. IncomeDate is used only for the printed
    ''' period text; the balances come from the table prepared by the caller.
    ''' </summary>
    Private Sub ShowRDLIncomeStatement(ByVal IncomeDate As Date)
        Dim strDSExpRev As String
        Dim strDSRev As String
        Dim strDSResult As String
        Dim strConnection As String
        Dim strComputerUser As String
        Dim strAccSystem As String
        Dim strReportPath As String
        Dim strConnHeader As String
        Dim strLevel As String
        Dim strLevel1 As String

        strConnection = strConnPW
        ' Appended to "AccountBalances" to name the per-user table, so two users on one database
        ' read separate tables.
        strComputerUser = ComputerUser()
        strDSExpRev = String.Empty
        strDSRev = String.Empty
        strDSResult = String.Empty

        ' Default header name. The ReportHeaderClient setting further down may replace it with the
        ' client name.
        strAccSystem = DialogSelectAccSystem.GetAccountingSystemName

        Try
            strReportPath = String.Empty
            strConnHeader = String.Empty
            strLevel = String.Empty
            strLevel1 = String.Empty

            ' Report language is a separate setting from the UI language, so the report and the
            ' buttons can be in different languages.
            Select Case My.Settings.ReportLanguage
                Case "en", "EN"
                    strReportPath = My.Settings.RdlFolder & "\RDLIncomeEN.rdl"
                    strConnHeader = "Detail Accounts"
                    strLevel = "Control Accounts (Level 2)"
                    strLevel1 = "Control Accounts (Level 1)"
                Case "de", "DE"
                    strReportPath = My.Settings.RdlFolder & "\RDLIncomeDE.rdl"
                    strConnHeader = "Detailkonten"
                    strLevel = "Kontogruppe (Stufe 2)"
                    strLevel1 = "Kontogruppe (Stufe 1)"
                Case Else
                    strReportPath = My.Settings.RdlFolder & "\RDLIncomeEN.rdl"
                    strConnHeader = "Detail Accounts"
                    strLevel = "Control Accounts (Level 2)"
                    strLevel1 = "Control Accounts (Level 1)"
            End Select

            ' Example: intLevel = 2 with ZeroValues = True gives DSExpenses "... WHERE
            ' AccountClassID = '5' AND AccountLevel = '2' AND AccountBalance <> 0 " and DSRevenues
            ' with class '4' instead. Level then gets the level 2 label.
            Select Case intLevel

                Case 3 ' Detail
                    Select Case ZeroValues
                        Case False
                            ' Class '5' rows always go to DSExpenses and class '4' rows to
                            ' DSRevenues. The trailing space in each string keeps it valid when
                            ' the zero filter is not appended.
                            strDSExpRev = "SELECT * FROM AccountBalances" & strComputerUser & " WHERE AccountClassID = '5' AND AccountLevel = '3' "
                            strDSRev = "SELECT * FROM AccountBalances" & strComputerUser & " WHERE AccountClassID = '4' AND AccountLevel = '3' "
                            strDSResult = strConnHeader
                        Case True
                            strDSExpRev = "SELECT * FROM AccountBalances" & strComputerUser & " WHERE AccountClassID = '5' AND AccountLevel = '3' AND AccountBalance <> 0 "
                            strDSRev = "SELECT * FROM AccountBalances" & strComputerUser & " WHERE AccountClassID = '4' AND AccountLevel = '3' AND AccountBalance <> 0 "
                            strDSResult = strConnHeader
                    End Select

                Case 2 ' level 2
                    Select Case ZeroValues
                        Case False
                            strDSExpRev = "SELECT * FROM AccountBalances" & strComputerUser & " WHERE AccountClassID = '5' AND AccountLevel = '2' "
                            strDSRev = "SELECT * FROM AccountBalances" & strComputerUser & " WHERE AccountClassID = '4' AND AccountLevel = '2' "
                            strDSResult = strLevel
                        Case True
                            strDSExpRev = "SELECT * FROM AccountBalances" & strComputerUser & " WHERE AccountClassID = '5' AND AccountLevel = '2' AND AccountBalance <> 0 "
                            strDSRev = "SELECT * FROM AccountBalances" & strComputerUser & " WHERE AccountClassID = '4' AND AccountLevel = '2' AND AccountBalance <> 0 "
                            strDSResult = strLevel
                    End Select

                Case 1 ' level 1
                    Select Case ZeroValues
                        Case False
                            strDSExpRev = "SELECT * FROM AccountBalances" & strComputerUser & " WHERE AccountClassID = '5' AND AccountLevel = '1' "
                            strDSRev = "SELECT * FROM AccountBalances" & strComputerUser & " WHERE AccountClassID = '4' AND AccountLevel = '1' "
                            strDSResult = strLevel1
                        Case True
                            strDSExpRev = "SELECT * FROM AccountBalances" & strComputerUser & " WHERE AccountClassID = '5' AND AccountLevel = '1' AND AccountBalance <> 0 "
                            strDSRev = "SELECT * FROM AccountBalances" & strComputerUser & " WHERE AccountClassID = '4' AND AccountLevel = '1' AND AccountBalance <> 0 "
                            strDSResult = strLevel1
                    End Select
            End Select
   
            ' A visible chart status label on the main form replaces the level caption with an
            ' error text. The report is still built and shown.
            If FORM_MAIN.ToolStripStatusLabelChart.Visible = True Then
                Select Case My.Settings.ReportLanguage
                    Case "en", "EN"
                        strDSResult = "ERROR IN CHART OF ACCOUNTS - No valid Report!"
                    Case "de", "DE"
                        strDSResult = "FEHLER IM KONTENPLAN - Kein gültiger Bericht!"
                    Case Else
                        strDSResult = "ERROR IN CHART OF ACCOUNTS - No valid Report!"
                End Select
            End If

            If My.Settings.ReportHeaderClient Then strAccSystem = FORM_MAIN.CurrentSystemClient

            Dim strPeriod As String = ""

            ' Example: a period start of 1 January 2023 and an income date of 5 March 2023 give
            ' "1/1/2023 - 3/5/2023" in en-US and "01.01.2023 - 05.03.2023" in de-DE.
            Select Case My.Settings.ReportLanguage
                Case "de", "DE"
                    strPeriod = PeriodStartDate.ToString("d", New Globalization.CultureInfo("de-DE")) & " - " & IncomeDate.ToString("d", New Globalization.CultureInfo("de-DE"))
                Case "en", "EN"
                    strPeriod = PeriodStartDate.ToString("d", New Globalization.CultureInfo("en-US")) & " - " & IncomeDate.ToString("d", New Globalization.CultureInfo("en-US"))
                Case Else
                    strPeriod = PeriodStartDate.ToString("d", New Globalization.CultureInfo("en-US")) & " - " & IncomeDate.ToString("d", New Globalization.CultureInfo("en-US"))
            End Select

            RdlViewerIncome.SourceFile = strReportPath
            ' Parameters are joined as name=value pairs separated by "&", so none of the values
            ' may itself contain "&" without breaking the split.
            RdlViewerIncome.Parameters = "ConnectionString=" & strConnection & "&IncomePeriod=" & strPeriod & "&DSExpenses=" & strDSExpRev & "&DSRevenues=" & strDSRev & "&Level=" & strDSResult & "&AccSystem=" & strAccSystem
            ' Hides the viewer's own parameter panel, since all parameters are supplied from this
            ' form.
            RdlViewerIncome.ShowParameterPanel = False
            RdlViewerIncome.Refresh()
            RdlViewerIncome.Rebuild()
        Catch ex As Exception
            ' Every exception in this method ends here and shows the missing-report-file message,
            ' whatever its actual cause.
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MsgBox("Report file 'RDLIncome.rdl' does not exist in the application folder! Please reinstall report file.", MsgBoxStyle.Exclamation)
                Case "de", "de-DE"
                    MsgBox("Bericht 'RDLIncome.rdl' ist im Programmverzeichnis nicht vorhanden! Bitte installieren Sie diesen Bericht neu.", MsgBoxStyle.Exclamation)
                Case Else
                    MsgBox("Report file 'RDLIncome.rdl' does not exist in the application folder! Please reinstall report file.", MsgBoxStyle.Exclamation)
            End Select

        End Try
    End Sub


    ''' <summary>
    ''' Always formats with en-US and wraps the result in # signs, e.g. 31 December 2023 becomes
    ''' "#12/31/2023#".
    ''' </summary>
    Function getDatStr(ByVal dat As Date) As String
        Return "#" & dat.ToString("d", New Globalization.CultureInfo("en-US")) & "#"
    End Function


    Private Sub DateTimePickerBalanceDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePickerIncome.ValueChanged
    End Sub

    Private Sub ButtonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSearch.Click
        ' Toggles the viewer's find panel on each click.
        If RdlViewerIncome.ShowFindPanel = False Then
            RdlViewerIncome.ShowFindPanel = True
        Else
            RdlViewerIncome.ShowFindPanel = False
        End If
    End Sub

    Private Sub PDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDFToolStripMenuItem.Click
        ' The same SaveFileDialog1 is shared by every export handler, so each one resets the
        ' filter and default name before showing it.
        SaveFileDialog1.Filter = "PDF-File (*.pdf)|*.pdf"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = "Income"

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' The second argument selects the export format. The viewer renders the current
                ' report, so exports reflect the last rebuild, not unsaved picker changes.
                RdlViewerIncome.SaveAs(SaveFileDialog1.FileName, "pdf")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    Private Sub CSVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSVToolStripMenuItem.Click
        SaveFileDialog1.Filter = "CSV-File (*.csv)|*.csv"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = "Income"

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                RdlViewerIncome.SaveAs(SaveFileDialog1.FileName, "csv")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try


        End If
    End Sub

    Private Sub HTMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HTMLToolStripMenuItem.Click
        SaveFileDialog1.Filter = "HTML-File (*.html)|*.html"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = "Income"

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                RdlViewerIncome.SaveAs(SaveFileDialog1.FileName, "html")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try

        End If
    End Sub

    Private Sub XMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XMLToolStripMenuItem.Click
        SaveFileDialog1.Filter = "xml-File (*.xml)|*.xml"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = "Income"

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                RdlViewerIncome.SaveAs(SaveFileDialog1.FileName, "xml")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try

        End If
    End Sub

    Private Sub ComboBoxZoom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxZoom.TextChanged
        ' Accepts both English and German captions for the fit modes. Percent entries set Zoom as
        ' a factor (150% is 1.5), and text matching no case leaves the zoom unchanged.
        Select Case ComboBoxZoom.Text
            Case "Page Width", "Seitenbreite"
                RdlViewerIncome.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.FitWidth
            Case "Whole Page", "Gesamte Seite"
                RdlViewerIncome.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.FitPage
            Case "500%"
                RdlViewerIncome.Zoom = 5
            Case "200%"
                RdlViewerIncome.Zoom = 2
            Case "150%"
                RdlViewerIncome.Zoom = 1.5
            Case "100%"
                RdlViewerIncome.Zoom = 1
            Case "75%"
                RdlViewerIncome.Zoom = 0.75
            Case "50%"
                RdlViewerIncome.Zoom = 0.5
            Case "25%"
                RdlViewerIncome.Zoom = 0.25
        End Select
    End Sub

    ''' <summary>
    ''' Flips ZeroValues and the caption together, then rebuilds. The new state is read from the
    ''' current caption, so a caption matching neither case leaves both unchanged.
    ''' </summary>
    Private Sub ButtonZeroValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonZeroValues.Click
        FORM_MAIN.PleaseWait(True)

        Select Case FORM_MAIN.CurrentLanguage
            ' Only "en" matches here; other English codes such as "en-US" reach Case Else, which
            ' uses the same captions.
            Case "en"
                Select Case ButtonZeroValues.Text
                    Case "Hide 0"
                        ButtonZeroValues.Text = "Show 0"
                        ZeroValues = True
                    Case "Show 0"
                        ButtonZeroValues.Text = "Hide 0"
                        ZeroValues = False
                End Select
            Case "de", "de-DE"
                Select Case ButtonZeroValues.Text
                    Case "Ohne 0"
                        ButtonZeroValues.Text = "Mit 0"
                        ZeroValues = True
                    Case "Mit 0"
                        ButtonZeroValues.Text = "Ohne 0"
                        ZeroValues = False
                End Select
            Case Else
                Select Case ButtonZeroValues.Text
                    Case "Hide 0"
                        ButtonZeroValues.Text = "Show 0"
                        ZeroValues = True
                    Case "Show 0"
                        ButtonZeroValues.Text = "Hide 0"
                        ZeroValues = False
                End Select
        End Select

        ' The wait indicator is cleared after the rebuild whether or not it succeeds.
        Try
            CreateAndShowIncomeStatement()
        Catch ex As Exception
            FORM_MAIN.PleaseWait(False)
        End Try

        FORM_MAIN.PleaseWait(False)
    End Sub

    ''' <summary>
    ''' Cycles Detail, then level 2, then level 1, then back to Detail, setting intLevel to 3, 2, 1
    ''' and 3 in step with the caption. The caption texts per language must match the ones set in
    ''' the Load handler.
    ''' </summary>
    Private Sub ButtonLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLevel.Click
        FORM_MAIN.PleaseWait(True)
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                Select Case ButtonLevel.Text
                    Case "Detail"
                        ButtonLevel.Text = "Level 2"
                        intLevel = 2
                    Case "Level 2"
                        ButtonLevel.Text = "Level 1"
                        intLevel = 1
                    Case "Level 1"
                        ButtonLevel.Text = "Detail"
                        intLevel = 3
                End Select
            Case "de", "de-DE"
                Select Case ButtonLevel.Text
                    Case "Detail"
                        ButtonLevel.Text = "Stufe 2"
                        intLevel = 2
                    Case "Stufe 2"
                        ButtonLevel.Text = "Stufe 1"
                        intLevel = 1
                    Case "Stufe 1"
                        ButtonLevel.Text = "Detail"
                        intLevel = 3
                End Select
            Case Else
                Select Case ButtonLevel.Text
                    Case "Detail"
                        ButtonLevel.Text = "Level 2"
                        intLevel = 2
                    Case "Level 2"
                        ButtonLevel.Text = "Level 1"
                        intLevel = 1
                    Case "Level 1"
                        ButtonLevel.Text = "Detail"
                        intLevel = 3
                End Select
        End Select

        Try
            CreateAndShowIncomeStatement()
        Catch ex As Exception
            FORM_MAIN.PleaseWait(False)
        End Try

        FORM_MAIN.PleaseWait(False)
    End Sub

    Private Sub ToolStripButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonClose.Click
        Me.Close()
    End Sub

    Private Sub PrintDialogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintDialogToolStripMenuItem.Click
        ' The dialog edits this document's printer settings, which the viewer then prints with;
        ' the document is disposed even when the dialog is cancelled.
        Dim pdocument As New PrintDocument
        pdocument.DocumentName = "Income"
        PrintDialog1.Document = pdocument

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            RdlViewerIncome.Print(pdocument)
        End If
        pdocument.Dispose()

    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Prints straight to the default printer settings with no dialog; the split button's main
        ' click below does the same.
        Dim pdocument As New PrintDocument
        pdocument.DocumentName = "Income"
        RdlViewerIncome.Print(pdocument)
        pdocument.Dispose()

    End Sub

    Private Sub SplitButtonPrint_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplitButtonPrint.ButtonClick
        Dim pdocument As New PrintDocument
        pdocument.DocumentName = "Income"
        RdlViewerIncome.Print(pdocument)
        pdocument.Dispose()

    End Sub

    Private Sub XPSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XPSToolStripMenuItem.Click
        Dim pdocument As New PrintDocument
        Try
            PrintDialog1.Document = pdocument
            ' The printer name is set before the dialog opens, so the dialog starts with the XPS
            ' writer selected; any error, for example a missing printer, is shown in a message
            ' box.
            pdocument.PrinterSettings.PrinterName = "Microsoft XPS Document Writer"


            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                RdlViewerIncome.Print(pdocument)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            pdocument.Dispose()
        End Try
    End Sub

    Sub New()
        ' InitializeComponent creates the viewer, buttons and data objects that the Load handler
        ' uses, so it must run before the form is shown.
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub XLSXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XLSXToolStripMenuItem.Click
        SaveFileDialog1.Filter = "xlsx-File (*.xlsx)|*.xlsx"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = "Income"

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                RdlViewerIncome.SaveAs(SaveFileDialog1.FileName, "xlsx")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try


        End If
    End Sub

    Private Sub RTFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTFToolStripMenuItem.Click
        SaveFileDialog1.Filter = "RTF-File (*.rtf)|*.rtf"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = "Income"

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                RdlViewerIncome.SaveAs(SaveFileDialog1.FileName, "rtf")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try


        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the report for the date now in the picker, with the current level and zero setting,
    ''' under the main form's wait indicator.
    ''' </summary>
    Private Sub ToolStripButtonReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRefresh.Click
        FORM_MAIN.PleaseWait(True)
        Try
            CreateAndShowIncomeStatement()
        Catch ex As Exception
            FORM_MAIN.PleaseWait(False)
        End Try
        FORM_MAIN.PleaseWait(False)
    End Sub


End Class
