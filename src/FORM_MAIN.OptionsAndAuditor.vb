' Handles main-form menu commands for opening modal dialogs, choosing the report language and page
' orientation, opening the homepage, and switching between full-control and auditor views. Most
' dialog handlers follow one pattern. They repaint the tool strip and status labels, dispose the
' form's default instance inside an empty Try, and then call ShowDialog, which in Visual Basic
' creates a fresh default instance. Language and orientation choices are written to My.Settings
' before the label update or print routine runs. The password handlers set shared flags before any
' login or options dialog is shown.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports JRO
Imports ADOX

Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class FORM_MAIN
    Inherits System.Windows.Forms.Form

#Region "Translation"


    Private Sub VoucherSystemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VoucherSystemToolStripMenuItem.Click
        ' Refresh repaints the tool strip and status labels at once, so they are drawn cleanly
        ' before the modal dialog takes over.
        Me.ToolStrip1.Refresh()
        Me.LabelAccSystem.Refresh()
        Me.LabelCurrentClient.Refresh()
        Me.LabelPeriod.Refresh()
        Try
            ' Disposing the default instance discards any state from an earlier opening, and the
            ' next reference to DialogVoucherText creates a new instance. The empty Catch ignores
            ' any failure of the dispose.
            DialogVoucherText.Dispose()
        Catch ex As Exception
        End Try
        DialogVoucherText.ShowDialog()
    End Sub
    Private Sub TransactionsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransactionsToolStripMenuItem1.Click
        Me.ToolStrip1.Refresh()
        Me.LabelAccSystem.Refresh()
        Me.LabelCurrentClient.Refresh()
        Me.LabelPeriod.Refresh()
        ' PleaseWait(True) is called before the transactions form is rebuilt and shown.
        PleaseWait(True)
        Try
            FormTransactions.Dispose()
        Catch ex As Exception
        End Try
        FormTransactions.ShowDialog()
    End Sub
    Private Sub BackupCurrentAccountingSystemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupCurrentAccountingSystemToolStripMenuItem.Click
        Me.ToolStrip1.Refresh()
        Me.LabelAccSystem.Refresh()
        Me.LabelCurrentClient.Refresh()
        Me.LabelPeriod.Refresh()
        Try
            DialogBackUp.Dispose()
        Catch ex As Exception
        End Try
        DialogBackUp.ShowDialog()
    End Sub
    Private Sub EnglishToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem1.Click
        ' Report language codes are stored as upper-case two-letter values. The English and German
        ' items here do the same thing as the pair in the next handlers, from separate menu items.
        My.Settings.ReportLanguage = "EN"
        Call Me.SetLabelReportLanguage()
    End Sub
    Private Sub GermanToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GermanToolStripMenuItem1.Click
        My.Settings.ReportLanguage = "DE"
        Call Me.SetLabelReportLanguage()
    End Sub
    Private Sub EnglishToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem2.Click
        My.Settings.ReportLanguage = "EN"
        Call Me.SetLabelReportLanguage()
    End Sub
    Private Sub GermanToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GermanToolStripMenuItem2.Click
        My.Settings.ReportLanguage = "DE"
        Call Me.SetLabelReportLanguage()
    End Sub

    ''' <summary>
    ''' Builds the status text from two separate settings. The wording follows the interface
    ''' language in CurrentLanguage, while the value shown is the report language, upper-cased. For
    ''' example, interface "de-DE" with report language "EN" gives "Berichtssprache: EN". Any
    ''' unlisted interface language falls back to English wording.
    ''' </summary>
    Private Sub SetLabelReportLanguage()
        Select Case CurrentLanguage
            Case "en", "en-US"
                Me.ReportLanguageLabel.Text = "Report Language: " & My.Settings.ReportLanguage.ToUpper

            Case "de", "de-DE"
                Me.ReportLanguageLabel.Text = "Berichtssprache: " & My.Settings.ReportLanguage.ToUpper

            Case Else
                Me.ReportLanguageLabel.Text = "Report Language: " & My.Settings.ReportLanguage.ToUpper
        End Select

    End Sub

    Private Sub WwwaccountserverorgToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WwwaccountserverorgToolStripMenuItem.Click
        Me.ToolStrip1.Refresh()
        Try
            Dim HomepageAddress As String = ""
            ' Chooses the German or the international homepage by interface language, and any
            ' other language gets the international one.
            Select Case CurrentLanguage
                Case "de", "de-DE"
                    HomepageAddress = "http://www.bookkeeping-home.example"
                Case "en", "en-US"
                    HomepageAddress = "http://www.bookkeeping-intl.example"
                Case Else
                    HomepageAddress = "http://www.bookkeeping-intl.example"
            End Select
            Me.StartInternet(HomepageAddress)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub StartInternet(ByVal HomepageAddress As String)
        Try
            Try
                ' Process.Start with a web address hands it to the shell, which opens the default
                ' browser. Any failure is swallowed, so the user sees nothing happen.
                System.Diagnostics.Process.Start(HomepageAddress)
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PortraitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortraitToolStripMenuItem.Click
        Me.ToolStrip1.Refresh()
        Me.LabelCurrentClient.Refresh()
        Me.LabelAccSystem.Refresh()
        Me.LabelPeriod.Refresh()
        Me.LabelDateTime.Refresh()
        ' The orientation is saved to settings before the print routine is called, so it is the
        ' value in place when that routine runs. "P" and "L" are the only values these handlers
        ' write.
        My.Settings.AccViewOrient = "P"
        Call Me.PrintMoreAccounts()
    End Sub
    Private Sub LandscapeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LandscapeToolStripMenuItem.Click
        Me.ToolStrip1.Refresh()
        Me.LabelCurrentClient.Refresh()
        Me.LabelAccSystem.Refresh()
        Me.LabelPeriod.Refresh()
        Me.LabelDateTime.Refresh()
        My.Settings.AccViewOrient = "L"
        Call Me.PrintMoreAccounts()
    End Sub
    Private Sub PortraitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortraitToolStripMenuItem1.Click
        Me.ToolStrip1.Refresh()
        Me.LabelCurrentClient.Refresh()
        Me.LabelAccSystem.Refresh()
        Me.LabelPeriod.Refresh()
        Me.LabelDateTime.Refresh()
        My.Settings.AccViewOrient = "P"
        ' Same as the handlers above, but for a single account page through PrintAccountPage.
        Call Me.PrintAccountPage()
    End Sub
    Private Sub LandscapeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LandscapeToolStripMenuItem1.Click
        Me.ToolStrip1.Refresh()
        Me.LabelCurrentClient.Refresh()
        Me.LabelAccSystem.Refresh()
        Me.LabelPeriod.Refresh()
        Me.LabelDateTime.Refresh()
        My.Settings.AccViewOrient = "L"
        Call Me.PrintAccountPage()
    End Sub
    ''' <summary>
    ''' Reopens the login options dialog as a fresh instance. Unlike the password handlers below, it
    ''' sets no selection index or flags and asks for no login first.
    ''' </summary>
    Private Sub FullControlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ToolStrip1.Refresh()

        Try
            DialogLoginOptions.Dispose()
        Catch ex As Exception
        End Try
        DialogLoginOptions.ShowDialog()
    End Sub
    Private Sub AuditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ToolStrip1.Refresh()
        Try
            DialogLoginOptions.Dispose()
        Catch ex As Exception
        End Try
        DialogLoginOptions.ShowDialog()
    End Sub

    ''' <summary>
    ''' Puts the form into read-only mode by hiding, not disabling, the listed menu items, tool
    ''' strip buttons and separators. Nothing in this method shows them again.
    ''' </summary>
    Private Sub SetAuditorMode()
        'all menus and toolstrips that are not permitted
        Me.ClientsToolStripMenuItem.Visible = False
        Me.ClientsToolStripMenuItem1.Visible = False
        Me.BackupToolStripMenuItem.Visible = False
        Me.FolderForAccountingDataToolStripMenuItem.Visible = False
        Me.RDLEportDesignerToolStripMenuItem.Visible = False
        Me.ReportHeaderToolStripMenuItem1.Visible = False
        Me.ChartOfAccountsToolStripMenuItem.Visible = False
        Me.DefineToolStripMenuItem.Visible = False
        Me.DefineForeignCurrenciesToolStripMenuItem.Visible = False
        Me.ReportHeaderToolStripMenuItem.Visible = False
        Me.PasswordOptionsToolStripMenuItem.Visible = False
        Me.VATSettingsToolStripMenuItem.Visible = False
        Me.GUIToolStripMenuItem.Visible = False
        Me.GlobalSettingsToolStripMenuItem.Visible = False
        Me.CarryOverToolStripMenuItem.Visible = False
        Me.EnterRegistrationCodeToolStripMenuItem.Visible = False
        Me.ContactUsToolStripMenuItem.Visible = False
        Me.TransactionsToolStripMenuItem.Visible = False

        Me.ClientNameToolStripMenuItem.Visible = False
        Me.AccountingSystemToolStripMenuItem.Visible = False
        Me.FullControlPasswordToolStripMenuItem.Visible = False
        Me.AuditorPasswordToolStripMenuItem.Visible = False
        Me.VATReceivableToolStripMenuItem.Visible = False
        Me.VATPayableToolStripMenuItem.Visible = False
        Me.ResetOptionsToolStripMenuItem.Visible = False

        Me.ClientNameToolStripMenuItem1.Visible = False
        Me.AccountingSystemToolStripMenuItem1.Visible = False

        Me.ToolStripButtonTrans.Visible = False
        Me.ToolStripButtonChart.Visible = False
        Me.ToolStripButtonBackup.Visible = False

        ' The separators are hidden along with the items they sat between.
        Me.ToolStripSeparator1.Visible = False
        Me.ToolStripSeparator2.Visible = False
        Me.ToolStripSeparator7.Visible = False
        Me.ToolStripSeparator11.Visible = False
        Me.ToolStripSeparator6.Visible = False
        Me.ToolStripSeparator23.Visible = False
        Me.ToolStripSeparator24.Visible = False
        Me.ToolStripSeparator28.Visible = False


        'Set StatusLabel
        Select Case CurrentLanguage
            ' Only "en", "en-EN", "de" and "de-DE" are matched. Any other value, including
            ' "en-US", reaches Case Else, which gives the same English text.
            Case "en", "en-EN"
                Me.AuditorModeLabel.Text = "Auditor Mode - Read Only"
            Case "de", "de-DE"
                Me.AuditorModeLabel.Text = "Betriebsprüfermodus - Nur Lesezugriff"
            Case Else
                Me.AuditorModeLabel.Text = "Auditor Mode - Read Only"
        End Select

    End Sub

    Private Sub FullControlPasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullControlPasswordToolStripMenuItem.Click
        Me.ToolStrip1.Refresh()

        ' Sets the shared state the options dialog is opened with: ReleasePasswordWindow on, index
        ' 0 for this handler (the auditor handler uses 1), and AllowAuditorPassword off.
        ReleasePasswordWindow = True
        Me.SelectedIndexDialogLoginOptions = 0
        Me.AllowAuditorPassword = False

        ' When a start-up password is required, a fresh login form is shown first. The options
        ' dialog opens only if that login set AllowFullControl, and if it is False nothing more
        ' happens.
        If StartUpPasswordRequired() Then
            Try
                LoginFormStart.Dispose()
            Catch ex As Exception

            End Try
            LoginFormStart.ShowDialog()
            ' AllowFullControl is read after the modal login closes. A form closed from ShowDialog
            ' is hidden rather than disposed, so its properties are still readable.
            If LoginFormStart.AllowFullControl = True Then
                Try
                    DialogLoginOptions.Dispose()
                Catch ex As Exception

                End Try
                Try
                    DialogLoginOptions.ShowDialog()
                Catch ex As Exception
                    ' A failure to show the dialog is reported with a plain message box instead of
                    ' being thrown further.
                    MsgBox("Action not possible!")
                End Try
            End If
        Else
            ' Without a start-up password, the options dialog opens directly.
            Try
                DialogLoginOptions.Dispose()
            Catch ex As Exception

            End Try
            Try
                DialogLoginOptions.ShowDialog()
            Catch ex As Exception
                MsgBox("Action not possible!")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the full-control handler step for step. The only differing value is
    ''' SelectedIndexDialogLoginOptions, set to 1.
    ''' </summary>
    Private Sub AuditorPasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditorPasswordToolStripMenuItem.Click
        Me.ToolStrip1.Refresh()

        ReleasePasswordWindow = True
        Me.SelectedIndexDialogLoginOptions = 1
        Me.AllowAuditorPassword = False
        If StartUpPasswordRequired() Then
            Try
                LoginFormStart.Dispose()
            Catch ex As Exception

            End Try
            LoginFormStart.ShowDialog()
            If LoginFormStart.AllowFullControl = True Then
                Try
                    DialogLoginOptions.Dispose()
                Catch ex As Exception

                End Try
                Try
                    DialogLoginOptions.ShowDialog()
                Catch ex As Exception
                    MsgBox("Action not possible!")
                End Try
            End If
        Else
            Try
                DialogLoginOptions.Dispose()
            Catch ex As Exception

            End Try
            Try
                DialogLoginOptions.ShowDialog()
            Catch ex As Exception
                MsgBox("Action not possible!")
            End Try
        End If
    End Sub
#End Region

End Class
