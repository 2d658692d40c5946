<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSelectAccountTrans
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSelectAccountTrans))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ARToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiabilitiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AssetsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ButtonAssets = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButtonAR = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButtonLiabilities = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButtonAP = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButtonExpenses = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButtonRevenues = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButtonExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TableChartAccountsBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.TableChartAccountsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetChartAccounts = New AccountPro3000.DataSetChartAccounts()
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
        Me.TableChartAccountsBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.TableChartAccountsDataGridView = New System.Windows.Forms.DataGridView()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.AssetsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ARToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiabilitiesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.APToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EquityToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpensesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RevenuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableChartAccountsTableAdapter = New AccountPro3000.DataSetChartAccountsTableAdapters.TableChartAccountsTableAdapter()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.TableChartAccountsBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableChartAccountsBindingNavigator.SuspendLayout()
        CType(Me.TableChartAccountsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetChartAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TableChartAccountsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ARToolStripMenuItem, Me.LiabilitiesToolStripMenuItem, Me.AssetsToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'ARToolStripMenuItem
        '
        Me.ARToolStripMenuItem.Name = "ARToolStripMenuItem"
        resources.ApplyResources(Me.ARToolStripMenuItem, "ARToolStripMenuItem")
        '
        'LiabilitiesToolStripMenuItem
        '
        Me.LiabilitiesToolStripMenuItem.Name = "LiabilitiesToolStripMenuItem"
        resources.ApplyResources(Me.LiabilitiesToolStripMenuItem, "LiabilitiesToolStripMenuItem")
        '
        'AssetsToolStripMenuItem
        '
        Me.AssetsToolStripMenuItem.Name = "AssetsToolStripMenuItem"
        resources.ApplyResources(Me.AssetsToolStripMenuItem, "AssetsToolStripMenuItem")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.silverbar
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButtonAssets, Me.ToolStripSeparator1, Me.ButtonAR, Me.ToolStripSeparator2, Me.ButtonLiabilities, Me.ToolStripSeparator3, Me.ButtonAP, Me.ToolStripSeparator4, Me.ToolStripSeparator6, Me.ButtonExpenses, Me.ToolStripSeparator5, Me.ButtonRevenues, Me.ToolStripSeparator7, Me.ButtonExit, Me.ToolStripSeparator8})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ButtonAssets
        '
        resources.ApplyResources(Me.ButtonAssets, "ButtonAssets")
        Me.ButtonAssets.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonAssets.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonAssets.Image = My.Resources.Resources.Aktiva4
        Me.ButtonAssets.Name = "ButtonAssets"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ButtonAR
        '
        resources.ApplyResources(Me.ButtonAR, "ButtonAR")
        Me.ButtonAR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonAR.Image = My.Resources.Resources.Kreditoren
        Me.ButtonAR.Name = "ButtonAR"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ButtonLiabilities
        '
        resources.ApplyResources(Me.ButtonLiabilities, "ButtonLiabilities")
        Me.ButtonLiabilities.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonLiabilities.Image = My.Resources.Resources.Passiva3
        Me.ButtonLiabilities.Name = "ButtonLiabilities"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'ButtonAP
        '
        resources.ApplyResources(Me.ButtonAP, "ButtonAP")
        Me.ButtonAP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonAP.Image = My.Resources.Resources.Users
        Me.ButtonAP.Name = "ButtonAP"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Margin = New System.Windows.Forms.Padding(0, 0, 30, 0)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'ButtonExpenses
        '
        Me.ButtonExpenses.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonExpenses.Image = My.Resources.Resources.Aufwand5
        resources.ApplyResources(Me.ButtonExpenses, "ButtonExpenses")
        Me.ButtonExpenses.Name = "ButtonExpenses"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'ButtonRevenues
        '
        Me.ButtonRevenues.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonRevenues.Image = My.Resources.Resources.Ertrag3
        resources.ApplyResources(Me.ButtonRevenues, "ButtonRevenues")
        Me.ButtonRevenues.Name = "ButtonRevenues"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'ButtonExit
        '
        Me.ButtonExit.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.ButtonExit, "ButtonExit")
        Me.ButtonExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButtonExit.ForeColor = System.Drawing.Color.Navy
        Me.ButtonExit.Name = "ButtonExit"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'TableChartAccountsBindingNavigator
        '
        Me.TableChartAccountsBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.TableChartAccountsBindingNavigator.BindingSource = Me.TableChartAccountsBindingSource
        Me.TableChartAccountsBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.TableChartAccountsBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.TableChartAccountsBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.TableChartAccountsBindingNavigatorSaveItem})
        resources.ApplyResources(Me.TableChartAccountsBindingNavigator, "TableChartAccountsBindingNavigator")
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
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TableChartAccountsDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.TableChartAccountsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.TableChartAccountsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7})
        Me.TableChartAccountsDataGridView.DataSource = Me.TableChartAccountsBindingSource
        Me.TableChartAccountsDataGridView.GridColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.TableChartAccountsDataGridView, "TableChartAccountsDataGridView")
        Me.TableChartAccountsDataGridView.MultiSelect = False
        Me.TableChartAccountsDataGridView.Name = "TableChartAccountsDataGridView"
        Me.TableChartAccountsDataGridView.ReadOnly = True
        Me.TableChartAccountsDataGridView.RowHeadersVisible = False
        Me.TableChartAccountsDataGridView.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.TableChartAccountsDataGridView.RowTemplate.Height = 20
        Me.TableChartAccountsDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'MenuStrip2
        '
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AssetsToolStripMenuItem1, Me.ARToolStripMenuItem1, Me.LiabilitiesToolStripMenuItem1, Me.APToolStripMenuItem1, Me.EquityToolStripMenuItem1, Me.ExpensesToolStripMenuItem1, Me.RevenuesToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip2, "MenuStrip2")
        Me.MenuStrip2.Name = "MenuStrip2"
        '
        'AssetsToolStripMenuItem1
        '
        Me.AssetsToolStripMenuItem1.CheckOnClick = True
        Me.AssetsToolStripMenuItem1.Name = "AssetsToolStripMenuItem1"
        resources.ApplyResources(Me.AssetsToolStripMenuItem1, "AssetsToolStripMenuItem1")
        '
        'ARToolStripMenuItem1
        '
        Me.ARToolStripMenuItem1.Name = "ARToolStripMenuItem1"
        resources.ApplyResources(Me.ARToolStripMenuItem1, "ARToolStripMenuItem1")
        '
        'LiabilitiesToolStripMenuItem1
        '
        Me.LiabilitiesToolStripMenuItem1.CheckOnClick = True
        Me.LiabilitiesToolStripMenuItem1.Name = "LiabilitiesToolStripMenuItem1"
        resources.ApplyResources(Me.LiabilitiesToolStripMenuItem1, "LiabilitiesToolStripMenuItem1")
        '
        'APToolStripMenuItem1
        '
        Me.APToolStripMenuItem1.Name = "APToolStripMenuItem1"
        resources.ApplyResources(Me.APToolStripMenuItem1, "APToolStripMenuItem1")
        '
        'EquityToolStripMenuItem1
        '
        Me.EquityToolStripMenuItem1.Name = "EquityToolStripMenuItem1"
        resources.ApplyResources(Me.EquityToolStripMenuItem1, "EquityToolStripMenuItem1")
        '
        'ExpensesToolStripMenuItem1
        '
        Me.ExpensesToolStripMenuItem1.Name = "ExpensesToolStripMenuItem1"
        resources.ApplyResources(Me.ExpensesToolStripMenuItem1, "ExpensesToolStripMenuItem1")
        '
        'RevenuesToolStripMenuItem
        '
        Me.RevenuesToolStripMenuItem.Name = "RevenuesToolStripMenuItem"
        resources.ApplyResources(Me.RevenuesToolStripMenuItem, "RevenuesToolStripMenuItem")
        '
        'TableChartAccountsTableAdapter
        '
        Me.TableChartAccountsTableAdapter.ClearBeforeFill = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ChartDataID"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "RowIndex"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "AccountNumber"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "AccountName"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "AccountLevel"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "AccountType"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "AccountClass"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FormSelectAccountTrans
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableChartAccountsDataGridView)
        Me.Controls.Add(Me.TableChartAccountsBindingNavigator)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "SelectAccLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = My.MySettings.Default.SelectAccLoc
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSelectAccountTrans"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.TopMost = True
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.TableChartAccountsBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableChartAccountsBindingNavigator.ResumeLayout(False)
        Me.TableChartAccountsBindingNavigator.PerformLayout()
        CType(Me.TableChartAccountsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetChartAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TableChartAccountsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ButtonAssets As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonAR As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonLiabilities As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonAP As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonExpenses As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonRevenues As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataSetChartAccounts As AccountPro3000.DataSetChartAccounts
    Friend WithEvents TableChartAccountsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TableChartAccountsTableAdapter As AccountPro3000.DataSetChartAccountsTableAdapters.TableChartAccountsTableAdapter
    Friend WithEvents TableChartAccountsBindingNavigator As System.Windows.Forms.BindingNavigator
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
    Friend WithEvents TableChartAccountsBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents TableChartAccountsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents AssetsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ARToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiabilitiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents AssetsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ARToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiabilitiesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EquityToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents APToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpensesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RevenuesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
