<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormJournal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormJournal))
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonL = New System.Windows.Forms.Button()
        Me.ButtonP = New System.Windows.Forms.Button()
        Me.ButtonColor = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ButtonRDLReport = New System.Windows.Forms.Button()
        Me.ButtonCancelGrid = New System.Windows.Forms.Button()
        Me.ButtonDGV = New System.Windows.Forms.Button()
        Me.GroupBoxJournalSort = New System.Windows.Forms.GroupBox()
        Me.LabelTransTo = New System.Windows.Forms.Label()
        Me.LabelTransFrom = New System.Windows.Forms.Label()
        Me.TextBoxTransTo = New System.Windows.Forms.TextBox()
        Me.TextBoxTransFrom = New System.Windows.Forms.TextBox()
        Me.LabelDateTo = New System.Windows.Forms.Label()
        Me.LabelDateFrom = New System.Windows.Forms.Label()
        Me.DateTimePickerTo = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerFrom = New System.Windows.Forms.DateTimePicker()
        Me.RadioButtonTransNumber = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDate = New System.Windows.Forms.RadioButton()
        Me.JournalTableBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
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
        Me.JournalTableBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection()
        Me.JournalTableDataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JournalTableBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetJournal = New AccountPro3000.DataSetJournal()
        Me.ButtonSearch = New System.Windows.Forms.Button()
        Me.LabelSearchResults = New System.Windows.Forms.Label()
        Me.GroupBoxSearch = New System.Windows.Forms.GroupBox()
        Me.CheckBoxMatchCase = New System.Windows.Forms.CheckBox()
        Me.ComboBoxSearch = New System.Windows.Forms.ComboBox()
        Me.ButtonClear = New System.Windows.Forms.Button()
        Me.ButtonStorno = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelPostedBy = New System.Windows.Forms.Label()
        Me.LabelPosted = New System.Windows.Forms.Label()
        Me.LabelNumber = New System.Windows.Forms.Label()
        Me.LabelTransNo = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LinkLabelColumnWidth = New System.Windows.Forms.LinkLabel()
        Me.JournalTableTableAdapter1 = New AccountPro3000.DataSetJournalTableAdapters.JournalTableTableAdapter()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxJournalSort.SuspendLayout()
        CType(Me.JournalTableBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JournalTableBindingNavigator.SuspendLayout()
        CType(Me.JournalTableDataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JournalTableBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetJournal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxSearch.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.ButtonL)
        Me.GroupBox1.Controls.Add(Me.ButtonP)
        Me.GroupBox1.Controls.Add(Me.ButtonColor)
        Me.GroupBox1.Controls.Add(Me.ButtonClose)
        Me.GroupBox1.Controls.Add(Me.ButtonRDLReport)
        Me.GroupBox1.Controls.Add(Me.ButtonCancelGrid)
        Me.GroupBox1.Controls.Add(Me.ButtonDGV)
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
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
        'ButtonColor
        '
        Me.ButtonColor.AccessibleDescription = Nothing
        Me.ButtonColor.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonColor, "ButtonColor")
        Me.ButtonColor.BackgroundImage = Nothing
        Me.ButtonColor.Font = Nothing
        Me.ButtonColor.Image = My.Resources.Resources.LineColorHS
        Me.ButtonColor.Name = "ButtonColor"
        Me.ToolTip1.SetToolTip(Me.ButtonColor, resources.GetString("ButtonColor.ToolTip"))
        Me.ButtonColor.UseVisualStyleBackColor = True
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
        'ButtonRDLReport
        '
        Me.ButtonRDLReport.AccessibleDescription = Nothing
        Me.ButtonRDLReport.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonRDLReport, "ButtonRDLReport")
        Me.ButtonRDLReport.BackgroundImage = Nothing
        Me.ButtonRDLReport.Font = Nothing
        Me.ButtonRDLReport.Name = "ButtonRDLReport"
        Me.ToolTip1.SetToolTip(Me.ButtonRDLReport, resources.GetString("ButtonRDLReport.ToolTip"))
        Me.ButtonRDLReport.UseVisualStyleBackColor = True
        '
        'ButtonCancelGrid
        '
        Me.ButtonCancelGrid.AccessibleDescription = Nothing
        Me.ButtonCancelGrid.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonCancelGrid, "ButtonCancelGrid")
        Me.ButtonCancelGrid.BackgroundImage = Nothing
        Me.ButtonCancelGrid.Font = Nothing
        Me.ButtonCancelGrid.Name = "ButtonCancelGrid"
        Me.ToolTip1.SetToolTip(Me.ButtonCancelGrid, resources.GetString("ButtonCancelGrid.ToolTip"))
        Me.ButtonCancelGrid.UseVisualStyleBackColor = True
        '
        'ButtonDGV
        '
        Me.ButtonDGV.AccessibleDescription = Nothing
        Me.ButtonDGV.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonDGV, "ButtonDGV")
        Me.ButtonDGV.BackgroundImage = Nothing
        Me.ButtonDGV.Font = Nothing
        Me.ButtonDGV.Name = "ButtonDGV"
        Me.ToolTip1.SetToolTip(Me.ButtonDGV, resources.GetString("ButtonDGV.ToolTip"))
        Me.ButtonDGV.UseVisualStyleBackColor = True
        '
        'GroupBoxJournalSort
        '
        Me.GroupBoxJournalSort.AccessibleDescription = Nothing
        Me.GroupBoxJournalSort.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBoxJournalSort, "GroupBoxJournalSort")
        Me.GroupBoxJournalSort.BackgroundImage = Nothing
        Me.GroupBoxJournalSort.Controls.Add(Me.LabelTransTo)
        Me.GroupBoxJournalSort.Controls.Add(Me.LabelTransFrom)
        Me.GroupBoxJournalSort.Controls.Add(Me.TextBoxTransTo)
        Me.GroupBoxJournalSort.Controls.Add(Me.TextBoxTransFrom)
        Me.GroupBoxJournalSort.Controls.Add(Me.LabelDateTo)
        Me.GroupBoxJournalSort.Controls.Add(Me.LabelDateFrom)
        Me.GroupBoxJournalSort.Controls.Add(Me.DateTimePickerTo)
        Me.GroupBoxJournalSort.Controls.Add(Me.DateTimePickerFrom)
        Me.GroupBoxJournalSort.Controls.Add(Me.RadioButtonTransNumber)
        Me.GroupBoxJournalSort.Controls.Add(Me.RadioButtonDate)
        Me.GroupBoxJournalSort.Font = Nothing
        Me.GroupBoxJournalSort.Name = "GroupBoxJournalSort"
        Me.GroupBoxJournalSort.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBoxJournalSort, resources.GetString("GroupBoxJournalSort.ToolTip"))
        '
        'LabelTransTo
        '
        Me.LabelTransTo.AccessibleDescription = Nothing
        Me.LabelTransTo.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelTransTo, "LabelTransTo")
        Me.LabelTransTo.Font = Nothing
        Me.LabelTransTo.Name = "LabelTransTo"
        Me.ToolTip1.SetToolTip(Me.LabelTransTo, resources.GetString("LabelTransTo.ToolTip"))
        '
        'LabelTransFrom
        '
        Me.LabelTransFrom.AccessibleDescription = Nothing
        Me.LabelTransFrom.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelTransFrom, "LabelTransFrom")
        Me.LabelTransFrom.Font = Nothing
        Me.LabelTransFrom.Name = "LabelTransFrom"
        Me.ToolTip1.SetToolTip(Me.LabelTransFrom, resources.GetString("LabelTransFrom.ToolTip"))
        '
        'TextBoxTransTo
        '
        Me.TextBoxTransTo.AccessibleDescription = Nothing
        Me.TextBoxTransTo.AccessibleName = Nothing
        resources.ApplyResources(Me.TextBoxTransTo, "TextBoxTransTo")
        Me.TextBoxTransTo.BackgroundImage = Nothing
        Me.TextBoxTransTo.Font = Nothing
        Me.TextBoxTransTo.Name = "TextBoxTransTo"
        Me.ToolTip1.SetToolTip(Me.TextBoxTransTo, resources.GetString("TextBoxTransTo.ToolTip"))
        '
        'TextBoxTransFrom
        '
        Me.TextBoxTransFrom.AccessibleDescription = Nothing
        Me.TextBoxTransFrom.AccessibleName = Nothing
        resources.ApplyResources(Me.TextBoxTransFrom, "TextBoxTransFrom")
        Me.TextBoxTransFrom.BackgroundImage = Nothing
        Me.TextBoxTransFrom.Font = Nothing
        Me.TextBoxTransFrom.Name = "TextBoxTransFrom"
        Me.ToolTip1.SetToolTip(Me.TextBoxTransFrom, resources.GetString("TextBoxTransFrom.ToolTip"))
        '
        'LabelDateTo
        '
        Me.LabelDateTo.AccessibleDescription = Nothing
        Me.LabelDateTo.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelDateTo, "LabelDateTo")
        Me.LabelDateTo.Font = Nothing
        Me.LabelDateTo.Name = "LabelDateTo"
        Me.ToolTip1.SetToolTip(Me.LabelDateTo, resources.GetString("LabelDateTo.ToolTip"))
        '
        'LabelDateFrom
        '
        Me.LabelDateFrom.AccessibleDescription = Nothing
        Me.LabelDateFrom.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelDateFrom, "LabelDateFrom")
        Me.LabelDateFrom.Font = Nothing
        Me.LabelDateFrom.Name = "LabelDateFrom"
        Me.ToolTip1.SetToolTip(Me.LabelDateFrom, resources.GetString("LabelDateFrom.ToolTip"))
        '
        'DateTimePickerTo
        '
        Me.DateTimePickerTo.AccessibleDescription = Nothing
        Me.DateTimePickerTo.AccessibleName = Nothing
        resources.ApplyResources(Me.DateTimePickerTo, "DateTimePickerTo")
        Me.DateTimePickerTo.BackgroundImage = Nothing
        Me.DateTimePickerTo.CalendarFont = Nothing
        Me.DateTimePickerTo.CustomFormat = Nothing
        Me.DateTimePickerTo.Font = Nothing
        Me.DateTimePickerTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerTo.Name = "DateTimePickerTo"
        Me.ToolTip1.SetToolTip(Me.DateTimePickerTo, resources.GetString("DateTimePickerTo.ToolTip"))
        '
        'DateTimePickerFrom
        '
        Me.DateTimePickerFrom.AccessibleDescription = Nothing
        Me.DateTimePickerFrom.AccessibleName = Nothing
        resources.ApplyResources(Me.DateTimePickerFrom, "DateTimePickerFrom")
        Me.DateTimePickerFrom.BackgroundImage = Nothing
        Me.DateTimePickerFrom.CalendarFont = Nothing
        Me.DateTimePickerFrom.CustomFormat = Nothing
        Me.DateTimePickerFrom.Font = Nothing
        Me.DateTimePickerFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerFrom.Name = "DateTimePickerFrom"
        Me.ToolTip1.SetToolTip(Me.DateTimePickerFrom, resources.GetString("DateTimePickerFrom.ToolTip"))
        '
        'RadioButtonTransNumber
        '
        Me.RadioButtonTransNumber.AccessibleDescription = Nothing
        Me.RadioButtonTransNumber.AccessibleName = Nothing
        resources.ApplyResources(Me.RadioButtonTransNumber, "RadioButtonTransNumber")
        Me.RadioButtonTransNumber.BackgroundImage = Nothing
        Me.RadioButtonTransNumber.Font = Nothing
        Me.RadioButtonTransNumber.Name = "RadioButtonTransNumber"
        Me.RadioButtonTransNumber.TabStop = True
        Me.ToolTip1.SetToolTip(Me.RadioButtonTransNumber, resources.GetString("RadioButtonTransNumber.ToolTip"))
        Me.RadioButtonTransNumber.UseVisualStyleBackColor = True
        '
        'RadioButtonDate
        '
        Me.RadioButtonDate.AccessibleDescription = Nothing
        Me.RadioButtonDate.AccessibleName = Nothing
        resources.ApplyResources(Me.RadioButtonDate, "RadioButtonDate")
        Me.RadioButtonDate.BackgroundImage = Nothing
        Me.RadioButtonDate.Font = Nothing
        Me.RadioButtonDate.Name = "RadioButtonDate"
        Me.RadioButtonDate.TabStop = True
        Me.ToolTip1.SetToolTip(Me.RadioButtonDate, resources.GetString("RadioButtonDate.ToolTip"))
        Me.RadioButtonDate.UseVisualStyleBackColor = True
        '
        'JournalTableBindingNavigator
        '
        Me.JournalTableBindingNavigator.AccessibleDescription = Nothing
        Me.JournalTableBindingNavigator.AccessibleName = Nothing
        Me.JournalTableBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        resources.ApplyResources(Me.JournalTableBindingNavigator, "JournalTableBindingNavigator")
        Me.JournalTableBindingNavigator.BackgroundImage = Nothing
        Me.JournalTableBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.JournalTableBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.JournalTableBindingNavigator.Font = Nothing
        Me.JournalTableBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.JournalTableBindingNavigatorSaveItem})
        Me.JournalTableBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.JournalTableBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.JournalTableBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.JournalTableBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.JournalTableBindingNavigator.Name = "JournalTableBindingNavigator"
        Me.JournalTableBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.ToolTip1.SetToolTip(Me.JournalTableBindingNavigator, resources.GetString("JournalTableBindingNavigator.ToolTip"))
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.AccessibleDescription = Nothing
        Me.BindingNavigatorAddNewItem.AccessibleName = Nothing
        resources.ApplyResources(Me.BindingNavigatorAddNewItem, "BindingNavigatorAddNewItem")
        Me.BindingNavigatorAddNewItem.BackgroundImage = Nothing
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.AccessibleDescription = Nothing
        Me.BindingNavigatorCountItem.AccessibleName = Nothing
        resources.ApplyResources(Me.BindingNavigatorCountItem, "BindingNavigatorCountItem")
        Me.BindingNavigatorCountItem.BackgroundImage = Nothing
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.AccessibleDescription = Nothing
        Me.BindingNavigatorDeleteItem.AccessibleName = Nothing
        resources.ApplyResources(Me.BindingNavigatorDeleteItem, "BindingNavigatorDeleteItem")
        Me.BindingNavigatorDeleteItem.BackgroundImage = Nothing
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.AccessibleDescription = Nothing
        Me.BindingNavigatorMoveFirstItem.AccessibleName = Nothing
        resources.ApplyResources(Me.BindingNavigatorMoveFirstItem, "BindingNavigatorMoveFirstItem")
        Me.BindingNavigatorMoveFirstItem.BackgroundImage = Nothing
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.AccessibleDescription = Nothing
        Me.BindingNavigatorMovePreviousItem.AccessibleName = Nothing
        resources.ApplyResources(Me.BindingNavigatorMovePreviousItem, "BindingNavigatorMovePreviousItem")
        Me.BindingNavigatorMovePreviousItem.BackgroundImage = Nothing
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.AccessibleDescription = Nothing
        Me.BindingNavigatorSeparator.AccessibleName = Nothing
        resources.ApplyResources(Me.BindingNavigatorSeparator, "BindingNavigatorSeparator")
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleDescription = Nothing
        resources.ApplyResources(Me.BindingNavigatorPositionItem, "BindingNavigatorPositionItem")
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.AccessibleDescription = Nothing
        Me.BindingNavigatorSeparator1.AccessibleName = Nothing
        resources.ApplyResources(Me.BindingNavigatorSeparator1, "BindingNavigatorSeparator1")
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.AccessibleDescription = Nothing
        Me.BindingNavigatorMoveNextItem.AccessibleName = Nothing
        resources.ApplyResources(Me.BindingNavigatorMoveNextItem, "BindingNavigatorMoveNextItem")
        Me.BindingNavigatorMoveNextItem.BackgroundImage = Nothing
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.AccessibleDescription = Nothing
        Me.BindingNavigatorMoveLastItem.AccessibleName = Nothing
        resources.ApplyResources(Me.BindingNavigatorMoveLastItem, "BindingNavigatorMoveLastItem")
        Me.BindingNavigatorMoveLastItem.BackgroundImage = Nothing
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.AccessibleDescription = Nothing
        Me.BindingNavigatorSeparator2.AccessibleName = Nothing
        resources.ApplyResources(Me.BindingNavigatorSeparator2, "BindingNavigatorSeparator2")
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        '
        'JournalTableBindingNavigatorSaveItem
        '
        Me.JournalTableBindingNavigatorSaveItem.AccessibleDescription = Nothing
        Me.JournalTableBindingNavigatorSaveItem.AccessibleName = Nothing
        resources.ApplyResources(Me.JournalTableBindingNavigatorSaveItem, "JournalTableBindingNavigatorSaveItem")
        Me.JournalTableBindingNavigatorSaveItem.BackgroundImage = Nothing
        Me.JournalTableBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.JournalTableBindingNavigatorSaveItem.Name = "JournalTableBindingNavigatorSaveItem"
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'JournalTableDataGridView1
        '
        Me.JournalTableDataGridView1.AccessibleDescription = Nothing
        Me.JournalTableDataGridView1.AccessibleName = Nothing
        Me.JournalTableDataGridView1.AllowUserToAddRows = False
        Me.JournalTableDataGridView1.AllowUserToDeleteRows = False
        Me.JournalTableDataGridView1.AllowUserToResizeRows = False
        resources.ApplyResources(Me.JournalTableDataGridView1, "JournalTableDataGridView1")
        Me.JournalTableDataGridView1.AutoGenerateColumns = False
        Me.JournalTableDataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.JournalTableDataGridView1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.JournalTableDataGridView1.BackgroundImage = Nothing
        Me.JournalTableDataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.JournalTableDataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.JournalTableDataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.JournalTableDataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn24})
        Me.JournalTableDataGridView1.DataSource = Me.JournalTableBindingSource1
        Me.JournalTableDataGridView1.Font = Nothing
        Me.JournalTableDataGridView1.GridColor = System.Drawing.Color.LightGray
        Me.JournalTableDataGridView1.MultiSelect = False
        Me.JournalTableDataGridView1.Name = "JournalTableDataGridView1"
        Me.JournalTableDataGridView1.ReadOnly = True
        Me.JournalTableDataGridView1.RowHeadersVisible = False
        Me.JournalTableDataGridView1.RowTemplate.Height = 20
        Me.JournalTableDataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ToolTip1.SetToolTip(Me.JournalTableDataGridView1, resources.GetString("JournalTableDataGridView1.ToolTip"))
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "Locked"
        resources.ApplyResources(Me.DataGridViewCheckBoxColumn1, "DataGridViewCheckBoxColumn1")
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Date"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle22.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle22
        resources.ApplyResources(Me.DataGridViewTextBoxColumn13, "DataGridViewTextBoxColumn13")
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "Description"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomLeft
        DataGridViewCellStyle23.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle23
        resources.ApplyResources(Me.DataGridViewTextBoxColumn14, "DataGridViewTextBoxColumn14")
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Memo"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle24
        resources.ApplyResources(Me.DataGridViewTextBoxColumn15, "DataGridViewTextBoxColumn15")
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "DebitAccount"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle25
        resources.ApplyResources(Me.DataGridViewTextBoxColumn16, "DataGridViewTextBoxColumn16")
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "CreditAccount"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle26
        resources.ApplyResources(Me.DataGridViewTextBoxColumn17, "DataGridViewTextBoxColumn17")
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "Amount"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle27
        resources.ApplyResources(Me.DataGridViewTextBoxColumn18, "DataGridViewTextBoxColumn18")
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "JournalDataID"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle28
        resources.ApplyResources(Me.DataGridViewTextBoxColumn12, "DataGridViewTextBoxColumn12")
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "Voucher"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.DataGridViewTextBoxColumn20, "DataGridViewTextBoxColumn20")
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "CostCenter"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomLeft
        DataGridViewCellStyle20.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.DataGridViewTextBoxColumn19, "DataGridViewTextBoxColumn19")
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "FCRate"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn22, "DataGridViewTextBoxColumn22")
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "FCSymbol"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn24, "DataGridViewTextBoxColumn24")
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'JournalTableBindingSource1
        '
        Me.JournalTableBindingSource1.DataMember = "JournalTable"
        Me.JournalTableBindingSource1.DataSource = Me.DataSetJournal
        '
        'DataSetJournal
        '
        Me.DataSetJournal.DataSetName = "DataSetJournal"
        Me.DataSetJournal.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ButtonSearch
        '
        Me.ButtonSearch.AccessibleDescription = Nothing
        Me.ButtonSearch.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonSearch, "ButtonSearch")
        Me.ButtonSearch.BackgroundImage = Nothing
        Me.ButtonSearch.Font = Nothing
        Me.ButtonSearch.Image = My.Resources.Resources.search1klein
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.ToolTip1.SetToolTip(Me.ButtonSearch, resources.GetString("ButtonSearch.ToolTip"))
        Me.ButtonSearch.UseVisualStyleBackColor = True
        '
        'LabelSearchResults
        '
        Me.LabelSearchResults.AccessibleDescription = Nothing
        Me.LabelSearchResults.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelSearchResults, "LabelSearchResults")
        Me.LabelSearchResults.Font = Nothing
        Me.LabelSearchResults.ForeColor = System.Drawing.Color.Navy
        Me.LabelSearchResults.Name = "LabelSearchResults"
        Me.ToolTip1.SetToolTip(Me.LabelSearchResults, resources.GetString("LabelSearchResults.ToolTip"))
        '
        'GroupBoxSearch
        '
        Me.GroupBoxSearch.AccessibleDescription = Nothing
        Me.GroupBoxSearch.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBoxSearch, "GroupBoxSearch")
        Me.GroupBoxSearch.BackgroundImage = Nothing
        Me.GroupBoxSearch.Controls.Add(Me.CheckBoxMatchCase)
        Me.GroupBoxSearch.Controls.Add(Me.ComboBoxSearch)
        Me.GroupBoxSearch.Controls.Add(Me.ButtonClear)
        Me.GroupBoxSearch.Controls.Add(Me.LabelSearchResults)
        Me.GroupBoxSearch.Controls.Add(Me.ButtonSearch)
        Me.GroupBoxSearch.Font = Nothing
        Me.GroupBoxSearch.Name = "GroupBoxSearch"
        Me.GroupBoxSearch.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBoxSearch, resources.GetString("GroupBoxSearch.ToolTip"))
        '
        'CheckBoxMatchCase
        '
        Me.CheckBoxMatchCase.AccessibleDescription = Nothing
        Me.CheckBoxMatchCase.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBoxMatchCase, "CheckBoxMatchCase")
        Me.CheckBoxMatchCase.BackgroundImage = Nothing
        Me.CheckBoxMatchCase.Checked = My.MySettings.Default.JournalSearchMatchCase
        Me.CheckBoxMatchCase.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "JournalSearchMatchCase", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxMatchCase.Font = Nothing
        Me.CheckBoxMatchCase.Name = "CheckBoxMatchCase"
        Me.ToolTip1.SetToolTip(Me.CheckBoxMatchCase, resources.GetString("CheckBoxMatchCase.ToolTip"))
        Me.CheckBoxMatchCase.UseVisualStyleBackColor = True
        '
        'ComboBoxSearch
        '
        Me.ComboBoxSearch.AccessibleDescription = Nothing
        Me.ComboBoxSearch.AccessibleName = Nothing
        resources.ApplyResources(Me.ComboBoxSearch, "ComboBoxSearch")
        Me.ComboBoxSearch.BackgroundImage = Nothing
        Me.ComboBoxSearch.Font = Nothing
        Me.ComboBoxSearch.FormattingEnabled = True
        Me.ComboBoxSearch.Items.AddRange(New Object() {resources.GetString("ComboBoxSearch.Items"), resources.GetString("ComboBoxSearch.Items1"), resources.GetString("ComboBoxSearch.Items2"), resources.GetString("ComboBoxSearch.Items3")})
        Me.ComboBoxSearch.Name = "ComboBoxSearch"
        Me.ToolTip1.SetToolTip(Me.ComboBoxSearch, resources.GetString("ComboBoxSearch.ToolTip"))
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
        'ButtonStorno
        '
        Me.ButtonStorno.AccessibleDescription = Nothing
        Me.ButtonStorno.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonStorno, "ButtonStorno")
        Me.ButtonStorno.BackgroundImage = Nothing
        Me.ButtonStorno.Font = Nothing
        Me.ButtonStorno.Image = My.Resources.Resources.Edit_UndoHS
        Me.ButtonStorno.Name = "ButtonStorno"
        Me.ToolTip1.SetToolTip(Me.ButtonStorno, resources.GetString("ButtonStorno.ToolTip"))
        Me.ButtonStorno.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.LabelPosted)
        Me.GroupBox2.Controls.Add(Me.LabelNumber)
        Me.GroupBox2.Controls.Add(Me.LabelTransNo)
        Me.GroupBox2.Controls.Add(Me.ButtonStorno)
        Me.GroupBox2.Font = Nothing
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox2, resources.GetString("GroupBox2.ToolTip"))
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.Controls.Add(Me.LabelPostedBy)
        Me.Panel1.Font = Nothing
        Me.Panel1.MaximumSize = New System.Drawing.Size(170, 27)
        Me.Panel1.Name = "Panel1"
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        '
        'LabelPostedBy
        '
        Me.LabelPostedBy.AccessibleDescription = Nothing
        Me.LabelPostedBy.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelPostedBy, "LabelPostedBy")
        Me.LabelPostedBy.AutoEllipsis = True
        Me.LabelPostedBy.Font = Nothing
        Me.LabelPostedBy.ForeColor = System.Drawing.Color.Navy
        Me.LabelPostedBy.MaximumSize = New System.Drawing.Size(170, 15)
        Me.LabelPostedBy.Name = "LabelPostedBy"
        Me.ToolTip1.SetToolTip(Me.LabelPostedBy, resources.GetString("LabelPostedBy.ToolTip"))
        '
        'LabelPosted
        '
        Me.LabelPosted.AccessibleDescription = Nothing
        Me.LabelPosted.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelPosted, "LabelPosted")
        Me.LabelPosted.Font = Nothing
        Me.LabelPosted.Name = "LabelPosted"
        Me.ToolTip1.SetToolTip(Me.LabelPosted, resources.GetString("LabelPosted.ToolTip"))
        '
        'LabelNumber
        '
        Me.LabelNumber.AccessibleDescription = Nothing
        Me.LabelNumber.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelNumber, "LabelNumber")
        Me.LabelNumber.Font = Nothing
        Me.LabelNumber.Name = "LabelNumber"
        Me.ToolTip1.SetToolTip(Me.LabelNumber, resources.GetString("LabelNumber.ToolTip"))
        '
        'LabelTransNo
        '
        Me.LabelTransNo.AccessibleDescription = Nothing
        Me.LabelTransNo.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelTransNo, "LabelTransNo")
        Me.LabelTransNo.Font = Nothing
        Me.LabelTransNo.Name = "LabelTransNo"
        Me.ToolTip1.SetToolTip(Me.LabelTransNo, resources.GetString("LabelTransNo.ToolTip"))
        '
        'ToolTip1
        '
        '
        'LinkLabelColumnWidth
        '
        Me.LinkLabelColumnWidth.AccessibleDescription = Nothing
        Me.LinkLabelColumnWidth.AccessibleName = Nothing
        resources.ApplyResources(Me.LinkLabelColumnWidth, "LinkLabelColumnWidth")
        Me.LinkLabelColumnWidth.Font = Nothing
        Me.LinkLabelColumnWidth.LinkColor = System.Drawing.Color.Silver
        Me.LinkLabelColumnWidth.Name = "LinkLabelColumnWidth"
        Me.LinkLabelColumnWidth.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabelColumnWidth, resources.GetString("LinkLabelColumnWidth.ToolTip"))
        '
        'JournalTableTableAdapter1
        '
        Me.JournalTableTableAdapter1.ClearBeforeFill = True
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AnyColor = True
        Me.ColorDialog1.Color = My.MySettings.Default.DGVJournalColor
        '
        'FormJournal
        '
        Me.AcceptButton = Me.ButtonDGV
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.ButtonClose
        Me.Controls.Add(Me.LinkLabelColumnWidth)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBoxSearch)
        Me.Controls.Add(Me.JournalTableDataGridView1)
        Me.Controls.Add(Me.JournalTableBindingNavigator)
        Me.Controls.Add(Me.GroupBoxJournalSort)
        Me.Controls.Add(Me.GroupBox1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "FormJournalLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.Location = My.MySettings.Default.FormJournalLoc
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormJournal"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBoxJournalSort.ResumeLayout(False)
        Me.GroupBoxJournalSort.PerformLayout()
        CType(Me.JournalTableBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JournalTableBindingNavigator.ResumeLayout(False)
        Me.JournalTableBindingNavigator.PerformLayout()
        CType(Me.JournalTableDataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JournalTableBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetJournal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSearch.ResumeLayout(False)
        Me.GroupBoxSearch.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonDGV As System.Windows.Forms.Button
    Friend WithEvents GroupBoxJournalSort As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonTransNumber As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonDate As System.Windows.Forms.RadioButton
    Friend WithEvents DateTimePickerFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelDateTo As System.Windows.Forms.Label
    Friend WithEvents LabelDateFrom As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxTransFrom As System.Windows.Forms.TextBox
    Friend WithEvents LabelTransTo As System.Windows.Forms.Label
    Friend WithEvents LabelTransFrom As System.Windows.Forms.Label
    Friend WithEvents TextBoxTransTo As System.Windows.Forms.TextBox
    Friend WithEvents JournalTableBindingNavigator As System.Windows.Forms.BindingNavigator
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
    Friend WithEvents JournalTableBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonRDLReport As System.Windows.Forms.Button
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents DataSetJournal As AccountPro3000.DataSetJournal
    Friend WithEvents JournalTableBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents JournalTableTableAdapter1 As AccountPro3000.DataSetJournalTableAdapters.JournalTableTableAdapter
    Friend WithEvents JournalTableDataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonSearch As System.Windows.Forms.Button
    Friend WithEvents LabelSearchResults As System.Windows.Forms.Label
    Friend WithEvents GroupBoxSearch As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonCancelGrid As System.Windows.Forms.Button
    Friend WithEvents ButtonStorno As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelNumber As System.Windows.Forms.Label
    Friend WithEvents LabelTransNo As System.Windows.Forms.Label
    Friend WithEvents LabelPosted As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents LabelPostedBy As System.Windows.Forms.Label
    Friend WithEvents ButtonColor As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
    Friend WithEvents ComboBoxSearch As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxMatchCase As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonL As System.Windows.Forms.Button
    Friend WithEvents ButtonP As System.Windows.Forms.Button
    Friend WithEvents LinkLabelColumnWidth As System.Windows.Forms.LinkLabel
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
