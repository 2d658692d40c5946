<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRDLAccountSums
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
        Me.DateTimePickerSums = New System.Windows.Forms.DateTimePicker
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
        Me.ToolStripDateHost = New System.Windows.Forms.ToolStripControlHost(Me.DateTimePickerSums)
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ButtonZeroValues = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.RdlViewerSums = New fyiReporting.RdlViewer.RdlViewer
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DateTimePickerSums
        '
        Me.DateTimePickerSums.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerSums.Name = "DateTimePickerSums"
        Me.DateTimePickerSums.Size = New System.Drawing.Size(100, 20)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.silverbar
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComboBoxZoom, Me.ToolStripSeparator2, Me.ButtonSave, Me.ToolStripSeparator3, Me.ButtonSearch, Me.ToolStripSeparator4, Me.SplitButtonPrint, Me.ToolStripSeparator5, Me.ToolStripDateHost, Me.ToolStripSeparator7, Me.ToolStripButtonRefresh, Me.ToolStripSeparator6, Me.ButtonZeroValues, Me.ToolStripSeparator10, Me.ToolStripButtonClose, Me.ToolStripSeparator9})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(884, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'ComboBoxZoom
        '
        Me.ComboBoxZoom.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.ComboBoxZoom.Name = "ComboBoxZoom"
        Me.ComboBoxZoom.Size = New System.Drawing.Size(110, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ButtonSave
        '
        Me.ButtonSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonSave.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PDFToolStripMenuItem, Me.CSVToolStripMenuItem, Me.HTMLToolStripMenuItem, Me.XMLToolStripMenuItem, Me.XPSToolStripMenuItem, Me.XLSXToolStripMenuItem, Me.RTFToolStripMenuItem})
        Me.ButtonSave.Image = My.Resources.Resources.Save1632ico
        Me.ButtonSave.Name = "ButtonSave"
        '
        'PDFToolStripMenuItem
        '
        Me.PDFToolStripMenuItem.Name = "PDFToolStripMenuItem"
        Me.PDFToolStripMenuItem.Text = "PDF"
        '
        'CSVToolStripMenuItem
        '
        Me.CSVToolStripMenuItem.Name = "CSVToolStripMenuItem"
        Me.CSVToolStripMenuItem.Text = "CSV"
        '
        'HTMLToolStripMenuItem
        '
        Me.HTMLToolStripMenuItem.Name = "HTMLToolStripMenuItem"
        Me.HTMLToolStripMenuItem.Text = "HTML"
        '
        'XMLToolStripMenuItem
        '
        Me.XMLToolStripMenuItem.Name = "XMLToolStripMenuItem"
        Me.XMLToolStripMenuItem.Text = "XML"
        '
        'XPSToolStripMenuItem
        '
        Me.XPSToolStripMenuItem.Name = "XPSToolStripMenuItem"
        Me.XPSToolStripMenuItem.Text = "XPS"
        '
        'XLSXToolStripMenuItem
        '
        Me.XLSXToolStripMenuItem.Name = "XLSXToolStripMenuItem"
        Me.XLSXToolStripMenuItem.Text = "XLSX"
        '
        'RTFToolStripMenuItem
        '
        Me.RTFToolStripMenuItem.Name = "RTFToolStripMenuItem"
        Me.RTFToolStripMenuItem.Text = "RTF"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ButtonSearch
        '
        Me.ButtonSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonSearch.Image = My.Resources.Resources.lupeklein
        Me.ButtonSearch.Name = "ButtonSearch"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'SplitButtonPrint
        '
        Me.SplitButtonPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SplitButtonPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintDialogToolStripMenuItem, Me.PrintToolStripMenuItem})
        Me.SplitButtonPrint.Image = My.Resources.Resources.PrintHS
        Me.SplitButtonPrint.Name = "SplitButtonPrint"
        '
        'PrintDialogToolStripMenuItem
        '
        Me.PrintDialogToolStripMenuItem.Image = My.Resources.Resources.PrintSetupHS
        Me.PrintDialogToolStripMenuItem.Name = "PrintDialogToolStripMenuItem"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = My.Resources.Resources.PrintHS
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ToolStripDateHost
        '
        Me.ToolStripDateHost.Name = "ToolStripDateHost"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'ToolStripButtonRefresh
        '
        Me.ToolStripButtonRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonRefresh.Image = My.Resources.Resources.SychronizeListHS
        Me.ToolStripButtonRefresh.Name = "ToolStripButtonRefresh"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'ButtonZeroValues
        '
        Me.ButtonZeroValues.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButtonZeroValues.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonZeroValues.Name = "ButtonZeroValues"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'ToolStripButtonClose
        '
        Me.ToolStripButtonClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripButtonClose.Name = "ToolStripButtonClose"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'RdlViewerSums
        '
        Me.RdlViewerSums.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdlViewerSums.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RdlViewerSums.Folder = Nothing
        Me.RdlViewerSums.HighlightAll = False
        Me.RdlViewerSums.HighlightAllColor = System.Drawing.Color.Black
        Me.RdlViewerSums.HighlightCaseSensitive = False
        Me.RdlViewerSums.HighlightItemColor = System.Drawing.Color.DarkRed
        Me.RdlViewerSums.HighlightPageItem = Nothing
        Me.RdlViewerSums.HighlightText = Nothing
        Me.RdlViewerSums.Name = "RdlViewerSums"
        Me.RdlViewerSums.PageCurrent = 1
        Me.RdlViewerSums.Parameters = Nothing
        Me.RdlViewerSums.ReportName = Nothing
        Me.RdlViewerSums.ScrollMode = fyiReporting.RdlViewer.ScrollModeEnum.Continuous
        Me.RdlViewerSums.SelectTool = False
        Me.RdlViewerSums.ShowFindPanel = False
        Me.RdlViewerSums.ShowParameterPanel = False
        Me.RdlViewerSums.ShowWaitDialog = False
        Me.RdlViewerSums.SourceFile = Nothing
        Me.RdlViewerSums.SourceRdl = Nothing
        Me.RdlViewerSums.TabIndex = 0
        Me.RdlViewerSums.UseTrueMargins = True
        Me.RdlViewerSums.Zoom = 1.0!
        Me.RdlViewerSums.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.FitWidth
        '
        'FormRDLAccountSums
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 661)
        Me.Controls.Add(Me.RdlViewerSums)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "FormRDLAccountSums"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sums and Balances"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DateTimePickerSums As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ComboBoxZoom As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonSave As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents PDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CSVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XPSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XLSXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RTFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitButtonPrint As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents PrintDialogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDateHost As System.Windows.Forms.ToolStripControlHost
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonZeroValues As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents RdlViewerSums As fyiReporting.RdlViewer.RdlViewer
End Class
