<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRDLJournal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormRDLJournal))
        Me.RdlViewerJournal = New fyiReporting.RdlViewer.RdlViewer()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.PDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XPSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XLSXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RTFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitButtonPrint = New System.Windows.Forms.ToolStripSplitButton()
        Me.PrintDialogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RdlViewerJournal
        '
        resources.ApplyResources(Me.RdlViewerJournal, "RdlViewerJournal")
        Me.RdlViewerJournal.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdlViewerJournal.Folder = Nothing
        Me.RdlViewerJournal.HighlightAll = False
        Me.RdlViewerJournal.HighlightAllColor = System.Drawing.Color.Black
        Me.RdlViewerJournal.HighlightCaseSensitive = False
        Me.RdlViewerJournal.HighlightItemColor = System.Drawing.Color.DarkRed
        Me.RdlViewerJournal.HighlightPageItem = Nothing
        Me.RdlViewerJournal.HighlightText = Nothing
        Me.RdlViewerJournal.Name = "RdlViewerJournal"
        Me.RdlViewerJournal.PageCurrent = 1
        Me.RdlViewerJournal.Parameters = Nothing
        Me.RdlViewerJournal.ReportName = Nothing
        Me.RdlViewerJournal.ScrollMode = fyiReporting.RdlViewer.ScrollModeEnum.Continuous
        Me.RdlViewerJournal.SelectTool = False
        Me.RdlViewerJournal.ShowFindPanel = False
        Me.RdlViewerJournal.ShowParameterPanel = False
        Me.RdlViewerJournal.ShowWaitDialog = False
        Me.RdlViewerJournal.SourceFile = Nothing
        Me.RdlViewerJournal.SourceRdl = Nothing
        Me.RdlViewerJournal.UseTrueMargins = True
        Me.RdlViewerJournal.Zoom = 1.119199!
        Me.RdlViewerJournal.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.PageWidth
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        resources.ApplyResources(Me.toolStripSeparator, "toolStripSeparator")
        '
        'ToolStripComboBox1
        '
        resources.ApplyResources(Me.ToolStripComboBox1, "ToolStripComboBox1")
        Me.ToolStripComboBox1.Items.AddRange(New Object() {resources.GetString("ToolStripComboBox1.Items"), resources.GetString("ToolStripComboBox1.Items1"), resources.GetString("ToolStripComboBox1.Items2"), resources.GetString("ToolStripComboBox1.Items3"), resources.GetString("ToolStripComboBox1.Items4"), resources.GetString("ToolStripComboBox1.Items5"), resources.GetString("ToolStripComboBox1.Items6"), resources.GetString("ToolStripComboBox1.Items7"), resources.GetString("ToolStripComboBox1.Items8")})
        Me.ToolStripComboBox1.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.silverbar
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox1, Me.toolStripSeparator, Me.ToolStripDropDownButton1, Me.ToolStripSeparator4, Me.ToolStripButton4, Me.ToolStripSeparator6, Me.SplitButtonPrint, Me.ToolStripSeparator5, Me.ToolStripButtonClose, Me.ToolStripSeparator9})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripDropDownButton1
        '
        resources.ApplyResources(Me.ToolStripDropDownButton1, "ToolStripDropDownButton1")
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PDFToolStripMenuItem, Me.CSVToolStripMenuItem, Me.HTMLToolStripMenuItem, Me.XMLToolStripMenuItem, Me.XPSToolStripMenuItem, Me.XLSXToolStripMenuItem, Me.RTFToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.Save1632ico
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'ToolStripButton4
        '
        resources.ApplyResources(Me.ToolStripButton4, "ToolStripButton4")
        Me.ToolStripButton4.Image = My.Resources.Resources.lupeklein
        Me.ToolStripButton4.Name = "ToolStripButton4"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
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
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'ToolStripButtonClose
        '
        resources.ApplyResources(Me.ToolStripButtonClose, "ToolStripButtonClose")
        Me.ToolStripButtonClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonClose.Name = "ToolStripButtonClose"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'FormRDLJournal
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.RdlViewerJournal)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "JournalLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Location = My.MySettings.Default.JournalLoc
        Me.Name = "FormRDLJournal"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RdlViewerJournal As fyiReporting.RdlViewer.RdlViewer
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents PDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CSVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitButtonPrint As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents PrintDialogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XPSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XLSXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RTFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
