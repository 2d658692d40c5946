''' <summary>
''' When the account name link is clicked, the journal form's account number and name are copied
''' into the two public fields, the main form is told the request comes from the journal, and the
''' account-selection dialog opens modally.
''' </summary>
Public Class DialogShowAccountInfoJournal
    Public AccNumberJournal As String = String.Empty
    Public AccNameJournal As String = String.Empty

    Private Sub LinkLabelAccountName_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelAccountName.LinkClicked
        AccNumberJournal = FormJournal.AccountNumberInfoBox
        AccNameJournal = FormJournal.AccountNameInfoBox

        Try
            ' Any error while disposing is ignored, so the dialog is still shown below.
            DialogSelectAccountToView.Dispose()
        Catch ex As Exception

        End Try

        Try
            ' Set before ShowDialog so the value is in place while the modal dialog runs.
            FORM_MAIN.AccountReportRequestor = "Journal"

            DialogSelectAccountToView.ShowDialog()
        Catch ex As ArgumentOutOfRangeException
            ' This case disposes the account report form instead of showing a message.
            FormRDLAccount.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
