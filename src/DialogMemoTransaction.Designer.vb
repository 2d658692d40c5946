<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogMemoTransaction
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogMemoTransaction))
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.RichTextBoxMemoTrans = New System.Windows.Forms.RichTextBox
        Me.ButtonDelete = New System.Windows.Forms.Button
        Me.CheckBoxGeneral = New System.Windows.Forms.CheckBox
        Me.CheckBoxReceivable = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LabelP = New System.Windows.Forms.Label
        Me.LabelR = New System.Windows.Forms.Label
        Me.LabelG = New System.Windows.Forms.Label
        Me.CheckBoxPayable = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.AccessibleDescription = Nothing
        Me.OK_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.BackgroundImage = Nothing
        Me.OK_Button.Font = Nothing
        Me.OK_Button.Name = "OK_Button"
        Me.ToolTip1.SetToolTip(Me.OK_Button, resources.GetString("OK_Button.ToolTip"))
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
        'RichTextBoxMemoTrans
        '
        Me.RichTextBoxMemoTrans.AccessibleDescription = Nothing
        Me.RichTextBoxMemoTrans.AccessibleName = Nothing
        resources.ApplyResources(Me.RichTextBoxMemoTrans, "RichTextBoxMemoTrans")
        Me.RichTextBoxMemoTrans.BackgroundImage = Nothing
        Me.RichTextBoxMemoTrans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RichTextBoxMemoTrans.EnableAutoDragDrop = True
        Me.RichTextBoxMemoTrans.Font = Nothing
        Me.RichTextBoxMemoTrans.Name = "RichTextBoxMemoTrans"
        Me.ToolTip1.SetToolTip(Me.RichTextBoxMemoTrans, resources.GetString("RichTextBoxMemoTrans.ToolTip"))
        '
        'ButtonDelete
        '
        Me.ButtonDelete.AccessibleDescription = Nothing
        Me.ButtonDelete.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonDelete, "ButtonDelete")
        Me.ButtonDelete.BackgroundImage = Nothing
        Me.ButtonDelete.Font = Nothing
        Me.ButtonDelete.Image = My.Resources.Resources.DeleteHS
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ToolTip1.SetToolTip(Me.ButtonDelete, resources.GetString("ButtonDelete.ToolTip"))
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'CheckBoxGeneral
        '
        Me.CheckBoxGeneral.AccessibleDescription = Nothing
        Me.CheckBoxGeneral.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBoxGeneral, "CheckBoxGeneral")
        Me.CheckBoxGeneral.BackgroundImage = Nothing
        Me.CheckBoxGeneral.Font = Nothing
        Me.CheckBoxGeneral.Name = "CheckBoxGeneral"
        Me.ToolTip1.SetToolTip(Me.CheckBoxGeneral, resources.GetString("CheckBoxGeneral.ToolTip"))
        Me.CheckBoxGeneral.UseVisualStyleBackColor = True
        '
        'CheckBoxReceivable
        '
        Me.CheckBoxReceivable.AccessibleDescription = Nothing
        Me.CheckBoxReceivable.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBoxReceivable, "CheckBoxReceivable")
        Me.CheckBoxReceivable.BackgroundImage = Nothing
        Me.CheckBoxReceivable.Font = Nothing
        Me.CheckBoxReceivable.Name = "CheckBoxReceivable"
        Me.ToolTip1.SetToolTip(Me.CheckBoxReceivable, resources.GetString("CheckBoxReceivable.ToolTip"))
        Me.CheckBoxReceivable.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.LabelP)
        Me.GroupBox1.Controls.Add(Me.LabelR)
        Me.GroupBox1.Controls.Add(Me.LabelG)
        Me.GroupBox1.Controls.Add(Me.CheckBoxPayable)
        Me.GroupBox1.Controls.Add(Me.CheckBoxGeneral)
        Me.GroupBox1.Controls.Add(Me.CheckBoxReceivable)
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'LabelP
        '
        Me.LabelP.AccessibleDescription = Nothing
        Me.LabelP.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelP, "LabelP")
        Me.LabelP.Font = Nothing
        Me.LabelP.ForeColor = System.Drawing.Color.Navy
        Me.LabelP.Name = "LabelP"
        Me.ToolTip1.SetToolTip(Me.LabelP, resources.GetString("LabelP.ToolTip"))
        '
        'LabelR
        '
        Me.LabelR.AccessibleDescription = Nothing
        Me.LabelR.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelR, "LabelR")
        Me.LabelR.Font = Nothing
        Me.LabelR.ForeColor = System.Drawing.Color.Navy
        Me.LabelR.Name = "LabelR"
        Me.ToolTip1.SetToolTip(Me.LabelR, resources.GetString("LabelR.ToolTip"))
        '
        'LabelG
        '
        Me.LabelG.AccessibleDescription = Nothing
        Me.LabelG.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelG, "LabelG")
        Me.LabelG.Font = Nothing
        Me.LabelG.ForeColor = System.Drawing.Color.Navy
        Me.LabelG.Name = "LabelG"
        Me.ToolTip1.SetToolTip(Me.LabelG, resources.GetString("LabelG.ToolTip"))
        '
        'CheckBoxPayable
        '
        Me.CheckBoxPayable.AccessibleDescription = Nothing
        Me.CheckBoxPayable.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBoxPayable, "CheckBoxPayable")
        Me.CheckBoxPayable.BackgroundImage = Nothing
        Me.CheckBoxPayable.Font = Nothing
        Me.CheckBoxPayable.Name = "CheckBoxPayable"
        Me.ToolTip1.SetToolTip(Me.CheckBoxPayable, resources.GetString("CheckBoxPayable.ToolTip"))
        Me.CheckBoxPayable.UseVisualStyleBackColor = True
        '
        'DialogMemoTransaction
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.RichTextBoxMemoTrans)
        Me.Controls.Add(Me.GroupBox1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "MemoTransLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = My.MySettings.Default.MemoTransLoc
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogMemoTransaction"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents RichTextBoxMemoTrans As System.Windows.Forms.RichTextBox
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents CheckBoxGeneral As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxReceivable As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxPayable As System.Windows.Forms.CheckBox
    Friend WithEvents LabelP As System.Windows.Forms.Label
    Friend WithEvents LabelR As System.Windows.Forms.Label
    Friend WithEvents LabelG As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
