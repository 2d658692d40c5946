<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogLicense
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
        Me.LabelStatus = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxCompany = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxKey1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxKey2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBoxKey3 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxKey4 = New System.Windows.Forms.TextBox
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelStatus
        '
        Me.LabelStatus.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelStatus.Location = New System.Drawing.Point(12, 12)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(400, 34)
        Me.LabelStatus.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 1
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.Location = New System.Drawing.Point(12, 74)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.Size = New System.Drawing.Size(400, 20)
        Me.TextBoxCompany.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 3
        '
        'TextBoxKey1
        '
        Me.TextBoxKey1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxKey1.Location = New System.Drawing.Point(12, 124)
        Me.TextBoxKey1.Name = "TextBoxKey1"
        Me.TextBoxKey1.Size = New System.Drawing.Size(88, 20)
        Me.TextBoxKey1.TabIndex = 4
        Me.TextBoxKey1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(100, 127)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "-"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBoxKey2
        '
        Me.TextBoxKey2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxKey2.Location = New System.Drawing.Point(116, 124)
        Me.TextBoxKey2.Name = "TextBoxKey2"
        Me.TextBoxKey2.Size = New System.Drawing.Size(88, 20)
        Me.TextBoxKey2.TabIndex = 6
        Me.TextBoxKey2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(204, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "-"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBoxKey3
        '
        Me.TextBoxKey3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxKey3.Location = New System.Drawing.Point(220, 124)
        Me.TextBoxKey3.Name = "TextBoxKey3"
        Me.TextBoxKey3.Size = New System.Drawing.Size(88, 20)
        Me.TextBoxKey3.TabIndex = 8
        Me.TextBoxKey3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(308, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "-"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBoxKey4
        '
        Me.TextBoxKey4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxKey4.Location = New System.Drawing.Point(324, 124)
        Me.TextBoxKey4.Name = "TextBoxKey4"
        Me.TextBoxKey4.Size = New System.Drawing.Size(88, 20)
        Me.TextBoxKey4.TabIndex = 10
        Me.TextBoxKey4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(206, 162)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(100, 26)
        Me.ButtonOK.TabIndex = 11
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(312, 162)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(100, 26)
        Me.ButtonCancel.TabIndex = 12
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'DialogLicense
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(424, 200)
        Me.Controls.Add(Me.LabelStatus)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxCompany)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxKey1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxKey2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxKey3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxKey4)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.ButtonCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogLicense"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxKey1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxKey2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxKey3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxKey4 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
