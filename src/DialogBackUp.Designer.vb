<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogBackUp
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogBackUp))
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.ButtonBackupDirectory = New System.Windows.Forms.Button()
        Me.LabelSystemName = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBoxDirectoryPath = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonAddNew = New System.Windows.Forms.RadioButton()
        Me.RadioButtonOverwrite = New System.Windows.Forms.RadioButton()
        Me.GroupBoxAutoBackup = New System.Windows.Forms.GroupBox()
        Me.CheckBoxConfirmBackup = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAccServerClosed = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTransFormClosed = New System.Windows.Forms.CheckBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControlBackup = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBoxAutomatic = New System.Windows.Forms.GroupBox()
        Me.ButtonDeleteAll = New System.Windows.Forms.Button()
        Me.NumericUpDownBackup = New System.Windows.Forms.NumericUpDown()
        Me.CheckBoxAutoBackup = New System.Windows.Forms.CheckBox()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.LabelFiles = New System.Windows.Forms.Label()
        Me.ListBoxBackup = New System.Windows.Forms.ListBox()
        Me.TextBoxPath = New System.Windows.Forms.TextBox()
        Me.LabelPath = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxAutoBackup.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControlBackup.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBoxAutomatic.SuspendLayout()
        CType(Me.NumericUpDownBackup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.AccessibleDescription = Nothing
        Me.Cancel_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.BackgroundImage = Nothing
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = Nothing
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.ToolTip1.SetToolTip(Me.Cancel_Button, resources.GetString("Cancel_Button.ToolTip"))
        '
        'ButtonBackupDirectory
        '
        Me.ButtonBackupDirectory.AccessibleDescription = Nothing
        Me.ButtonBackupDirectory.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonBackupDirectory, "ButtonBackupDirectory")
        Me.ButtonBackupDirectory.BackgroundImage = Nothing
        Me.ButtonBackupDirectory.Font = Nothing
        Me.ButtonBackupDirectory.Name = "ButtonBackupDirectory"
        Me.ToolTip1.SetToolTip(Me.ButtonBackupDirectory, resources.GetString("ButtonBackupDirectory.ToolTip"))
        Me.ButtonBackupDirectory.UseVisualStyleBackColor = True
        '
        'LabelSystemName
        '
        Me.LabelSystemName.AccessibleDescription = Nothing
        Me.LabelSystemName.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelSystemName, "LabelSystemName")
        Me.LabelSystemName.AutoEllipsis = True
        Me.LabelSystemName.ForeColor = System.Drawing.Color.Navy
        Me.LabelSystemName.Name = "LabelSystemName"
        Me.ToolTip1.SetToolTip(Me.LabelSystemName, resources.GetString("LabelSystemName.ToolTip"))
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.TextBoxDirectoryPath)
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'TextBoxDirectoryPath
        '
        Me.TextBoxDirectoryPath.AccessibleDescription = Nothing
        Me.TextBoxDirectoryPath.AccessibleName = Nothing
        resources.ApplyResources(Me.TextBoxDirectoryPath, "TextBoxDirectoryPath")
        Me.TextBoxDirectoryPath.BackgroundImage = Nothing
        Me.TextBoxDirectoryPath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxDirectoryPath.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "BackupFolder", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxDirectoryPath.Font = Nothing
        Me.TextBoxDirectoryPath.Name = "TextBoxDirectoryPath"
        Me.TextBoxDirectoryPath.ReadOnly = True
        Me.TextBoxDirectoryPath.Text = My.MySettings.Default.BackupFolder
        Me.ToolTip1.SetToolTip(Me.TextBoxDirectoryPath, resources.GetString("TextBoxDirectoryPath.ToolTip"))
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Controls.Add(Me.RadioButtonAddNew)
        Me.GroupBox2.Controls.Add(Me.RadioButtonOverwrite)
        Me.GroupBox2.Font = Nothing
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox2, resources.GetString("GroupBox2.ToolTip"))
        '
        'RadioButtonAddNew
        '
        Me.RadioButtonAddNew.AccessibleDescription = Nothing
        Me.RadioButtonAddNew.AccessibleName = Nothing
        resources.ApplyResources(Me.RadioButtonAddNew, "RadioButtonAddNew")
        Me.RadioButtonAddNew.BackgroundImage = Nothing
        Me.RadioButtonAddNew.Checked = My.MySettings.Default.AddBackup
        Me.RadioButtonAddNew.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AddBackup", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadioButtonAddNew.Font = Nothing
        Me.RadioButtonAddNew.Name = "RadioButtonAddNew"
        Me.ToolTip1.SetToolTip(Me.RadioButtonAddNew, resources.GetString("RadioButtonAddNew.ToolTip"))
        Me.RadioButtonAddNew.UseVisualStyleBackColor = True
        '
        'RadioButtonOverwrite
        '
        Me.RadioButtonOverwrite.AccessibleDescription = Nothing
        Me.RadioButtonOverwrite.AccessibleName = Nothing
        resources.ApplyResources(Me.RadioButtonOverwrite, "RadioButtonOverwrite")
        Me.RadioButtonOverwrite.BackgroundImage = Nothing
        Me.RadioButtonOverwrite.Checked = My.MySettings.Default.OverwriteBackup
        Me.RadioButtonOverwrite.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "OverwriteBackup", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadioButtonOverwrite.Font = Nothing
        Me.RadioButtonOverwrite.Name = "RadioButtonOverwrite"
        Me.RadioButtonOverwrite.TabStop = True
        Me.ToolTip1.SetToolTip(Me.RadioButtonOverwrite, resources.GetString("RadioButtonOverwrite.ToolTip"))
        Me.RadioButtonOverwrite.UseVisualStyleBackColor = True
        '
        'GroupBoxAutoBackup
        '
        Me.GroupBoxAutoBackup.AccessibleDescription = Nothing
        Me.GroupBoxAutoBackup.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBoxAutoBackup, "GroupBoxAutoBackup")
        Me.GroupBoxAutoBackup.BackgroundImage = Nothing
        Me.GroupBoxAutoBackup.Controls.Add(Me.CheckBoxConfirmBackup)
        Me.GroupBoxAutoBackup.Controls.Add(Me.CheckBoxAccServerClosed)
        Me.GroupBoxAutoBackup.Controls.Add(Me.CheckBoxTransFormClosed)
        Me.GroupBoxAutoBackup.Font = Nothing
        Me.GroupBoxAutoBackup.Name = "GroupBoxAutoBackup"
        Me.GroupBoxAutoBackup.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBoxAutoBackup, resources.GetString("GroupBoxAutoBackup.ToolTip"))
        '
        'CheckBoxConfirmBackup
        '
        Me.CheckBoxConfirmBackup.AccessibleDescription = Nothing
        Me.CheckBoxConfirmBackup.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBoxConfirmBackup, "CheckBoxConfirmBackup")
        Me.CheckBoxConfirmBackup.BackgroundImage = Nothing
        Me.CheckBoxConfirmBackup.Checked = My.MySettings.Default.ConfirmAutobackup
        Me.CheckBoxConfirmBackup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxConfirmBackup.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ConfirmAutobackup", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxConfirmBackup.Font = Nothing
        Me.CheckBoxConfirmBackup.Name = "CheckBoxConfirmBackup"
        Me.ToolTip1.SetToolTip(Me.CheckBoxConfirmBackup, resources.GetString("CheckBoxConfirmBackup.ToolTip"))
        Me.CheckBoxConfirmBackup.UseVisualStyleBackColor = True
        '
        'CheckBoxAccServerClosed
        '
        Me.CheckBoxAccServerClosed.AccessibleDescription = Nothing
        Me.CheckBoxAccServerClosed.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBoxAccServerClosed, "CheckBoxAccServerClosed")
        Me.CheckBoxAccServerClosed.BackgroundImage = Nothing
        Me.CheckBoxAccServerClosed.Checked = My.MySettings.Default.BackupASClosed
        Me.CheckBoxAccServerClosed.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "BackupASClosed", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxAccServerClosed.Font = Nothing
        Me.CheckBoxAccServerClosed.Name = "CheckBoxAccServerClosed"
        Me.ToolTip1.SetToolTip(Me.CheckBoxAccServerClosed, resources.GetString("CheckBoxAccServerClosed.ToolTip"))
        Me.CheckBoxAccServerClosed.UseVisualStyleBackColor = True
        '
        'CheckBoxTransFormClosed
        '
        Me.CheckBoxTransFormClosed.AccessibleDescription = Nothing
        Me.CheckBoxTransFormClosed.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBoxTransFormClosed, "CheckBoxTransFormClosed")
        Me.CheckBoxTransFormClosed.BackgroundImage = Nothing
        Me.CheckBoxTransFormClosed.Checked = My.MySettings.Default.AutomaticBackup
        Me.CheckBoxTransFormClosed.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AutomaticBackup", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxTransFormClosed.Font = Nothing
        Me.CheckBoxTransFormClosed.Name = "CheckBoxTransFormClosed"
        Me.ToolTip1.SetToolTip(Me.CheckBoxTransFormClosed, resources.GetString("CheckBoxTransFormClosed.ToolTip"))
        Me.CheckBoxTransFormClosed.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.AccessibleDescription = Nothing
        Me.OK_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.BackgroundImage = Nothing
        Me.OK_Button.Font = Nothing
        Me.OK_Button.Image = My.Resources.Resources.SaveAllHS
        Me.OK_Button.Name = "OK_Button"
        Me.ToolTip1.SetToolTip(Me.OK_Button, resources.GetString("OK_Button.ToolTip"))
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.Controls.Add(Me.LabelSystemName)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        '
        'TabControlBackup
        '
        Me.TabControlBackup.AccessibleDescription = Nothing
        Me.TabControlBackup.AccessibleName = Nothing
        resources.ApplyResources(Me.TabControlBackup, "TabControlBackup")
        Me.TabControlBackup.BackgroundImage = Nothing
        Me.TabControlBackup.Controls.Add(Me.TabPage1)
        Me.TabControlBackup.Controls.Add(Me.TabPage2)
        Me.TabControlBackup.Font = Nothing
        Me.TabControlBackup.Name = "TabControlBackup"
        Me.TabControlBackup.SelectedIndex = 0
        Me.TabControlBackup.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.ToolTip1.SetToolTip(Me.TabControlBackup, resources.GetString("TabControlBackup.ToolTip"))
        '
        'TabPage1
        '
        Me.TabPage1.AccessibleDescription = Nothing
        Me.TabPage1.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.BackgroundImage = Nothing
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Cancel_Button)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.ButtonBackupDirectory)
        Me.TabPage1.Controls.Add(Me.OK_Button)
        Me.TabPage1.Controls.Add(Me.GroupBoxAutoBackup)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Font = Nothing
        Me.TabPage1.Name = "TabPage1"
        Me.ToolTip1.SetToolTip(Me.TabPage1, resources.GetString("TabPage1.ToolTip"))
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.AccessibleDescription = Nothing
        Me.TabPage2.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.BackgroundImage = Nothing
        Me.TabPage2.Controls.Add(Me.GroupBoxAutomatic)
        Me.TabPage2.Font = Nothing
        Me.TabPage2.Name = "TabPage2"
        Me.ToolTip1.SetToolTip(Me.TabPage2, resources.GetString("TabPage2.ToolTip"))
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBoxAutomatic
        '
        Me.GroupBoxAutomatic.AccessibleDescription = Nothing
        Me.GroupBoxAutomatic.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBoxAutomatic, "GroupBoxAutomatic")
        Me.GroupBoxAutomatic.BackgroundImage = Nothing
        Me.GroupBoxAutomatic.Controls.Add(Me.ButtonDeleteAll)
        Me.GroupBoxAutomatic.Controls.Add(Me.NumericUpDownBackup)
        Me.GroupBoxAutomatic.Controls.Add(Me.CheckBoxAutoBackup)
        Me.GroupBoxAutomatic.Controls.Add(Me.ButtonDelete)
        Me.GroupBoxAutomatic.Controls.Add(Me.LabelFiles)
        Me.GroupBoxAutomatic.Controls.Add(Me.ListBoxBackup)
        Me.GroupBoxAutomatic.Controls.Add(Me.TextBoxPath)
        Me.GroupBoxAutomatic.Controls.Add(Me.LabelPath)
        Me.GroupBoxAutomatic.Font = Nothing
        Me.GroupBoxAutomatic.Name = "GroupBoxAutomatic"
        Me.GroupBoxAutomatic.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBoxAutomatic, resources.GetString("GroupBoxAutomatic.ToolTip"))
        '
        'ButtonDeleteAll
        '
        Me.ButtonDeleteAll.AccessibleDescription = Nothing
        Me.ButtonDeleteAll.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonDeleteAll, "ButtonDeleteAll")
        Me.ButtonDeleteAll.BackgroundImage = Nothing
        Me.ButtonDeleteAll.Font = Nothing
        Me.ButtonDeleteAll.Name = "ButtonDeleteAll"
        Me.ToolTip1.SetToolTip(Me.ButtonDeleteAll, resources.GetString("ButtonDeleteAll.ToolTip"))
        Me.ButtonDeleteAll.UseVisualStyleBackColor = True
        '
        'NumericUpDownBackup
        '
        Me.NumericUpDownBackup.AccessibleDescription = Nothing
        Me.NumericUpDownBackup.AccessibleName = Nothing
        resources.ApplyResources(Me.NumericUpDownBackup, "NumericUpDownBackup")
        Me.NumericUpDownBackup.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "BackupDays", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownBackup.Font = Nothing
        Me.NumericUpDownBackup.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.NumericUpDownBackup.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownBackup.Name = "NumericUpDownBackup"
        Me.ToolTip1.SetToolTip(Me.NumericUpDownBackup, resources.GetString("NumericUpDownBackup.ToolTip"))
        Me.NumericUpDownBackup.Value = My.MySettings.Default.BackupDays
        '
        'CheckBoxAutoBackup
        '
        Me.CheckBoxAutoBackup.AccessibleDescription = Nothing
        Me.CheckBoxAutoBackup.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBoxAutoBackup, "CheckBoxAutoBackup")
        Me.CheckBoxAutoBackup.BackgroundImage = Nothing
        Me.CheckBoxAutoBackup.Checked = My.MySettings.Default.EnableSecondaryBackup
        Me.CheckBoxAutoBackup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAutoBackup.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "EnableSecondaryBackup", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxAutoBackup.Font = Nothing
        Me.CheckBoxAutoBackup.Name = "CheckBoxAutoBackup"
        Me.ToolTip1.SetToolTip(Me.CheckBoxAutoBackup, resources.GetString("CheckBoxAutoBackup.ToolTip"))
        Me.CheckBoxAutoBackup.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.AccessibleDescription = Nothing
        Me.ButtonDelete.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonDelete, "ButtonDelete")
        Me.ButtonDelete.BackgroundImage = Nothing
        Me.ButtonDelete.Font = Nothing
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ToolTip1.SetToolTip(Me.ButtonDelete, resources.GetString("ButtonDelete.ToolTip"))
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'LabelFiles
        '
        Me.LabelFiles.AccessibleDescription = Nothing
        Me.LabelFiles.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelFiles, "LabelFiles")
        Me.LabelFiles.Font = Nothing
        Me.LabelFiles.Name = "LabelFiles"
        Me.ToolTip1.SetToolTip(Me.LabelFiles, resources.GetString("LabelFiles.ToolTip"))
        '
        'ListBoxBackup
        '
        Me.ListBoxBackup.AccessibleDescription = Nothing
        Me.ListBoxBackup.AccessibleName = Nothing
        resources.ApplyResources(Me.ListBoxBackup, "ListBoxBackup")
        Me.ListBoxBackup.BackgroundImage = Nothing
        Me.ListBoxBackup.Font = Nothing
        Me.ListBoxBackup.FormattingEnabled = True
        Me.ListBoxBackup.Name = "ListBoxBackup"
        Me.ToolTip1.SetToolTip(Me.ListBoxBackup, resources.GetString("ListBoxBackup.ToolTip"))
        '
        'TextBoxPath
        '
        Me.TextBoxPath.AccessibleDescription = Nothing
        Me.TextBoxPath.AccessibleName = Nothing
        resources.ApplyResources(Me.TextBoxPath, "TextBoxPath")
        Me.TextBoxPath.BackgroundImage = Nothing
        Me.TextBoxPath.Font = Nothing
        Me.TextBoxPath.Name = "TextBoxPath"
        Me.TextBoxPath.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TextBoxPath, resources.GetString("TextBoxPath.ToolTip"))
        '
        'LabelPath
        '
        Me.LabelPath.AccessibleDescription = Nothing
        Me.LabelPath.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelPath, "LabelPath")
        Me.LabelPath.Font = Nothing
        Me.LabelPath.Name = "LabelPath"
        Me.ToolTip1.SetToolTip(Me.LabelPath, resources.GetString("LabelPath.ToolTip"))
        '
        'DialogBackUp
        '
        Me.AcceptButton = Me.OK_Button
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.TabControlBackup)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogBackUp"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxAutoBackup.ResumeLayout(False)
        Me.GroupBoxAutoBackup.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControlBackup.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBoxAutomatic.ResumeLayout(False)
        Me.GroupBoxAutomatic.PerformLayout()
        CType(Me.NumericUpDownBackup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents ButtonBackupDirectory As System.Windows.Forms.Button
    Friend WithEvents LabelSystemName As System.Windows.Forms.Label
    Friend WithEvents TextBoxDirectoryPath As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonAddNew As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonOverwrite As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxTransFormClosed As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxAutoBackup As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxConfirmBackup As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAccServerClosed As System.Windows.Forms.CheckBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabControlBackup As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBoxAutomatic As System.Windows.Forms.GroupBox
    Friend WithEvents LabelPath As System.Windows.Forms.Label
    Friend WithEvents ListBoxBackup As System.Windows.Forms.ListBox
    Friend WithEvents TextBoxPath As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxAutoBackup As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents LabelFiles As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownBackup As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonDeleteAll As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
