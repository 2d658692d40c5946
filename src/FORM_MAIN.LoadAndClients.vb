' Handles the main window's startup and the menu commands for clients and accounting systems,
' open-item searches, account printing, options and the colour theme. FORM_MAIN_Load runs a fixed
' sequence: initialization, culture detection, product-key check, single-instance guard, optional
' start-up password, system selection and an optional data-access check. Most handlers follow one
' pattern: they refresh the toolbar and status labels, set shared fields or My.Settings values,
' dispose the dialog's default instance so the next reference builds a fresh form, and then show
' it. State reaches the dialogs through form-level fields such as the Show flags and
' SelectedIndexDialogSelectAccSystem, and through My.Settings, so these must be set before a
' dialog is opened.
Partial Public Class FORM_MAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the system-selection dialog with SelectedIndexDialogSelectAccSystem set to 1, but only
    ''' after confirming that the metadata database exists. If it is missing, the localized String9
    ''' message from the resource manager is shown and nothing opens.
    ''' </summary>
    Private Sub SetDefaultClientToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetDefaultClientToolStripMenuItem.Click
        ' Repainting the toolbar and status labels first brings them up to date before the modal
        ' dialog blocks the UI thread.
        ToolStrip1.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        LabelCurrentClient.Refresh()

        Dim SystemMetadataExists As Boolean = False
        SystemMetadataExists = DialogSelectAccSystem.SystemMetaDataMdbExists()
        If SystemMetadataExists = False Then
            MsgBox(rm.GetString("String9"))
            Exit Sub
        Else
            Try
                ' Disposing the default instance makes the next reference to DialogSelectAccSystem
                ' create a new form, so the dialog starts from a clean state. The empty Catch
                ' ignores any failure while disposing.
                DialogSelectAccSystem.Dispose()
            Catch ex As Exception
            End Try

            Try
                ' This is set before ShowDialog so the value is already in place when the fresh
                ' dialog loads. The clients menu entry uses 0 instead.
                SelectedIndexDialogSelectAccSystem = 1
                DialogSelectAccSystem.ShowDialog()
            Catch ex2 As Exception
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Requires both MyReports.mdb and SystemMetaData.mdb in the selected database folder before
    ''' the report access dialog opens. Each missing file produces its own German message and stops
    ''' here.
    ''' </summary>
    Private Sub CToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CToolStripMenuItem.Click
        Dim MyReportsExists As Boolean = False
        MyReportsExists = MyReportsMdbExists()
        If MyReportsExists = False Then
            MsgBox("Die Systemdatenbank 'MyReports.mdb' ist im gewählten Datenbankverzeichnis nicht vorhanden!")
            Exit Sub
        End If
        Dim SystemMetadataExists As Boolean = False
        SystemMetadataExists = DialogSelectAccSystem.SystemMetaDataMdbExists()
        If SystemMetadataExists = False Then
            MsgBox("Die Systemdatenbank 'SystemMetaData.mdb' ist im gewählten Datenbankverzeichnis nicht vorhanden!")
            Exit Sub
        End If

        ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()
        ' The wait indicator and wait cursor are switched on before the dialog. This method turns
        ' PleaseWait off only in the Catch, when ShowDialog throws, and it does not restore the
        ' cursor.
        PleaseWait(True)
        Me.Cursor = Cursors.WaitCursor
        Try
            DialogMyReportsAccess.Dispose()
        Catch ex As Exception
        End Try


        Try
            DialogMyReportsAccess.ShowDialog()
        Catch ex2 As Exception
            PleaseWait(False)
        End Try
    End Sub

    ''' <summary>
    ''' Checks for the file at My.Settings.SelectedDBPath joined with \MyReports.mdb. If anything
    ''' throws, execution falls off the end of the function and VB returns the Boolean default,
    ''' False.
    ''' </summary>
    Function MyReportsMdbExists() As Boolean
        Try
            If System.IO.File.Exists(My.Settings.SelectedDBPath & "\MyReports.mdb") Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Each of the four open-item handlers sets exactly one of the five Show flags to True and the
    ''' rest to False before opening a fresh DialogSearch, which receives them as shared form state.
    ''' ShowCCEntries stays False in all four handlers, and this one selects receivables.
    ''' </summary>
    Private Sub ReceivablesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceivablesToolStripMenuItem.Click
        ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        LabelDateTime.Refresh()
        Try
            DialogSearch.Dispose()
        Catch ex As Exception
        End Try
        ShowOpenReceivableItems = True
        ShowOpenPayableItems = False
        ShowOtherOpenItems = False
        ShowReversedEntries = False
        ShowCCEntries = False

        ' Unlike most dialog calls in this class, an exception from this ShowDialog is not caught
        ' inside the handler.
        DialogSearch.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same pattern as the receivables handler, with only ShowOpenPayableItems set to True.
    ''' </summary>
    Private Sub PayablesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PayablesToolStripMenuItem.Click
        ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        LabelDateTime.Refresh()
        Try
            DialogSearch.Dispose()
        Catch ex As Exception
        End Try
        ShowOpenReceivableItems = False
        ShowOpenPayableItems = True
        ShowOtherOpenItems = False
        ShowReversedEntries = False
        ShowCCEntries = False
        DialogSearch.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same pattern, with only ShowOtherOpenItems set to True.
    ''' </summary>
    Private Sub OtherOpenItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtherOpenItemsToolStripMenuItem.Click
        ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        LabelDateTime.Refresh()
        Try
            DialogSearch.Dispose()
        Catch ex As Exception
        End Try
        ShowOpenReceivableItems = False
        ShowOpenPayableItems = False
        ShowOtherOpenItems = True
        ShowReversedEntries = False
        ShowCCEntries = False
        DialogSearch.ShowDialog()
    End Sub


    ''' <summary>
    ''' Same pattern, with only ShowReversedEntries set to True.
    ''' </summary>
    Private Sub ReversedEntriesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReversedEntriesToolStripMenuItem.Click
        ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        LabelDateTime.Refresh()
        Try
            DialogSearch.Dispose()
        Catch ex As Exception
        End Try
        ShowOpenReceivableItems = False
        ShowOpenPayableItems = False
        ShowOtherOpenItems = False
        ShowReversedEntries = True
        ShowCCEntries = False
        DialogSearch.ShowDialog()
    End Sub


    ''' <summary>
    ''' Reads the stored licensee name from a per-user registry value, passes it through Decrypt and
    ''' shows it in LabelLicense, with wording chosen by CurrentLanguage.
    ''' </summary>
    Sub Licensed()
        Dim myKey As Microsoft.Win32.RegistryKey
        Dim res As Object

        ' The key is opened read-only. OpenSubKey returns Nothing when the key is absent, and the
        ' exception that GetValue then raises is swallowed below, so strCompanyName keeps whatever
        ' value it already had.
        myKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Pelnorix\Security", False)

        Try
            res = myKey.GetValue("ASCorp")
            res = Decrypt(res)
            strCompanyName = res.ToString()
        Catch ex6 As Exception
        End Try

        ' Only "de" and "de-DE" get German text; "en", "en-EN" and every other culture share the
        ' English wording. All branches use the same colour.
        Select Case CurrentLanguage
            Case "en", "en-EN"
                LabelLicense.Text = "Licensed to:  " & strCompanyName
                LabelLicense.ForeColor = Drawing.Color.SlateBlue
            Case "de", "de-DE"
                LabelLicense.Text = "Lizenziert für:  " & strCompanyName
                LabelLicense.ForeColor = Drawing.Color.SlateBlue
            Case Else
                LabelLicense.Text = "Licensed to:  " & strCompanyName
                LabelLicense.ForeColor = Drawing.Color.SlateBlue
        End Select
    End Sub

    ''' <summary>
    ''' Uses the same language selection as Licensed but sets a fixed not-licensed message in
    ''' orange.
    ''' </summary>
    Sub NotLicensed()
        Select Case CurrentLanguage
            Case "en", "en-EN"
                LabelLicense.Text = "Program Not Licensed!"
                LabelLicense.ForeColor = Drawing.Color.Orange
            Case "de", "de-DE"
                LabelLicense.Text = "Programm nicht lizenziert!"
                LabelLicense.ForeColor = Drawing.Color.Orange
            Case Else
                LabelLicense.Text = "Program Not Licensed!"
                LabelLicense.ForeColor = Drawing.Color.Orange
        End Select
    End Sub

    ''' <summary>
    ''' Each click moves the colour theme one step through a three-state cycle, with the current
    ''' LabelForeColor deciding the step. For example, Lavender yields 2, so the settings become
    ''' back colour ARGB (255,153,153,204) with DarkBlue text. DarkBlue then leads to LightSteelBlue
    ''' with DarkSlateBlue, and DarkSlateBlue leads back to DarkSlateBlue with Lavender.
    ''' </summary>
    Private Sub GUIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GUIToolStripMenuItem.Click
        Select Case My.Settings.LabelForeColor
            Case Drawing.Color.Lavender
                Zaehler = 2
            Case Drawing.Color.DarkBlue
                Zaehler = 3
            Case Drawing.Color.DarkSlateBlue
                Zaehler = 1
        End Select

        ' If LabelForeColor matches none of the three colours, Zaehler keeps its earlier value,
        ' and a value outside 1 to 3 leaves the theme unchanged.
        Select Case Zaehler
            Case 1
                My.Settings.BackColor = Drawing.Color.DarkSlateBlue
                My.Settings.LabelForeColor = Drawing.Color.Lavender
                ' Zaehler is also advanced in each branch, but the next click recomputes it from
                ' LabelForeColor before using it.
                Zaehler = 2
            Case 2
                Dim colorVar As Drawing.Color = Drawing.Color.FromArgb(255, 153, 153, 204)
                My.Settings.BackColor = colorVar
                My.Settings.LabelForeColor = Drawing.Color.DarkBlue
                Zaehler = 3
            Case 3
                My.Settings.BackColor = Drawing.Color.LightSteelBlue
                My.Settings.LabelForeColor = Drawing.Color.DarkSlateBlue
                Zaehler = 1
        End Select
    End Sub

    ''' <summary>
    ''' F1 opens the table of contents of the German help file for "de" or "de-DE" and the English
    ''' help file for any other culture.
    ''' </summary>
    Private Sub FORM_MAIN_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Select Case CurrentLanguage
                Case "en", "en-US"
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                Case "de", "de-DE"
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                Case Else
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
            End Select
        End If
    End Sub


    ''' <summary>
    ''' CurrentLanguage is taken from the UI culture name, for example "de-DE", before
    ''' SetLabelReportLanguage and the later language-dependent steps run. The product key is
    ''' checked before the single-instance guard, and system selection happens only after the
    ''' optional password step.
    ''' </summary>
    Private Sub FORM_MAIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FirstInitialization()

        CurrentLanguage = Threading.Thread.CurrentThread.CurrentUICulture.Name
        SetLabelReportLanguage()

        AuditorModeLabel.Visible = False


        Try
            ' A failure while reading the setting is swallowed, which leaves the assets button and
            ' its separator as the designer set them.
            If My.Settings.ShowFAButton = True Then
                ToolStripButtonAssets.Visible = True
                ToolStripSeparator26.Visible = True
            Else
                ToolStripButtonAssets.Visible = False
                ToolStripSeparator26.Visible = False
            End If
        Catch ex As Exception
        End Try

        Try
            ' Failures in the product-key check are ignored so that startup continues.
            CheckProductKey()
        Catch ex As Exception
        End Try

        'Check for previous instance
        If App_PrevInstance() = True Then
            ' The labels are cleared before the message appears, so the second instance shows no
            ' system or client while the user reads it.
            LabelAccSystem.Text = ""
            LabelCurrentClient.Text = ""
            MessageBox.Show("You cannot run more than one instance of AccountServer on this computer!", "AccountServer", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Exit Sub after Close keeps the remaining startup steps, including the password
            ' prompt and system selection, from running on the closing form.
            Me.Close()
            Exit Sub
        End If

        NoValidSystem()

        'Password
        If StartUpPasswordRequired() = True Then
            ' The labels are blanked so nothing about a previous system shows while the login
            ' dialog is open.
            LabelAccSystem.Text = String.Empty
            LabelCurrentClient.Text = String.Empty
            LabelPeriod.Text = String.Empty

            LoginFormStart.ShowDialog()
            If AuditorMode Then SetAuditorMode() ' Mono raises no Activated without a window manager
            ' Without full control granted by the login form, no system-selection dialog is shown
            ' during startup.
            If LoginFormStart.AllowFullControl = True Then
                Try
                    DialogSelectAccSystem.ShowDialog()
                Catch ex As Exception
                    MsgBox("Action not possible!")
                End Try
            End If
        Else
            Try
                DialogSelectAccSystem.ShowDialog()
            Catch ex As Exception
                MsgBox("Action not possible!")
            End Try
        End If

        ' The access check runs last, after a system may have been chosen, and only when the
        ' DataAccessCheck setting is on. Its errors are ignored.
        If My.Settings.DataAccessCheck = True Then
            Try
                AccessControlCheck()
            Catch ex As Exception


            End Try
        End If

    End Sub

    ''' <summary>
    ''' Shows the system-selection dialog modelessly with SelectedIndexDialogSelectAccSystem at 0
    ''' and immediately clicks its new-system button. Show is used instead of ShowDialog so that
    ''' PerformClick runs at once rather than after the dialog closes.
    ''' </summary>
    Private Sub ClientsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientsToolStripMenuItem.Click
        ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        Try
            DialogSelectAccSystem.Dispose()
        Catch ex As Exception
        End Try
        SelectedIndexDialogSelectAccSystem = 0
        DialogSelectAccSystem.Show()
        DialogSelectAccSystem.ButtonNewSystem.PerformClick()
    End Sub

    ''' <summary>
    ''' The client-name and accounting-system entries exist twice, here and under the Reports menu,
    ''' and all of them write the single ReportHeaderClient setting.
    ''' </summary>
    Private Sub ClientNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientNameToolStripMenuItem.Click
        My.Settings.ReportHeaderClient = True

    End Sub

    Private Sub AccountingSystemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountingSystemToolStripMenuItem.Click
        My.Settings.ReportHeaderClient = False

    End Sub

    ''' <summary>
    ''' The check marks are rebuilt from My.Settings each time the menu opens, so they reflect
    ''' changes made through the matching entries in the Reports menu.
    ''' </summary>
    Private Sub OptionsToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.DropDownOpening
        If My.Settings.ReportHeaderClient = True Then
            ClientNameToolStripMenuItem.Checked = True
            AccountingSystemToolStripMenuItem.Checked = False
        Else
            ClientNameToolStripMenuItem.Checked = False
            AccountingSystemToolStripMenuItem.Checked = True
        End If

        ' Any language other than "de" or "de-DE", including an empty setting, shows English as
        ' checked.
        Select Case My.Settings.Language
            Case "de", "de-DE"
                GermanToolStripMenuItem.Checked = True
                EnglishToolStripMenuItem.Checked = False
            Case "en", "en-EN"
                GermanToolStripMenuItem.Checked = False
                EnglishToolStripMenuItem.Checked = True
            Case Else
                GermanToolStripMenuItem.Checked = False
                EnglishToolStripMenuItem.Checked = True
        End Select


        ' ReportLanguage is matched only against the upper- and lower-case two-letter codes. For
        ' example, "de-DE" falls to Case Else and checks English.
        Select Case My.Settings.ReportLanguage
            Case "DE", "de"
                GermanToolStripMenuItem2.Checked = True
                EnglishToolStripMenuItem2.Checked = False
            Case "EN", "en"
                GermanToolStripMenuItem2.Checked = False
                EnglishToolStripMenuItem2.Checked = True
            Case Else
                GermanToolStripMenuItem2.Checked = False
                EnglishToolStripMenuItem2.Checked = True
        End Select
    End Sub

    Private Sub ClientNameToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientNameToolStripMenuItem1.Click
        My.Settings.ReportHeaderClient = True
    End Sub

    ''' <summary>
    ''' Mirrors the Options menu logic for the Reports menu copies of the header and report-language
    ''' items.
    ''' </summary>
    Private Sub ReportsToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportsToolStripMenuItem.DropDownOpening
        If My.Settings.ReportHeaderClient = True Then
            ClientNameToolStripMenuItem1.Checked = True
            AccountingSystemToolStripMenuItem1.Checked = False
        Else
            ClientNameToolStripMenuItem1.Checked = False
            AccountingSystemToolStripMenuItem1.Checked = True
        End If


        Select Case My.Settings.ReportLanguage
            Case "DE", "de"
                GermanToolStripMenuItem1.Checked = True
                EnglishToolStripMenuItem1.Checked = False
            Case "EN", "en"
                GermanToolStripMenuItem1.Checked = False
                EnglishToolStripMenuItem1.Checked = True
            Case Else
                GermanToolStripMenuItem1.Checked = False
                EnglishToolStripMenuItem1.Checked = True
        End Select
    End Sub

    Private Sub AccountingSystemToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountingSystemToolStripMenuItem1.Click
        My.Settings.ReportHeaderClient = False
    End Sub



    Private Sub GlobalSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GlobalSettingsToolStripMenuItem.Click
        Try
            DialogMaintenance.Dispose()
        Catch ex As Exception
        End Try

        DialogMaintenance.ShowDialog()
    End Sub

    ''' <summary>
    ''' Calls MoreAccountsOnPage for both the L and P report definitions of the current report
    ''' language, with English as the fallback, and then opens a fresh print dialog. Exceptions from
    ''' the dialog are swallowed.
    ''' </summary>
    Private Sub PrintMoreAccounts()
        Select Case My.Settings.ReportLanguage
            Case "en", "EN"
                MoreAccountsOnPage("AllAccountsLEN.rdlc")
                MoreAccountsOnPage("AllAccountsPEN.rdlc")
            Case "de", "DE"
                MoreAccountsOnPage("AllAccountsLDE.rdlc")
                MoreAccountsOnPage("AllAccountsPDE.rdlc")

            Case Else
                MoreAccountsOnPage("AllAccountsLEN.rdlc")
                MoreAccountsOnPage("AllAccountsPEN.rdlc")
        End Select

        Try
            DialogPrintAllAccInOne.Dispose()
        Catch ex As Exception
        End Try
        Try
            DialogPrintAllAccInOne.ShowDialog()
        Catch ex2 As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same flow as PrintMoreAccounts but passes the report files to OneAccountOnPage
    ''' instead.
    ''' </summary>
    Private Sub PrintAccountPage()
        ToolStrip1.Refresh()
        LabelAccSystem.Refresh()
        LabelCurrentClient.Refresh()
        LabelPeriod.Refresh()
        Select Case My.Settings.ReportLanguage
            Case "en", "EN"
                OneAccountOnPage("AllAccountsLEN.rdlc")
                OneAccountOnPage("AllAccountsPEN.rdlc")
            Case "de", "DE"
                OneAccountOnPage("AllAccountsLDE.rdlc")
                OneAccountOnPage("AllAccountsPDE.rdlc")

            Case Else
                OneAccountOnPage("AllAccountsLEN.rdlc")
                OneAccountOnPage("AllAccountsPEN.rdlc")
        End Select

        Try
            DialogPrintAllAccInOne.Dispose()
        Catch ex As Exception
        End Try
        Try
            DialogPrintAllAccInOne.ShowDialog()
        Catch ex2 As Exception
        End Try
    End Sub


    ''' <summary>
    ''' The four orientation handlers store "P" or "L" in AccViewOrient before printing, so the
    ''' print routines and dialog can read the orientation from My.Settings. The two items ending in
    ''' 2 lead to PrintMoreAccounts, and the other two lead to PrintAccountPage.
    ''' </summary>
    Private Sub PortraitToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortraitToolStripMenuItem2.Click
        ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        LabelDateTime.Refresh()

        My.Settings.AccViewOrient = "P"
        PrintMoreAccounts()
    End Sub

    Private Sub LandscapeToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LandscapeToolStripMenuItem2.Click
        ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        LabelDateTime.Refresh()

        My.Settings.AccViewOrient = "L"
        PrintMoreAccounts()
    End Sub

    Private Sub PortaitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortaitToolStripMenuItem.Click
        ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        LabelDateTime.Refresh()

        My.Settings.AccViewOrient = "P"
        PrintAccountPage()
    End Sub

    Private Sub LamdscapeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LandscapeToolStripMenuItem3.Click
        ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        LabelDateTime.Refresh()

        My.Settings.AccViewOrient = "L"
        PrintAccountPage()
    End Sub

    ''' <summary>
    ''' Checks for the metadata database like the other client entries, then shows a fresh
    ''' DialogDefineClients modelessly. Show is needed because SelectTab has to run while the dialog
    ''' is open, and with ShowDialog it would run only after the dialog closed.
    ''' </summary>
    Private Sub AssignAccountingSystemsToClientToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignAccountingSystemsToClientToolStripMenuItem.Click
        ToolStrip1.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        LabelCurrentClient.Refresh()

        Dim SystemMetadataExists As Boolean = False
        SystemMetadataExists = DialogSelectAccSystem.SystemMetaDataMdbExists()
        If SystemMetadataExists = False Then
            MsgBox(rm.GetString("String9"))
            Exit Sub
        End If

        Try
            DialogDefineClients.Dispose()
        Catch ex As Exception
        End Try

        Try
            DialogDefineClients.Show()
            DialogDefineClients.TabControl1.SelectTab("TabPage2")
        Catch ex As Exception
            ' Unlike most handlers here, this one shows errors to the user with their message
            ' instead of swallowing them.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Performs the same metadata check but opens DialogDefineClients modally without switching its
    ''' tab.
    ''' </summary>
    Private Sub DefineClientsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefineClientsToolStripMenuItem.Click
        ToolStrip1.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        LabelCurrentClient.Refresh()

        Dim SystemMetadataExists As Boolean = False
        SystemMetadataExists = DialogSelectAccSystem.SystemMetaDataMdbExists()
        If SystemMetadataExists = False Then
            MsgBox(rm.GetString("String9"))

            Exit Sub
        End If

        Try
            DialogDefineClients.Dispose()
        Catch ex As Exception
        End Try

        Try
            DialogDefineClients.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens a freshly created standard-transactions dialog. ShowDialog is outside any Try, so its
    ''' exceptions are not caught here.
    ''' </summary>
    Private Sub StandardTransactionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StandardTransactionsToolStripMenuItem.Click
        ToolStrip1.Refresh()
        LabelAccSystem.Refresh()
        LabelCurrentClient.Refresh()
        LabelPeriod.Refresh()

        Try
            DialogStdTransDefine.Dispose()
        Catch ex As Exception
        End Try
        DialogStdTransDefine.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens a fresh transaction-form options dialog and ignores any exception it raises.
    ''' </summary>
    Private Sub TransactionEntryFormToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransactionEntryFormToolStripMenuItem1.Click
        ToolStrip1.Refresh()
        LabelAccSystem.Refresh()
        LabelCurrentClient.Refresh()
        LabelPeriod.Refresh()

        Try
            DialogFormTransactionFormOptions.Dispose()
        Catch ex As Exception
        End Try
        Try
            DialogFormTransactionFormOptions.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

End Class
