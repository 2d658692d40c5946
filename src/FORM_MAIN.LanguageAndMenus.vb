' Main window logic for switching the interface language, handling menu and toolbar clicks, and
' showing a busy indicator in the status strip. A language change is saved in My.Settings and sets
' the thread's UI culture. The form's localized resources are then re-applied to its menus,
' buttons and labels, and the period label and chart-error indicator are rebuilt. Most menu
' handlers repaint the toolbar and header labels, dispose the dialog's default instance so that
' the next reference builds a fresh one, and show it modally. Report handlers also turn on
' PleaseWait first.
Partial Public Class FORM_MAIN
    Inherits Form

    ' Declarations 
    Public rm As New System.Resources.ResourceManager("AccountPro3000.WinFormStrings", System.Reflection.Assembly.GetExecutingAssembly())
    ''' <summary>
    ''' Name of the client currently selected; starts empty until a client is chosen.
    ''' </summary>
    Public CurrentSystemClient As String = String.Empty
    Public CurrentClientFolder As String
    ''' <summary>
    ''' Takes its value from Module1_DBInfo.strConnPW once, when the form instance is created; later
    ''' changes to the module field do not reach this copy.
    ''' </summary>
    Public strConnPW As String = Module1_DBInfo.strConnPW
    Public AccountReportRequestor As String = String.Empty
    ''' <summary>
    ''' Starts False; the label text for auditor mode is set in InitializeResources in the current
    ''' language.
    ''' </summary>
    Public AuditorMode As Boolean = False
    Public AllowAuditorPassword As Boolean = True
    ''' <summary>
    ''' Remembered selected positions for two dialogs; both start at the first entry.
    ''' </summary>
    Public SelectedIndexDialogLoginOptions As Integer = 0
    Public SelectedIndexDialogSelectAccSystem As Integer = 0
    ''' <summary>
    ''' Floating-point totals that start at zero for each new form instance.
    ''' </summary>
    Public PLAccTotalBalance As Double = 0.0
    Public ProfitLoss As Double = 0.0
    Public ProfitLossAccNumber As String = String.Empty
    Public strCompanyName As String = String.Empty
    Public ReleasePasswordWindow As Boolean = False


    ''' <summary>
    ''' Sets the UI culture before InitializeComponent because the designer code loads localized
    ''' texts with ComponentResourceManager, which reads the current UI culture at that moment.
    ''' </summary>
    Public Sub New()

        ' The stored language code is applied first; if it is empty, the block below stores "en"
        ' and applies the culture again so the form always starts with a named language.
        Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo(My.Settings.Language)
        If My.Settings.Language = String.Empty Then
            My.Settings.Language = "en"
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo(My.Settings.Language)
        End If

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    '-------------------------------------------
    'GERMAN
    '-------------------------------------------
    Private Sub GermanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GermanToolStripMenuItem.Click
        ' Repaints the toolbar right away so the closed menu does not stay drawn while the
        ' interface is relocalized.
        Me.ToolStrip1.Refresh()
        ChangeToDE()
    End Sub


    '-------------------------------------------
    'ENGLISH
    '-------------------------------------------

    Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        Me.ToolStrip1.Refresh()
        ChangeToEN()
    End Sub

    ''' <summary>
    ''' Shows the options dialog modally without disposing it first, so the same default instance
    ''' and its state are reused on each call.
    ''' </summary>
    Private Sub TransactionEntryFormOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DialogFormTransactionFormOptions.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the user's mail program with a prepared message and shows the wait indicator while the
    ''' shell starts it.
    ''' </summary>
    Private Sub ContactUsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactUsToolStripMenuItem.Click
        PleaseWait(True)
        Me.ToolStrip1.Refresh()
        Dim clientName As String = String.Empty
        Try
            Dim strLic As String = Me.LabelLicense.Text
            ' The license label text is compared with the exact unlicensed message in English and
            ' German. These literals must match the text set elsewhere, or the company name is put
            ' into the subject instead of the placeholder.
            If strLic = "Program Not Licensed!" OrElse strLic = "Programm nicht lizenziert!" Then
                clientName = " . . . "
            Else
                ' A licensed copy puts the stored company name into the mail subject.
                clientName = strCompanyName
            End If
        Catch ex As Exception
            ' nop
        End Try
        Try
            ' Starts a mailto link through the shell. Only the client name is percent-escaped. The
            ' subject suffix and body come from the resource manager, so they follow the current
            ' UI culture. The call throws if no program handles mailto links.
            Process.Start("mailto:info@melbevan.example?subject=" & Uri.EscapeDataString(clientName) & " " & _
            rm.GetString("String10") & " MelbeVan" & "&Body=" & _
            rm.GetString("String22"))
        Catch ex As Exception
            ' Hides the wait text before the modal message box so it is not left showing while the
            ' user reads the message; repeated PleaseWait(False) calls only set the same
            ' visibility again.
            PleaseWait(False)
            ' Chr(10) puts the two localized resource messages on separate lines.
            MsgBox(rm.GetString("String20") & Chr(10) & rm.GetString("String21"), MsgBoxStyle.Information)
            PleaseWait(False)
        End Try
        ' Reached after both success and a handled failure, so the status strip always returns to
        ' showing the report language label.
        PleaseWait(False)
    End Sub

    '-------------------------------------------------------
    ' DATA VIEWS and Jump Forms
    '-------------------------------------------------------

    Private Sub BalanceSheetAndIncomeStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceSheetAndIncomeStatementToolStripMenuItem.Click

        ' Forces an immediate repaint of the toolbar and header labels before the wait text
        ' appears and the modal report blocks the form.
        Me.ToolStrip1.Refresh()
        Me.LabelCurrentClient.Refresh()
        Me.LabelAccSystem.Refresh()
        Me.LabelPeriod.Refresh()
        Me.LabelDateTime.Refresh()

        'Show status strip item "Please wait" - it is lost with dlg.Show
        PleaseWait(True)
        ' dispose in case of prior run of form
        Try
            ' Disposes the default instance of the report form; the next reference to
            ' FormRDLBalanceSheet builds a new instance, so the report is built again from current
            ' data rather than reused. Dispose failures are ignored.
            FormRDLBalanceSheet.Dispose()
        Catch ex As Exception
        End Try


        Try
            ' ShowDialog blocks until the report form closes. Any exception it throws is
            ' reported to the user, and the wait text is hidden again.
            FormRDLBalanceSheet.ShowDialog()
        Catch ex As Exception
            ' On failure the wait text is hidden and the exception message is shown raw, without
            ' localization.
            PleaseWait(False)
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same dispose-then-show pattern as the balance sheet handler, but for the income
    ''' statement form.
    ''' </summary>
    Private Sub AccountSumsAndBalancesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountSumsAndBalancesToolStripMenuItem.Click
        Me.ToolStrip1.Refresh()
        Me.LabelCurrentClient.Refresh()
        Me.LabelAccSystem.Refresh()
        Me.LabelPeriod.Refresh()
        Me.LabelDateTime.Refresh()

        'Show status strip item "Please wait" - it is lost with dlg.Show
        PleaseWait(True)
        ' dispose in case of prior run of form
        Try
            ' A fresh instance is created on the next reference, so each click rebuilds the
            ' report.
            FormRDLIncomeStatement.Dispose()
        Catch ex As Exception
        End Try


        Try
            FormRDLIncomeStatement.ShowDialog()
        Catch ex As Exception
            PleaseWait(False)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the status strip between a busy text and the report language label. True shows
    ''' "please wait" in the current language and hides the report language label. False reverses
    ''' this. The two flags are compared against local constants.
    ''' </summary>
    Public Sub PleaseWait(ByVal Status As Boolean)
        ' show "Please wait" - text 
        Dim True_Please_Wait As Boolean = True, False_Please_Wait As Boolean = False
        ' Only the codes en, en-US, de and de-DE are handled; for any other CurrentLanguage value
        ' the status strip is left unchanged.
        Select Case CurrentLanguage
            Case "en", "en-US"
                Select Case Status
                    Case False_Please_Wait
                        Me.ToolStripStatusLabel1.Visible = False
                        Me.ReportLanguageLabel.Visible = True
                    Case True_Please_Wait
                        Me.ToolStripStatusLabel1.Text = "Please wait..."
                        Me.ToolStripStatusLabel1.Visible = True
                        Me.ReportLanguageLabel.Visible = False
                        ' Refresh paints the strip at once, because callers usually block the UI
                        ' thread next (ShowDialog or report preparation) and the normal paint
                        ' message would come too late.
                        Me.StatusStrip1.Refresh()
                    Case Else
                        Exit Sub
                End Select
            Case "de", "de-DE"
                Select Case Status
                    Case False_Please_Wait
                        Me.ToolStripStatusLabel1.Visible = False
                        Me.ReportLanguageLabel.Visible = True
                    Case True_Please_Wait
                        Me.ToolStripStatusLabel1.Text = "Bitte warten..."
                        Me.ToolStripStatusLabel1.Visible = True
                        Me.ReportLanguageLabel.Visible = False
                        Me.StatusStrip1.Refresh()
                    Case Else
                        Exit Sub
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Opens the cost-center selection dialog as a fresh instance; exceptions from showing it are
    ''' swallowed, unlike the View entry below, which lets them propagate.
    ''' </summary>
    Private Sub CostCenterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CostCenterToolStripMenuItem.Click
        Me.ToolStrip1.Refresh()
        Me.LabelCurrentClient.Refresh()
        Me.LabelAccSystem.Refresh()
        Me.LabelPeriod.Refresh()
        Me.LabelDateTime.Refresh()
        Try
            DialogSelectCCToView.Dispose()
        Catch ex As Exception
        End Try
        Try
            DialogSelectCCToView.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Second menu entry for the same cost-center dialog; here ShowDialog is outside any Try, so an
    ''' exception from the dialog goes up to the caller.
    ''' </summary>
    Private Sub ViewToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewToolStripMenuItem1.Click
        Me.ToolStrip1.Refresh()
        Me.LabelCurrentClient.Refresh()
        Me.LabelAccSystem.Refresh()
        Me.LabelPeriod.Refresh()
        Me.LabelDateTime.Refresh()
        Try
            DialogSelectCCToView.Dispose()
        Catch ex As Exception

        End Try
        DialogSelectCCToView.ShowDialog()
    End Sub

    ''' <summary>
    ''' Recreates and shows the dialog for defining cost centers; only the toolbar and client label
    ''' are repainted first.
    ''' </summary>
    Private Sub DefineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefineToolStripMenuItem.Click
        Me.ToolStrip1.Refresh()
        Me.LabelCurrentClient.Refresh()
        Try
            DialogDefineCostCenters.Dispose()
        Catch ex As Exception

        End Try
        DialogDefineCostCenters.ShowDialog()
    End Sub

    ''' <summary>
    ''' Turns on the wait text and passes report building to
    ''' DialogChartDefinition.PrepareRDLChartReport; this handler does not turn the wait text off
    ''' again.
    ''' </summary>
    Private Sub ChartOfAccountsReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartOfAccountsReportToolStripMenuItem.Click
        Me.LabelCurrentClient.Refresh()
        PleaseWait(True)
        DialogChartDefinition.PrepareRDLChartReport()
    End Sub

    ''' <summary>
    ''' VAT payable and receivable dialogs are each recreated before showing, so their data loads
    ''' again on every opening.
    ''' </summary>
    Private Sub VATPayableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VATPayableToolStripMenuItem.Click
        Me.ToolStrip1.Refresh()
        Try
            DialogVATPayable.Dispose()
        Catch ex As Exception

        End Try
        DialogVATPayable.ShowDialog()
    End Sub

    Private Sub VATReceivableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VATReceivableToolStripMenuItem.Click
        Me.ToolStrip1.Refresh()
        Try
            DialogVATReceivable.Dispose()
        Catch ex As Exception

        End Try
        DialogVATReceivable.ShowDialog()
    End Sub

    ''' <summary>
    ''' The chart status label is visible only when ChartHasError reports a problem (see
    ''' InitializeResources), so clicking it takes the user to the chart of accounts to correct it.
    ''' </summary>
    Private Sub ToolStripStatusLabelChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabelChart.Click
        OpenChartOfAccounts()
    End Sub


    '-------------------------------------------------------
    ' CHANGE LANGUAGE
    '-------------------------------------------------------
    Private Sub ChangeToEN()

        ' Saves the choice in My.Settings, so the constructor applies it at the next start, and
        ' updates the in-memory language code that PleaseWait and InitializeResources read.
        My.Settings.Language = "en"
        CurrentLanguage = "en"
        ' The culture must change before InitializeResources, because ApplyResources without an
        ' explicit culture loads texts for the current UI culture.
        Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
        ' initialize the current resource strings
        InitializeResources()
        ' labels always report-configured
        SetLabelReportLanguage()

    End Sub

    ''' <summary>
    ''' German counterpart of ChangeToEN, with the same order of steps: save the setting, set the
    ''' language code, set the UI culture, re-apply resources, then set the report language label.
    ''' </summary>
    Private Sub ChangeToDE()

        My.Settings.Language = "de"
        CurrentLanguage = "de"
        Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("de")
        ' initialize the current resource strings
        InitializeResources()
        ' labels always report-configured
        SetLabelReportLanguage()


    End Sub

    ''' <summary>
    ''' Re-applies the form's localized resources to each listed menu item, toolbar button and
    ''' label, then rebuilds texts that are composed in code. ApplyResources sets every property
    ''' stored under the given name, not only Text, so the resource key must equal the control's
    ''' name. A control missing from this list keeps its old language after a switch.
    ''' </summary>
    Private Sub InitializeResources()
        ' Load resources and populate date labels.

        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(FORM_MAIN))
        ' file menu
        resources.ApplyResources(DateiToolStripMenuItem, "DateiToolStripMenuItem")

        ' The keys below follow the menu hierarchy; adding a menu item to the form also needs a
        ' matching line here for it to change language at runtime.
        resources.ApplyResources(ClientsToolStripMenuItem, "ClientsToolStripMenuItem")
        resources.ApplyResources(ÖffnenToolStripMenuItem, "ÖffnenToolStripMenuItem")
        resources.ApplyResources(CreateToolStripMenuItem, "CreateToolStripMenuItem")
        resources.ApplyResources(BackupToolStripMenuItem, "BackupToolStripMenuItem")
        resources.ApplyResources(BackUpFolderToolStripMenuItem, "BackUpFolderToolStripMenuItem")
        resources.ApplyResources(BackupCurrentAccountingSystemToolStripMenuItem, "BackupCurrentAccountingSystemToolStripMenuItem")
        resources.ApplyResources(ClientsToolStripMenuItem1, "ClientsToolStripMenuItem1")
        resources.ApplyResources(DefineClientsToolStripMenuItem, "DefineClientsToolStripMenuItem")
        resources.ApplyResources(SetDefaultClientToolStripMenuItem, "SetDefaultClientToolStripMenuItem")
        resources.ApplyResources(AssignAccountingSystemsToClientToolStripMenuItem, "AssignAccountingSystemsToClientToolStripMenuItem")
        resources.ApplyResources(FolderForAccountingDataToolStripMenuItem, "FolderForAccountingDataToolStripMenuItem")
        resources.ApplyResources(PrintToolStripMenuItem, "PrintToolStripMenuItem")
        resources.ApplyResources(PrintAccountsToolStripMenuItem, "PrintAccountsToolStripMenuItem")
        resources.ApplyResources(PrintAllInOneToolStripMenuItem, "PrintAllInOneToolStripMenuItem")
        resources.ApplyResources(PrintAccountsExtraPageAccToolStripMenuItem, "PrintAccountsExtraPageAccToolStripMenuItem")
        resources.ApplyResources(PortraitToolStripMenuItem, "PortraitToolStripMenuItem")
        resources.ApplyResources(LandscapeToolStripMenuItem, "LandscapeToolStripMenuItem")
        resources.ApplyResources(PortraitToolStripMenuItem1, "PortraitToolStripMenuItem1")
        resources.ApplyResources(LandscapeToolStripMenuItem1, "LandscapeToolStripMenuItem1")
        resources.ApplyResources(ExitToolStripMenuItem, "ExitToolStripMenuItem")

        ' transactions menu
        resources.ApplyResources(TransactionsToolStripMenuItem, "TransactionsToolStripMenuItem")
        resources.ApplyResources(TransactionsToolStripMenuItem1, "TransactionsToolStripMenuItem1")
        resources.ApplyResources(StandardTransactionsToolStripMenuItem, "StandardTransactionsToolStripMenuItem")
        resources.ApplyResources(TransactionEntryFormToolStripMenuItem1, "TransactionEntryFormToolStripMenuItem1")
        resources.ApplyResources(VoucherSystemToolStripMenuItem, "VoucherSystemToolStripMenuItem")

        'Menu View

        resources.ApplyResources(ViewToolStripMenuItem, "ViewToolStripMenuItem")
        resources.ApplyResources(AccountSheetToolStripMenuItem, "AccountSheetToolStripMenuItem")
        resources.ApplyResources(AllAccountsToolStripMenuItem, "AllAccountsToolStripMenuItem")
        resources.ApplyResources(ContinouslyToolStripMenuItem, "ContinouslyToolStripMenuItem")
        resources.ApplyResources(NewPageToolStripMenuItem, "NewPageToolStripMenuItem")
        resources.ApplyResources(PortraitToolStripMenuItem2, "PortraitToolStripMenuItem2")
        resources.ApplyResources(LandscapeToolStripMenuItem2, "LandscapeToolStripMenuItem2")
        resources.ApplyResources(PortaitToolStripMenuItem, "PortaitToolStripMenuItem")
        resources.ApplyResources(LandscapeToolStripMenuItem3, "LandscapeToolStripMenuItem3")
        resources.ApplyResources(ScrollAccountsToolStripMenuItem1, "ScrollAccountsToolStripMenuItem1")
        resources.ApplyResources(SumsAndBalancesToolStripMenuItem, "SumsAndBalancesToolStripMenuItem")
        resources.ApplyResources(BalanceSheetAndIncomeStatementToolStripMenuItem, "BalanceSheetAndIncomeStatementToolStripMenuItem")
        resources.ApplyResources(CostCenterToolStripMenuItem, "CostCenterToolStripMenuItem")
        resources.ApplyResources(AccountSumsAndBalancesToolStripMenuItem, "AccountSumsAndBalancesToolStripMenuItem")
        resources.ApplyResources(JournalViewsToolStripMenuItem, "JournalViewsToolStripMenuItem")
        resources.ApplyResources(OpenItemsToolStripMenuItemToolStripMenuItem, "OpenItemsToolStripMenuItemToolStripMenuItem")
        resources.ApplyResources(ReceivablesToolStripMenuItem, "ReceivablesToolStripMenuItem")
        resources.ApplyResources(PayablesToolStripMenuItem, "PayablesToolStripMenuItem")
        resources.ApplyResources(OtherOpenItemsToolStripMenuItem, "OtherOpenItemsToolStripMenuItem")
        resources.ApplyResources(ReversedEntriesToolStripMenuItem, "ReversedEntriesToolStripMenuItem")
        resources.ApplyResources(StructureToolStripMenuItem, "StructureToolStripMenuItem")
        resources.ApplyResources(ChartOfAccountsToolStripMenuItem, "ChartOfAccountsToolStripMenuItem")
        resources.ApplyResources(ChartOfAccountsReportToolStripMenuItem, "ChartOfAccountsReportToolStripMenuItem")
        resources.ApplyResources(CostCenterToolStripMenuItem1, "CostCenterToolStripMenuItem1")
        resources.ApplyResources(ViewToolStripMenuItem1, "ViewToolStripMenuItem1")
        resources.ApplyResources(DefineToolStripMenuItem, "DefineToolStripMenuItem")

        ' options menu
        resources.ApplyResources(OptionsToolStripMenuItem, "OptionsToolStripMenuItem")
        resources.ApplyResources(DefineForeignCurrenciesToolStripMenuItem, "DefineForeignCurrenciesToolStripMenuItem")
        resources.ApplyResources(DefineForeignCurrenciesToolStripMenuItem1, "DefineForeignCurrenciesToolStripMenuItem1")
        resources.ApplyResources(RevaluationOfForeignCurrencyAccountsToolStripMenuItem1, "RevaluationOfForeignCurrencyAccountsToolStripMenuItem1")
        resources.ApplyResources(LanguageToolStripMenuItem, "LanguageToolStripMenuItem")
        resources.ApplyResources(GermanToolStripMenuItem, "GermanToolStripMenuItem")
        resources.ApplyResources(EnglishToolStripMenuItem, "EnglishToolStripMenuItem")
        resources.ApplyResources(PasswordOptionsToolStripMenuItem, "PasswordOptionsToolStripMenuItem")
        resources.ApplyResources(VATSettingsToolStripMenuItem, "VATSettingsToolStripMenuItem")
        resources.ApplyResources(VATReceivableToolStripMenuItem, "VATReceivableToolStripMenuItem")
        resources.ApplyResources(VATPayableToolStripMenuItem, "VATPayableToolStripMenuItem")

        'report settings menu
        resources.ApplyResources(GlobalSettingsToolStripMenuItem, "GlobalSettingsToolStripMenuItem")
        resources.ApplyResources(ResetOptionsToolStripMenuItem, "ResetOptionsToolStripMenuItem")
        resources.ApplyResources(GUIToolStripMenuItem, "GUIToolStripMenuItem")
        resources.ApplyResources(ReportHeaderToolStripMenuItem, "ReportHeaderToolStripMenuItem")
        resources.ApplyResources(ClientNameToolStripMenuItem, "ClientNameToolStripMenuItem")
        resources.ApplyResources(AccountingSystemToolStripMenuItem, "AccountingSystemToolStripMenuItem")
        resources.ApplyResources(ReportHeaderToolStripMenuItem1, "ReportHeaderToolStripMenuItem1")
        resources.ApplyResources(ReportLanguageToolStripMenuItem, "ReportLanguageToolStripMenuItem")
        resources.ApplyResources(EnglishToolStripMenuItem1, "EnglishToolStripMenuItem1")
        resources.ApplyResources(GermanToolStripMenuItem1, "GermanToolStripMenuItem1")
        resources.ApplyResources(EnglishToolStripMenuItem2, "EnglishToolStripMenuItem2")
        resources.ApplyResources(GermanToolStripMenuItem2, "GermanToolStripMenuItem2")
        resources.ApplyResources(ClientNameToolStripMenuItem1, "ClientNameToolStripMenuItem1")
        resources.ApplyResources(AccountingSystemToolStripMenuItem1, "AccountingSystemToolStripMenuItem1")

        ' carry over menu
        resources.ApplyResources(CarryOverToolStripMenuItem, "CarryOverToolStripMenuItem")
        resources.ApplyResources(CarryOverToNextAccountingPeriodToolStripMenuItem, "CarryOverToNextAccountingPeriodToolStripMenuItem")
        resources.ApplyResources(RefreshAccountBalancesInNextPeriodToolStripMenuItem, "RefreshAccountBalancesInNextPeriodToolStripMenuItem")


        ' reports menu
        resources.ApplyResources(ReportsToolStripMenuItem, "ReportsToolStripMenuItem")
        resources.ApplyResources(ReportLanguageToolStripMenuItem1, "ReportLanguageToolStripMenuItem1")
        resources.ApplyResources(RDLEportDesignerToolStripMenuItem, "RDLEportDesignerToolStripMenuItem")
        resources.ApplyResources(HelpToolStripMenuItem1, "HelpToolStripMenuItem1")

        ' help
        resources.ApplyResources(HelpToolStripMenuItem, "HelpToolStripMenuItem")
        resources.ApplyResources(CToolStripMenuItem, "CToolStripMenuItem")
        resources.ApplyResources(CToolStripMenuItem, "CToolStripMenuItem")
        resources.ApplyResources(UsersManualToolStripMenuItem, "UsersManualToolStripMenuItem")
        resources.ApplyResources(EnterRegistrationCodeToolStripMenuItem, "EnterRegistrationCodeToolStripMenuItem")
        resources.ApplyResources(ContactUsToolStripMenuItem, "ContactUsToolStripMenuItem")
        resources.ApplyResources(AboutAccountPro3000ToolStripMenuItem, "AboutAccountPro3000ToolStripMenuItem")
        resources.ApplyResources(WwwaccountserverorgToolStripMenuItem, "WwwaccountserverorgToolStripMenuItem")

        ' toolstrip
        resources.ApplyResources(ToolStripButtonFiles, "ToolStripButtonFiles")
        resources.ApplyResources(ToolStripButtonTrans, "ToolStripButtonTrans")
        resources.ApplyResources(ToolStripButtonAccounts, "ToolStripButtonAccounts")
        resources.ApplyResources(ToolStripButtonJournal, "ToolStripButtonJournal")
        resources.ApplyResources(ToolStripButtonBalance, "ToolStripButtonBalance")
        resources.ApplyResources(ToolStripButtonIncome, "ToolStripButtonIncome")
        resources.ApplyResources(ToolStripButtonChart, "ToolStripButtonChart")
        resources.ApplyResources(ToolStripButtonAssets, "ToolStripButtonAssets")
        resources.ApplyResources(ToolStripButtonSearch, "ToolStripButtonSearch")
        resources.ApplyResources(ToolStripButtonBackup, "ToolStripButtonBackup")
        resources.ApplyResources(ToolStripButtonCalculator, "ToolStripButtonCalculator")
        resources.ApplyResources(ToolStripButtonHELP, "ToolStripButtonHELP")
        resources.ApplyResources(ToolStripButtonEXIT, "ToolStripButtonEXIT")
        ' labels
        resources.ApplyResources(LabelDateTime, "LabelDateTime")
        resources.ApplyResources(LabelPeriod, "LabelPeriod")
        ' The password menu items are placed with the labels but are re-applied the same way as
        ' other menu entries.
        resources.ApplyResources(FullControlPasswordToolStripMenuItem, "FullControlPasswordToolStripMenuItem")
        resources.ApplyResources(AuditorPasswordToolStripMenuItem, "AuditorPasswordToolStripMenuItem")

        '--------------------------------------------
        ' SET LABELS

        PeriodLabelText = ""
        Select Case CurrentLanguage
            ' English uses short dates in en-US form (month/day/year); German uses de-DE
            ' (day.month.year). Any unmatched language code falls to the English branch.
            Case "en", "en-EN"
                PeriodLabelText = "Financial Year:  " & PeriodStartDate.ToString("d", New System.Globalization.CultureInfo("en-US")) & " - " & PeriodEndDate.ToString("d", New System.Globalization.CultureInfo("en-US"))
                AuditorModeLabel.Text = "Auditor Mode - Read Only"
            Case "de", "de-DE"
                PeriodLabelText = "Geschäftsjahr:  " & PeriodStartDate.ToString("d", New System.Globalization.CultureInfo("de-DE")) & " - " & PeriodEndDate.ToString("d", New System.Globalization.CultureInfo("de-DE"))
                AuditorModeLabel.Text = "Betriebsprüfermodus - Nur Lesezugriff"
            Case Else
                PeriodLabelText = "Financial Year:  " & PeriodStartDate.ToString("d", New System.Globalization.CultureInfo("en-US")) & " - " & PeriodEndDate.ToString("d", New System.Globalization.CultureInfo("en-US"))
                AuditorModeLabel.Text = "Auditor Mode - Read Only"
        End Select
        ' The composed text replaces whatever ApplyResources set on LabelPeriod above, so the
        ' order of these two steps matters.
        LabelPeriod.Text = PeriodLabelText

        ' check product key
        Try
            ' Product key errors are ignored so that a failing check cannot stop the rest of the
            ' relocalization.
            CheckProductKey()
        Catch ex As Exception
        End Try


        ' set status label when chart of accounts is incorrectly defined
        resources.ApplyResources(ToolStripStatusLabel1, "ToolStripStatusLabel1")
        ' Re-applying the chart label's resources may restore its designer visibility, so
        ' visibility is set again right after from ChartHasError.
        resources.ApplyResources(ToolStripStatusLabelChart, "ToolStripStatusLabelChart")
        ' True shows the chart warning in the status strip; False and any other result hide it.
        Select Case ChartHasError()
            Case False
                ToolStripStatusLabelChart.Visible = False
            Case True
                ToolStripStatusLabelChart.Visible = True
            Case Else
                ToolStripStatusLabelChart.Visible = False
        End Select

    End Sub


    ''' <summary>
    ''' Writes a dark background and light label color to My.Settings only; nothing on the form is
    ''' repainted here.
    ''' </summary>
    Private Sub DarkBlueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Settings.BackColor = Color.DarkSlateBlue
        My.Settings.LabelForeColor = Color.Lavender
    End Sub

    Private Sub LightBlueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Builds the background color from explicit RGB components and saves it together with a
        ' dark blue label color.
        Dim bgLightBlueColor As Color = Color.FromArgb(153, 153, 204)
        My.Settings.BackColor = bgLightBlueColor
        My.Settings.LabelForeColor = Color.DarkBlue
    End Sub

    ''' <summary>
    ''' Recreates and shows the account scrolling dialog; exceptions from it are shown to the user
    ''' as raw messages.
    ''' </summary>
    Private Sub ScrollAccountsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrollAccountsToolStripMenuItem1.Click
        Me.ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        LabelDateTime.Refresh()
        Try
            DialogScrollAccounts.Dispose()

        Catch ex As Exception

        End Try
        Try
            DialogScrollAccounts.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Toolbar shortcut that opens account selection as a fresh dialog instance.
    ''' </summary>
    Private Sub ToolStripButtonAccounts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAccounts.Click

        Try
            ' close possible dialog
            DialogSelectAccountToView.Dispose()

        Catch ex As Exception

        End Try

        ' show DialogSelectAccountToView
        Try
            ' An ArgumentOutOfRangeException from the dialog disposes the account report form's
            ' default instance, so the next opening builds it again; other exceptions are only
            ' shown as messages.
            DialogSelectAccountToView.ShowDialog()

        Catch exArg As ArgumentOutOfRangeException
            FormRDLAccount.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Recreates and shows the print-all-accounts dialog; ShowDialog exceptions are not caught
    ''' here.
    ''' </summary>
    Private Sub PrintAllAccountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ToolStrip1.Refresh()
        Try
            DialogPrintAllRDLAcc.Dispose()
        Catch ex As Exception
        End Try
        DialogPrintAllRDLAcc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same print dialog as above, but it repaints the header labels first and swallows any
    ''' exception from ShowDialog.
    ''' </summary>
    Private Sub PrintAccountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAccountsToolStripMenuItem.Click
        Me.ToolStrip1.Refresh()
        Me.LabelAccSystem.Refresh()
        Me.LabelCurrentClient.Refresh()
        Me.LabelPeriod.Refresh()
        Try
            DialogPrintAllRDLAcc.Dispose()
        Catch ex As Exception
        End Try
        Try
            DialogPrintAllRDLAcc.ShowDialog()
        Catch ex As Exception
        End Try

    End Sub
    Private Sub ResetOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetOptionsToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Passes creation of a new system data database to CreateNewSystemDataMDB.
    ''' </summary>
    Private Sub CreateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateToolStripMenuItem.Click
        CreateNewSystemDataMDB()
    End Sub
End Class
