<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogNewSystem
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogNewSystem))
        Me.LabelSystemName = New System.Windows.Forms.Label
        Me.TextBoxSystemName = New System.Windows.Forms.TextBox
        Me.TextBoxDataDirectory = New System.Windows.Forms.TextBox
        Me.GroupBoxDataDir = New System.Windows.Forms.GroupBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonCreate = New System.Windows.Forms.Button
        Me.DateTimePickerFrom = New System.Windows.Forms.DateTimePicker
        Me.DateTimePickerTo = New System.Windows.Forms.DateTimePicker
        Me.GroupBoxPeriod = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBoxSystemName = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.RadioButtonEmptySystem = New System.Windows.Forms.RadioButton
        Me.RadioButtonCloneSystem = New System.Windows.Forms.RadioButton
        Me.ListBoxAccSystems = New System.Windows.Forms.ListBox
        Me.GroupBoxSelect = New System.Windows.Forms.GroupBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBoxDataDir.SuspendLayout()
        Me.GroupBoxPeriod.SuspendLayout()
        Me.GroupBoxSystemName.SuspendLayout()
        Me.GroupBoxSelect.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelSystemName
        '
        resources.ApplyResources(Me.LabelSystemName, "LabelSystemName")
        Me.LabelSystemName.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LabelSystemName.MaximumSize = New System.Drawing.Size(190, 15)
        Me.LabelSystemName.Name = "LabelSystemName"
        Me.ToolTip1.SetToolTip(Me.LabelSystemName, resources.GetString("LabelSystemName.ToolTip"))
        '
        'TextBoxSystemName
        '
        resources.ApplyResources(Me.TextBoxSystemName, "TextBoxSystemName")
        Me.TextBoxSystemName.Name = "TextBoxSystemName"
        Me.ToolTip1.SetToolTip(Me.TextBoxSystemName, resources.GetString("TextBoxSystemName.ToolTip"))
        '
        'TextBoxDataDirectory
        '
        resources.ApplyResources(Me.TextBoxDataDirectory, "TextBoxDataDirectory")
        Me.TextBoxDataDirectory.Name = "TextBoxDataDirectory"
        Me.TextBoxDataDirectory.ReadOnly = True
        '
        'GroupBoxDataDir
        '
        Me.GroupBoxDataDir.Controls.Add(Me.TextBoxDataDirectory)
        resources.ApplyResources(Me.GroupBoxDataDir, "GroupBoxDataDir")
        Me.GroupBoxDataDir.Name = "GroupBoxDataDir"
        Me.GroupBoxDataDir.TabStop = False
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.ButtonCancel, "ButtonCancel")
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonCreate
        '
        resources.ApplyResources(Me.ButtonCreate, "ButtonCreate")
        Me.ButtonCreate.Name = "ButtonCreate"
        Me.ButtonCreate.UseVisualStyleBackColor = True
        '
        'DateTimePickerFrom
        '
        Me.DateTimePickerFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePickerFrom, "DateTimePickerFrom")
        Me.DateTimePickerFrom.Name = "DateTimePickerFrom"
        '
        'DateTimePickerTo
        '
        Me.DateTimePickerTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePickerTo, "DateTimePickerTo")
        Me.DateTimePickerTo.Name = "DateTimePickerTo"
        '
        'GroupBoxPeriod
        '
        Me.GroupBoxPeriod.Controls.Add(Me.Label3)
        Me.GroupBoxPeriod.Controls.Add(Me.Label2)
        Me.GroupBoxPeriod.Controls.Add(Me.DateTimePickerFrom)
        Me.GroupBoxPeriod.Controls.Add(Me.DateTimePickerTo)
        resources.ApplyResources(Me.GroupBoxPeriod, "GroupBoxPeriod")
        Me.GroupBoxPeriod.Name = "GroupBoxPeriod"
        Me.GroupBoxPeriod.TabStop = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'GroupBoxSystemName
        '
        Me.GroupBoxSystemName.Controls.Add(Me.LabelSystemName)
        Me.GroupBoxSystemName.Controls.Add(Me.TextBoxSystemName)
        Me.GroupBoxSystemName.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.GroupBoxSystemName, "GroupBoxSystemName")
        Me.GroupBoxSystemName.Name = "GroupBoxSystemName"
        Me.GroupBoxSystemName.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBoxSystemName, resources.GetString("GroupBoxSystemName.ToolTip"))
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.MaximumSize = New System.Drawing.Size(190, 25)
        Me.Panel1.Name = "Panel1"
        '
        'RadioButtonEmptySystem
        '
        resources.ApplyResources(Me.RadioButtonEmptySystem, "RadioButtonEmptySystem")
        Me.RadioButtonEmptySystem.Name = "RadioButtonEmptySystem"
        Me.RadioButtonEmptySystem.TabStop = True
        Me.ToolTip1.SetToolTip(Me.RadioButtonEmptySystem, resources.GetString("RadioButtonEmptySystem.ToolTip"))
        Me.RadioButtonEmptySystem.UseVisualStyleBackColor = True
        '
        'RadioButtonCloneSystem
        '
        resources.ApplyResources(Me.RadioButtonCloneSystem, "RadioButtonCloneSystem")
        Me.RadioButtonCloneSystem.Name = "RadioButtonCloneSystem"
        Me.RadioButtonCloneSystem.TabStop = True
        Me.ToolTip1.SetToolTip(Me.RadioButtonCloneSystem, resources.GetString("RadioButtonCloneSystem.ToolTip"))
        Me.RadioButtonCloneSystem.UseVisualStyleBackColor = True
        '
        'ListBoxAccSystems
        '
        Me.ListBoxAccSystems.FormattingEnabled = True
        resources.ApplyResources(Me.ListBoxAccSystems, "ListBoxAccSystems")
        Me.ListBoxAccSystems.Name = "ListBoxAccSystems"
        '
        'GroupBoxSelect
        '
        Me.GroupBoxSelect.Controls.Add(Me.RadioButtonEmptySystem)
        Me.GroupBoxSelect.Controls.Add(Me.RadioButtonCloneSystem)
        Me.GroupBoxSelect.Controls.Add(Me.ListBoxAccSystems)
        resources.ApplyResources(Me.GroupBoxSelect, "GroupBoxSelect")
        Me.GroupBoxSelect.Name = "GroupBoxSelect"
        Me.GroupBoxSelect.TabStop = False
        '
        'DialogNewSystem
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.Controls.Add(Me.GroupBoxSystemName)
        Me.Controls.Add(Me.GroupBoxPeriod)
        Me.Controls.Add(Me.ButtonCreate)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.GroupBoxDataDir)
        Me.Controls.Add(Me.GroupBoxSelect)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogNewSystem"
        Me.ShowInTaskbar = False
        Me.GroupBoxDataDir.ResumeLayout(False)
        Me.GroupBoxDataDir.PerformLayout()
        Me.GroupBoxPeriod.ResumeLayout(False)
        Me.GroupBoxPeriod.PerformLayout()
        Me.GroupBoxSystemName.ResumeLayout(False)
        Me.GroupBoxSystemName.PerformLayout()
        Me.GroupBoxSelect.ResumeLayout(False)
        Me.GroupBoxSelect.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelSystemName As System.Windows.Forms.Label
    Friend WithEvents TextBoxSystemName As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDataDirectory As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxDataDir As System.Windows.Forms.GroupBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonCreate As System.Windows.Forms.Button
    Friend WithEvents DateTimePickerFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBoxPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxSystemName As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonEmptySystem As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCloneSystem As System.Windows.Forms.RadioButton
    Friend WithEvents ListBoxAccSystems As System.Windows.Forms.ListBox
    Friend WithEvents GroupBoxSelect As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
