<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogShowAccountInfoSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogShowAccountInfoSearch))
        Me.LinkLabelAccountName = New System.Windows.Forms.LinkLabel
        Me.LabelAccountClass = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LinkLabelAccountName
        '
        Me.LinkLabelAccountName.AutoSize = True
        Me.LinkLabelAccountName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.267326!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelAccountName.ForeColor = System.Drawing.Color.Navy
        Me.LinkLabelAccountName.LinkColor = System.Drawing.Color.Navy
        Me.LinkLabelAccountName.Location = New System.Drawing.Point(12, 12)
        Me.LinkLabelAccountName.Name = "LinkLabelAccountName"
        Me.LinkLabelAccountName.Size = New System.Drawing.Size(151, 16)
        Me.LinkLabelAccountName.TabIndex = 0
        Me.LinkLabelAccountName.TabStop = True
        Me.LinkLabelAccountName.Text = "LinkLabelAccountName"
        '
        'LabelAccountClass
        '
        Me.LabelAccountClass.AutoSize = True
        Me.LabelAccountClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.267326!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAccountClass.ForeColor = System.Drawing.Color.Navy
        Me.LabelAccountClass.Location = New System.Drawing.Point(12, 35)
        Me.LabelAccountClass.Name = "LabelAccountClass"
        Me.LabelAccountClass.Size = New System.Drawing.Size(124, 16)
        Me.LabelAccountClass.TabIndex = 1
        Me.LabelAccountClass.Text = "LabelAccountClass"
        '
        'DialogShowAccountInfoSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(209, 69)
        Me.Controls.Add(Me.LabelAccountClass)
        Me.Controls.Add(Me.LinkLabelAccountName)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "AccInfoJournalLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.AccInfoJournalLoc
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogShowAccountInfoSearch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Account Info"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LinkLabelAccountName As System.Windows.Forms.LinkLabel
    Friend WithEvents LabelAccountClass As System.Windows.Forms.Label
End Class
