<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogPrintAllAccInOne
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
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogPrintAllAccInOne))
        Me.tempAccBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetAllAccInOne = New AccountPro3000.DataSetAllAccInOne()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.GroupBoxOrient = New System.Windows.Forms.GroupBox()
        Me.LabelP = New System.Windows.Forms.Label()
        Me.LabelL = New System.Windows.Forms.Label()
        Me.ButtonP = New System.Windows.Forms.Button()
        Me.ButtonL = New System.Windows.Forms.Button()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.RadioButtonRange = New System.Windows.Forms.RadioButton()
        Me.ButtonPreview = New System.Windows.Forms.Button()
        Me.RadioButtonAll = New System.Windows.Forms.RadioButton()
        Me.ButtonClear = New System.Windows.Forms.Button()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection()
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tempAccTableAdapter = New AccountPro3000.DataSetAllAccInOneTableAdapters.tempAccTableAdapter()
        CType(Me.tempAccBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetAllAccInOne, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBoxOrient.SuspendLayout()
        Me.SuspendLayout()
        '
        'tempAccBindingSource
        '
        Me.tempAccBindingSource.DataMember = "tempAcc"
        Me.tempAccBindingSource.DataSource = Me.DataSetAllAccInOne
        '
        'DataSetAllAccInOne
        '
        Me.DataSetAllAccInOne.DataSetName = "DataSetAllAccInOne"
        Me.DataSetAllAccInOne.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonPrint)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonClose)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBoxOrient)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckedListBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.RadioButtonRange)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonPreview)
        Me.SplitContainer1.Panel1.Controls.Add(Me.RadioButtonAll)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonClear)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ReportViewer1)
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Image = My.Resources.Resources.PrintHS
        resources.ApplyResources(Me.ButtonPrint, "ButtonPrint")
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ToolTip1.SetToolTip(Me.ButtonPrint, resources.GetString("ButtonPrint.ToolTip"))
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        resources.ApplyResources(Me.ButtonClose, "ButtonClose")
        Me.ButtonClose.Name = "ButtonClose"
        Me.ToolTip1.SetToolTip(Me.ButtonClose, resources.GetString("ButtonClose.ToolTip"))
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'GroupBoxOrient
        '
        Me.GroupBoxOrient.Controls.Add(Me.LabelP)
        Me.GroupBoxOrient.Controls.Add(Me.LabelL)
        Me.GroupBoxOrient.Controls.Add(Me.ButtonP)
        Me.GroupBoxOrient.Controls.Add(Me.ButtonL)
        resources.ApplyResources(Me.GroupBoxOrient, "GroupBoxOrient")
        Me.GroupBoxOrient.Name = "GroupBoxOrient"
        Me.GroupBoxOrient.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBoxOrient, resources.GetString("GroupBoxOrient.ToolTip"))
        '
        'LabelP
        '
        resources.ApplyResources(Me.LabelP, "LabelP")
        Me.LabelP.Name = "LabelP"
        Me.ToolTip1.SetToolTip(Me.LabelP, resources.GetString("LabelP.ToolTip"))
        '
        'LabelL
        '
        resources.ApplyResources(Me.LabelL, "LabelL")
        Me.LabelL.Name = "LabelL"
        Me.ToolTip1.SetToolTip(Me.LabelL, resources.GetString("LabelL.ToolTip"))
        '
        'ButtonP
        '
        resources.ApplyResources(Me.ButtonP, "ButtonP")
        Me.ButtonP.ForeColor = System.Drawing.Color.RoyalBlue
        Me.ButtonP.Name = "ButtonP"
        Me.ButtonP.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ButtonP, resources.GetString("ButtonP.ToolTip"))
        Me.ButtonP.UseVisualStyleBackColor = True
        '
        'ButtonL
        '
        resources.ApplyResources(Me.ButtonL, "ButtonL")
        Me.ButtonL.ForeColor = System.Drawing.Color.RoyalBlue
        Me.ButtonL.Name = "ButtonL"
        Me.ToolTip1.SetToolTip(Me.ButtonL, resources.GetString("ButtonL.ToolTip"))
        Me.ButtonL.UseVisualStyleBackColor = True
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.FormattingEnabled = True
        resources.ApplyResources(Me.CheckedListBox1, "CheckedListBox1")
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.ToolTip1.SetToolTip(Me.CheckedListBox1, resources.GetString("CheckedListBox1.ToolTip"))
        '
        'RadioButtonRange
        '
        resources.ApplyResources(Me.RadioButtonRange, "RadioButtonRange")
        Me.RadioButtonRange.Name = "RadioButtonRange"
        Me.ToolTip1.SetToolTip(Me.RadioButtonRange, resources.GetString("RadioButtonRange.ToolTip"))
        Me.RadioButtonRange.UseVisualStyleBackColor = True
        '
        'ButtonPreview
        '
        resources.ApplyResources(Me.ButtonPreview, "ButtonPreview")
        Me.ButtonPreview.Name = "ButtonPreview"
        Me.ToolTip1.SetToolTip(Me.ButtonPreview, resources.GetString("ButtonPreview.ToolTip"))
        Me.ButtonPreview.UseVisualStyleBackColor = True
        '
        'RadioButtonAll
        '
        resources.ApplyResources(Me.RadioButtonAll, "RadioButtonAll")
        Me.RadioButtonAll.Name = "RadioButtonAll"
        Me.ToolTip1.SetToolTip(Me.RadioButtonAll, resources.GetString("RadioButtonAll.ToolTip"))
        Me.RadioButtonAll.UseVisualStyleBackColor = True
        '
        'ButtonClear
        '
        Me.ButtonClear.Image = My.Resources.Resources.DeleteHS
        resources.ApplyResources(Me.ButtonClear, "ButtonClear")
        Me.ButtonClear.Name = "ButtonClear"
        Me.ToolTip1.SetToolTip(Me.ButtonClear, resources.GetString("ButtonClear.ToolTip"))
        Me.ButtonClear.UseVisualStyleBackColor = True
        '
        'ReportViewer1
        '
        resources.ApplyResources(Me.ReportViewer1, "ReportViewer1")
        ReportDataSource1.Name = "DataSetAllAccInOne_tempAcc"
        ReportDataSource1.Value = Me.tempAccBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.DisplayName = "AllAccounts"
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = ""
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'tempAccTableAdapter
        '
        Me.tempAccTableAdapter.ClearBeforeFill = True
        '
        'DialogPrintAllAccInOne
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "DPrintAllAccInOneLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Location = My.MySettings.Default.DPrintAllAccInOneLoc
        Me.Name = "DialogPrintAllAccInOne"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        CType(Me.tempAccBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetAllAccInOne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBoxOrient.ResumeLayout(False)
        Me.GroupBoxOrient.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents ButtonPreview As System.Windows.Forms.Button
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
    Friend WithEvents RadioButtonAll As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRange As System.Windows.Forms.RadioButton
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents tempAccBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataSetAllAccInOne As AccountPro3000.DataSetAllAccInOne
    Friend WithEvents tempAccTableAdapter As AccountPro3000.DataSetAllAccInOneTableAdapters.tempAccTableAdapter
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBoxOrient As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonP As System.Windows.Forms.Button
    Friend WithEvents ButtonL As System.Windows.Forms.Button
    Friend WithEvents LabelP As System.Windows.Forms.Label
    Friend WithEvents LabelL As System.Windows.Forms.Label
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
