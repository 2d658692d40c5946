<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogShowCCInfo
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
        Me.LabelCCName = New System.Windows.Forms.Label
        Me.LabelStatus = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LabelCCName
        '
        Me.LabelCCName.AutoSize = True
        Me.LabelCCName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.267326!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCCName.ForeColor = System.Drawing.Color.Navy
        Me.LabelCCName.Location = New System.Drawing.Point(12, 12)
        Me.LabelCCName.Name = "LabelCCName"
        Me.LabelCCName.Size = New System.Drawing.Size(97, 16)
        Me.LabelCCName.TabIndex = 0
        Me.LabelCCName.Text = "LabelCCName"
        '
        'LabelStatus
        '
        Me.LabelStatus.AutoSize = True
        Me.LabelStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.267326!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatus.ForeColor = System.Drawing.Color.Navy
        Me.LabelStatus.Location = New System.Drawing.Point(12, 35)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(79, 16)
        Me.LabelStatus.TabIndex = 1
        Me.LabelStatus.Text = "LabelStatus"
        '
        'DialogShowCCInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(209, 68)
        Me.Controls.Add(Me.LabelStatus)
        Me.Controls.Add(Me.LabelCCName)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "CCInfoLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = My.MySettings.Default.CCInfoLoc
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogShowCCInfo"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CostCenter Info"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelCCName As System.Windows.Forms.Label
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
End Class
