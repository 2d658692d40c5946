' Handles the Cancel button click by setting this form's cursor back to the default pointer, and
' does nothing else.
Partial Public Class DialogCloseOpenBooks
    Inherits System.Windows.Forms.Form

#Region "Cancel"
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Cursor = System.Windows.Forms.Cursors.Default  'Change the cursor
    End Sub
#End Region


End Class
