<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogMyReportsAccess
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogMyReportsAccess))
        Me.ButtonReport = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ButtonGoToNew = New System.Windows.Forms.Button
        Me.LabelDatum = New System.Windows.Forms.Label
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.ButtonCreateDB = New System.Windows.Forms.Button
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.ButtonDesign = New System.Windows.Forms.Button
        Me.OleDbConnectionMyReports = New System.Data.OleDb.OleDbConnection
        Me.OleDbCommandMyReports = New System.Data.OleDb.OleDbCommand
        Me.OleDbCommandAccounts = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnectionAccounts = New System.Data.OleDb.OleDbConnection
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonNewReport = New System.Windows.Forms.Button
        Me.ButtonAdd = New System.Windows.Forms.Button
        Me.ListBoxSystemReports = New System.Windows.Forms.ListBox
        Me.ButtonRemove = New System.Windows.Forms.Button
        Me.ListBoxAllReports = New System.Windows.Forms.ListBox
        Me.ButtonRefresh = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelAllReports = New System.Windows.Forms.Label
        Me.LabelAccSystem = New System.Windows.Forms.Label
        Me.OleDbConnectionSystemMetaData = New System.Data.OleDb.OleDbConnection
        Me.OleDbCommandSystemMetaData = New System.Data.OleDb.OleDbCommand
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonReport
        '
        Me.ButtonReport.Image = My.Resources.Resources.book_reportHS
        resources.ApplyResources(Me.ButtonReport, "ButtonReport")
        Me.ButtonReport.Name = "ButtonReport"
        Me.ToolTip1.SetToolTip(Me.ButtonReport, resources.GetString("ButtonReport.ToolTip"))
        Me.ButtonReport.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Name = "ListBox1"
        Me.ToolTip1.SetToolTip(Me.ListBox1, resources.GetString("ListBox1.ToolTip"))
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonGoToNew)
        Me.GroupBox1.Controls.Add(Me.LabelDatum)
        Me.GroupBox1.Controls.Add(Me.ButtonClose)
        Me.GroupBox1.Controls.Add(Me.ButtonCreateDB)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Controls.Add(Me.ButtonDesign)
        Me.GroupBox1.Controls.Add(Me.ButtonReport)
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'ButtonGoToNew
        '
        Me.ButtonGoToNew.Image = My.Resources.Resources.NewReportHS
        resources.ApplyResources(Me.ButtonGoToNew, "ButtonGoToNew")
        Me.ButtonGoToNew.Name = "ButtonGoToNew"
        Me.ToolTip1.SetToolTip(Me.ButtonGoToNew, resources.GetString("ButtonGoToNew.ToolTip"))
        Me.ButtonGoToNew.UseVisualStyleBackColor = True
        '
        'LabelDatum
        '
        resources.ApplyResources(Me.LabelDatum, "LabelDatum")
        Me.LabelDatum.Name = "LabelDatum"
        '
        'ButtonClose
        '
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.ButtonClose, "ButtonClose")
        Me.ButtonClose.Name = "ButtonClose"
        Me.ToolTip1.SetToolTip(Me.ButtonClose, resources.GetString("ButtonClose.ToolTip"))
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ButtonCreateDB
        '
        resources.ApplyResources(Me.ButtonCreateDB, "ButtonCreateDB")
        Me.ButtonCreateDB.Name = "ButtonCreateDB"
        Me.ButtonCreateDB.UseVisualStyleBackColor = True
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePicker1, "DateTimePicker1")
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.ToolTip1.SetToolTip(Me.DateTimePicker1, resources.GetString("DateTimePicker1.ToolTip"))
        '
        'ButtonDesign
        '
        Me.ButtonDesign.Image = My.Resources.Resources.SaveFormDesignHS
        resources.ApplyResources(Me.ButtonDesign, "ButtonDesign")
        Me.ButtonDesign.Name = "ButtonDesign"
        Me.ToolTip1.SetToolTip(Me.ButtonDesign, resources.GetString("ButtonDesign.ToolTip"))
        Me.ButtonDesign.UseVisualStyleBackColor = True
        '
        'OleDbCommandMyReports
        '
        Me.OleDbCommandMyReports.Connection = Me.OleDbConnectionMyReports
        '
        'OleDbCommandAccounts
        '
        Me.OleDbCommandAccounts.Connection = Me.OleDbConnectionAccounts
        '
        'ButtonNewReport
        '
        Me.ButtonNewReport.Image = My.Resources.Resources.NewReportHS
        resources.ApplyResources(Me.ButtonNewReport, "ButtonNewReport")
        Me.ButtonNewReport.Name = "ButtonNewReport"
        Me.ToolTip1.SetToolTip(Me.ButtonNewReport, resources.GetString("ButtonNewReport.ToolTip"))
        Me.ButtonNewReport.UseVisualStyleBackColor = True
        '
        'ButtonAdd
        '
        resources.ApplyResources(Me.ButtonAdd, "ButtonAdd")
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ToolTip1.SetToolTip(Me.ButtonAdd, resources.GetString("ButtonAdd.ToolTip"))
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'ListBoxSystemReports
        '
        resources.ApplyResources(Me.ListBoxSystemReports, "ListBoxSystemReports")
        Me.ListBoxSystemReports.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListBoxSystemReports.FormattingEnabled = True
        Me.ListBoxSystemReports.Name = "ListBoxSystemReports"
        Me.ToolTip1.SetToolTip(Me.ListBoxSystemReports, resources.GetString("ListBoxSystemReports.ToolTip"))
        '
        'ButtonRemove
        '
        resources.ApplyResources(Me.ButtonRemove, "ButtonRemove")
        Me.ButtonRemove.Name = "ButtonRemove"
        Me.ToolTip1.SetToolTip(Me.ButtonRemove, resources.GetString("ButtonRemove.ToolTip"))
        Me.ButtonRemove.UseVisualStyleBackColor = True
        '
        'ListBoxAllReports
        '
        resources.ApplyResources(Me.ListBoxAllReports, "ListBoxAllReports")
        Me.ListBoxAllReports.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListBoxAllReports.FormattingEnabled = True
        Me.ListBoxAllReports.Name = "ListBoxAllReports"
        Me.ToolTip1.SetToolTip(Me.ListBoxAllReports, resources.GetString("ListBoxAllReports.ToolTip"))
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        resources.ApplyResources(Me.ButtonRefresh, "ButtonRefresh")
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ToolTip1.SetToolTip(Me.ButtonRefresh, resources.GetString("ButtonRefresh.ToolTip"))
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.ButtonNewReport)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Name = "Label2"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButtonRefresh)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.ListBoxAllReports)
        Me.GroupBox2.Controls.Add(Me.LabelAllReports)
        Me.GroupBox2.Controls.Add(Me.ListBoxSystemReports)
        Me.GroupBox2.Controls.Add(Me.ButtonAdd)
        Me.GroupBox2.Controls.Add(Me.ButtonRemove)
        Me.GroupBox2.Controls.Add(Me.LabelAccSystem)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Name = "Label1"
        '
        'LabelAllReports
        '
        resources.ApplyResources(Me.LabelAllReports, "LabelAllReports")
        Me.LabelAllReports.ForeColor = System.Drawing.Color.Navy
        Me.LabelAllReports.Name = "LabelAllReports"
        '
        'LabelAccSystem
        '
        resources.ApplyResources(Me.LabelAccSystem, "LabelAccSystem")
        Me.LabelAccSystem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAccSystem.Name = "LabelAccSystem"
        '
        'OleDbCommandSystemMetaData
        '
        Me.OleDbCommandSystemMetaData.Connection = Me.OleDbConnectionSystemMetaData
        '
        'DialogMyReportsAccess
        '
        Me.AcceptButton = Me.ButtonReport
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonClose
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogMyReportsAccess"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonReport As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonDesign As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonCreateDB As System.Windows.Forms.Button
    Friend WithEvents OleDbConnectionMyReports As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommandMyReports As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommandAccounts As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnectionAccounts As System.Data.OleDb.OleDbConnection
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LabelDatum As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents OleDbConnectionSystemMetaData As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommandSystemMetaData As System.Data.OleDb.OleDbCommand
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonNewReport As System.Windows.Forms.Button
    Friend WithEvents ButtonGoToNew As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBoxAllReports As System.Windows.Forms.ListBox
    Friend WithEvents LabelAllReports As System.Windows.Forms.Label
    Friend WithEvents ListBoxSystemReports As System.Windows.Forms.ListBox
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonRemove As System.Windows.Forms.Button
    Friend WithEvents LabelAccSystem As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button

End Class
