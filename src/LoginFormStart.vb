Imports Microsoft.Win32

Imports System.Resources


Public Class LoginFormStart

    ''' <summary>
    ''' Set True only when OK passes PasswordIsCorrect; every rejected attempt resets it to False.
    ''' </summary>
    Public AllowFullControl As Boolean = False

    ''' <summary>
    ''' Counts rejected OK clicks for this form instance; nothing shown resets it after a success.
    ''' </summary>
    Dim InvalidCounter As Integer = 0

    ''' <summary>
    ''' On success Me.Close raises FormClosing, which runs PasswordIsCorrect again on the same text
    ''' before the form closes.
    ''' </summary>
    Public Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        If PasswordIsCorrect() Then
            AllowFullControl = True
            Me.Close()

        Else
            AllowFullControl = False

            InvalidCounter = InvalidCounter + 1

            ' Codes match exactly, so anything besides the four listed, such as de-AT, falls back
            ' to English.
            Select Case Form_Main.CurrentLanguage
                Case "en"
                    MsgBox("Invalid Password!", MsgBoxStyle.Exclamation)
                Case "en-US"
                    MsgBox("Invalid Password!", MsgBoxStyle.Exclamation)
                Case "de"
                    MsgBox("Ungültiges Kennwort!", MsgBoxStyle.Exclamation)
                Case "de-DE"
                    MsgBox("Ungültiges Kennwort!", MsgBoxStyle.Exclamation)
                Case Else
                    MsgBox("Invalid Password!", MsgBoxStyle.Exclamation)
            End Select

            ' Cleared before the limit check, so the box is empty for the next try and also during
            ' the shutdown close.
            PasswordTextBox.Text = ""
            PasswordTextBox.Focus()

            ' Attempts one to four only warn; the fifth makes the counter 5, which is over 4, and
            ' ends the program.
            If InvalidCounter > 4 Then
                Select Case Form_Main.CurrentLanguage
                    Case "en"
                        MsgBox("AccountServer will be shut down!", MsgBoxStyle.Exclamation)
                    Case "en-US"
                        MsgBox("AccountServer will be shut down!", MsgBoxStyle.Exclamation)
                    Case "de"
                        MsgBox("AccountServer wird beendet!", MsgBoxStyle.Exclamation)
                    Case "de-DE"
                        MsgBox("AccountServer wird beendet!", MsgBoxStyle.Exclamation)
                    Case Else
                        MsgBox("AccountServer will be shut down!", MsgBoxStyle.Exclamation)
                End Select

                Me.Close()
                Application.Exit()
                Exit Sub
            End If

        End If

    End Sub

    ''' <summary>
    ''' Looks up the Windows user name in two HKCU keys and compares each stored value with the
    ''' typed text's GetHashCode as decimal text. Branch order sets the mode: an auditor match is
    ''' refused while ReleasePasswordWindow is set, becomes auditor mode if AllowAuditorPassword is
    ''' set, and otherwise the user's own value is tried and auditor mode cleared. An exception
    ''' reaches the Catch with no Return, which gives False.
    ''' </summary>
    Private Function PasswordIsCorrect() As Boolean
        Dim UserName As String = My.User.Name.ToString()

        Dim strCurrentUserSecurity, strSecurityAS

        strCurrentUserSecurity = ""
        ' A missing key makes OpenSubKey return Nothing, so GetValue throws and the empty string
        ' stays; a missing value yields Nothing instead.
        Try
            Using key As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Pelnorix\Security", False)
                strCurrentUserSecurity = key.GetValue(UserName)
            End Using
        Catch ex As Exception
        End Try


        strSecurityAS = ""
        Try
            Using key As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Pelnorix\SecurityASAuditor", False)
                strSecurityAS = key.GetValue(UserName, "")
            End Using
        Catch ex As Exception
        End Try


        ' Hash text always has at least one digit, so an empty stored value never matches; a
        ' Nothing user value makes ToString throw, which ends in False.
        Try
            ' And evaluates both sides; ReleasePasswordWindow is tested first, so it refuses the
            ' auditor password even when AllowAuditorPassword is also set.
            If PasswordTextBox.Text.GetHashCode().ToString() = strSecurityAS.ToString And Form_Main.ReleasePasswordWindow Then
                MessageBox.Show(Form_Main.rm.GetString("String24"), "AccountServer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            ElseIf PasswordTextBox.Text.GetHashCode().ToString() = strSecurityAS.ToString And Form_Main.AllowAuditorPassword Then
                Form_Main.AuditorMode = True
                Form_Main.AuditorModeLabel.Visible = True
                Return True
            ElseIf PasswordTextBox.Text.GetHashCode().ToString() = strCurrentUserSecurity.ToString Then
                Form_Main.AuditorMode = False
                Form_Main.AuditorModeLabel.Visible = False
                Return True
            Else
                Return False
            End If
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Checks the typed text's hash against the auditor value only, without touching Form_Main; the
    ''' Integer hash becomes a string through implicit conversion.
    ''' </summary>
    Private Function PasswordAuditorIsCorrect() As Boolean
        Dim UserName As String = My.User.Name.ToString()
        Dim key As RegistryKey
        Dim strSecurityAS As Object, strPasswordHashedValue As String

        strSecurityAS = ""
        Try
            key = Registry.CurrentUser.OpenSubKey("Software\Pelnorix\SecurityASAuditor", False)
            strSecurityAS = key.GetValue(UserName)
        Catch ex As Exception

        End Try

        Dim strPassword As String = PasswordTextBox.Text
        strPasswordHashedValue = strPassword.GetHashCode

        If strPasswordHashedValue = strSecurityAS Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Also runs after a successful OK; unless ReleasePasswordWindow is set, the typed text is
    ''' checked again and a failing check ends the program.
    ''' </summary>
    Private Sub LoginFormStart_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Form_Main.ReleasePasswordWindow Then
            Exit Sub
        End If
        ' Application.Exit below closes this form again; the program is ending already then.
        If e.CloseReason = CloseReason.ApplicationExitCall Then Exit Sub

        Dim Result As Boolean
        Result = PasswordIsCorrect()

        If Result = False Then
            Application.Exit()

        End If

    End Sub

    Private Sub LoginFormStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim name As String
        name = My.User.Name.ToUpper
        Me.UsernameTextBox.Text = name

        ' Select makes the password box the active control, so it has focus once the form is shown
        ' even if Focus has no effect yet.
        PasswordTextBox.Focus()
        PasswordTextBox.Select()

    End Sub

    ''' <summary>
    ''' With ReleasePasswordWindow set Cancel just closes; otherwise Yes closes and exits, and that
    ''' close still runs the FormClosing check, while No returns focus to the password box.
    ''' </summary>
    Private Sub ButtonCancel_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCancel.Click

        If Form_Main.ReleasePasswordWindow Then
            Me.Close()

            Exit Sub
        End If

        Dim strMessage As String = String.Empty

        Select Case Form_Main.CurrentLanguage
            Case "en"
                strMessage = "Do you want to exit the program?"
            Case "en-US"
                strMessage = "Do you want to exit the program?"
            Case "de"
                strMessage = "Programm beenden?"
            Case "de-DE"
                strMessage = "Programm beenden?"
            Case Else
                strMessage = "Do you want to exit the program?"
        End Select

        Select Case MessageBox.Show(strMessage, "AccountServer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case Windows.Forms.DialogResult.Yes
                Me.Close()
                Me.Dispose()
                Application.Exit()
            Case Windows.Forms.DialogResult.No
                PasswordTextBox.Focus()
        End Select


    End Sub


End Class
