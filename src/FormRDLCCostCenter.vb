''' <summary>
''' Viewer of the cost center report (RDLC). DialogSelectCCToView.ButtonRDLReport_Click disposes
''' the default instance, adds the data source, report path and parameters to ReportViewer1,
''' refreshes it and then shows this form with ShowDialog.
''' </summary>
Public Class FormRDLCCostCenter

    Private Sub FormRDLCCostCenter_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The caller turned the wait indicator on before building the report.
        FORM_MAIN.PleaseWait(False)
    End Sub

    Private Sub FormRDLCCostCenter_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FORM_MAIN.PleaseWait(False)
    End Sub

    Private Sub FormRDLCCostCenter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                Me.Text = "Kostenstellenbericht"
            Case Else
                Me.Text = "Cost Center Report"
        End Select
    End Sub

End Class
