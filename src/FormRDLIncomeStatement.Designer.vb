<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRDLIncomeStatement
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormRDLIncomeStatement))
        Me.DateTimePickerIncome = New System.Windows.Forms.DateTimePicker
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ComboBoxZoom = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ButtonSave = New System.Windows.Forms.ToolStripDropDownButton
        Me.PDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XPSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XLSXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RTFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ButtonSearch = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.SplitButtonPrint = New System.Windows.Forms.ToolStripSplitButton
        Me.PrintDialogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ButtonLevel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ButtonZeroValues = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.DataSetChartAccounts1 = New AccountPro3000.DataSetChartAccounts
        Me.RdlViewerIncome = New fyiReporting.RdlViewer.RdlViewer
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataSetChartAccounts1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DateTimePickerIncome
        '
        Me.DateTimePickerIncome.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePickerIncome, "DateTimePickerIncome")
        Me.DateTimePickerIncome.Name = "DateTimePickerIncome"
        Me.DateTimePickerIncome.Value = New Date(2008, 11, 6, 0, 0, 0, 0)
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.silverbar
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComboBoxZoom, Me.ToolStripSeparator2, Me.ButtonSave, Me.ToolStripSeparator3, Me.ButtonSearch, Me.ToolStripSeparator4, Me.SplitButtonPrint, Me.ToolStripSeparator5, Me.ToolStripSeparator7, Me.ToolStripButtonRefresh, Me.ToolStripSeparator6, Me.ButtonLevel, Me.ToolStripSeparator1, Me.ButtonZeroValues, Me.ToolStripSeparator10, Me.ToolStripButtonClose, Me.ToolStripSeparator9})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ComboBoxZoom
        '
        resources.ApplyResources(Me.ComboBoxZoom, "ComboBoxZoom")
        Me.ComboBoxZoom.Items.AddRange(New Object() {resources.GetString("ComboBoxZoom.Items"), resources.GetString("ComboBoxZoom.Items1"), resources.GetString("ComboBoxZoom.Items2"), resources.GetString("ComboBoxZoom.Items3"), resources.GetString("ComboBoxZoom.Items4"), resources.GetString("ComboBoxZoom.Items5"), resources.GetString("ComboBoxZoom.Items6"), resources.GetString("ComboBoxZoom.Items7"), resources.GetString("ComboBoxZoom.Items8")})
        Me.ComboBoxZoom.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.ComboBoxZoom.Name = "ComboBoxZoom"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'ButtonSave
        '
        resources.ApplyResources(Me.ButtonSave, "ButtonSave")
        Me.ButtonSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonSave.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PDFToolStripMenuItem, Me.CSVToolStripMenuItem, Me.HTMLToolStripMenuItem, Me.XMLToolStripMenuItem, Me.XPSToolStripMenuItem, Me.XLSXToolStripMenuItem, Me.RTFToolStripMenuItem})
        Me.ButtonSave.Image = My.Resources.Resources.Save1632ico
        Me.ButtonSave.Name = "ButtonSave"
        '
        'PDFToolStripMenuItem
        '
        Me.PDFToolStripMenuItem.Name = "PDFToolStripMenuItem"
        resources.ApplyResources(Me.PDFToolStripMenuItem, "PDFToolStripMenuItem")
        '
        'CSVToolStripMenuItem
        '
        Me.CSVToolStripMenuItem.Name = "CSVToolStripMenuItem"
        resources.ApplyResources(Me.CSVToolStripMenuItem, "CSVToolStripMenuItem")
        '
        'HTMLToolStripMenuItem
        '
        Me.HTMLToolStripMenuItem.Name = "HTMLToolStripMenuItem"
        resources.ApplyResources(Me.HTMLToolStripMenuItem, "HTMLToolStripMenuItem")
        '
        'XMLToolStripMenuItem
        '
        Me.XMLToolStripMenuItem.Name = "XMLToolStripMenuItem"
        resources.ApplyResources(Me.XMLToolStripMenuItem, "XMLToolStripMenuItem")
        '
        'XPSToolStripMenuItem
        '
        Me.XPSToolStripMenuItem.Name = "XPSToolStripMenuItem"
        resources.ApplyResources(Me.XPSToolStripMenuItem, "XPSToolStripMenuItem")
        '
        'XLSXToolStripMenuItem
        '
        Me.XLSXToolStripMenuItem.Name = "XLSXToolStripMenuItem"
        resources.ApplyResources(Me.XLSXToolStripMenuItem, "XLSXToolStripMenuItem")
        '
        'RTFToolStripMenuItem
        '
        Me.RTFToolStripMenuItem.Name = "RTFToolStripMenuItem"
        resources.ApplyResources(Me.RTFToolStripMenuItem, "RTFToolStripMenuItem")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'ButtonSearch
        '
        resources.ApplyResources(Me.ButtonSearch, "ButtonSearch")
        Me.ButtonSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonSearch.Image = My.Resources.Resources.lupeklein
        Me.ButtonSearch.Name = "ButtonSearch"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'SplitButtonPrint
        '
        resources.ApplyResources(Me.SplitButtonPrint, "SplitButtonPrint")
        Me.SplitButtonPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SplitButtonPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintDialogToolStripMenuItem, Me.PrintToolStripMenuItem})
        Me.SplitButtonPrint.Image = My.Resources.Resources.PrintHS
        Me.SplitButtonPrint.Name = "SplitButtonPrint"
        '
        'PrintDialogToolStripMenuItem
        '
        Me.PrintDialogToolStripMenuItem.Image = My.Resources.Resources.PrintSetupHS
        Me.PrintDialogToolStripMenuItem.Name = "PrintDialogToolStripMenuItem"
        resources.ApplyResources(Me.PrintDialogToolStripMenuItem, "PrintDialogToolStripMenuItem")
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = My.Resources.Resources.PrintHS
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        resources.ApplyResources(Me.PrintToolStripMenuItem, "PrintToolStripMenuItem")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Margin = New System.Windows.Forms.Padding(0, 0, 110, 0)
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'ToolStripButtonRefresh
        '
        resources.ApplyResources(Me.ToolStripButtonRefresh, "ToolStripButtonRefresh")
        Me.ToolStripButtonRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonRefresh.Image = My.Resources.Resources.SychronizeListHS
        Me.ToolStripButtonRefresh.Name = "ToolStripButtonRefresh"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'ButtonLevel
        '
        resources.ApplyResources(Me.ButtonLevel, "ButtonLevel")
        Me.ButtonLevel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButtonLevel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonLevel.Name = "ButtonLevel"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ButtonZeroValues
        '
        resources.ApplyResources(Me.ButtonZeroValues, "ButtonZeroValues")
        Me.ButtonZeroValues.CheckOnClick = True
        Me.ButtonZeroValues.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButtonZeroValues.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonZeroValues.Name = "ButtonZeroValues"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'ToolStripButtonClose
        '
        resources.ApplyResources(Me.ToolStripButtonClose, "ToolStripButtonClose")
        Me.ToolStripButtonClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripButtonClose.Name = "ToolStripButtonClose"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'DataSetChartAccounts1
        '
        Me.DataSetChartAccounts1.DataSetName = "DataSetChartAccounts"
        Me.DataSetChartAccounts1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RdlViewerIncome
        '
        resources.ApplyResources(Me.RdlViewerIncome, "RdlViewerIncome")
        Me.RdlViewerIncome.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdlViewerIncome.Folder = Nothing
        Me.RdlViewerIncome.HighlightAll = False
        Me.RdlViewerIncome.HighlightAllColor = System.Drawing.Color.Black
        Me.RdlViewerIncome.HighlightCaseSensitive = False
        Me.RdlViewerIncome.HighlightItemColor = System.Drawing.Color.DarkRed
        Me.RdlViewerIncome.HighlightPageItem = Nothing
        Me.RdlViewerIncome.HighlightText = Nothing
        Me.RdlViewerIncome.Name = "RdlViewerIncome"
        Me.RdlViewerIncome.PageCurrent = 1
        Me.RdlViewerIncome.Parameters = Nothing
        Me.RdlViewerIncome.ReportName = Nothing
        Me.RdlViewerIncome.ScrollMode = fyiReporting.RdlViewer.ScrollModeEnum.Continuous
        Me.RdlViewerIncome.SelectTool = False
        Me.RdlViewerIncome.ShowFindPanel = False
        Me.RdlViewerIncome.ShowParameterPanel = False
        Me.RdlViewerIncome.ShowWaitDialog = False
        Me.RdlViewerIncome.SourceFile = Nothing
        Me.RdlViewerIncome.SourceRdl = Nothing
        Me.RdlViewerIncome.UseTrueMargins = True
        Me.RdlViewerIncome.Zoom = 0.8818289!
        Me.RdlViewerIncome.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.FitWidth
        '
        'FormRDLIncomeStatement
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.RdlViewerIncome)
        Me.Controls.Add(Me.DateTimePickerIncome)
        Me.Controls.Add(Me.ToolStrip1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "IncomeStatementLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Location = My.MySettings.Default.IncomeStatementLoc
        Me.Name = "FormRDLIncomeStatement"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataSetChartAccounts1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DateTimePickerIncome As System.Windows.Forms.DateTimePicker
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ComboBoxZoom As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonSave As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents DataSetChartAccounts1 As AccountPro3000.DataSetChartAccounts
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CSVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonZeroValues As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonLevel As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitButtonPrint As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents PrintDialogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XPSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RdlViewerIncome As fyiReporting.RdlViewer.RdlViewer
    Friend WithEvents XLSXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButtonRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RTFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolStripButtonClose As System.Windows.Forms.ToolStripButton
End Class
