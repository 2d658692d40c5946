<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogSelectAccountToView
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxAccountNumber = New System.Windows.Forms.TextBox
        Me.ButtonCancelText = New System.Windows.Forms.Button
        Me.LabelAccountName = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButtonEntire = New System.Windows.Forms.RadioButton
        Me.LabelEntirePeriod = New System.Windows.Forms.Label
        Me.RadioButtonMonth = New System.Windows.Forms.RadioButton
        Me.ComboBoxMonth = New System.Windows.Forms.ComboBox
        Me.RadioButtonPeriod = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.DateTimePickerFrom = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.DateTimePickerTo = New System.Windows.Forms.DateTimePicker
        Me.CheckBoxFC = New System.Windows.Forms.CheckBox
        Me.ButtonView = New System.Windows.Forms.Button
        Me.ButtonRDLReport = New System.Windows.Forms.Button
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBoxAccountNumber)
        Me.GroupBox1.Controls.Add(Me.ButtonCancelText)
        Me.GroupBox1.Controls.Add(Me.LabelAccountName)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(420, 80)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 0
        '
        'TextBoxAccountNumber
        '
        Me.TextBoxAccountNumber.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TextBoxAccountNumber.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TextBoxAccountNumber.Location = New System.Drawing.Point(120, 22)
        Me.TextBoxAccountNumber.Name = "TextBoxAccountNumber"
        Me.TextBoxAccountNumber.Size = New System.Drawing.Size(250, 20)
        Me.TextBoxAccountNumber.TabIndex = 1
        '
        'ButtonCancelText
        '
        Me.ButtonCancelText.Location = New System.Drawing.Point(376, 20)
        Me.ButtonCancelText.Name = "ButtonCancelText"
        Me.ButtonCancelText.Size = New System.Drawing.Size(30, 23)
        Me.ButtonCancelText.TabIndex = 2
        Me.ButtonCancelText.TabStop = False
        Me.ButtonCancelText.Text = "X"
        Me.ButtonCancelText.UseVisualStyleBackColor = True
        '
        'LabelAccountName
        '
        Me.LabelAccountName.AutoEllipsis = True
        Me.LabelAccountName.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelAccountName.Location = New System.Drawing.Point(120, 50)
        Me.LabelAccountName.Name = "LabelAccountName"
        Me.LabelAccountName.Size = New System.Drawing.Size(286, 18)
        Me.LabelAccountName.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButtonEntire)
        Me.GroupBox2.Controls.Add(Me.LabelEntirePeriod)
        Me.GroupBox2.Controls.Add(Me.RadioButtonMonth)
        Me.GroupBox2.Controls.Add(Me.ComboBoxMonth)
        Me.GroupBox2.Controls.Add(Me.RadioButtonPeriod)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.DateTimePickerFrom)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.DateTimePickerTo)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(420, 124)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'RadioButtonEntire
        '
        Me.RadioButtonEntire.Location = New System.Drawing.Point(12, 20)
        Me.RadioButtonEntire.Name = "RadioButtonEntire"
        Me.RadioButtonEntire.Size = New System.Drawing.Size(150, 22)
        Me.RadioButtonEntire.TabIndex = 0
        Me.RadioButtonEntire.TabStop = True
        Me.RadioButtonEntire.UseVisualStyleBackColor = True
        '
        'LabelEntirePeriod
        '
        Me.LabelEntirePeriod.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelEntirePeriod.Location = New System.Drawing.Point(170, 24)
        Me.LabelEntirePeriod.Name = "LabelEntirePeriod"
        Me.LabelEntirePeriod.Size = New System.Drawing.Size(236, 18)
        Me.LabelEntirePeriod.TabIndex = 1
        '
        'RadioButtonMonth
        '
        Me.RadioButtonMonth.Location = New System.Drawing.Point(12, 52)
        Me.RadioButtonMonth.Name = "RadioButtonMonth"
        Me.RadioButtonMonth.Size = New System.Drawing.Size(150, 22)
        Me.RadioButtonMonth.TabIndex = 2
        Me.RadioButtonMonth.TabStop = True
        Me.RadioButtonMonth.UseVisualStyleBackColor = True
        '
        'ComboBoxMonth
        '
        Me.ComboBoxMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMonth.FormattingEnabled = True
        Me.ComboBoxMonth.Location = New System.Drawing.Point(170, 52)
        Me.ComboBoxMonth.Name = "ComboBoxMonth"
        Me.ComboBoxMonth.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxMonth.TabIndex = 3
        '
        'RadioButtonPeriod
        '
        Me.RadioButtonPeriod.Location = New System.Drawing.Point(12, 86)
        Me.RadioButtonPeriod.Name = "RadioButtonPeriod"
        Me.RadioButtonPeriod.Size = New System.Drawing.Size(100, 22)
        Me.RadioButtonPeriod.TabIndex = 4
        Me.RadioButtonPeriod.TabStop = True
        Me.RadioButtonPeriod.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(112, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 18)
        Me.Label2.TabIndex = 5
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DateTimePickerFrom
        '
        Me.DateTimePickerFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerFrom.Location = New System.Drawing.Point(170, 86)
        Me.DateTimePickerFrom.Name = "DateTimePickerFrom"
        Me.DateTimePickerFrom.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePickerFrom.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(272, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 18)
        Me.Label3.TabIndex = 7
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DateTimePickerTo
        '
        Me.DateTimePickerTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerTo.Location = New System.Drawing.Point(304, 86)
        Me.DateTimePickerTo.Name = "DateTimePickerTo"
        Me.DateTimePickerTo.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePickerTo.TabIndex = 8
        '
        'CheckBoxFC
        '
        Me.CheckBoxFC.Enabled = False
        Me.CheckBoxFC.Location = New System.Drawing.Point(24, 228)
        Me.CheckBoxFC.Name = "CheckBoxFC"
        Me.CheckBoxFC.Size = New System.Drawing.Size(400, 22)
        Me.CheckBoxFC.TabIndex = 2
        Me.CheckBoxFC.UseVisualStyleBackColor = True
        '
        'ButtonView
        '
        Me.ButtonView.Location = New System.Drawing.Point(12, 262)
        Me.ButtonView.Name = "ButtonView"
        Me.ButtonView.Size = New System.Drawing.Size(130, 28)
        Me.ButtonView.TabIndex = 3
        Me.ButtonView.UseVisualStyleBackColor = True
        '
        'ButtonRDLReport
        '
        Me.ButtonRDLReport.Location = New System.Drawing.Point(157, 262)
        Me.ButtonRDLReport.Name = "ButtonRDLReport"
        Me.ButtonRDLReport.Size = New System.Drawing.Size(130, 28)
        Me.ButtonRDLReport.TabIndex = 4
        Me.ButtonRDLReport.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonClose.Location = New System.Drawing.Point(302, 262)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(130, 28)
        Me.ButtonClose.TabIndex = 5
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'DialogSelectAccountToView
        '
        Me.AcceptButton = Me.ButtonView
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonClose
        Me.ClientSize = New System.Drawing.Size(444, 302)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.CheckBoxFC)
        Me.Controls.Add(Me.ButtonView)
        Me.Controls.Add(Me.ButtonRDLReport)
        Me.Controls.Add(Me.ButtonClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogSelectAccountToView"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCancelText As System.Windows.Forms.Button
    Friend WithEvents LabelAccountName As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonEntire As System.Windows.Forms.RadioButton
    Friend WithEvents LabelEntirePeriod As System.Windows.Forms.Label
    Friend WithEvents RadioButtonMonth As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBoxMonth As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButtonPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBoxFC As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonView As System.Windows.Forms.Button
    Friend WithEvents ButtonRDLReport As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
End Class
