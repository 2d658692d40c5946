Imports Microsoft.Win32
Public Class DialogLoginOptions

    ''' <summary>
    ''' Opens the compiled help file for the active tab when F1 is pressed. The file is chosen by
    ''' FORM_MAIN.CurrentLanguage, and any language other than the en or de variants falls back to
    ''' English.
    ''' </summary>
    Private Sub DialogLoginOptions_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Überprüfen ob die F1 Taste gedrückt wurde
        If e.KeyCode = Keys.F1 Then

            ' Both tabs lead to the same auditor topic, and any other tab index shows no help.
            Select Case Me.TabRahmen.SelectedIndex
                Case 0
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-US"
                            ' Each branch makes two calls on the same file: the first opens the
                            ' contents view, and the second runs a keyword index search for the
                            ' auditor topic.
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Auditor Password")
                        Case "de", "de-DE"
                            Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Betriebsprüfer")
                        Case Else
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Auditor Password")
                    End Select
                Case 1
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-US"
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Auditor Password")
                        Case "de", "de-DE"
                            Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Betriebsprüfer")
                        Case Else
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Auditor Password")
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Each check runs in its own Try, so an exception while reading the administrator setting
    ''' still lets the auditor setting load, and neither failure stops the dialog from opening.
    ''' </summary>
    Private Sub DialogLoginOptions_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            CheckAdministratorPassword()
        Catch ex As Exception

        End Try

        Try
            CheckAuditorPassword()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads the current user's administrator entry and shows it in the radio buttons. A nonempty
    ''' stored string counts as a password being set, because SetPassword writes an empty string to
    ''' mean none.
    ''' </summary>
    Private Sub CheckAdministratorPassword()
        Dim regADM As RegistryKey
        Dim regSoftware As RegistryKey
        Dim valueADM As Object = ""
        Dim valueUser As String = My.User.Name.ToString

        Try
            ' If the subkey does not exist, OpenSubKey returns Nothing and the GetValue call
            ' throws. The empty Catch then leaves valueADM as "", so the dialog shows No. The
            ' value name is My.User.Name, so each Windows account has its own entry.
            regSoftware = Registry.CurrentUser.OpenSubKey("Software\Pelnorix\Security", False)
            valueADM = regSoftware.GetValue(valueUser)
            regSoftware.Close()
        Catch ex As Exception

        End Try

        If valueADM.ToString <> String.Empty Then
            Me.RadioButtonPWYes.Checked = True
        Else
            Me.RadioButtonPWNo.Checked = True
        End If

        ' Without a stored administrator password, GroupBox2 and GroupBoxSetPWAuditor are disabled
        ' along with the text boxes. These two group boxes are switched only here, when the dialog
        ' loads.
        If Me.RadioButtonPWYes.Checked = True Then
            Me.TextBoxPW.Enabled = True
            Me.TextBoxPWRepeat.Enabled = True
            Me.GroupBox2.Enabled = True
            Me.GroupBoxSetPWAuditor.Enabled = True
        ElseIf Me.RadioButtonPWNo.Checked = True Then
            Me.TextBoxPW.Enabled = False
            Me.TextBoxPWRepeat.Enabled = False
            Me.GroupBox2.Enabled = False
            Me.GroupBoxSetPWAuditor.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Follows the same pattern as CheckAdministratorPassword but reads the SecurityASAuditor
    ''' subkey. It toggles only the two auditor text boxes and leaves the group boxes alone.
    ''' </summary>
    Private Sub CheckAuditorPassword()
        Dim regAuditor As RegistryKey
        Dim regSoftware As RegistryKey
        Dim valueAD As Object = ""
        Dim valueAUD As Object = ""
        Dim valueUser As String = My.User.Name.ToString

        Try
            regSoftware = Registry.CurrentUser.OpenSubKey("Software\Pelnorix\SecurityASAuditor", False)
            valueAD = regSoftware.GetValue(valueUser)
            regSoftware.Close()
        Catch ex As Exception

        End Try

        If valueAD.ToString <> String.Empty Then
            Me.RadioButtonPWAuditorYes.Checked = True
        Else
            Me.RadioButtonPWAuditorNo.Checked = True
        End If

        If Me.RadioButtonPWAuditorYes.Checked = True Then
            Me.TextBoxPWAuditor.Enabled = True
            Me.TextBoxPWRepeatAuditor.Enabled = True
        ElseIf Me.RadioButtonPWAuditorNo.Checked = True Then
            Me.TextBoxPWAuditor.Enabled = False
            Me.TextBoxPWRepeatAuditor.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Enables all four auditor controls together, and DenyAuditorPassword below does the exact
    ''' inverse.
    ''' </summary>
    Private Sub AllowAuditorPassword()
        Me.RadioButtonPWAuditorYes.Enabled = True
        Me.RadioButtonPWAuditorNo.Enabled = True
        Me.TextBoxPWAuditor.Enabled = True
        Me.TextBoxPWRepeatAuditor.Enabled = True
    End Sub

    Private Sub DenyAuditorPassword()
        Me.RadioButtonPWAuditorYes.Enabled = False
        Me.RadioButtonPWAuditorNo.Enabled = False
        Me.TextBoxPWAuditor.Enabled = False
        Me.TextBoxPWRepeatAuditor.Enabled = False
    End Sub

    ''' <summary>
    ''' Validates and saves the settings of the selected tab, then closes with OK. Any validation
    ''' failure shows a message and exits, which leaves the dialog open with nothing written.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim strConfirm As String = String.Empty
        Dim strNotIdentity As String = String.Empty
        Dim strNoConfirm As String = String.Empty
        Dim pw As String
        Dim pwrepeat As String
        Dim pwNO As String
        Dim pwauditor As String
        Dim pwauditorrepeat As String
        Dim pwauditorNo As String

        ' Tab 0 holds the administrator password settings, and tab 1 holds the auditor password
        ' settings.
        If Me.TabRahmen.SelectedIndex = 0 Then


            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    strConfirm = "Please confirm password."
                    strNotIdentity = "Password is not identical!"
                    strNoConfirm = "Please set password."
                Case "de", "de-DE"
                    strConfirm = "Bitte Passwort bestätigen."
                    strNotIdentity = "Passwort ist nicht identisch!"
                    strNoConfirm = "Bitte Passwort eingeben."
                Case Else
                    strConfirm = "Please confirm password."
                    strNotIdentity = "Password is not identical!"
                    strNoConfirm = "Please set password."
            End Select


            If Me.RadioButtonPWYes.Checked Then
                pw = Me.TextBoxPW.Text
                pwrepeat = Me.TextBoxPWRepeat.Text

                ' Validation runs in a fixed order: missing confirmation, then mismatch, then
                ' store. For example, "abc" with "" asks for confirmation, "abc" with "abd"
                ' reports a mismatch, and "abc" with "abc" is stored.
                If pw <> String.Empty And Me.TextBoxPWRepeat.Text = String.Empty Then

                    MsgBox(strConfirm, MsgBoxStyle.Information)
                    Me.TextBoxPWRepeat.Focus()
                    Exit Sub

                End If

                If pw <> String.Empty And pwrepeat <> String.Empty And pw <> pwrepeat Then

                    MsgBox(strNotIdentity, MsgBoxStyle.Exclamation)
                    Me.TextBoxPWRepeat.Focus()
                    Exit Sub

                End If

                If pw <> String.Empty And pwrepeat <> String.Empty And pw = pwrepeat Then

                    ' The registry gets the decimal text of the string's Int32 hash code, not the
                    ' typed text. Any check against this entry has to hash the entered text the
                    ' same way.
                    pw = pw.GetHashCode.ToString
                    SetPassword(pw)

                Else

                    ' This branch is reached when the first field is empty, whatever the repeat
                    ' field holds, for example "" with "abc". Both fields are cleared so the user
                    ' starts over.
                    MsgBox(strNoConfirm, MsgBoxStyle.Information)
                    Me.TextBoxPW.Text = ""
                    Me.TextBoxPWRepeat.Text = ""
                    Me.TextBoxPW.Focus()
                    Exit Sub

                End If

            ElseIf Me.RadioButtonPWNo.Checked Then
                ' Choosing No clears the administrator entry and also the auditor entry, so
                ' removing the administrator password removes the auditor password too.
                Me.TextBoxPW.Text = ""
                Me.TextBoxPWRepeat.Text = ""
                pwNO = ""
                SetPassword(pwNO)
                SetPasswordAuditor(pwNO)
            End If


            ' This line is reached even if the registry write failed, because SetPassword swallows
            ' its own errors.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If

        ' This check also runs after the tab 0 block has finished. SelectedIndex is unchanged by
        ' then, so only one block acts per click.
        If Me.TabRahmen.SelectedIndex = 1 Then

            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    strConfirm = "Please confirm password."
                    strNotIdentity = "Password is not identical!"
                    strNoConfirm = "Please set password."
                Case "de", "de-DE"
                    strConfirm = "Bitte Passwort bestätigen."
                    strNotIdentity = "Passwort ist nicht identisch!"
                    strNoConfirm = "Bitte Passwort eingeben."
                Case Else
                    strConfirm = "Please confirm password."
                    strNotIdentity = "Password is not identical!"
                    strNoConfirm = "Please set password."
            End Select


            ' The auditor fields go through the same three-step validation as the administrator
            ' tab, and the administrator entry is not touched here.
            If Me.RadioButtonPWAuditorYes.Checked Then
                pwauditor = Me.TextBoxPWAuditor.Text
                pwauditorrepeat = Me.TextBoxPWRepeatAuditor.Text

                If pwauditor.ToString <> String.Empty And Me.TextBoxPWRepeatAuditor.Text.ToString = String.Empty Then

                    MsgBox(strConfirm, MsgBoxStyle.Information)
                    Me.TextBoxPWRepeatAuditor.Focus()
                    Exit Sub

                End If

                If pwauditor.ToString <> String.Empty And pwauditorrepeat.ToString <> String.Empty And pwauditor.ToString <> pwauditorrepeat.ToString Then

                    MsgBox(strNotIdentity, MsgBoxStyle.Exclamation)
                    Me.TextBoxPWRepeatAuditor.Focus()
                    Exit Sub

                End If

                If pwauditor.ToString <> String.Empty And pwauditorrepeat.ToString <> String.Empty And pwauditor.ToString = pwauditorrepeat.ToString Then

                    ' The auditor password is stored in the same hashed decimal form as the
                    ' administrator password.
                    pwauditor = pwauditor.GetHashCode.ToString
                    SetPasswordAuditor(pwauditor)

                Else

                    MsgBox(strNoConfirm, MsgBoxStyle.Information)
                    Me.TextBoxPWAuditor.Text = ""
                    Me.TextBoxPWRepeatAuditor.Text = ""
                    Me.TextBoxPWAuditor.Focus()
                    Exit Sub

                End If

            ElseIf Me.RadioButtonPWAuditorNo.Checked Then
                Me.TextBoxPWAuditor.Text = String.Empty
                Me.TextBoxPWRepeatAuditor.Text = String.Empty
                pwauditorNo = String.Empty
                ' CheckAuditorPassword reads an empty entry as no auditor password.
                SetPasswordAuditor(pwauditorNo)
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If


    End Sub

    ''' <summary>
    ''' Closes the dialog without writing anything to the registry.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes PW as a string value named after the current user under the Security subkey of
    ''' HKCU\Software, creating the subkey if it is missing. Any failure, such as denied write
    ''' access, is silently ignored.
    ''' </summary>
    Private Sub SetPassword(ByVal PW As String)
        Dim regADM As RegistryKey
        Dim regSoftware As RegistryKey
        Dim user As String

        Try
            user = My.User.Name.ToString
            ' The key is opened writable because CreateSubKey needs a writable parent key.
            regSoftware = Registry.CurrentUser.OpenSubKey("Software", True)
            ' CreateSubKey opens the subkey if it already exists, so repeated saves overwrite the
            ' same value instead of failing.
            regADM = regSoftware.CreateSubKey("Pelnorix\Security")
            regADM.SetValue(user, PW)
            regADM.Close()
            regSoftware.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Works the same way as SetPassword but writes to the SecurityASAuditor subkey. An empty
    ''' PWAuditor marks the auditor password as not set.
    ''' </summary>
    Private Sub SetPasswordAuditor(ByVal PWAuditor As String)
        Dim regAuditor As RegistryKey
        Dim regSoftware As RegistryKey
        Dim user As String

        Try
            user = My.User.Name.ToString
            regSoftware = Registry.CurrentUser.OpenSubKey("Software", True)
            regAuditor = regSoftware.CreateSubKey("Pelnorix\SecurityASAuditor")
            regAuditor.SetValue(user, PWAuditor)
            regAuditor.Close()
            regSoftware.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Switching between Yes and No raises CheckedChanged on both buttons. Each handler therefore
    ''' checks the current state of the buttons instead of relying on its sender.
    ''' </summary>
    Private Sub RadioButtonPWNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPWNo.CheckedChanged
        If Me.RadioButtonPWYes.Checked = True Then
            Me.TextBoxPW.Enabled = True
            Me.TextBoxPWRepeat.Enabled = True
        ElseIf Me.RadioButtonPWNo.Checked = True Then
            Me.TextBoxPW.Enabled = False
            Me.TextBoxPWRepeat.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This handler toggles only the two text boxes. The group boxes keep whatever state was set
    ''' when the dialog loaded.
    ''' </summary>
    Private Sub RadioButtonPWYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPWYes.CheckedChanged
        If Me.RadioButtonPWYes.Checked = True Then
            Me.TextBoxPW.Enabled = True
            Me.TextBoxPWRepeat.Enabled = True
            ' Moves the cursor into the password field as soon as Yes is chosen.
            Me.TextBoxPW.Focus()
        ElseIf Me.RadioButtonPWNo.Checked = True Then
            Me.TextBoxPW.Enabled = False
            Me.TextBoxPWRepeat.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The starting tab comes from FORM_MAIN.SelectedIndexDialogLoginOptions, so the caller sets
    ''' that value before creating the dialog. The tab decides which password the F1 help and the OK
    ''' button handle.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.TabRahmen.SelectedIndex = FORM_MAIN.SelectedIndexDialogLoginOptions

    End Sub

    ''' <summary>
    ''' Works like the administrator Yes handler but for the auditor fields, including moving focus
    ''' to the first text box.
    ''' </summary>
    Private Sub RadioButtonPWAuditorYes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonPWAuditorYes.CheckedChanged
        If Me.RadioButtonPWAuditorYes.Checked = True Then
            Me.TextBoxPWAuditor.Enabled = True
            Me.TextBoxPWRepeatAuditor.Enabled = True
            Me.TextBoxPWAuditor.Focus()
        ElseIf Me.RadioButtonPWAuditorNo.Checked = True Then
            Me.TextBoxPWAuditor.Enabled = False
            Me.TextBoxPWRepeatAuditor.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Kept in step with the auditor Yes handler, so the text boxes follow whichever button ends up
    ''' checked.
    ''' </summary>
    Private Sub RadioButtonPWAuditorNo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonPWAuditorNo.CheckedChanged
        If Me.RadioButtonPWAuditorYes.Checked = True Then
            Me.TextBoxPWAuditor.Enabled = True
            Me.TextBoxPWRepeatAuditor.Enabled = True
        ElseIf Me.RadioButtonPWAuditorNo.Checked = True Then
            Me.TextBoxPWAuditor.Enabled = False
            Me.TextBoxPWRepeatAuditor.Enabled = False
        End If
    End Sub

End Class
