<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogSelectCCToView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogSelectCCToView))
        Me.TextBoxCCNumber = New System.Windows.Forms.TextBox()
        Me.ButtonCCenters = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ButtonRDLCReport = New System.Windows.Forms.Button()
        Me.ButtonCancelText = New System.Windows.Forms.Button()
        Me.RadioButtonEntire = New System.Windows.Forms.RadioButton()
        Me.RadioButtonMonth = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPeriod = New System.Windows.Forms.RadioButton()
        Me.ComboBoxMonth = New System.Windows.Forms.ComboBox()
        Me.DateTimePickerFrom = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerTo = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection()
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.LabelCCName = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonDetails = New System.Windows.Forms.Button()
        Me.ButtonRDLReport = New System.Windows.Forms.Button()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.ComboBoxYear = New System.Windows.Forms.ComboBox()
        Me.LabelEntirePeriod = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBoxCCNumber
        '
        Me.TextBoxCCNumber.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TextBoxCCNumber.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        resources.ApplyResources(Me.TextBoxCCNumber, "TextBoxCCNumber")
        Me.TextBoxCCNumber.Name = "TextBoxCCNumber"
        '
        'ButtonCCenters
        '
        resources.ApplyResources(Me.ButtonCCenters, "ButtonCCenters")
        Me.ButtonCCenters.Name = "ButtonCCenters"
        Me.ButtonCCenters.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        resources.ApplyResources(Me.ButtonClose, "ButtonClose")
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ButtonRDLCReport
        '
        resources.ApplyResources(Me.ButtonRDLCReport, "ButtonRDLCReport")
        Me.ButtonRDLCReport.Name = "ButtonRDLCReport"
        Me.ButtonRDLCReport.UseVisualStyleBackColor = True
        '
        'ButtonCancelText
        '
        resources.ApplyResources(Me.ButtonCancelText, "ButtonCancelText")
        Me.ButtonCancelText.Name = "ButtonCancelText"
        Me.ButtonCancelText.UseVisualStyleBackColor = True
        '
        'RadioButtonEntire
        '
        resources.ApplyResources(Me.RadioButtonEntire, "RadioButtonEntire")
        Me.RadioButtonEntire.Name = "RadioButtonEntire"
        Me.RadioButtonEntire.TabStop = True
        Me.RadioButtonEntire.UseVisualStyleBackColor = True
        '
        'RadioButtonMonth
        '
        resources.ApplyResources(Me.RadioButtonMonth, "RadioButtonMonth")
        Me.RadioButtonMonth.Name = "RadioButtonMonth"
        Me.RadioButtonMonth.TabStop = True
        Me.RadioButtonMonth.UseVisualStyleBackColor = True
        '
        'RadioButtonPeriod
        '
        resources.ApplyResources(Me.RadioButtonPeriod, "RadioButtonPeriod")
        Me.RadioButtonPeriod.Name = "RadioButtonPeriod"
        Me.RadioButtonPeriod.TabStop = True
        Me.RadioButtonPeriod.UseVisualStyleBackColor = True
        '
        'ComboBoxMonth
        '
        Me.ComboBoxMonth.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBoxMonth, "ComboBoxMonth")
        Me.ComboBoxMonth.Name = "ComboBoxMonth"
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
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'LabelCCName
        '
        resources.ApplyResources(Me.LabelCCName, "LabelCCName")
        Me.LabelCCName.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelCCName.Name = "LabelCCName"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonDetails)
        Me.GroupBox1.Controls.Add(Me.ButtonRDLReport)
        Me.GroupBox1.Controls.Add(Me.LabelStatus)
        Me.GroupBox1.Controls.Add(Me.ButtonCancelText)
        Me.GroupBox1.Controls.Add(Me.ButtonClose)
        Me.GroupBox1.Controls.Add(Me.LabelCCName)
        Me.GroupBox1.Controls.Add(Me.TextBoxCCNumber)
        Me.GroupBox1.Controls.Add(Me.ButtonCCenters)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'ButtonDetails
        '
        resources.ApplyResources(Me.ButtonDetails, "ButtonDetails")
        Me.ButtonDetails.Name = "ButtonDetails"
        Me.ButtonDetails.UseVisualStyleBackColor = True
        '
        'ButtonRDLReport
        '
        resources.ApplyResources(Me.ButtonRDLReport, "ButtonRDLReport")
        Me.ButtonRDLReport.Name = "ButtonRDLReport"
        Me.ButtonRDLReport.UseVisualStyleBackColor = True
        '
        'LabelStatus
        '
        resources.ApplyResources(Me.LabelStatus, "LabelStatus")
        Me.LabelStatus.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelStatus.Name = "LabelStatus"
        '
        'ComboBoxYear
        '
        Me.ComboBoxYear.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBoxYear, "ComboBoxYear")
        Me.ComboBoxYear.Name = "ComboBoxYear"
        '
        'LabelEntirePeriod
        '
        resources.ApplyResources(Me.LabelEntirePeriod, "LabelEntirePeriod")
        Me.LabelEntirePeriod.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelEntirePeriod.Name = "LabelEntirePeriod"
        '
        'DialogSelectCCToView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonClose
        Me.Controls.Add(Me.LabelEntirePeriod)
        Me.Controls.Add(Me.ComboBoxYear)
        Me.Controls.Add(Me.ButtonRDLCReport)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DateTimePickerTo)
        Me.Controls.Add(Me.DateTimePickerFrom)
        Me.Controls.Add(Me.ComboBoxMonth)
        Me.Controls.Add(Me.RadioButtonPeriod)
        Me.Controls.Add(Me.RadioButtonMonth)
        Me.Controls.Add(Me.RadioButtonEntire)
        Me.Controls.Add(Me.GroupBox1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "DSelectCCToViewLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = My.MySettings.Default.DSelectCCToViewLoc
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogSelectCCToView"
        Me.ShowInTaskbar = False
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBoxCCNumber As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCCenters As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonRDLCReport As System.Windows.Forms.Button
    Friend WithEvents ButtonCancelText As System.Windows.Forms.Button
    Friend WithEvents RadioButtonEntire As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonMonth As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBoxMonth As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePickerFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents LabelCCName As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxYear As System.Windows.Forms.ComboBox
    Friend WithEvents LabelEntirePeriod As System.Windows.Forms.Label
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents ButtonRDLReport As System.Windows.Forms.Button
    Friend WithEvents ButtonDetails As System.Windows.Forms.Button
End Class
