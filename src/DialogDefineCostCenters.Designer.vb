<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogDefineCostCenters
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogDefineCostCenters))
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.TextBoxCCNumber = New System.Windows.Forms.TextBox
        Me.TextBoxCCDescription = New System.Windows.Forms.TextBox
        Me.DateTimePickerStartDate = New System.Windows.Forms.DateTimePicker
        Me.LabelCCNumber = New System.Windows.Forms.Label
        Me.LabelCCDescription = New System.Windows.Forms.Label
        Me.GroupBoxCC = New System.Windows.Forms.GroupBox
        Me.RadioButtonOpen = New System.Windows.Forms.RadioButton
        Me.ButtonInsertLine = New System.Windows.Forms.Button
        Me.ButtonDeleteLine = New System.Windows.Forms.Button
        Me.GroupBoxEmptxRow = New System.Windows.Forms.GroupBox
        Me.ButtonCCOK = New System.Windows.Forms.Button
        Me.ButtonCCDelete = New System.Windows.Forms.Button
        Me.GroupBoxCostCenter = New System.Windows.Forms.GroupBox
        Me.CostCentersBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton
        Me.CostCentersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetCostCenters = New AccountPro3000.DataSetCostCenters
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
        Me.CostCentersBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton
        Me.CostCentersDataGridView = New System.Windows.Forms.DataGridView
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.CostCentersTableAdapter = New AccountPro3000.DataSetCostCentersTableAdapters.CostCentersTableAdapter
        Me.TableAdapterManager = New AccountPro3000.DataSetCostCentersTableAdapters.TableAdapterManager
        Me.DateTimePickerEndDate = New System.Windows.Forms.DateTimePicker
        Me.GroupBoxStatus = New System.Windows.Forms.GroupBox
        Me.RadioButtonClosed = New System.Windows.Forms.RadioButton
        Me.ButtonUp = New System.Windows.Forms.Button
        Me.ButtonDown = New System.Windows.Forms.Button
        Me.GroupBoxPosition = New System.Windows.Forms.GroupBox
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBoxCC.SuspendLayout()
        Me.GroupBoxEmptxRow.SuspendLayout()
        Me.GroupBoxCostCenter.SuspendLayout()
        CType(Me.CostCentersBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CostCentersBindingNavigator.SuspendLayout()
        CType(Me.CostCentersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetCostCenters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CostCentersDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxStatus.SuspendLayout()
        Me.GroupBoxPosition.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        resources.ApplyResources(Me.ButtonClose, "ButtonClose")
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.TabStop = False
        '
        'TextBoxCCNumber
        '
        resources.ApplyResources(Me.TextBoxCCNumber, "TextBoxCCNumber")
        Me.TextBoxCCNumber.Name = "TextBoxCCNumber"
        '
        'TextBoxCCDescription
        '
        resources.ApplyResources(Me.TextBoxCCDescription, "TextBoxCCDescription")
        Me.TextBoxCCDescription.Name = "TextBoxCCDescription"
        '
        'DateTimePickerStartDate
        '
        Me.DateTimePickerStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePickerStartDate, "DateTimePickerStartDate")
        Me.DateTimePickerStartDate.Name = "DateTimePickerStartDate"
        '
        'LabelCCNumber
        '
        resources.ApplyResources(Me.LabelCCNumber, "LabelCCNumber")
        Me.LabelCCNumber.Name = "LabelCCNumber"
        '
        'LabelCCDescription
        '
        resources.ApplyResources(Me.LabelCCDescription, "LabelCCDescription")
        Me.LabelCCDescription.Name = "LabelCCDescription"
        '
        'GroupBoxCC
        '
        Me.GroupBoxCC.Controls.Add(Me.LabelCCNumber)
        Me.GroupBoxCC.Controls.Add(Me.LabelCCDescription)
        Me.GroupBoxCC.Controls.Add(Me.RadioButtonOpen)
        Me.GroupBoxCC.Controls.Add(Me.DateTimePickerStartDate)
        Me.GroupBoxCC.Controls.Add(Me.TextBoxCCDescription)
        Me.GroupBoxCC.Controls.Add(Me.TextBoxCCNumber)
        resources.ApplyResources(Me.GroupBoxCC, "GroupBoxCC")
        Me.GroupBoxCC.Name = "GroupBoxCC"
        Me.GroupBoxCC.TabStop = False
        '
        'RadioButtonOpen
        '
        resources.ApplyResources(Me.RadioButtonOpen, "RadioButtonOpen")
        Me.RadioButtonOpen.Name = "RadioButtonOpen"
        Me.RadioButtonOpen.UseVisualStyleBackColor = True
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
        'GroupBoxEmptxRow
        '
        resources.ApplyResources(Me.GroupBoxEmptxRow, "GroupBoxEmptxRow")
        Me.GroupBoxEmptxRow.Controls.Add(Me.ButtonInsertLine)
        Me.GroupBoxEmptxRow.Controls.Add(Me.ButtonDeleteLine)
        Me.GroupBoxEmptxRow.Name = "GroupBoxEmptxRow"
        Me.GroupBoxEmptxRow.TabStop = False
        '
        'ButtonCCOK
        '
        resources.ApplyResources(Me.ButtonCCOK, "ButtonCCOK")
        Me.ButtonCCOK.Name = "ButtonCCOK"
        Me.ButtonCCOK.UseVisualStyleBackColor = True
        '
        'ButtonCCDelete
        '
        resources.ApplyResources(Me.ButtonCCDelete, "ButtonCCDelete")
        Me.ButtonCCDelete.Name = "ButtonCCDelete"
        Me.ButtonCCDelete.TabStop = False
        Me.ButtonCCDelete.UseVisualStyleBackColor = True
        '
        'GroupBoxCostCenter
        '
        resources.ApplyResources(Me.GroupBoxCostCenter, "GroupBoxCostCenter")
        Me.GroupBoxCostCenter.Controls.Add(Me.ButtonCCOK)
        Me.GroupBoxCostCenter.Controls.Add(Me.ButtonCCDelete)
        Me.GroupBoxCostCenter.Name = "GroupBoxCostCenter"
        Me.GroupBoxCostCenter.TabStop = False
        '
        'CostCentersBindingNavigator
        '
        Me.CostCentersBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.CostCentersBindingNavigator.BindingSource = Me.CostCentersBindingSource
        Me.CostCentersBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.CostCentersBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        resources.ApplyResources(Me.CostCentersBindingNavigator, "CostCentersBindingNavigator")
        Me.CostCentersBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.CostCentersBindingNavigatorSaveItem})
        Me.CostCentersBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.CostCentersBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.CostCentersBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.CostCentersBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.CostCentersBindingNavigator.Name = "CostCentersBindingNavigator"
        Me.CostCentersBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorAddNewItem, "BindingNavigatorAddNewItem")
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        '
        'CostCentersBindingSource
        '
        Me.CostCentersBindingSource.DataMember = "CostCenters"
        Me.CostCentersBindingSource.DataSource = Me.DataSetCostCenters
        '
        'DataSetCostCenters
        '
        Me.DataSetCostCenters.DataSetName = "DataSetCostCenters"
        Me.DataSetCostCenters.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'CostCentersBindingNavigatorSaveItem
        '
        Me.CostCentersBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.CostCentersBindingNavigatorSaveItem, "CostCentersBindingNavigatorSaveItem")
        Me.CostCentersBindingNavigatorSaveItem.Name = "CostCentersBindingNavigatorSaveItem"
        '
        'CostCentersDataGridView
        '
        Me.CostCentersDataGridView.AllowUserToAddRows = False
        Me.CostCentersDataGridView.AllowUserToDeleteRows = False
        Me.CostCentersDataGridView.AllowUserToResizeRows = False
        Me.CostCentersDataGridView.AutoGenerateColumns = False
        Me.CostCentersDataGridView.BackgroundColor = System.Drawing.SystemColors.Control
        Me.CostCentersDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.841584!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CostCentersDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.CostCentersDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CostCentersDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7})
        Me.CostCentersDataGridView.DataSource = Me.CostCentersBindingSource
        Me.CostCentersDataGridView.GridColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.CostCentersDataGridView, "CostCentersDataGridView")
        Me.CostCentersDataGridView.MultiSelect = False
        Me.CostCentersDataGridView.Name = "CostCentersDataGridView"
        Me.CostCentersDataGridView.ReadOnly = True
        Me.CostCentersDataGridView.RowHeadersVisible = False
        Me.CostCentersDataGridView.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CostCentersDataGridView.RowTemplate.Height = 20
        Me.CostCentersDataGridView.RowTemplate.ReadOnly = True
        Me.CostCentersDataGridView.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CostCentersDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CostCentersDataGridView.TabStop = False
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'CostCentersTableAdapter
        '
        Me.CostCentersTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.CostCentersTableAdapter = Me.CostCentersTableAdapter
        Me.TableAdapterManager.UpdateOrder = AccountPro3000.DataSetCostCentersTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'DateTimePickerEndDate
        '
        Me.DateTimePickerEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePickerEndDate, "DateTimePickerEndDate")
        Me.DateTimePickerEndDate.Name = "DateTimePickerEndDate"
        Me.DateTimePickerEndDate.TabStop = False
        '
        'GroupBoxStatus
        '
        Me.GroupBoxStatus.Controls.Add(Me.RadioButtonClosed)
        Me.GroupBoxStatus.Controls.Add(Me.DateTimePickerEndDate)
        resources.ApplyResources(Me.GroupBoxStatus, "GroupBoxStatus")
        Me.GroupBoxStatus.Name = "GroupBoxStatus"
        Me.GroupBoxStatus.TabStop = False
        '
        'RadioButtonClosed
        '
        resources.ApplyResources(Me.RadioButtonClosed, "RadioButtonClosed")
        Me.RadioButtonClosed.Name = "RadioButtonClosed"
        Me.RadioButtonClosed.UseVisualStyleBackColor = True
        '
        'ButtonUp
        '
        Me.ButtonUp.Image = Global.AccountPro3000.My.Resources.Resources.Up2
        resources.ApplyResources(Me.ButtonUp, "ButtonUp")
        Me.ButtonUp.Name = "ButtonUp"
        Me.ButtonUp.UseVisualStyleBackColor = True
        '
        'ButtonDown
        '
        Me.ButtonDown.Image = Global.AccountPro3000.My.Resources.Resources.Down
        resources.ApplyResources(Me.ButtonDown, "ButtonDown")
        Me.ButtonDown.Name = "ButtonDown"
        Me.ButtonDown.UseVisualStyleBackColor = True
        '
        'GroupBoxPosition
        '
        Me.GroupBoxPosition.Controls.Add(Me.ButtonUp)
        Me.GroupBoxPosition.Controls.Add(Me.ButtonDown)
        resources.ApplyResources(Me.GroupBoxPosition, "GroupBoxPosition")
        Me.GroupBoxPosition.Name = "GroupBoxPosition"
        Me.GroupBoxPosition.TabStop = False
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
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "RowIndex"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "CCNumber"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle30
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Description"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle31
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "StartDate"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle32
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "EndDate"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle33
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Status"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DialogDefineCostCenters
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonClose
        Me.Controls.Add(Me.CostCentersDataGridView)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.GroupBoxCostCenter)
        Me.Controls.Add(Me.GroupBoxEmptxRow)
        Me.Controls.Add(Me.GroupBoxCC)
        Me.Controls.Add(Me.GroupBoxStatus)
        Me.Controls.Add(Me.GroupBoxPosition)
        Me.Controls.Add(Me.CostCentersBindingNavigator)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogDefineCostCenters"
        Me.ShowInTaskbar = False
        Me.GroupBoxCC.ResumeLayout(False)
        Me.GroupBoxCC.PerformLayout()
        Me.GroupBoxEmptxRow.ResumeLayout(False)
        Me.GroupBoxCostCenter.ResumeLayout(False)
        CType(Me.CostCentersBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CostCentersBindingNavigator.ResumeLayout(False)
        Me.CostCentersBindingNavigator.PerformLayout()
        CType(Me.CostCentersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetCostCenters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CostCentersDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxStatus.ResumeLayout(False)
        Me.GroupBoxStatus.PerformLayout()
        Me.GroupBoxPosition.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents TextBoxCCNumber As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCCDescription As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePickerStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelCCNumber As System.Windows.Forms.Label
    Friend WithEvents LabelCCDescription As System.Windows.Forms.Label
    Friend WithEvents GroupBoxCC As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonInsertLine As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteLine As System.Windows.Forms.Button
    Friend WithEvents GroupBoxEmptxRow As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonCCOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCCDelete As System.Windows.Forms.Button
    Friend WithEvents GroupBoxCostCenter As System.Windows.Forms.GroupBox
    Friend WithEvents DataSetCostCenters As AccountPro3000.DataSetCostCenters
    Friend WithEvents CostCentersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CostCentersTableAdapter As AccountPro3000.DataSetCostCentersTableAdapters.CostCentersTableAdapter
    Friend WithEvents TableAdapterManager As AccountPro3000.DataSetCostCentersTableAdapters.TableAdapterManager
    Friend WithEvents CostCentersBindingNavigator As System.Windows.Forms.BindingNavigator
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
    Friend WithEvents CostCentersBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents CostCentersDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents DateTimePickerEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBoxStatus As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonOpen As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonClosed As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonUp As System.Windows.Forms.Button
    Friend WithEvents ButtonDown As System.Windows.Forms.Button
    Friend WithEvents GroupBoxPosition As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
