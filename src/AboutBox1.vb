''' <summary>
''' About box: product name, version, copyright, company and description, all taken from the
''' assembly information (My.Application.Info).
''' </summary>
Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ApplicationTitle As String
        ' An empty Title falls back to the assembly name. GetFileNameWithoutExtension drops
        ' anything after the last dot, so a name such as App.Tools would become App.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' Only the codes "de" and "de-DE" give the German caption. Any other value of
        ' CurrentLanguage, including an unset one, gets English.
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                Me.Text = "Info über " & ApplicationTitle
            Case Else
                Me.Text = "About " & ApplicationTitle
        End Select

        LabelProductName.Text = My.Application.Info.ProductName
        LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
        LabelCopyright.Text = My.Application.Info.Copyright
        LabelCompanyName.Text = My.Application.Info.CompanyName
        TextBoxDescription.Text = My.Application.Info.Description

        ' The main window's icon serves as the logo.
        Try
            ' If FORM_MAIN has no icon or the conversion fails, the empty Catch leaves the picture
            ' box as designed and the dialog still opens.
            LogoPictureBox.Image = FORM_MAIN.Icon.ToBitmap()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
