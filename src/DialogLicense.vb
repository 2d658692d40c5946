''' <summary>
''' Entry of the registration code: company name and four key parts. OK hands them to
''' ModuleLicense.EnterProductKey, which accepts the code (and closes this dialog) or refuses it
''' with a message. The dialog makes no code itself.
''' </summary>
Public Class DialogLicense

    Private Sub DialogLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                Me.Text = "Registrierungscode eingeben"
                Label1.Text = "Firmenname (wie bei der Bestellung angegeben):"
                Label2.Text = "Registrierungscode:"
                ButtonOK.Text = "OK"
                ButtonCancel.Text = "Abbrechen"
                Select Case ModuleLicense.LicensedVersion
                    Case "PRO", "SE"
                        LabelStatus.Text = "Dieses Programm ist registriert (" & ModuleLicense.LicensedVersion & ")."
                    Case Else
                        If ModuleLicense.InstallTimeOut = True Then
                            LabelStatus.Text = "Dieses Programm ist nicht registriert. Die Testphase ist abgelaufen."
                        Else
                            LabelStatus.Text = "Dieses Programm ist nicht registriert (Testversion)."
                        End If
                End Select
            Case Else
                Me.Text = "Enter Registration Code"
                Label1.Text = "Company name (as given with your order):"
                Label2.Text = "Registration code:"
                ButtonOK.Text = "OK"
                ButtonCancel.Text = "Cancel"
                Select Case ModuleLicense.LicensedVersion
                    Case "PRO", "SE"
                        LabelStatus.Text = "This program is registered (" & ModuleLicense.LicensedVersion & ")."
                    Case Else
                        If ModuleLicense.InstallTimeOut = True Then
                            LabelStatus.Text = "This program is not registered. The trial period has expired."
                        Else
                            LabelStatus.Text = "This program is not registered (trial version)."
                        End If
                End Select
        End Select

        TextBoxCompany.Select()

    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' EnterProductKey closes this dialog when the code is valid; otherwise the dialog stays open
        ' for a correction.
        ModuleLicense.EnterProductKey()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub

End Class
