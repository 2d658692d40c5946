<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogMaintenance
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogMaintenance))
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.GroupBoxRelease = New System.Windows.Forms.GroupBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.ComboBoxCtrl = New System.Windows.Forms.ComboBox
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonCompact = New System.Windows.Forms.Button
        Me.CheckBoxHidden = New System.Windows.Forms.CheckBox
        Me.CheckBoxDBCompact = New System.Windows.Forms.CheckBox
        Me.CheckBoxCheckRights = New System.Windows.Forms.CheckBox
        Me.CheckBoxUseConfigSettings = New System.Windows.Forms.CheckBox
        Me.CheckBoxShowFAButton = New System.Windows.Forms.CheckBox
        Me.GroupBoxDB = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBoxProgramPath = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBoxRelease.SuspendLayout()
        Me.GroupBoxDB.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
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
        'GroupBoxRelease
        '
        Me.GroupBoxRelease.Controls.Add(Me.RadioButton4)
        Me.GroupBoxRelease.Controls.Add(Me.OK_Button)
        Me.GroupBoxRelease.Controls.Add(Me.RadioButton3)
        Me.GroupBoxRelease.Controls.Add(Me.RadioButton2)
        Me.GroupBoxRelease.Controls.Add(Me.RadioButton1)
        Me.GroupBoxRelease.Controls.Add(Me.ComboBoxCtrl)
        resources.ApplyResources(Me.GroupBoxRelease, "GroupBoxRelease")
        Me.GroupBoxRelease.Name = "GroupBoxRelease"
        Me.GroupBoxRelease.TabStop = False
        '
        'RadioButton4
        '
        resources.ApplyResources(Me.RadioButton4, "RadioButton4")
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        resources.ApplyResources(Me.RadioButton3, "RadioButton3")
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'ComboBoxCtrl
        '
        Me.ComboBoxCtrl.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBoxCtrl, "ComboBoxCtrl")
        Me.ComboBoxCtrl.Name = "ComboBoxCtrl"
        Me.ComboBoxCtrl.Sorted = True
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'ButtonCompact
        '
        resources.ApplyResources(Me.ButtonCompact, "ButtonCompact")
        Me.ButtonCompact.Name = "ButtonCompact"
        Me.ToolTip1.SetToolTip(Me.ButtonCompact, resources.GetString("ButtonCompact.ToolTip"))
        Me.ButtonCompact.UseVisualStyleBackColor = True
        '
        'CheckBoxHidden
        '
        resources.ApplyResources(Me.CheckBoxHidden, "CheckBoxHidden")
        Me.CheckBoxHidden.Name = "CheckBoxHidden"
        Me.ToolTip1.SetToolTip(Me.CheckBoxHidden, resources.GetString("CheckBoxHidden.ToolTip"))
        Me.CheckBoxHidden.UseVisualStyleBackColor = True
        '
        'CheckBoxDBCompact
        '
        resources.ApplyResources(Me.CheckBoxDBCompact, "CheckBoxDBCompact")
        Me.CheckBoxDBCompact.Checked = Global.AccountPro3000.My.MySettings.Default.CompactDB
        Me.CheckBoxDBCompact.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxDBCompact.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccountPro3000.My.MySettings.Default, "CompactDB", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxDBCompact.Name = "CheckBoxDBCompact"
        Me.ToolTip1.SetToolTip(Me.CheckBoxDBCompact, resources.GetString("CheckBoxDBCompact.ToolTip"))
        Me.CheckBoxDBCompact.UseVisualStyleBackColor = True
        '
        'CheckBoxCheckRights
        '
        resources.ApplyResources(Me.CheckBoxCheckRights, "CheckBoxCheckRights")
        Me.CheckBoxCheckRights.Checked = Global.AccountPro3000.My.MySettings.Default.DataAccessCheck
        Me.CheckBoxCheckRights.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccountPro3000.My.MySettings.Default, "DataAccessCheck", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxCheckRights.Name = "CheckBoxCheckRights"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCheckRights, resources.GetString("CheckBoxCheckRights.ToolTip"))
        Me.CheckBoxCheckRights.UseVisualStyleBackColor = True
        '
        'CheckBoxUseConfigSettings
        '
        resources.ApplyResources(Me.CheckBoxUseConfigSettings, "CheckBoxUseConfigSettings")
        Me.CheckBoxUseConfigSettings.Checked = Global.AccountPro3000.My.MySettings.Default.FAUseConfigSettingsPath
        Me.CheckBoxUseConfigSettings.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxUseConfigSettings.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccountPro3000.My.MySettings.Default, "FAUseConfigSettingsPath", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxUseConfigSettings.Name = "CheckBoxUseConfigSettings"
        Me.ToolTip1.SetToolTip(Me.CheckBoxUseConfigSettings, resources.GetString("CheckBoxUseConfigSettings.ToolTip"))
        Me.CheckBoxUseConfigSettings.UseVisualStyleBackColor = True
        '
        'CheckBoxShowFAButton
        '
        resources.ApplyResources(Me.CheckBoxShowFAButton, "CheckBoxShowFAButton")
        Me.CheckBoxShowFAButton.Checked = Global.AccountPro3000.My.MySettings.Default.ShowFAButton
        Me.CheckBoxShowFAButton.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.AccountPro3000.My.MySettings.Default, "ShowFAButton", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxShowFAButton.Name = "CheckBoxShowFAButton"
        Me.ToolTip1.SetToolTip(Me.CheckBoxShowFAButton, resources.GetString("CheckBoxShowFAButton.ToolTip"))
        Me.CheckBoxShowFAButton.UseVisualStyleBackColor = True
        '
        'GroupBoxDB
        '
        Me.GroupBoxDB.Controls.Add(Me.CheckBoxHidden)
        Me.GroupBoxDB.Controls.Add(Me.Panel1)
        Me.GroupBoxDB.Controls.Add(Me.ButtonCompact)
        Me.GroupBoxDB.Controls.Add(Me.CheckBoxDBCompact)
        Me.GroupBoxDB.Controls.Add(Me.CheckBoxCheckRights)
        resources.ApplyResources(Me.GroupBoxDB, "GroupBoxDB")
        Me.GroupBoxDB.Name = "GroupBoxDB"
        Me.GroupBoxDB.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = Global.AccountPro3000.My.Resources.Resources.Defraggross_gray
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBoxShowFAButton)
        Me.GroupBox1.Controls.Add(Me.TextBoxProgramPath)
        Me.GroupBox1.Controls.Add(Me.CheckBoxUseConfigSettings)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'TextBoxProgramPath
        '
        resources.ApplyResources(Me.TextBoxProgramPath, "TextBoxProgramPath")
        Me.TextBoxProgramPath.Name = "TextBoxProgramPath"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBoxRelease)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBoxDB)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DialogMaintenance
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogMaintenance"
        Me.ShowInTaskbar = False
        Me.GroupBoxRelease.ResumeLayout(False)
        Me.GroupBoxRelease.PerformLayout()
        Me.GroupBoxDB.ResumeLayout(False)
        Me.GroupBoxDB.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBoxRelease As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxCtrl As System.Windows.Forms.ComboBox
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxCheckRights As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBoxDB As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonCompact As System.Windows.Forms.Button
    Friend WithEvents CheckBoxDBCompact As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxUseConfigSettings As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxProgramPath As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBoxHidden As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxShowFAButton As System.Windows.Forms.CheckBox

End Class
