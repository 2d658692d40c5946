<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogLoginOptions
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
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogLoginOptions))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonPWNo = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPWYes = New System.Windows.Forms.RadioButton()
        Me.GroupBoxSetPW = New System.Windows.Forms.GroupBox()
        Me.TextBoxPWRepeat = New System.Windows.Forms.TextBox()
        Me.TextBoxPW = New System.Windows.Forms.TextBox()
        Me.TabRahmen = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBoxSetPWAuditor = New System.Windows.Forms.GroupBox()
        Me.TextBoxPWRepeatAuditor = New System.Windows.Forms.TextBox()
        Me.TextBoxPWAuditor = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonPWAuditorNo = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPWAuditorYes = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxSetPW.SuspendLayout()
        Me.TabRahmen.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBoxSetPWAuditor.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButtonPWNo)
        Me.GroupBox1.Controls.Add(Me.RadioButtonPWYes)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'RadioButtonPWNo
        '
        resources.ApplyResources(Me.RadioButtonPWNo, "RadioButtonPWNo")
        Me.RadioButtonPWNo.Name = "RadioButtonPWNo"
        Me.RadioButtonPWNo.TabStop = True
        Me.RadioButtonPWNo.UseVisualStyleBackColor = True
        '
        'RadioButtonPWYes
        '
        resources.ApplyResources(Me.RadioButtonPWYes, "RadioButtonPWYes")
        Me.RadioButtonPWYes.Name = "RadioButtonPWYes"
        Me.RadioButtonPWYes.TabStop = True
        Me.RadioButtonPWYes.UseVisualStyleBackColor = True
        '
        'GroupBoxSetPW
        '
        Me.GroupBoxSetPW.Controls.Add(Me.TextBoxPWRepeat)
        Me.GroupBoxSetPW.Controls.Add(Me.TextBoxPW)
        resources.ApplyResources(Me.GroupBoxSetPW, "GroupBoxSetPW")
        Me.GroupBoxSetPW.Name = "GroupBoxSetPW"
        Me.GroupBoxSetPW.TabStop = False
        '
        'TextBoxPWRepeat
        '
        resources.ApplyResources(Me.TextBoxPWRepeat, "TextBoxPWRepeat")
        Me.TextBoxPWRepeat.Name = "TextBoxPWRepeat"
        '
        'TextBoxPW
        '
        resources.ApplyResources(Me.TextBoxPW, "TextBoxPW")
        Me.TextBoxPW.Name = "TextBoxPW"
        '
        'TabRahmen
        '
        Me.TabRahmen.Controls.Add(Me.TabPage1)
        Me.TabRahmen.Controls.Add(Me.TabPage2)
        resources.ApplyResources(Me.TabRahmen, "TabRahmen")
        Me.TabRahmen.Name = "TabRahmen"
        Me.TabRahmen.SelectedIndex = 0
        Me.TabRahmen.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBoxSetPW)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBoxSetPWAuditor)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBoxSetPWAuditor
        '
        Me.GroupBoxSetPWAuditor.Controls.Add(Me.TextBoxPWRepeatAuditor)
        Me.GroupBoxSetPWAuditor.Controls.Add(Me.TextBoxPWAuditor)
        resources.ApplyResources(Me.GroupBoxSetPWAuditor, "GroupBoxSetPWAuditor")
        Me.GroupBoxSetPWAuditor.Name = "GroupBoxSetPWAuditor"
        Me.GroupBoxSetPWAuditor.TabStop = False
        '
        'TextBoxPWRepeatAuditor
        '
        resources.ApplyResources(Me.TextBoxPWRepeatAuditor, "TextBoxPWRepeatAuditor")
        Me.TextBoxPWRepeatAuditor.Name = "TextBoxPWRepeatAuditor"
        '
        'TextBoxPWAuditor
        '
        resources.ApplyResources(Me.TextBoxPWAuditor, "TextBoxPWAuditor")
        Me.TextBoxPWAuditor.Name = "TextBoxPWAuditor"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButtonPWAuditorNo)
        Me.GroupBox2.Controls.Add(Me.RadioButtonPWAuditorYes)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'RadioButtonPWAuditorNo
        '
        resources.ApplyResources(Me.RadioButtonPWAuditorNo, "RadioButtonPWAuditorNo")
        Me.RadioButtonPWAuditorNo.Name = "RadioButtonPWAuditorNo"
        Me.RadioButtonPWAuditorNo.TabStop = True
        Me.RadioButtonPWAuditorNo.UseVisualStyleBackColor = True
        '
        'RadioButtonPWAuditorYes
        '
        resources.ApplyResources(Me.RadioButtonPWAuditorYes, "RadioButtonPWAuditorYes")
        Me.RadioButtonPWAuditorYes.Name = "RadioButtonPWAuditorYes"
        Me.RadioButtonPWAuditorYes.TabStop = True
        Me.RadioButtonPWAuditorYes.UseVisualStyleBackColor = True
        '
        'DialogLoginOptions
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.TabRahmen)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogLoginOptions"
        Me.ShowInTaskbar = False
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxSetPW.ResumeLayout(False)
        Me.GroupBoxSetPW.PerformLayout()
        Me.TabRahmen.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBoxSetPWAuditor.ResumeLayout(False)
        Me.GroupBoxSetPWAuditor.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonPWNo As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonPWYes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxSetPW As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxPWRepeat As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPW As System.Windows.Forms.TextBox
    Friend WithEvents TabRahmen As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBoxSetPWAuditor As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxPWRepeatAuditor As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPWAuditor As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonPWAuditorNo As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonPWAuditorYes As System.Windows.Forms.RadioButton

End Class
