Partial Class DialogChartDefinition
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim AccountNumberLabel As System.Windows.Forms.Label
        Dim AccountNameLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogChartDefinition))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonAccountOK = New System.Windows.Forms.Button
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.GroupBoxAccClass = New System.Windows.Forms.GroupBox
        Me.RadioButtonAP = New System.Windows.Forms.RadioButton
        Me.RadioButtonAR = New System.Windows.Forms.RadioButton
        Me.RadioButtonRA = New System.Windows.Forms.RadioButton
        Me.RadioButtonEA = New System.Windows.Forms.RadioButton
        Me.RadioButtonEQA = New System.Windows.Forms.RadioButton
        Me.RadioButtonLA = New System.Windows.Forms.RadioButton
        Me.RadioButtonAA = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButtonPL = New System.Windows.Forms.RadioButton
        Me.RadioButtonCA = New System.Windows.Forms.RadioButton
        Me.RadioButtonIA = New System.Windows.Forms.RadioButton
        Me.RadioButtonSA1 = New System.Windows.Forms.RadioButton
        Me.RadioButtonSA2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonDA = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBoxLevel = New System.Windows.Forms.GroupBox
        Me.ButtonInsertLine = New System.Windows.Forms.Button
        Me.ButtonDeleteLine = New System.Windows.Forms.Button
        Me.TableChartAccountsBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton
        Me.TableChartAccountsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetChartAccounts = New AccountPro3000.DataSetChartAccounts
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
        Me.TableChartAccountsBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton
        Me.TableChartAccountsDataGridView = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Level = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AccountClassID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AccountNumberTextBox = New System.Windows.Forms.TextBox
        Me.AccountNameTextBox = New System.Windows.Forms.TextBox
        Me.ButtonAccountErase = New System.Windows.Forms.Button
        Me.ButtonDown = New System.Windows.Forms.Button
        Me.GroupBoxLine = New System.Windows.Forms.GroupBox
        Me.GroupBoxAccount = New System.Windows.Forms.GroupBox
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.GroupBoxMoveRow = New System.Windows.Forms.GroupBox
        Me.ButtonUp = New System.Windows.Forms.Button
        Me.ButtonForCur = New System.Windows.Forms.Button
        Me.ButtonCheckStructure = New System.Windows.Forms.Button
        Me.GroupBoxCheckStructure = New System.Windows.Forms.GroupBox
        Me.LabelInterim = New System.Windows.Forms.Label
        Me.LabelPL = New System.Windows.Forms.Label
        Me.LabelOB = New System.Windows.Forms.Label
        Me.LabelExpenses = New System.Windows.Forms.Label
        Me.LabelRevenues = New System.Windows.Forms.Label
        Me.LabelEquity = New System.Windows.Forms.Label
        Me.LabelLiabilities = New System.Windows.Forms.Label
        Me.LabelAssets = New System.Windows.Forms.Label
        Me.ButtonReport = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LinkLabelColumnWidth = New System.Windows.Forms.LinkLabel
        Me.TableChartAccountsTableAdapter = New AccountPro3000.DataSetChartAccountsTableAdapters.TableChartAccountsTableAdapter
        AccountNumberLabel = New System.Windows.Forms.Label
        AccountNameLabel = New System.Windows.Forms.Label
        Me.GroupBoxAccClass.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxLevel.SuspendLayout()
        CType(Me.TableChartAccountsBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableChartAccountsBindingNavigator.SuspendLayout()
        CType(Me.TableChartAccountsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetChartAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TableChartAccountsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxLine.SuspendLayout()
        Me.GroupBoxAccount.SuspendLayout()
        Me.GroupBoxMoveRow.SuspendLayout()
        Me.GroupBoxCheckStructure.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'AccountNumberLabel
        '
        resources.ApplyResources(AccountNumberLabel, "AccountNumberLabel")
        AccountNumberLabel.Name = "AccountNumberLabel"
        '
        'AccountNameLabel
        '
        resources.ApplyResources(AccountNameLabel, "AccountNameLabel")
        AccountNameLabel.Name = "AccountNameLabel"
        '
        'ButtonAccountOK
        '
        resources.ApplyResources(Me.ButtonAccountOK, "ButtonAccountOK")
        Me.ButtonAccountOK.Name = "ButtonAccountOK"
        '
        'ButtonClose
        '
        resources.ApplyResources(Me.ButtonClose, "ButtonClose")
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.TabStop = False
        '
        'GroupBoxAccClass
        '
        Me.GroupBoxAccClass.Controls.Add(Me.RadioButtonAP)
        Me.GroupBoxAccClass.Controls.Add(Me.RadioButtonAR)
        Me.GroupBoxAccClass.Controls.Add(Me.RadioButtonRA)
        Me.GroupBoxAccClass.Controls.Add(Me.RadioButtonEA)
        Me.GroupBoxAccClass.Controls.Add(Me.RadioButtonEQA)
        Me.GroupBoxAccClass.Controls.Add(Me.RadioButtonLA)
        Me.GroupBoxAccClass.Controls.Add(Me.RadioButtonAA)
        Me.GroupBoxAccClass.Controls.Add(Me.GroupBox1)
        resources.ApplyResources(Me.GroupBoxAccClass, "GroupBoxAccClass")
        Me.GroupBoxAccClass.Name = "GroupBoxAccClass"
        Me.GroupBoxAccClass.TabStop = False
        '
        'RadioButtonAP
        '
        resources.ApplyResources(Me.RadioButtonAP, "RadioButtonAP")
        Me.RadioButtonAP.Name = "RadioButtonAP"
        Me.RadioButtonAP.UseVisualStyleBackColor = True
        '
        'RadioButtonAR
        '
        resources.ApplyResources(Me.RadioButtonAR, "RadioButtonAR")
        Me.RadioButtonAR.Name = "RadioButtonAR"
        Me.RadioButtonAR.UseVisualStyleBackColor = True
        '
        'RadioButtonRA
        '
        resources.ApplyResources(Me.RadioButtonRA, "RadioButtonRA")
        Me.RadioButtonRA.Name = "RadioButtonRA"
        Me.RadioButtonRA.UseVisualStyleBackColor = True
        '
        'RadioButtonEA
        '
        resources.ApplyResources(Me.RadioButtonEA, "RadioButtonEA")
        Me.RadioButtonEA.Name = "RadioButtonEA"
        Me.RadioButtonEA.UseVisualStyleBackColor = True
        '
        'RadioButtonEQA
        '
        resources.ApplyResources(Me.RadioButtonEQA, "RadioButtonEQA")
        Me.RadioButtonEQA.Name = "RadioButtonEQA"
        Me.RadioButtonEQA.UseVisualStyleBackColor = True
        '
        'RadioButtonLA
        '
        resources.ApplyResources(Me.RadioButtonLA, "RadioButtonLA")
        Me.RadioButtonLA.Name = "RadioButtonLA"
        Me.RadioButtonLA.UseVisualStyleBackColor = True
        '
        'RadioButtonAA
        '
        resources.ApplyResources(Me.RadioButtonAA, "RadioButtonAA")
        Me.RadioButtonAA.Name = "RadioButtonAA"
        Me.RadioButtonAA.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButtonPL)
        Me.GroupBox1.Controls.Add(Me.RadioButtonCA)
        Me.GroupBox1.Controls.Add(Me.RadioButtonIA)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'RadioButtonPL
        '
        resources.ApplyResources(Me.RadioButtonPL, "RadioButtonPL")
        Me.RadioButtonPL.Name = "RadioButtonPL"
        Me.RadioButtonPL.TabStop = True
        Me.RadioButtonPL.UseVisualStyleBackColor = True
        '
        'RadioButtonCA
        '
        resources.ApplyResources(Me.RadioButtonCA, "RadioButtonCA")
        Me.RadioButtonCA.Name = "RadioButtonCA"
        Me.RadioButtonCA.UseVisualStyleBackColor = True
        '
        'RadioButtonIA
        '
        resources.ApplyResources(Me.RadioButtonIA, "RadioButtonIA")
        Me.RadioButtonIA.Name = "RadioButtonIA"
        Me.RadioButtonIA.UseVisualStyleBackColor = True
        '
        'RadioButtonSA1
        '
        resources.ApplyResources(Me.RadioButtonSA1, "RadioButtonSA1")
        Me.RadioButtonSA1.Name = "RadioButtonSA1"
        Me.RadioButtonSA1.UseVisualStyleBackColor = True
        '
        'RadioButtonSA2
        '
        resources.ApplyResources(Me.RadioButtonSA2, "RadioButtonSA2")
        Me.RadioButtonSA2.Name = "RadioButtonSA2"
        Me.RadioButtonSA2.UseVisualStyleBackColor = True
        '
        'RadioButtonDA
        '
        resources.ApplyResources(Me.RadioButtonDA, "RadioButtonDA")
        Me.RadioButtonDA.CausesValidation = False
        Me.RadioButtonDA.Name = "RadioButtonDA"
        Me.RadioButtonDA.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'GroupBoxLevel
        '
        Me.GroupBoxLevel.Controls.Add(Me.RadioButtonDA)
        Me.GroupBoxLevel.Controls.Add(Me.Label2)
        Me.GroupBoxLevel.Controls.Add(Me.RadioButtonSA2)
        Me.GroupBoxLevel.Controls.Add(Me.RadioButtonSA1)
        Me.GroupBoxLevel.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.GroupBoxLevel, "GroupBoxLevel")
        Me.GroupBoxLevel.Name = "GroupBoxLevel"
        Me.GroupBoxLevel.TabStop = False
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
        'TableChartAccountsBindingNavigator
        '
        Me.TableChartAccountsBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.TableChartAccountsBindingNavigator.BindingSource = Me.TableChartAccountsBindingSource
        Me.TableChartAccountsBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.TableChartAccountsBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        resources.ApplyResources(Me.TableChartAccountsBindingNavigator, "TableChartAccountsBindingNavigator")
        Me.TableChartAccountsBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.TableChartAccountsBindingNavigatorSaveItem})
        Me.TableChartAccountsBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.TableChartAccountsBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.TableChartAccountsBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.TableChartAccountsBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.TableChartAccountsBindingNavigator.Name = "TableChartAccountsBindingNavigator"
        Me.TableChartAccountsBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorAddNewItem, "BindingNavigatorAddNewItem")
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        '
        'TableChartAccountsBindingSource
        '
        Me.TableChartAccountsBindingSource.DataMember = "TableChartAccounts"
        Me.TableChartAccountsBindingSource.DataSource = Me.DataSetChartAccounts
        '
        'DataSetChartAccounts
        '
        Me.DataSetChartAccounts.DataSetName = "DataSetChartAccounts"
        Me.DataSetChartAccounts.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'TableChartAccountsBindingNavigatorSaveItem
        '
        Me.TableChartAccountsBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TableChartAccountsBindingNavigatorSaveItem, "TableChartAccountsBindingNavigatorSaveItem")
        Me.TableChartAccountsBindingNavigatorSaveItem.Name = "TableChartAccountsBindingNavigatorSaveItem"
        '
        'TableChartAccountsDataGridView
        '
        Me.TableChartAccountsDataGridView.AllowUserToAddRows = False
        Me.TableChartAccountsDataGridView.AllowUserToDeleteRows = False
        Me.TableChartAccountsDataGridView.AllowUserToResizeRows = False
        Me.TableChartAccountsDataGridView.AutoGenerateColumns = False
        Me.TableChartAccountsDataGridView.BackgroundColor = System.Drawing.SystemColors.Control
        Me.TableChartAccountsDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TableChartAccountsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.TableChartAccountsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.Level, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.AccountClassID})
        Me.TableChartAccountsDataGridView.DataSource = Me.TableChartAccountsBindingSource
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TableChartAccountsDataGridView.DefaultCellStyle = DataGridViewCellStyle2
        Me.TableChartAccountsDataGridView.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.TableChartAccountsDataGridView.GridColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.TableChartAccountsDataGridView, "TableChartAccountsDataGridView")
        Me.TableChartAccountsDataGridView.MultiSelect = False
        Me.TableChartAccountsDataGridView.Name = "TableChartAccountsDataGridView"
        Me.TableChartAccountsDataGridView.ReadOnly = True
        Me.TableChartAccountsDataGridView.RowHeadersVisible = False
        Me.TableChartAccountsDataGridView.RowTemplate.Height = 20
        Me.TableChartAccountsDataGridView.RowTemplate.ReadOnly = True
        Me.TableChartAccountsDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TableChartAccountsDataGridView.TabStop = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ChartDataID"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "RowIndex"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "AccountNumber"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 15
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "AccountName"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 70
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'Level
        '
        Me.Level.DataPropertyName = "AccountLevel"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Level.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Level, "Level")
        Me.Level.Name = "Level"
        Me.Level.ReadOnly = True
        Me.Level.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Level.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "AccountType"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "AccountClass"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'AccountClassID
        '
        Me.AccountClassID.DataPropertyName = "AccountClassID"
        resources.ApplyResources(Me.AccountClassID, "AccountClassID")
        Me.AccountClassID.Name = "AccountClassID"
        Me.AccountClassID.ReadOnly = True
        '
        'AccountNumberTextBox
        '
        Me.AccountNumberTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.AccountNumberTextBox, "AccountNumberTextBox")
        Me.AccountNumberTextBox.Name = "AccountNumberTextBox"
        '
        'AccountNameTextBox
        '
        resources.ApplyResources(Me.AccountNameTextBox, "AccountNameTextBox")
        Me.AccountNameTextBox.Name = "AccountNameTextBox"
        '
        'ButtonAccountErase
        '
        resources.ApplyResources(Me.ButtonAccountErase, "ButtonAccountErase")
        Me.ButtonAccountErase.Name = "ButtonAccountErase"
        Me.ButtonAccountErase.TabStop = False
        Me.ButtonAccountErase.UseVisualStyleBackColor = True
        '
        'ButtonDown
        '
        resources.ApplyResources(Me.ButtonDown, "ButtonDown")
        Me.ButtonDown.Image = My.Resources.Resources.Down
        Me.ButtonDown.Name = "ButtonDown"
        Me.ButtonDown.TabStop = False
        Me.ButtonDown.UseVisualStyleBackColor = True
        '
        'GroupBoxLine
        '
        resources.ApplyResources(Me.GroupBoxLine, "GroupBoxLine")
        Me.GroupBoxLine.Controls.Add(Me.ButtonInsertLine)
        Me.GroupBoxLine.Controls.Add(Me.ButtonDeleteLine)
        Me.GroupBoxLine.Name = "GroupBoxLine"
        Me.GroupBoxLine.TabStop = False
        '
        'GroupBoxAccount
        '
        resources.ApplyResources(Me.GroupBoxAccount, "GroupBoxAccount")
        Me.GroupBoxAccount.Controls.Add(Me.ButtonAccountErase)
        Me.GroupBoxAccount.Controls.Add(Me.ButtonAccountOK)
        Me.GroupBoxAccount.Name = "GroupBoxAccount"
        Me.GroupBoxAccount.TabStop = False
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'GroupBoxMoveRow
        '
        resources.ApplyResources(Me.GroupBoxMoveRow, "GroupBoxMoveRow")
        Me.GroupBoxMoveRow.Controls.Add(Me.ButtonUp)
        Me.GroupBoxMoveRow.Controls.Add(Me.ButtonDown)
        Me.GroupBoxMoveRow.Name = "GroupBoxMoveRow"
        Me.GroupBoxMoveRow.TabStop = False
        '
        'ButtonUp
        '
        resources.ApplyResources(Me.ButtonUp, "ButtonUp")
        Me.ButtonUp.Image = My.Resources.Resources.Up2
        Me.ButtonUp.Name = "ButtonUp"
        Me.ButtonUp.TabStop = False
        Me.ButtonUp.UseVisualStyleBackColor = True
        '
        'ButtonForCur
        '
        resources.ApplyResources(Me.ButtonForCur, "ButtonForCur")
        Me.ButtonForCur.Name = "ButtonForCur"
        Me.ToolTip1.SetToolTip(Me.ButtonForCur, resources.GetString("ButtonForCur.ToolTip"))
        Me.ButtonForCur.UseVisualStyleBackColor = True
        '
        'ButtonCheckStructure
        '
        resources.ApplyResources(Me.ButtonCheckStructure, "ButtonCheckStructure")
        Me.ButtonCheckStructure.Name = "ButtonCheckStructure"
        Me.ToolTip1.SetToolTip(Me.ButtonCheckStructure, resources.GetString("ButtonCheckStructure.ToolTip"))
        Me.ButtonCheckStructure.UseVisualStyleBackColor = True
        '
        'GroupBoxCheckStructure
        '
        resources.ApplyResources(Me.GroupBoxCheckStructure, "GroupBoxCheckStructure")
        Me.GroupBoxCheckStructure.Controls.Add(Me.LabelInterim)
        Me.GroupBoxCheckStructure.Controls.Add(Me.LabelPL)
        Me.GroupBoxCheckStructure.Controls.Add(Me.LabelOB)
        Me.GroupBoxCheckStructure.Controls.Add(Me.LabelExpenses)
        Me.GroupBoxCheckStructure.Controls.Add(Me.LabelRevenues)
        Me.GroupBoxCheckStructure.Controls.Add(Me.LabelEquity)
        Me.GroupBoxCheckStructure.Controls.Add(Me.LabelLiabilities)
        Me.GroupBoxCheckStructure.Controls.Add(Me.LabelAssets)
        Me.GroupBoxCheckStructure.Controls.Add(Me.ButtonCheckStructure)
        Me.GroupBoxCheckStructure.Name = "GroupBoxCheckStructure"
        Me.GroupBoxCheckStructure.TabStop = False
        '
        'LabelInterim
        '
        resources.ApplyResources(Me.LabelInterim, "LabelInterim")
        Me.LabelInterim.ForeColor = System.Drawing.Color.Gray
        Me.LabelInterim.Name = "LabelInterim"
        '
        'LabelPL
        '
        resources.ApplyResources(Me.LabelPL, "LabelPL")
        Me.LabelPL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelPL.Name = "LabelPL"
        '
        'LabelOB
        '
        resources.ApplyResources(Me.LabelOB, "LabelOB")
        Me.LabelOB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelOB.Name = "LabelOB"
        '
        'LabelExpenses
        '
        resources.ApplyResources(Me.LabelExpenses, "LabelExpenses")
        Me.LabelExpenses.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelExpenses.Name = "LabelExpenses"
        '
        'LabelRevenues
        '
        resources.ApplyResources(Me.LabelRevenues, "LabelRevenues")
        Me.LabelRevenues.ForeColor = System.Drawing.Color.Green
        Me.LabelRevenues.Name = "LabelRevenues"
        '
        'LabelEquity
        '
        resources.ApplyResources(Me.LabelEquity, "LabelEquity")
        Me.LabelEquity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelEquity.Name = "LabelEquity"
        '
        'LabelLiabilities
        '
        resources.ApplyResources(Me.LabelLiabilities, "LabelLiabilities")
        Me.LabelLiabilities.ForeColor = System.Drawing.Color.Red
        Me.LabelLiabilities.Name = "LabelLiabilities"
        '
        'LabelAssets
        '
        resources.ApplyResources(Me.LabelAssets, "LabelAssets")
        Me.LabelAssets.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelAssets.Name = "LabelAssets"
        '
        'ButtonReport
        '
        resources.ApplyResources(Me.ButtonReport, "ButtonReport")
        Me.ButtonReport.Name = "ButtonReport"
        Me.ToolTip1.SetToolTip(Me.ButtonReport, resources.GetString("ButtonReport.ToolTip"))
        Me.ButtonReport.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButtonReport)
        Me.GroupBox2.Controls.Add(Me.ButtonForCur)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'LinkLabelColumnWidth
        '
        resources.ApplyResources(Me.LinkLabelColumnWidth, "LinkLabelColumnWidth")
        Me.LinkLabelColumnWidth.LinkColor = System.Drawing.Color.Silver
        Me.LinkLabelColumnWidth.Name = "LinkLabelColumnWidth"
        Me.LinkLabelColumnWidth.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabelColumnWidth, resources.GetString("LinkLabelColumnWidth.ToolTip"))
        '
        'TableChartAccountsTableAdapter
        '
        Me.TableChartAccountsTableAdapter.ClearBeforeFill = True
        '
        'DialogChartDefinition
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonClose
        Me.Controls.Add(Me.LinkLabelColumnWidth)
        Me.Controls.Add(Me.TableChartAccountsDataGridView)
        Me.Controls.Add(Me.GroupBoxMoveRow)
        Me.Controls.Add(Me.AccountNumberTextBox)
        Me.Controls.Add(Me.AccountNameTextBox)
        Me.Controls.Add(AccountNumberLabel)
        Me.Controls.Add(AccountNameLabel)
        Me.Controls.Add(Me.GroupBoxAccClass)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.GroupBoxLevel)
        Me.Controls.Add(Me.GroupBoxLine)
        Me.Controls.Add(Me.GroupBoxAccount)
        Me.Controls.Add(Me.GroupBoxCheckStructure)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TableChartAccountsBindingNavigator)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "DChartAccDefineLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.Location = My.MySettings.Default.DChartAccDefineLoc
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogChartDefinition"
        Me.ShowInTaskbar = False
        Me.GroupBoxAccClass.ResumeLayout(False)
        Me.GroupBoxAccClass.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxLevel.ResumeLayout(False)
        Me.GroupBoxLevel.PerformLayout()
        CType(Me.TableChartAccountsBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableChartAccountsBindingNavigator.ResumeLayout(False)
        Me.TableChartAccountsBindingNavigator.PerformLayout()
        CType(Me.TableChartAccountsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetChartAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TableChartAccountsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxLine.ResumeLayout(False)
        Me.GroupBoxAccount.ResumeLayout(False)
        Me.GroupBoxMoveRow.ResumeLayout(False)
        Me.GroupBoxCheckStructure.ResumeLayout(False)
        Me.GroupBoxCheckStructure.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
