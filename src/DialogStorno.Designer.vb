<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogStorno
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogStorno))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.DateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.AmountTextBox = New System.Windows.Forms.TextBox()
        Me.DebitAccountTextBox = New System.Windows.Forms.TextBox()
        Me.CreditAccountTextBox = New System.Windows.Forms.TextBox()
        Me.VoucherTextBox = New System.Windows.Forms.TextBox()
        Me.CCTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.RichTextBoxMemo = New System.Windows.Forms.RichTextBox()
        Me.LabelMemo = New System.Windows.Forms.Label()
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection()
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.GroupBoxMethod = New System.Windows.Forms.GroupBox()
        Me.RadioButtonReverse = New System.Windows.Forms.RadioButton()
        Me.RadioButtonNegative = New System.Windows.Forms.RadioButton()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBoxMsg = New System.Windows.Forms.CheckBox()
        Me.LabelDelete = New System.Windows.Forms.Label()
        Me.GroupBoxMethod.SuspendLayout()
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
        'DateTimePicker
        '
        Me.DateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePicker, "DateTimePicker")
        Me.DateTimePicker.Name = "DateTimePicker"
        '
        'DescriptionTextBox
        '
        resources.ApplyResources(Me.DescriptionTextBox, "DescriptionTextBox")
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        '
        'AmountTextBox
        '
        resources.ApplyResources(Me.AmountTextBox, "AmountTextBox")
        Me.AmountTextBox.Name = "AmountTextBox"
        Me.AmountTextBox.ReadOnly = True
        '
        'DebitAccountTextBox
        '
        resources.ApplyResources(Me.DebitAccountTextBox, "DebitAccountTextBox")
        Me.DebitAccountTextBox.Name = "DebitAccountTextBox"
        Me.DebitAccountTextBox.ReadOnly = True
        '
        'CreditAccountTextBox
        '
        resources.ApplyResources(Me.CreditAccountTextBox, "CreditAccountTextBox")
        Me.CreditAccountTextBox.Name = "CreditAccountTextBox"
        Me.CreditAccountTextBox.ReadOnly = True
        '
        'VoucherTextBox
        '
        resources.ApplyResources(Me.VoucherTextBox, "VoucherTextBox")
        Me.VoucherTextBox.Name = "VoucherTextBox"
        '
        'CCTextBox
        '
        resources.ApplyResources(Me.CCTextBox, "CCTextBox")
        Me.CCTextBox.Name = "CCTextBox"
        Me.CCTextBox.ReadOnly = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'RichTextBoxMemo
        '
        resources.ApplyResources(Me.RichTextBoxMemo, "RichTextBoxMemo")
        Me.RichTextBoxMemo.Name = "RichTextBoxMemo"
        '
        'LabelMemo
        '
        resources.ApplyResources(Me.LabelMemo, "LabelMemo")
        Me.LabelMemo.Name = "LabelMemo"
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'GroupBoxMethod
        '
        Me.GroupBoxMethod.Controls.Add(Me.RadioButtonReverse)
        Me.GroupBoxMethod.Controls.Add(Me.RadioButtonNegative)
        resources.ApplyResources(Me.GroupBoxMethod, "GroupBoxMethod")
        Me.GroupBoxMethod.Name = "GroupBoxMethod"
        Me.GroupBoxMethod.TabStop = False
        '
        'RadioButtonReverse
        '
        resources.ApplyResources(Me.RadioButtonReverse, "RadioButtonReverse")
        Me.RadioButtonReverse.Name = "RadioButtonReverse"
        Me.RadioButtonReverse.UseVisualStyleBackColor = True
        '
        'RadioButtonNegative
        '
        resources.ApplyResources(Me.RadioButtonNegative, "RadioButtonNegative")
        Me.RadioButtonNegative.Checked = My.MySettings.Default.ReverseNegative
        Me.RadioButtonNegative.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ReverseNegative", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadioButtonNegative.Name = "RadioButtonNegative"
        Me.RadioButtonNegative.TabStop = True
        Me.RadioButtonNegative.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ButtonDelete, "ButtonDelete")
        Me.ButtonDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDelete.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.ButtonDelete.ForeColor = System.Drawing.SystemColors.Control
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ButtonDelete, resources.GetString("ButtonDelete.ToolTip"))
        Me.ButtonDelete.UseVisualStyleBackColor = False
        '
        'CheckBoxMsg
        '
        Me.CheckBoxMsg.Checked = My.MySettings.Default.UpdateMsg
        Me.CheckBoxMsg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxMsg.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "UpdateMsg", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.CheckBoxMsg, "CheckBoxMsg")
        Me.CheckBoxMsg.Name = "CheckBoxMsg"
        Me.ToolTip1.SetToolTip(Me.CheckBoxMsg, resources.GetString("CheckBoxMsg.ToolTip"))
        Me.CheckBoxMsg.UseVisualStyleBackColor = True
        '
        'LabelDelete
        '
        resources.ApplyResources(Me.LabelDelete, "LabelDelete")
        Me.LabelDelete.Name = "LabelDelete"
        '
        'DialogStorno
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.LabelDelete)
        Me.Controls.Add(Me.CheckBoxMsg)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.GroupBoxMethod)
        Me.Controls.Add(Me.LabelMemo)
        Me.Controls.Add(Me.RichTextBoxMemo)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CCTextBox)
        Me.Controls.Add(Me.VoucherTextBox)
        Me.Controls.Add(Me.CreditAccountTextBox)
        Me.Controls.Add(Me.DebitAccountTextBox)
        Me.Controls.Add(Me.AmountTextBox)
        Me.Controls.Add(Me.DescriptionTextBox)
        Me.Controls.Add(Me.DateTimePicker)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogStorno"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.GroupBoxMethod.ResumeLayout(False)
        Me.GroupBoxMethod.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents DescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DebitAccountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CreditAccountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VoucherTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CCTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RichTextBoxMemo As System.Windows.Forms.RichTextBox
    Friend WithEvents LabelMemo As System.Windows.Forms.Label
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents GroupBoxMethod As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonReverse As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonNegative As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBoxMsg As System.Windows.Forms.CheckBox
    Friend WithEvents LabelDelete As System.Windows.Forms.Label

End Class
