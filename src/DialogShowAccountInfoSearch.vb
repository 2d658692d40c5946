''' <summary>
''' Opens the account-selection dialog modally from the account name link, first recording "Search"
''' as the requestor on the main form.
''' </summary>
Public Class DialogShowAccountInfoSearch

    Private Sub LinkLabelAccountName_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelAccountName.LinkClicked
        Try
            DialogSelectAccountToView.Dispose()
        Catch ex As Exception

        End Try

        Try
            FORM_MAIN.AccountReportRequestor = "Search"

            DialogSelectAccountToView.ShowDialog()
        Catch ex As ArgumentOutOfRangeException
            ' Only ArgumentOutOfRangeException disposes the account report form; any other error
            ' shows in a plain message box.
            FormRDLAccount.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub
End Class
