<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRDLAccount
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormRDLAccount))
        Me.RdlViewerAccount = New fyiReporting.RdlViewer.RdlViewer
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.PDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XPSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XLSXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RTFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
        Me.PrintDialogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RdlViewerAccount
        '
        Me.RdlViewerAccount.AccessibleDescription = Nothing
        Me.RdlViewerAccount.AccessibleName = Nothing
        resources.ApplyResources(Me.RdlViewerAccount, "RdlViewerAccount")
        Me.RdlViewerAccount.BackgroundImage = Nothing
        Me.RdlViewerAccount.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdlViewerAccount.Folder = Nothing
        Me.RdlViewerAccount.Font = Nothing
        Me.RdlViewerAccount.HighlightAll = False
        Me.RdlViewerAccount.HighlightAllColor = System.Drawing.Color.Black
        Me.RdlViewerAccount.HighlightCaseSensitive = False
        Me.RdlViewerAccount.HighlightItemColor = System.Drawing.Color.DarkRed
        Me.RdlViewerAccount.HighlightPageItem = Nothing
        Me.RdlViewerAccount.HighlightText = Nothing
        Me.RdlViewerAccount.Name = "RdlViewerAccount"
        Me.RdlViewerAccount.PageCurrent = 1
        Me.RdlViewerAccount.Parameters = Nothing
        Me.RdlViewerAccount.ReportName = Nothing
        Me.RdlViewerAccount.ScrollMode = fyiReporting.RdlViewer.ScrollModeEnum.Continuous
        Me.RdlViewerAccount.SelectTool = False
        Me.RdlViewerAccount.ShowFindPanel = False
        Me.RdlViewerAccount.ShowParameterPanel = False
        Me.RdlViewerAccount.ShowWaitDialog = False
        Me.RdlViewerAccount.SourceFile = Nothing
        Me.RdlViewerAccount.SourceRdl = Nothing
        Me.RdlViewerAccount.UseTrueMargins = True
        Me.RdlViewerAccount.Zoom = CType(1.119199!, Single)
        Me.RdlViewerAccount.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.FitWidth
        '
        'SaveFileDialog1
        '
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AccessibleDescription = Nothing
        Me.ToolStrip1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.silverbar
        Me.ToolStrip1.Font = Nothing
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox1, Me.ToolStripSeparator5, Me.ToolStripDropDownButton1, Me.ToolStripSeparator1, Me.ToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripSplitButton1, Me.ToolStripSeparator3, Me.ToolStripButtonClose, Me.ToolStripSeparator6})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.AccessibleDescription = Nothing
        Me.ToolStripComboBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripComboBox1, "ToolStripComboBox1")
        Me.ToolStripComboBox1.Items.AddRange(New Object() {resources.GetString("ToolStripComboBox1.Items"), resources.GetString("ToolStripComboBox1.Items1"), resources.GetString("ToolStripComboBox1.Items2"), resources.GetString("ToolStripComboBox1.Items3"), resources.GetString("ToolStripComboBox1.Items4"), resources.GetString("ToolStripComboBox1.Items5"), resources.GetString("ToolStripComboBox1.Items6"), resources.GetString("ToolStripComboBox1.Items7"), resources.GetString("ToolStripComboBox1.Items8")})
        Me.ToolStripComboBox1.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.AccessibleDescription = Nothing
        Me.ToolStripSeparator5.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.AccessibleDescription = Nothing
        Me.ToolStripDropDownButton1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripDropDownButton1, "ToolStripDropDownButton1")
        Me.ToolStripDropDownButton1.BackgroundImage = Nothing
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PDFToolStripMenuItem, Me.CSVToolStripMenuItem, Me.HTMLToolStripMenuItem, Me.XMLToolStripMenuItem, Me.XPSToolStripMenuItem, Me.XLSXToolStripMenuItem, Me.RTFToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.Save1632ico
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        '
        'PDFToolStripMenuItem
        '
        Me.PDFToolStripMenuItem.AccessibleDescription = Nothing
        Me.PDFToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.PDFToolStripMenuItem, "PDFToolStripMenuItem")
        Me.PDFToolStripMenuItem.BackgroundImage = Nothing
        Me.PDFToolStripMenuItem.Name = "PDFToolStripMenuItem"
        Me.PDFToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'CSVToolStripMenuItem
        '
        Me.CSVToolStripMenuItem.AccessibleDescription = Nothing
        Me.CSVToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.CSVToolStripMenuItem, "CSVToolStripMenuItem")
        Me.CSVToolStripMenuItem.BackgroundImage = Nothing
        Me.CSVToolStripMenuItem.Name = "CSVToolStripMenuItem"
        Me.CSVToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HTMLToolStripMenuItem
        '
        Me.HTMLToolStripMenuItem.AccessibleDescription = Nothing
        Me.HTMLToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HTMLToolStripMenuItem, "HTMLToolStripMenuItem")
        Me.HTMLToolStripMenuItem.BackgroundImage = Nothing
        Me.HTMLToolStripMenuItem.Name = "HTMLToolStripMenuItem"
        Me.HTMLToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'XMLToolStripMenuItem
        '
        Me.XMLToolStripMenuItem.AccessibleDescription = Nothing
        Me.XMLToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.XMLToolStripMenuItem, "XMLToolStripMenuItem")
        Me.XMLToolStripMenuItem.BackgroundImage = Nothing
        Me.XMLToolStripMenuItem.Name = "XMLToolStripMenuItem"
        Me.XMLToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'XPSToolStripMenuItem
        '
        Me.XPSToolStripMenuItem.AccessibleDescription = Nothing
        Me.XPSToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.XPSToolStripMenuItem, "XPSToolStripMenuItem")
        Me.XPSToolStripMenuItem.BackgroundImage = Nothing
        Me.XPSToolStripMenuItem.Name = "XPSToolStripMenuItem"
        Me.XPSToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'XLSXToolStripMenuItem
        '
        Me.XLSXToolStripMenuItem.AccessibleDescription = Nothing
        Me.XLSXToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.XLSXToolStripMenuItem, "XLSXToolStripMenuItem")
        Me.XLSXToolStripMenuItem.BackgroundImage = Nothing
        Me.XLSXToolStripMenuItem.Name = "XLSXToolStripMenuItem"
        Me.XLSXToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'RTFToolStripMenuItem
        '
        Me.RTFToolStripMenuItem.AccessibleDescription = Nothing
        Me.RTFToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.RTFToolStripMenuItem, "RTFToolStripMenuItem")
        Me.RTFToolStripMenuItem.BackgroundImage = Nothing
        Me.RTFToolStripMenuItem.Name = "RTFToolStripMenuItem"
        Me.RTFToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AccessibleDescription = Nothing
        Me.ToolStripSeparator1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AccessibleDescription = Nothing
        Me.ToolStripButton1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripButton1, "ToolStripButton1")
        Me.ToolStripButton1.BackgroundImage = Nothing
        Me.ToolStripButton1.Image = My.Resources.Resources.lupeklein
        Me.ToolStripButton1.Name = "ToolStripButton1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.AccessibleDescription = Nothing
        Me.ToolStripSeparator2.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.AccessibleDescription = Nothing
        Me.ToolStripSplitButton1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSplitButton1, "ToolStripSplitButton1")
        Me.ToolStripSplitButton1.BackgroundImage = Nothing
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintDialogToolStripMenuItem, Me.PrintToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = My.Resources.Resources.PrintHS
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        '
        'PrintDialogToolStripMenuItem
        '
        Me.PrintDialogToolStripMenuItem.AccessibleDescription = Nothing
        Me.PrintDialogToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.PrintDialogToolStripMenuItem, "PrintDialogToolStripMenuItem")
        Me.PrintDialogToolStripMenuItem.BackgroundImage = Nothing
        Me.PrintDialogToolStripMenuItem.Image = My.Resources.Resources.PrintSetupHS
        Me.PrintDialogToolStripMenuItem.Name = "PrintDialogToolStripMenuItem"
        Me.PrintDialogToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.AccessibleDescription = Nothing
        Me.PrintToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.PrintToolStripMenuItem, "PrintToolStripMenuItem")
        Me.PrintToolStripMenuItem.BackgroundImage = Nothing
        Me.PrintToolStripMenuItem.Image = My.Resources.Resources.PrintHS
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.AccessibleDescription = Nothing
        Me.ToolStripSeparator3.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ToolStripButtonClose
        '
        Me.ToolStripButtonClose.AccessibleDescription = Nothing
        Me.ToolStripButtonClose.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripButtonClose, "ToolStripButtonClose")
        Me.ToolStripButtonClose.BackgroundImage = Nothing
        Me.ToolStripButtonClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonClose.Name = "ToolStripButtonClose"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.AccessibleDescription = Nothing
        Me.ToolStripSeparator6.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'FormRDLAccount
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.RdlViewerAccount)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "FormRDLAccountLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = Nothing
        Me.Location = My.MySettings.Default.FormRDLAccountLoc
        Me.Name = "FormRDLAccount"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RdlViewerAccount As fyiReporting.RdlViewer.RdlViewer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripButtonClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents PDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CSVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents PrintDialogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XPSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XLSXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RTFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
