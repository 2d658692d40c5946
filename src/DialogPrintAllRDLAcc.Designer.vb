<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogPrintAllRDLAcc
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
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogPrintAllRDLAcc))
    Me.ButtonPrint = New System.Windows.Forms.Button
    Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
    Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
    Me.TextBoxAccNumber = New System.Windows.Forms.TextBox
    Me.RdlViewer1 = New fyiReporting.RdlViewer.RdlViewer
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.GroupBoxOptions = New System.Windows.Forms.GroupBox
    Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox
    Me.RadioButtonRange = New System.Windows.Forms.RadioButton
    Me.RadioButtonAll = New System.Windows.Forms.RadioButton
    Me.ButtonClear = New System.Windows.Forms.Button
    Me.ButtonClose = New System.Windows.Forms.Button
    Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
    Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
    Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
    Me.ButtonPageSetup = New System.Windows.Forms.Button
    Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.GroupBoxOrient = New System.Windows.Forms.GroupBox
    Me.LabelP = New System.Windows.Forms.Label
    Me.LabelL = New System.Windows.Forms.Label
    Me.ButtonP = New System.Windows.Forms.Button
    Me.ButtonL = New System.Windows.Forms.Button
    Me.GroupBox1.SuspendLayout()
    Me.GroupBoxOptions.SuspendLayout()
    Me.GroupBoxOrient.SuspendLayout()
    Me.SuspendLayout()
    '
    'ButtonPrint
    '
    Me.ButtonPrint.AccessibleDescription = Nothing
    Me.ButtonPrint.AccessibleName = Nothing
    resources.ApplyResources(Me.ButtonPrint, "ButtonPrint")
    Me.ButtonPrint.BackgroundImage = Nothing
    Me.ButtonPrint.Font = Nothing
    Me.ButtonPrint.Image = My.Resources.Resources.PrintHS
    Me.ButtonPrint.Name = "ButtonPrint"
    Me.ToolTip1.SetToolTip(Me.ButtonPrint, resources.GetString("ButtonPrint.ToolTip"))
    '
    'OleDbCommand1
    '
    Me.OleDbCommand1.Connection = Me.OleDbConnection1
    '
    'TextBoxAccNumber
    '
    Me.TextBoxAccNumber.AccessibleDescription = Nothing
    Me.TextBoxAccNumber.AccessibleName = Nothing
    resources.ApplyResources(Me.TextBoxAccNumber, "TextBoxAccNumber")
    Me.TextBoxAccNumber.BackgroundImage = Nothing
    Me.TextBoxAccNumber.Font = Nothing
    Me.TextBoxAccNumber.Name = "TextBoxAccNumber"
    Me.ToolTip1.SetToolTip(Me.TextBoxAccNumber, resources.GetString("TextBoxAccNumber.ToolTip"))
    '
    'RdlViewer1
    '
    Me.RdlViewer1.AccessibleDescription = Nothing
    Me.RdlViewer1.AccessibleName = Nothing
    resources.ApplyResources(Me.RdlViewer1, "RdlViewer1")
    Me.RdlViewer1.BackgroundImage = Nothing
    Me.RdlViewer1.Cursor = System.Windows.Forms.Cursors.Default
    Me.RdlViewer1.Folder = Nothing
    Me.RdlViewer1.Font = Nothing
    Me.RdlViewer1.HighlightAll = False
    Me.RdlViewer1.HighlightAllColor = System.Drawing.Color.Fuchsia
    Me.RdlViewer1.HighlightCaseSensitive = False
    Me.RdlViewer1.HighlightItemColor = System.Drawing.Color.Aqua
    Me.RdlViewer1.HighlightPageItem = Nothing
    Me.RdlViewer1.HighlightText = Nothing
    Me.RdlViewer1.Name = "RdlViewer1"
    Me.RdlViewer1.PageCurrent = 1
    Me.RdlViewer1.Parameters = Nothing
    Me.RdlViewer1.ReportName = Nothing
    Me.RdlViewer1.ScrollMode = CType(1, fyiReporting.RdlViewer.ScrollModeEnum)
    Me.RdlViewer1.SelectTool = False
    Me.RdlViewer1.ShowFindPanel = False
    Me.RdlViewer1.ShowParameterPanel = False
    Me.RdlViewer1.ShowWaitDialog = False
    Me.RdlViewer1.SourceFile = Nothing
    Me.RdlViewer1.SourceRdl = Nothing
    Me.ToolTip1.SetToolTip(Me.RdlViewer1, resources.GetString("RdlViewer1.ToolTip"))
    Me.RdlViewer1.UseTrueMargins = True
    Me.RdlViewer1.Zoom = 0.1736613!
    Me.RdlViewer1.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.FitPage
    '
    'GroupBox1
    '
    Me.GroupBox1.AccessibleDescription = Nothing
    Me.GroupBox1.AccessibleName = Nothing
    resources.ApplyResources(Me.GroupBox1, "GroupBox1")
    Me.GroupBox1.BackgroundImage = Nothing
    Me.GroupBox1.Controls.Add(Me.RdlViewer1)
    Me.GroupBox1.Font = Nothing
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.TabStop = False
    Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
    '
    'GroupBoxOptions
    '
    Me.GroupBoxOptions.AccessibleDescription = Nothing
    Me.GroupBoxOptions.AccessibleName = Nothing
    resources.ApplyResources(Me.GroupBoxOptions, "GroupBoxOptions")
    Me.GroupBoxOptions.BackgroundImage = Nothing
    Me.GroupBoxOptions.Controls.Add(Me.CheckedListBox1)
    Me.GroupBoxOptions.Controls.Add(Me.RadioButtonRange)
    Me.GroupBoxOptions.Controls.Add(Me.RadioButtonAll)
    Me.GroupBoxOptions.Controls.Add(Me.TextBoxAccNumber)
    Me.GroupBoxOptions.Font = Nothing
    Me.GroupBoxOptions.Name = "GroupBoxOptions"
    Me.GroupBoxOptions.TabStop = False
    Me.ToolTip1.SetToolTip(Me.GroupBoxOptions, resources.GetString("GroupBoxOptions.ToolTip"))
    '
    'CheckedListBox1
    '
    Me.CheckedListBox1.AccessibleDescription = Nothing
    Me.CheckedListBox1.AccessibleName = Nothing
    resources.ApplyResources(Me.CheckedListBox1, "CheckedListBox1")
    Me.CheckedListBox1.BackColor = System.Drawing.Color.WhiteSmoke
    Me.CheckedListBox1.BackgroundImage = Nothing
    Me.CheckedListBox1.CheckOnClick = True
    Me.CheckedListBox1.Font = Nothing
    Me.CheckedListBox1.FormattingEnabled = True
    Me.CheckedListBox1.Name = "CheckedListBox1"
    Me.CheckedListBox1.ThreeDCheckBoxes = True
    Me.ToolTip1.SetToolTip(Me.CheckedListBox1, resources.GetString("CheckedListBox1.ToolTip"))
    '
    'RadioButtonRange
    '
    Me.RadioButtonRange.AccessibleDescription = Nothing
    Me.RadioButtonRange.AccessibleName = Nothing
    resources.ApplyResources(Me.RadioButtonRange, "RadioButtonRange")
    Me.RadioButtonRange.BackgroundImage = Nothing
    Me.RadioButtonRange.Font = Nothing
    Me.RadioButtonRange.Name = "RadioButtonRange"
    Me.ToolTip1.SetToolTip(Me.RadioButtonRange, resources.GetString("RadioButtonRange.ToolTip"))
    Me.RadioButtonRange.UseVisualStyleBackColor = True
    '
    'RadioButtonAll
    '
    Me.RadioButtonAll.AccessibleDescription = Nothing
    Me.RadioButtonAll.AccessibleName = Nothing
    resources.ApplyResources(Me.RadioButtonAll, "RadioButtonAll")
    Me.RadioButtonAll.BackgroundImage = Nothing
    Me.RadioButtonAll.Font = Nothing
    Me.RadioButtonAll.Name = "RadioButtonAll"
    Me.ToolTip1.SetToolTip(Me.RadioButtonAll, resources.GetString("RadioButtonAll.ToolTip"))
    Me.RadioButtonAll.UseVisualStyleBackColor = True
    '
    'ButtonClear
    '
    Me.ButtonClear.AccessibleDescription = Nothing
    Me.ButtonClear.AccessibleName = Nothing
    resources.ApplyResources(Me.ButtonClear, "ButtonClear")
    Me.ButtonClear.BackgroundImage = Nothing
    Me.ButtonClear.Font = Nothing
    Me.ButtonClear.Image = My.Resources.Resources.DeleteHS
    Me.ButtonClear.Name = "ButtonClear"
    Me.ToolTip1.SetToolTip(Me.ButtonClear, resources.GetString("ButtonClear.ToolTip"))
    Me.ButtonClear.UseVisualStyleBackColor = True
    '
    'ButtonClose
    '
    Me.ButtonClose.AccessibleDescription = Nothing
    Me.ButtonClose.AccessibleName = Nothing
    resources.ApplyResources(Me.ButtonClose, "ButtonClose")
    Me.ButtonClose.BackgroundImage = Nothing
    Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.ButtonClose.Font = Nothing
    Me.ButtonClose.Name = "ButtonClose"
    Me.ToolTip1.SetToolTip(Me.ButtonClose, resources.GetString("ButtonClose.ToolTip"))
    Me.ButtonClose.UseVisualStyleBackColor = True
    '
    'PrintDocument1
    '
    '
    'PrintDialog1
    '
    Me.PrintDialog1.Document = Me.PrintDocument1
    Me.PrintDialog1.UseEXDialog = True
    '
    'PageSetupDialog1
    '
    Me.PageSetupDialog1.Document = Me.PrintDocument1
    '
    'ButtonPageSetup
    '
    Me.ButtonPageSetup.AccessibleDescription = Nothing
    Me.ButtonPageSetup.AccessibleName = Nothing
    resources.ApplyResources(Me.ButtonPageSetup, "ButtonPageSetup")
    Me.ButtonPageSetup.BackgroundImage = Nothing
    Me.ButtonPageSetup.Font = Nothing
    Me.ButtonPageSetup.Image = My.Resources.Resources.PrintSetupHS
    Me.ButtonPageSetup.Name = "ButtonPageSetup"
    Me.ToolTip1.SetToolTip(Me.ButtonPageSetup, resources.GetString("ButtonPageSetup.ToolTip"))
    Me.ButtonPageSetup.UseVisualStyleBackColor = True
    '
    'PrintPreviewDialog1
    '
    Me.PrintPreviewDialog1.AccessibleDescription = Nothing
    Me.PrintPreviewDialog1.AccessibleName = Nothing
    resources.ApplyResources(Me.PrintPreviewDialog1, "PrintPreviewDialog1")
    Me.PrintPreviewDialog1.BackgroundImage = Nothing
    Me.PrintPreviewDialog1.Document = Me.PrintDocument1
    Me.PrintPreviewDialog1.Font = Nothing
    Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
    Me.ToolTip1.SetToolTip(Me.PrintPreviewDialog1, resources.GetString("PrintPreviewDialog1.ToolTip"))
    '
    'GroupBoxOrient
    '
    Me.GroupBoxOrient.AccessibleDescription = Nothing
    Me.GroupBoxOrient.AccessibleName = Nothing
    resources.ApplyResources(Me.GroupBoxOrient, "GroupBoxOrient")
    Me.GroupBoxOrient.BackgroundImage = Nothing
    Me.GroupBoxOrient.Controls.Add(Me.LabelP)
    Me.GroupBoxOrient.Controls.Add(Me.LabelL)
    Me.GroupBoxOrient.Controls.Add(Me.ButtonP)
    Me.GroupBoxOrient.Controls.Add(Me.ButtonL)
    Me.GroupBoxOrient.Font = Nothing
    Me.GroupBoxOrient.Name = "GroupBoxOrient"
    Me.GroupBoxOrient.TabStop = False
    Me.ToolTip1.SetToolTip(Me.GroupBoxOrient, resources.GetString("GroupBoxOrient.ToolTip"))
    '
    'LabelP
    '
    Me.LabelP.AccessibleDescription = Nothing
    Me.LabelP.AccessibleName = Nothing
    resources.ApplyResources(Me.LabelP, "LabelP")
    Me.LabelP.Font = Nothing
    Me.LabelP.Name = "LabelP"
    Me.ToolTip1.SetToolTip(Me.LabelP, resources.GetString("LabelP.ToolTip"))
    '
    'LabelL
    '
    Me.LabelL.AccessibleDescription = Nothing
    Me.LabelL.AccessibleName = Nothing
    resources.ApplyResources(Me.LabelL, "LabelL")
    Me.LabelL.Font = Nothing
    Me.LabelL.Name = "LabelL"
    Me.ToolTip1.SetToolTip(Me.LabelL, resources.GetString("LabelL.ToolTip"))
    '
    'ButtonP
    '
    Me.ButtonP.AccessibleDescription = Nothing
    Me.ButtonP.AccessibleName = Nothing
    resources.ApplyResources(Me.ButtonP, "ButtonP")
    Me.ButtonP.BackgroundImage = Nothing
    Me.ButtonP.ForeColor = System.Drawing.Color.RoyalBlue
    Me.ButtonP.Name = "ButtonP"
    Me.ToolTip1.SetToolTip(Me.ButtonP, resources.GetString("ButtonP.ToolTip"))
    Me.ButtonP.UseVisualStyleBackColor = True
    '
    'ButtonL
    '
    Me.ButtonL.AccessibleDescription = Nothing
    Me.ButtonL.AccessibleName = Nothing
    resources.ApplyResources(Me.ButtonL, "ButtonL")
    Me.ButtonL.BackgroundImage = Nothing
    Me.ButtonL.ForeColor = System.Drawing.Color.RoyalBlue
    Me.ButtonL.Name = "ButtonL"
    Me.ToolTip1.SetToolTip(Me.ButtonL, resources.GetString("ButtonL.ToolTip"))
    Me.ButtonL.UseVisualStyleBackColor = True
    '
    'DialogPrintAllRDLAcc
    '
    Me.AccessibleDescription = Nothing
    Me.AccessibleName = Nothing
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackgroundImage = Nothing
    Me.CancelButton = Me.ButtonClose
    Me.Controls.Add(Me.GroupBoxOrient)
    Me.Controls.Add(Me.ButtonPageSetup)
    Me.Controls.Add(Me.ButtonClose)
    Me.Controls.Add(Me.ButtonClear)
    Me.Controls.Add(Me.ButtonPrint)
    Me.Controls.Add(Me.GroupBoxOptions)
    Me.Controls.Add(Me.GroupBox1)
    Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "DPrintAllRDLAccLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.Font = Nothing
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = Nothing
    Me.KeyPreview = True
    Me.Location = My.MySettings.Default.DPrintAllRDLAccLoc
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "DialogPrintAllRDLAcc"
    Me.ShowInTaskbar = False
    Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBoxOptions.ResumeLayout(False)
    Me.GroupBoxOptions.PerformLayout()
    Me.GroupBoxOrient.ResumeLayout(False)
    Me.GroupBoxOrient.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents ButtonPrint As System.Windows.Forms.Button
  Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
  Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
  Friend WithEvents TextBoxAccNumber As System.Windows.Forms.TextBox
  Friend WithEvents RdlViewer1 As fyiReporting.RdlViewer.RdlViewer
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBoxOptions As System.Windows.Forms.GroupBox
  Friend WithEvents RadioButtonAll As System.Windows.Forms.RadioButton
  Friend WithEvents ButtonClear As System.Windows.Forms.Button
  Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
  Friend WithEvents RadioButtonRange As System.Windows.Forms.RadioButton
  Friend WithEvents ButtonClose As System.Windows.Forms.Button
  Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
  Public WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
  Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
  Friend WithEvents ButtonPageSetup As System.Windows.Forms.Button
  Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents GroupBoxOrient As System.Windows.Forms.GroupBox
  Friend WithEvents ButtonP As System.Windows.Forms.Button
  Friend WithEvents ButtonL As System.Windows.Forms.Button
  Friend WithEvents LabelL As System.Windows.Forms.Label
  Friend WithEvents LabelP As System.Windows.Forms.Label
End Class
