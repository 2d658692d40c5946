<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogFormTransactionFormOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogFormTransactionFormOptions))
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.GroupBoxVoucherNumber = New System.Windows.Forms.GroupBox
        Me.RadioButtonIncrement = New System.Windows.Forms.RadioButton
        Me.RadioButtonKeepLast = New System.Windows.Forms.RadioButton
        Me.RadioButtonEmpty = New System.Windows.Forms.RadioButton
        Me.GroupBoxVoucherNo = New System.Windows.Forms.GroupBox
        Me.RadioButtonVoucherNo = New System.Windows.Forms.RadioButton
        Me.RadioButtonVoucherYes = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButtonSkipNo = New System.Windows.Forms.RadioButton
        Me.RadioButtonSkipYes = New System.Windows.Forms.RadioButton
        Me.RadioButtonTabKey = New System.Windows.Forms.RadioButton
        Me.GroupBoxTabStop = New System.Windows.Forms.GroupBox
        Me.RadioButtonEnterKey = New System.Windows.Forms.RadioButton
        Me.CheckBoxCostCenter = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBoxPostingProgress = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBoxAmountSeparator = New System.Windows.Forms.CheckBox
        Me.GroupBoxVoucherNumber.SuspendLayout()
        Me.GroupBoxVoucherNo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxTabStop.SuspendLayout()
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
        'GroupBoxVoucherNumber
        '
        Me.GroupBoxVoucherNumber.Controls.Add(Me.RadioButtonIncrement)
        Me.GroupBoxVoucherNumber.Controls.Add(Me.RadioButtonKeepLast)
        Me.GroupBoxVoucherNumber.Controls.Add(Me.RadioButtonEmpty)
        resources.ApplyResources(Me.GroupBoxVoucherNumber, "GroupBoxVoucherNumber")
        Me.GroupBoxVoucherNumber.Name = "GroupBoxVoucherNumber"
        Me.GroupBoxVoucherNumber.TabStop = False
        '
        'RadioButtonIncrement
        '
        resources.ApplyResources(Me.RadioButtonIncrement, "RadioButtonIncrement")
        Me.RadioButtonIncrement.Checked = My.MySettings.Default.VoucherIncrementAuto
        Me.RadioButtonIncrement.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "VoucherIncrementAuto", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadioButtonIncrement.Name = "RadioButtonIncrement"
        Me.RadioButtonIncrement.TabStop = True
        Me.RadioButtonIncrement.UseVisualStyleBackColor = True
        '
        'RadioButtonKeepLast
        '
        resources.ApplyResources(Me.RadioButtonKeepLast, "RadioButtonKeepLast")
        Me.RadioButtonKeepLast.Checked = My.MySettings.Default.VoucherKeepLast
        Me.RadioButtonKeepLast.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "VoucherKeepLast", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadioButtonKeepLast.Name = "RadioButtonKeepLast"
        Me.RadioButtonKeepLast.UseVisualStyleBackColor = True
        '
        'RadioButtonEmpty
        '
        resources.ApplyResources(Me.RadioButtonEmpty, "RadioButtonEmpty")
        Me.RadioButtonEmpty.Checked = My.MySettings.Default.VoucherEmptyField
        Me.RadioButtonEmpty.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "VoucherEmptyField", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadioButtonEmpty.Name = "RadioButtonEmpty"
        Me.RadioButtonEmpty.UseVisualStyleBackColor = True
        '
        'GroupBoxVoucherNo
        '
        resources.ApplyResources(Me.GroupBoxVoucherNo, "GroupBoxVoucherNo")
        Me.GroupBoxVoucherNo.Controls.Add(Me.GroupBoxVoucherNumber)
        Me.GroupBoxVoucherNo.Controls.Add(Me.RadioButtonVoucherNo)
        Me.GroupBoxVoucherNo.Controls.Add(Me.RadioButtonVoucherYes)
        Me.GroupBoxVoucherNo.Name = "GroupBoxVoucherNo"
        Me.GroupBoxVoucherNo.TabStop = False
        '
        'RadioButtonVoucherNo
        '
        resources.ApplyResources(Me.RadioButtonVoucherNo, "RadioButtonVoucherNo")
        Me.RadioButtonVoucherNo.Name = "RadioButtonVoucherNo"
        Me.RadioButtonVoucherNo.UseVisualStyleBackColor = True
        '
        'RadioButtonVoucherYes
        '
        resources.ApplyResources(Me.RadioButtonVoucherYes, "RadioButtonVoucherYes")
        Me.RadioButtonVoucherYes.Checked = My.MySettings.Default.RadioButtonVoucherYes
        Me.RadioButtonVoucherYes.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "RadioButtonVoucherYes", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadioButtonVoucherYes.Name = "RadioButtonVoucherYes"
        Me.RadioButtonVoucherYes.TabStop = True
        Me.RadioButtonVoucherYes.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButtonSkipNo)
        Me.GroupBox1.Controls.Add(Me.RadioButtonSkipYes)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'RadioButtonSkipNo
        '
        resources.ApplyResources(Me.RadioButtonSkipNo, "RadioButtonSkipNo")
        Me.RadioButtonSkipNo.Name = "RadioButtonSkipNo"
        Me.RadioButtonSkipNo.TabStop = True
        Me.RadioButtonSkipNo.UseVisualStyleBackColor = True
        '
        'RadioButtonSkipYes
        '
        resources.ApplyResources(Me.RadioButtonSkipYes, "RadioButtonSkipYes")
        Me.RadioButtonSkipYes.Checked = My.MySettings.Default.SkipPostYes
        Me.RadioButtonSkipYes.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "SkipPostYes", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadioButtonSkipYes.Name = "RadioButtonSkipYes"
        Me.RadioButtonSkipYes.TabStop = True
        Me.RadioButtonSkipYes.UseVisualStyleBackColor = True
        '
        'RadioButtonTabKey
        '
        resources.ApplyResources(Me.RadioButtonTabKey, "RadioButtonTabKey")
        Me.RadioButtonTabKey.Name = "RadioButtonTabKey"
        Me.RadioButtonTabKey.UseVisualStyleBackColor = True
        '
        'GroupBoxTabStop
        '
        Me.GroupBoxTabStop.Controls.Add(Me.RadioButtonEnterKey)
        Me.GroupBoxTabStop.Controls.Add(Me.RadioButtonTabKey)
        resources.ApplyResources(Me.GroupBoxTabStop, "GroupBoxTabStop")
        Me.GroupBoxTabStop.Name = "GroupBoxTabStop"
        Me.GroupBoxTabStop.TabStop = False
        '
        'RadioButtonEnterKey
        '
        resources.ApplyResources(Me.RadioButtonEnterKey, "RadioButtonEnterKey")
        Me.RadioButtonEnterKey.Checked = My.MySettings.Default.RadioButtonEnterKey
        Me.RadioButtonEnterKey.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "RadioButtonEnterKey", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadioButtonEnterKey.Name = "RadioButtonEnterKey"
        Me.RadioButtonEnterKey.TabStop = True
        Me.RadioButtonEnterKey.UseVisualStyleBackColor = True
        '
        'CheckBoxCostCenter
        '
        resources.ApplyResources(Me.CheckBoxCostCenter, "CheckBoxCostCenter")
        Me.CheckBoxCostCenter.Checked = My.MySettings.Default.ShowCostCenterField
        Me.CheckBoxCostCenter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxCostCenter.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ShowCostCenterField", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxCostCenter.Name = "CheckBoxCostCenter"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCostCenter, resources.GetString("CheckBoxCostCenter.ToolTip"))
        Me.CheckBoxCostCenter.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Checked = My.MySettings.Default.SetCurrentDate
        Me.CheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "SetCurrentDate", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox1.Name = "CheckBox1"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, resources.GetString("CheckBox1.ToolTip"))
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBoxPostingProgress
        '
        resources.ApplyResources(Me.CheckBoxPostingProgress, "CheckBoxPostingProgress")
        Me.CheckBoxPostingProgress.Checked = My.MySettings.Default.ShowPostingProgress
        Me.CheckBoxPostingProgress.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxPostingProgress.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ShowPostingProgress", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxPostingProgress.Name = "CheckBoxPostingProgress"
        Me.ToolTip1.SetToolTip(Me.CheckBoxPostingProgress, resources.GetString("CheckBoxPostingProgress.ToolTip"))
        Me.CheckBoxPostingProgress.UseVisualStyleBackColor = True
        '
        'CheckBoxAmountSeparator
        '
        resources.ApplyResources(Me.CheckBoxAmountSeparator, "CheckBoxAmountSeparator")
        Me.CheckBoxAmountSeparator.Checked = My.MySettings.Default.ForceAmountSeparator
        Me.CheckBoxAmountSeparator.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAmountSeparator.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ForceamountSeparator", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxAmountSeparator.Name = "CheckBoxAmountSeparator"
        Me.ToolTip1.SetToolTip(Me.CheckBoxAmountSeparator, resources.GetString("CheckBoxAmountSeparator.ToolTip"))
        Me.CheckBoxAmountSeparator.UseVisualStyleBackColor = True
        '
        'DialogFormTransactionFormOptions
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.CheckBoxAmountSeparator)
        Me.Controls.Add(Me.CheckBoxCostCenter)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBoxPostingProgress)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.GroupBoxVoucherNo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBoxTabStop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogFormTransactionFormOptions"
        Me.ShowInTaskbar = False
        Me.GroupBoxVoucherNumber.ResumeLayout(False)
        Me.GroupBoxVoucherNumber.PerformLayout()
        Me.GroupBoxVoucherNo.ResumeLayout(False)
        Me.GroupBoxVoucherNo.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxTabStop.ResumeLayout(False)
        Me.GroupBoxTabStop.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents RadioButtonIncrement As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonKeepLast As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonEmpty As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonVoucherNo As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonVoucherYes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxVoucherNumber As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxVoucherNo As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonSkipNo As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSkipYes As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTabKey As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonEnterKey As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxTabStop As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxPostingProgress As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCostCenter As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBoxAmountSeparator As System.Windows.Forms.CheckBox

End Class
