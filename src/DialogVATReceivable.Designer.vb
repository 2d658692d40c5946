<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogVATReceivable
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogVATReceivable))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonDelete = New System.Windows.Forms.Button
        Me.ButtonInsertLine = New System.Windows.Forms.Button
        Me.ButtonDeleteLine = New System.Windows.Forms.Button
        Me.CheckBoxLinked = New System.Windows.Forms.CheckBox
        Me.ComboBoxCtrl = New System.Windows.Forms.ComboBox
        Me.TextBoxPercent = New System.Windows.Forms.TextBox
        Me.TextBoxVATPayable = New System.Windows.Forms.TextBox
        Me.TextBoxSales = New System.Windows.Forms.TextBox
        Me.LabelPercent = New System.Windows.Forms.Label
        Me.LabelVATPayable = New System.Windows.Forms.Label
        Me.LabelLinked = New System.Windows.Forms.Label
        Me.LabelCtrl = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.DataSetVATReceivable = New AccountPro3000.DataSetVATReceivable
        Me.VATReceivableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.VATReceivableTableAdapter = New AccountPro3000.DataSetVATReceivableTableAdapters.VATReceivableTableAdapter
        Me.TableAdapterManager = New AccountPro3000.DataSetVATReceivableTableAdapters.TableAdapterManager
        Me.VATReceivableBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.VATReceivableBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton
        Me.VATReceivableDataGridView = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataSetVATReceivable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VATReceivableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VATReceivableBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.VATReceivableBindingNavigator.SuspendLayout()
        CType(Me.VATReceivableDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        resources.ApplyResources(Me.ButtonClose, "ButtonClose")
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.TabStop = False
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        resources.ApplyResources(Me.ButtonOK, "ButtonOK")
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        resources.ApplyResources(Me.ButtonDelete, "ButtonDelete")
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.TabStop = False
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonInsertLine
        '
        resources.ApplyResources(Me.ButtonInsertLine, "ButtonInsertLine")
        Me.ButtonInsertLine.Name = "ButtonInsertLine"
        Me.ButtonInsertLine.TabStop = False
        Me.ButtonInsertLine.UseVisualStyleBackColor = True
        '
        'ButtonDeleteLine
        '
        resources.ApplyResources(Me.ButtonDeleteLine, "ButtonDeleteLine")
        Me.ButtonDeleteLine.Name = "ButtonDeleteLine"
        Me.ButtonDeleteLine.TabStop = False
        Me.ButtonDeleteLine.UseVisualStyleBackColor = True
        '
        'CheckBoxLinked
        '
        resources.ApplyResources(Me.CheckBoxLinked, "CheckBoxLinked")
        Me.CheckBoxLinked.Name = "CheckBoxLinked"
        Me.CheckBoxLinked.UseVisualStyleBackColor = True
        '
        'ComboBoxCtrl
        '
        Me.ComboBoxCtrl.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxCtrl.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.ComboBoxCtrl.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBoxCtrl, "ComboBoxCtrl")
        Me.ComboBoxCtrl.Name = "ComboBoxCtrl"
        '
        'TextBoxPercent
        '
        resources.ApplyResources(Me.TextBoxPercent, "TextBoxPercent")
        Me.TextBoxPercent.Name = "TextBoxPercent"
        '
        'TextBoxVATPayable
        '
        Me.TextBoxVATPayable.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TextBoxVATPayable.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        resources.ApplyResources(Me.TextBoxVATPayable, "TextBoxVATPayable")
        Me.TextBoxVATPayable.Name = "TextBoxVATPayable"
        '
        'TextBoxSales
        '
        Me.TextBoxSales.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TextBoxSales.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        resources.ApplyResources(Me.TextBoxSales, "TextBoxSales")
        Me.TextBoxSales.Name = "TextBoxSales"
        '
        'LabelPercent
        '
        resources.ApplyResources(Me.LabelPercent, "LabelPercent")
        Me.LabelPercent.Name = "LabelPercent"
        '
        'LabelVATPayable
        '
        resources.ApplyResources(Me.LabelVATPayable, "LabelVATPayable")
        Me.LabelVATPayable.Name = "LabelVATPayable"
        '
        'LabelLinked
        '
        resources.ApplyResources(Me.LabelLinked, "LabelLinked")
        Me.LabelLinked.Name = "LabelLinked"
        '
        'LabelCtrl
        '
        resources.ApplyResources(Me.LabelCtrl, "LabelCtrl")
        Me.LabelCtrl.Name = "LabelCtrl"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBoxSales)
        Me.GroupBox1.Controls.Add(Me.LabelCtrl)
        Me.GroupBox1.Controls.Add(Me.LabelLinked)
        Me.GroupBox1.Controls.Add(Me.CheckBoxLinked)
        Me.GroupBox1.Controls.Add(Me.ComboBoxCtrl)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.ButtonDelete)
        Me.GroupBox2.Controls.Add(Me.ButtonOK)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.ButtonInsertLine)
        Me.GroupBox3.Controls.Add(Me.ButtonDeleteLine)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LabelPercent)
        Me.GroupBox4.Controls.Add(Me.TextBoxPercent)
        Me.GroupBox4.Controls.Add(Me.LabelVATPayable)
        Me.GroupBox4.Controls.Add(Me.TextBoxVATPayable)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'DataSetVATReceivable
        '
        Me.DataSetVATReceivable.DataSetName = "DataSetVATReceivable"
        Me.DataSetVATReceivable.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'VATReceivableBindingSource
        '
        Me.VATReceivableBindingSource.DataMember = "VATReceivable"
        Me.VATReceivableBindingSource.DataSource = Me.DataSetVATReceivable
        '
        'VATReceivableTableAdapter
        '
        Me.VATReceivableTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.UpdateOrder = AccountPro3000.DataSetVATReceivableTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        Me.TableAdapterManager.VATReceivableTableAdapter = Me.VATReceivableTableAdapter
        '
        'VATReceivableBindingNavigator
        '
        Me.VATReceivableBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.VATReceivableBindingNavigator.BindingSource = Me.VATReceivableBindingSource
        Me.VATReceivableBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.VATReceivableBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        resources.ApplyResources(Me.VATReceivableBindingNavigator, "VATReceivableBindingNavigator")
        Me.VATReceivableBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.VATReceivableBindingNavigatorSaveItem})
        Me.VATReceivableBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.VATReceivableBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.VATReceivableBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.VATReceivableBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.VATReceivableBindingNavigator.Name = "VATReceivableBindingNavigator"
        Me.VATReceivableBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorAddNewItem, "BindingNavigatorAddNewItem")
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        resources.ApplyResources(Me.BindingNavigatorCountItem, "BindingNavigatorCountItem")
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorDeleteItem, "BindingNavigatorDeleteItem")
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorMoveFirstItem, "BindingNavigatorMoveFirstItem")
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorMovePreviousItem, "BindingNavigatorMovePreviousItem")
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        resources.ApplyResources(Me.BindingNavigatorSeparator, "BindingNavigatorSeparator")
        '
        'BindingNavigatorPositionItem
        '
        resources.ApplyResources(Me.BindingNavigatorPositionItem, "BindingNavigatorPositionItem")
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        resources.ApplyResources(Me.BindingNavigatorSeparator1, "BindingNavigatorSeparator1")
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorMoveNextItem, "BindingNavigatorMoveNextItem")
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorMoveLastItem, "BindingNavigatorMoveLastItem")
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        resources.ApplyResources(Me.BindingNavigatorSeparator2, "BindingNavigatorSeparator2")
        '
        'VATReceivableBindingNavigatorSaveItem
        '
        Me.VATReceivableBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.VATReceivableBindingNavigatorSaveItem, "VATReceivableBindingNavigatorSaveItem")
        Me.VATReceivableBindingNavigatorSaveItem.Name = "VATReceivableBindingNavigatorSaveItem"
        '
        'VATReceivableDataGridView
        '
        Me.VATReceivableDataGridView.AllowUserToAddRows = False
        Me.VATReceivableDataGridView.AllowUserToDeleteRows = False
        Me.VATReceivableDataGridView.AllowUserToResizeColumns = False
        Me.VATReceivableDataGridView.AllowUserToResizeRows = False
        Me.VATReceivableDataGridView.AutoGenerateColumns = False
        Me.VATReceivableDataGridView.BackgroundColor = System.Drawing.SystemColors.Control
        Me.VATReceivableDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VATReceivableDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.VATReceivableDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7})
        Me.VATReceivableDataGridView.DataSource = Me.VATReceivableBindingSource
        Me.VATReceivableDataGridView.GridColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.VATReceivableDataGridView, "VATReceivableDataGridView")
        Me.VATReceivableDataGridView.MultiSelect = False
        Me.VATReceivableDataGridView.Name = "VATReceivableDataGridView"
        Me.VATReceivableDataGridView.ReadOnly = True
        Me.VATReceivableDataGridView.RowHeadersVisible = False
        Me.VATReceivableDataGridView.RowTemplate.Height = 20
        Me.VATReceivableDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.VATReceivableDataGridView.TabStop = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "AutoID"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "VATPercent"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "VATAccNumber"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Ctrl"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "TurnoverAccNumber"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "Linked"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.NullValue = False
        DataGridViewCellStyle15.Padding = New System.Windows.Forms.Padding(25, 0, 0, 0)
        Me.DataGridViewCheckBoxColumn1.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.DataGridViewCheckBoxColumn1, "DataGridViewCheckBoxColumn1")
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Tag"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "RowIndex"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DialogVATReceivable
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.VATReceivableDataGridView)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.VATReceivableBindingNavigator)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogVATReceivable"
        Me.ShowInTaskbar = False
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DataSetVATReceivable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VATReceivableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VATReceivableBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.VATReceivableBindingNavigator.ResumeLayout(False)
        Me.VATReceivableBindingNavigator.PerformLayout()
        CType(Me.VATReceivableDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonInsertLine As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteLine As System.Windows.Forms.Button
    Friend WithEvents CheckBoxLinked As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxCtrl As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxPercent As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxVATPayable As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSales As System.Windows.Forms.TextBox
    Friend WithEvents LabelPercent As System.Windows.Forms.Label
    Friend WithEvents LabelVATPayable As System.Windows.Forms.Label
    Friend WithEvents LabelLinked As System.Windows.Forms.Label
    Friend WithEvents LabelCtrl As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DataSetVATReceivable As AccountPro3000.DataSetVATReceivable
    Friend WithEvents VATReceivableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents VATReceivableTableAdapter As AccountPro3000.DataSetVATReceivableTableAdapters.VATReceivableTableAdapter
    Friend WithEvents TableAdapterManager As AccountPro3000.DataSetVATReceivableTableAdapters.TableAdapterManager
    Friend WithEvents VATReceivableBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VATReceivableBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents VATReceivableDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
