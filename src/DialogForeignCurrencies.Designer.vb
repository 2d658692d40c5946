<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class DialogForeignCurrencies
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogForeignCurrencies))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ButtonAdd = New System.Windows.Forms.Button()
        Me.ButtonDeleteRow = New System.Windows.Forms.Button()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.GroupBoxLine = New System.Windows.Forms.GroupBox()
        Me.GroupBoxCurrency = New System.Windows.Forms.GroupBox()
        Me.ButtonDeleteFC = New System.Windows.Forms.Button()
        Me.ForCurDefinitionBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.ForCurDefinitionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetForeignCurrencies = New AccountPro3000.DataSetForeignCurrencies()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ForCurDefinitionBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.ForCurDefinitionDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ForCurAccountsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ForCurAccountsDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonAddAccount = New System.Windows.Forms.Button()
        Me.ButtonDeleteAccount = New System.Windows.Forms.Button()
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection()
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.ForCurDefinitionTableAdapter = New AccountPro3000.DataSetForeignCurrenciesTableAdapters.ForCurDefinitionTableAdapter()
        Me.TableAdapterManager = New AccountPro3000.DataSetForeignCurrenciesTableAdapters.TableAdapterManager()
        Me.ForCurAccountsTableAdapter = New AccountPro3000.DataSetForeignCurrenciesTableAdapters.ForCurAccountsTableAdapter()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.FCSymbolTextBox = New System.Windows.Forms.TextBox()
        Me.FCNameTextBox = New System.Windows.Forms.TextBox()
        Me.RateDateDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.ExchangeRateTextBox = New System.Windows.Forms.TextBox()
        Me.LabelSymbol = New System.Windows.Forms.Label()
        Me.LabelRate = New System.Windows.Forms.Label()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBoxAccounts = New System.Windows.Forms.GroupBox()
        Me.GroupBoxFC = New System.Windows.Forms.GroupBox()
        Me.GroupBoxLine.SuspendLayout()
        Me.GroupBoxCurrency.SuspendLayout()
        CType(Me.ForCurDefinitionBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ForCurDefinitionBindingNavigator.SuspendLayout()
        CType(Me.ForCurDefinitionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetForeignCurrencies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ForCurDefinitionDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ForCurAccountsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ForCurAccountsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxAccounts.SuspendLayout()
        Me.GroupBoxFC.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.ButtonClose, "ButtonClose")
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.TabStop = False
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ButtonAdd
        '
        resources.ApplyResources(Me.ButtonAdd, "ButtonAdd")
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.TabStop = False
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'ButtonDeleteRow
        '
        resources.ApplyResources(Me.ButtonDeleteRow, "ButtonDeleteRow")
        Me.ButtonDeleteRow.Name = "ButtonDeleteRow"
        Me.ButtonDeleteRow.TabStop = False
        Me.ButtonDeleteRow.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        resources.ApplyResources(Me.ButtonOK, "ButtonOK")
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'GroupBoxLine
        '
        Me.GroupBoxLine.Controls.Add(Me.ButtonDeleteRow)
        Me.GroupBoxLine.Controls.Add(Me.ButtonAdd)
        resources.ApplyResources(Me.GroupBoxLine, "GroupBoxLine")
        Me.GroupBoxLine.Name = "GroupBoxLine"
        Me.GroupBoxLine.TabStop = False
        '
        'GroupBoxCurrency
        '
        Me.GroupBoxCurrency.Controls.Add(Me.ButtonDeleteFC)
        Me.GroupBoxCurrency.Controls.Add(Me.ButtonOK)
        resources.ApplyResources(Me.GroupBoxCurrency, "GroupBoxCurrency")
        Me.GroupBoxCurrency.Name = "GroupBoxCurrency"
        Me.GroupBoxCurrency.TabStop = False
        '
        'ButtonDeleteFC
        '
        resources.ApplyResources(Me.ButtonDeleteFC, "ButtonDeleteFC")
        Me.ButtonDeleteFC.Name = "ButtonDeleteFC"
        Me.ButtonDeleteFC.TabStop = False
        Me.ButtonDeleteFC.UseVisualStyleBackColor = True
        '
        'ForCurDefinitionBindingNavigator
        '
        Me.ForCurDefinitionBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.ForCurDefinitionBindingNavigator.BindingSource = Me.ForCurDefinitionBindingSource
        Me.ForCurDefinitionBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.ForCurDefinitionBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.ForCurDefinitionBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.ForCurDefinitionBindingNavigatorSaveItem})
        resources.ApplyResources(Me.ForCurDefinitionBindingNavigator, "ForCurDefinitionBindingNavigator")
        Me.ForCurDefinitionBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.ForCurDefinitionBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.ForCurDefinitionBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.ForCurDefinitionBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.ForCurDefinitionBindingNavigator.Name = "ForCurDefinitionBindingNavigator"
        Me.ForCurDefinitionBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorAddNewItem, "BindingNavigatorAddNewItem")
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        '
        'ForCurDefinitionBindingSource
        '
        Me.ForCurDefinitionBindingSource.DataMember = "ForCurDefinition"
        Me.ForCurDefinitionBindingSource.DataSource = Me.DataSetForeignCurrencies
        '
        'DataSetForeignCurrencies
        '
        Me.DataSetForeignCurrencies.DataSetName = "DataSetForeignCurrencies"
        Me.DataSetForeignCurrencies.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'ForCurDefinitionBindingNavigatorSaveItem
        '
        Me.ForCurDefinitionBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ForCurDefinitionBindingNavigatorSaveItem, "ForCurDefinitionBindingNavigatorSaveItem")
        Me.ForCurDefinitionBindingNavigatorSaveItem.Name = "ForCurDefinitionBindingNavigatorSaveItem"
        '
        'ForCurDefinitionDataGridView
        '
        Me.ForCurDefinitionDataGridView.AllowUserToAddRows = False
        Me.ForCurDefinitionDataGridView.AllowUserToDeleteRows = False
        Me.ForCurDefinitionDataGridView.AllowUserToResizeColumns = False
        Me.ForCurDefinitionDataGridView.AllowUserToResizeRows = False
        Me.ForCurDefinitionDataGridView.AutoGenerateColumns = False
        Me.ForCurDefinitionDataGridView.BackgroundColor = System.Drawing.SystemColors.Control
        Me.ForCurDefinitionDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ForCurDefinitionDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ForCurDefinitionDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        Me.ForCurDefinitionDataGridView.DataSource = Me.ForCurDefinitionBindingSource
        Me.ForCurDefinitionDataGridView.GridColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.ForCurDefinitionDataGridView, "ForCurDefinitionDataGridView")
        Me.ForCurDefinitionDataGridView.MultiSelect = False
        Me.ForCurDefinitionDataGridView.Name = "ForCurDefinitionDataGridView"
        Me.ForCurDefinitionDataGridView.ReadOnly = True
        Me.ForCurDefinitionDataGridView.RowHeadersVisible = False
        Me.ForCurDefinitionDataGridView.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.ForCurDefinitionDataGridView.RowTemplate.Height = 20
        Me.ForCurDefinitionDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ForCurDefinitionDataGridView.TabStop = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ID"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "FCName"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "FCSymbol"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle21
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Decimals"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "ExchangeRate"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.NullValue = Nothing
        DataGridViewCellStyle16.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "RateDate"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "d"
        DataGridViewCellStyle14.NullValue = Nothing
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(0, 0, 27, 0)
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "FCProfitAccount"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "FCLossAccount"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ForCurAccountsBindingSource
        '
        Me.ForCurAccountsBindingSource.DataMember = "ForCurAccounts"
        Me.ForCurAccountsBindingSource.DataSource = Me.DataSetForeignCurrencies
        '
        'ForCurAccountsDataGridView
        '
        Me.ForCurAccountsDataGridView.AllowDrop = True
        Me.ForCurAccountsDataGridView.AllowUserToAddRows = False
        Me.ForCurAccountsDataGridView.AllowUserToDeleteRows = False
        Me.ForCurAccountsDataGridView.AllowUserToResizeColumns = False
        Me.ForCurAccountsDataGridView.AllowUserToResizeRows = False
        Me.ForCurAccountsDataGridView.AutoGenerateColumns = False
        Me.ForCurAccountsDataGridView.BackgroundColor = System.Drawing.SystemColors.Control
        Me.ForCurAccountsDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ForCurAccountsDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.ForCurAccountsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ForCurAccountsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12})
        Me.ForCurAccountsDataGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForCurAccountsDataGridView.DataSource = Me.ForCurAccountsBindingSource
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ForCurAccountsDataGridView.DefaultCellStyle = DataGridViewCellStyle22
        Me.ForCurAccountsDataGridView.GridColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.ForCurAccountsDataGridView, "ForCurAccountsDataGridView")
        Me.ForCurAccountsDataGridView.MultiSelect = False
        Me.ForCurAccountsDataGridView.Name = "ForCurAccountsDataGridView"
        Me.ForCurAccountsDataGridView.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ForCurAccountsDataGridView.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.ForCurAccountsDataGridView.RowHeadersVisible = False
        Me.ForCurAccountsDataGridView.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ForCurAccountsDataGridView.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.ForCurAccountsDataGridView.RowTemplate.Height = 20
        Me.ForCurAccountsDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ForCurAccountsDataGridView.TabStop = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "ID"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "FCSymbol"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "AccountNumber"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle23
        resources.ApplyResources(Me.DataGridViewTextBoxColumn11, "DataGridViewTextBoxColumn11")
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "AccountName"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle24
        resources.ApplyResources(Me.DataGridViewTextBoxColumn12, "DataGridViewTextBoxColumn12")
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ButtonAddAccount
        '
        resources.ApplyResources(Me.ButtonAddAccount, "ButtonAddAccount")
        Me.ButtonAddAccount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonAddAccount.Name = "ButtonAddAccount"
        Me.ButtonAddAccount.TabStop = False
        Me.ButtonAddAccount.UseVisualStyleBackColor = True
        '
        'ButtonDeleteAccount
        '
        resources.ApplyResources(Me.ButtonDeleteAccount, "ButtonDeleteAccount")
        Me.ButtonDeleteAccount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonDeleteAccount.Name = "ButtonDeleteAccount"
        Me.ButtonDeleteAccount.TabStop = False
        Me.ButtonDeleteAccount.UseVisualStyleBackColor = True
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'ForCurDefinitionTableAdapter
        '
        Me.ForCurDefinitionTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.ForCurAccountsTableAdapter = Me.ForCurAccountsTableAdapter
        Me.TableAdapterManager.ForCurDefinitionTableAdapter = Me.ForCurDefinitionTableAdapter
        Me.TableAdapterManager.UpdateOrder = AccountPro3000.DataSetForeignCurrenciesTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'ForCurAccountsTableAdapter
        '
        Me.ForCurAccountsTableAdapter.ClearBeforeFill = True
        '
        'LabelName
        '
        resources.ApplyResources(Me.LabelName, "LabelName")
        Me.LabelName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelName.Name = "LabelName"
        '
        'FCSymbolTextBox
        '
        resources.ApplyResources(Me.FCSymbolTextBox, "FCSymbolTextBox")
        Me.FCSymbolTextBox.Name = "FCSymbolTextBox"
        '
        'FCNameTextBox
        '
        resources.ApplyResources(Me.FCNameTextBox, "FCNameTextBox")
        Me.FCNameTextBox.Name = "FCNameTextBox"
        '
        'RateDateDateTimePicker
        '
        resources.ApplyResources(Me.RateDateDateTimePicker, "RateDateDateTimePicker")
        Me.RateDateDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.RateDateDateTimePicker.Name = "RateDateDateTimePicker"
        '
        'ExchangeRateTextBox
        '
        resources.ApplyResources(Me.ExchangeRateTextBox, "ExchangeRateTextBox")
        Me.ExchangeRateTextBox.Name = "ExchangeRateTextBox"
        '
        'LabelSymbol
        '
        resources.ApplyResources(Me.LabelSymbol, "LabelSymbol")
        Me.LabelSymbol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSymbol.Name = "LabelSymbol"
        '
        'LabelRate
        '
        resources.ApplyResources(Me.LabelRate, "LabelRate")
        Me.LabelRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelRate.Name = "LabelRate"
        '
        'LabelDate
        '
        resources.ApplyResources(Me.LabelDate, "LabelDate")
        Me.LabelDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelDate.Name = "LabelDate"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label4.Name = "Label4"
        '
        'GroupBoxAccounts
        '
        Me.GroupBoxAccounts.Controls.Add(Me.ButtonDeleteAccount)
        Me.GroupBoxAccounts.Controls.Add(Me.ButtonAddAccount)
        resources.ApplyResources(Me.GroupBoxAccounts, "GroupBoxAccounts")
        Me.GroupBoxAccounts.Name = "GroupBoxAccounts"
        Me.GroupBoxAccounts.TabStop = False
        '
        'GroupBoxFC
        '
        Me.GroupBoxFC.Controls.Add(Me.Label4)
        Me.GroupBoxFC.Controls.Add(Me.Label3)
        Me.GroupBoxFC.Controls.Add(Me.FCNameTextBox)
        Me.GroupBoxFC.Controls.Add(Me.LabelName)
        Me.GroupBoxFC.Controls.Add(Me.LabelDate)
        Me.GroupBoxFC.Controls.Add(Me.FCSymbolTextBox)
        Me.GroupBoxFC.Controls.Add(Me.LabelRate)
        Me.GroupBoxFC.Controls.Add(Me.ExchangeRateTextBox)
        Me.GroupBoxFC.Controls.Add(Me.LabelSymbol)
        Me.GroupBoxFC.Controls.Add(Me.RateDateDateTimePicker)
        resources.ApplyResources(Me.GroupBoxFC, "GroupBoxFC")
        Me.GroupBoxFC.Name = "GroupBoxFC"
        Me.GroupBoxFC.TabStop = False
        '
        'DialogForeignCurrencies
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonClose
        Me.Controls.Add(Me.ForCurAccountsDataGridView)
        Me.Controls.Add(Me.ForCurDefinitionDataGridView)
        Me.Controls.Add(Me.GroupBoxCurrency)
        Me.Controls.Add(Me.GroupBoxLine)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.GroupBoxAccounts)
        Me.Controls.Add(Me.GroupBoxFC)
        Me.Controls.Add(Me.ForCurDefinitionBindingNavigator)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogForeignCurrencies"
        Me.ShowInTaskbar = False
        Me.GroupBoxLine.ResumeLayout(False)
        Me.GroupBoxCurrency.ResumeLayout(False)
        CType(Me.ForCurDefinitionBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ForCurDefinitionBindingNavigator.ResumeLayout(False)
        Me.ForCurDefinitionBindingNavigator.PerformLayout()
        CType(Me.ForCurDefinitionBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetForeignCurrencies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ForCurDefinitionDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ForCurAccountsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ForCurAccountsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAccounts.ResumeLayout(False)
        Me.GroupBoxFC.ResumeLayout(False)
        Me.GroupBoxFC.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteRow As System.Windows.Forms.Button
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents GroupBoxLine As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxCurrency As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonDeleteFC As System.Windows.Forms.Button
    Friend WithEvents DataSetForeignCurrencies As AccountPro3000.DataSetForeignCurrencies
    Friend WithEvents ForCurDefinitionBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ForCurDefinitionTableAdapter As AccountPro3000.DataSetForeignCurrenciesTableAdapters.ForCurDefinitionTableAdapter
    Friend WithEvents TableAdapterManager As AccountPro3000.DataSetForeignCurrenciesTableAdapters.TableAdapterManager
    Friend WithEvents ForCurDefinitionBindingNavigator As System.Windows.Forms.BindingNavigator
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
    Friend WithEvents ForCurDefinitionBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ForCurAccountsTableAdapter As AccountPro3000.DataSetForeignCurrenciesTableAdapters.ForCurAccountsTableAdapter
    Friend WithEvents ForCurDefinitionDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ForCurAccountsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ForCurAccountsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonAddAccount As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteAccount As System.Windows.Forms.Button
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents FCSymbolTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FCNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RateDateDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ExchangeRateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelSymbol As System.Windows.Forms.Label
    Friend WithEvents LabelRate As System.Windows.Forms.Label
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxAccounts As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxFC As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
