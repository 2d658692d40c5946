<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogMemo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogMemo))
        Me.RichTextBoxMemoAccount = New System.Windows.Forms.RichTextBox
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBoxGeneral = New System.Windows.Forms.CheckBox
        Me.CheckBoxPayable = New System.Windows.Forms.CheckBox
        Me.LabelP = New System.Windows.Forms.Label
        Me.LabelR = New System.Windows.Forms.Label
        Me.LabelG = New System.Windows.Forms.Label
        Me.CheckBoxReceivable = New System.Windows.Forms.CheckBox
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonDelete = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RichTextBoxMemoAccount
        '
        Me.RichTextBoxMemoAccount.AccessibleDescription = Nothing
        Me.RichTextBoxMemoAccount.AccessibleName = Nothing
        resources.ApplyResources(Me.RichTextBoxMemoAccount, "RichTextBoxMemoAccount")
        Me.RichTextBoxMemoAccount.BackgroundImage = Nothing
        Me.RichTextBoxMemoAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RichTextBoxMemoAccount.Font = Nothing
        Me.RichTextBoxMemoAccount.Name = "RichTextBoxMemoAccount"
        Me.ToolTip1.SetToolTip(Me.RichTextBoxMemoAccount, resources.GetString("RichTextBoxMemoAccount.ToolTip"))
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'ButtonCancel
        '
        Me.ButtonCancel.AccessibleDescription = Nothing
        Me.ButtonCancel.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonCancel, "ButtonCancel")
        Me.ButtonCancel.BackgroundImage = Nothing
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Font = Nothing
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ToolTip1.SetToolTip(Me.ButtonCancel, resources.GetString("ButtonCancel.ToolTip"))
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.CheckBoxGeneral)
        Me.GroupBox1.Controls.Add(Me.CheckBoxPayable)
        Me.GroupBox1.Controls.Add(Me.LabelP)
        Me.GroupBox1.Controls.Add(Me.LabelR)
        Me.GroupBox1.Controls.Add(Me.LabelG)
        Me.GroupBox1.Controls.Add(Me.CheckBoxReceivable)
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'CheckBoxGeneral
        '
        Me.CheckBoxGeneral.AccessibleDescription = Nothing
        Me.CheckBoxGeneral.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBoxGeneral, "CheckBoxGeneral")
        Me.CheckBoxGeneral.BackgroundImage = Nothing
        Me.CheckBoxGeneral.Font = Nothing
        Me.CheckBoxGeneral.Name = "CheckBoxGeneral"
        Me.ToolTip1.SetToolTip(Me.CheckBoxGeneral, resources.GetString("CheckBoxGeneral.ToolTip"))
        Me.CheckBoxGeneral.UseVisualStyleBackColor = True
        '
        'CheckBoxPayable
        '
        Me.CheckBoxPayable.AccessibleDescription = Nothing
        Me.CheckBoxPayable.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBoxPayable, "CheckBoxPayable")
        Me.CheckBoxPayable.BackgroundImage = Nothing
        Me.CheckBoxPayable.Font = Nothing
        Me.CheckBoxPayable.Name = "CheckBoxPayable"
        Me.ToolTip1.SetToolTip(Me.CheckBoxPayable, resources.GetString("CheckBoxPayable.ToolTip"))
        Me.CheckBoxPayable.UseVisualStyleBackColor = True
        '
        'LabelP
        '
        Me.LabelP.AccessibleDescription = Nothing
        Me.LabelP.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelP, "LabelP")
        Me.LabelP.Font = Nothing
        Me.LabelP.ForeColor = System.Drawing.Color.Navy
        Me.LabelP.Name = "LabelP"
        Me.ToolTip1.SetToolTip(Me.LabelP, resources.GetString("LabelP.ToolTip"))
        '
        'LabelR
        '
        Me.LabelR.AccessibleDescription = Nothing
        Me.LabelR.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelR, "LabelR")
        Me.LabelR.Font = Nothing
        Me.LabelR.ForeColor = System.Drawing.Color.Navy
        Me.LabelR.Name = "LabelR"
        Me.ToolTip1.SetToolTip(Me.LabelR, resources.GetString("LabelR.ToolTip"))
        '
        'LabelG
        '
        Me.LabelG.AccessibleDescription = Nothing
        Me.LabelG.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelG, "LabelG")
        Me.LabelG.Font = Nothing
        Me.LabelG.ForeColor = System.Drawing.Color.Navy
        Me.LabelG.Name = "LabelG"
        Me.ToolTip1.SetToolTip(Me.LabelG, resources.GetString("LabelG.ToolTip"))
        '
        'CheckBoxReceivable
        '
        Me.CheckBoxReceivable.AccessibleDescription = Nothing
        Me.CheckBoxReceivable.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBoxReceivable, "CheckBoxReceivable")
        Me.CheckBoxReceivable.BackgroundImage = Nothing
        Me.CheckBoxReceivable.Font = Nothing
        Me.CheckBoxReceivable.Name = "CheckBoxReceivable"
        Me.ToolTip1.SetToolTip(Me.CheckBoxReceivable, resources.GetString("CheckBoxReceivable.ToolTip"))
        Me.CheckBoxReceivable.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        Me.ButtonOK.AccessibleDescription = Nothing
        Me.ButtonOK.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonOK, "ButtonOK")
        Me.ButtonOK.BackgroundImage = Nothing
        Me.ButtonOK.Font = Nothing
        Me.ButtonOK.Name = "ButtonOK"
        Me.ToolTip1.SetToolTip(Me.ButtonOK, resources.GetString("ButtonOK.ToolTip"))
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.AccessibleDescription = Nothing
        Me.ButtonDelete.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonDelete, "ButtonDelete")
        Me.ButtonDelete.BackgroundImage = Nothing
        Me.ButtonDelete.Font = Nothing
        Me.ButtonDelete.Image = My.Resources.Resources.DeleteHS
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ToolTip1.SetToolTip(Me.ButtonDelete, resources.GetString("ButtonDelete.ToolTip"))
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'DialogMemo
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.ButtonCancel
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.RichTextBoxMemoAccount)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "MemoLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = My.MySettings.Default.MemoLoc
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogMemo"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RichTextBoxMemoAccount As System.Windows.Forms.RichTextBox
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents LabelP As System.Windows.Forms.Label
    Friend WithEvents LabelR As System.Windows.Forms.Label
    Friend WithEvents LabelG As System.Windows.Forms.Label
    Friend WithEvents CheckBoxPayable As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxReceivable As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxGeneral As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
