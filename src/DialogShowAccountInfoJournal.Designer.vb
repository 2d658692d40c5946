<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogShowAccountInfoJournal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogShowAccountInfoJournal))
        Me.LabelAccountClass = New System.Windows.Forms.Label
        Me.LinkLabelAccountName = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'LabelAccountClass
        '
        resources.ApplyResources(Me.LabelAccountClass, "LabelAccountClass")
        Me.LabelAccountClass.ForeColor = System.Drawing.Color.Navy
        Me.LabelAccountClass.Name = "LabelAccountClass"
        '
        'LinkLabelAccountName
        '
        resources.ApplyResources(Me.LinkLabelAccountName, "LinkLabelAccountName")
        Me.LinkLabelAccountName.ForeColor = System.Drawing.Color.Navy
        Me.LinkLabelAccountName.LinkColor = System.Drawing.Color.Navy
        Me.LinkLabelAccountName.Name = "LinkLabelAccountName"
        Me.LinkLabelAccountName.TabStop = True
        '
        'DialogShowAccountInfoJournal
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LinkLabelAccountName)
        Me.Controls.Add(Me.LabelAccountClass)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "AccInfoJournalLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = My.MySettings.Default.AccInfoJournalLoc
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogShowAccountInfoJournal"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelAccountClass As System.Windows.Forms.Label
    Friend WithEvents LinkLabelAccountName As System.Windows.Forms.LinkLabel
End Class
