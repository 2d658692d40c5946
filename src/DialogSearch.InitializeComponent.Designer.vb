Partial Class DialogSearch
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogSearch))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBoxTotal = New System.Windows.Forms.CheckBox
        Me.GroupBoxPeriod = New System.Windows.Forms.GroupBox
        Me.LabelTo = New System.Windows.Forms.Label
        Me.LabelFrom = New System.Windows.Forms.Label
        Me.DateTimePickerTo = New System.Windows.Forms.DateTimePicker
        Me.DateTimePickerFrom = New System.Windows.Forms.DateTimePicker
        Me.ComboBoxSearch = New System.Windows.Forms.ComboBox
        Me.RadioButtonX = New System.Windows.Forms.RadioButton
        Me.CheckBoxExact = New System.Windows.Forms.CheckBox
        Me.RadioButtonMemo = New System.Windows.Forms.RadioButton
        Me.RadioButtonMemoText = New System.Windows.Forms.RadioButton
        Me.CheckBoxFC = New System.Windows.Forms.CheckBox
        Me.LabelResults = New System.Windows.Forms.Label
        Me.ButtonCancelSearch = New System.Windows.Forms.Button
        Me.RadioButtonID = New System.Windows.Forms.RadioButton
        Me.ButtonSearch = New System.Windows.Forms.Button
        Me.RadioButtonCC = New System.Windows.Forms.RadioButton
        Me.RadioButtonVoucher = New System.Windows.Forms.RadioButton
        Me.RadioButtonAmount = New System.Windows.Forms.RadioButton
        Me.RadioButtonDescription = New System.Windows.Forms.RadioButton
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.ButtonPrint = New System.Windows.Forms.Button
        Me.DataSetJournalSearch = New AccountPro3000.DataSetJournalSearch
        Me.JournalTableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.JournalTableTableAdapter = New AccountPro3000.DataSetJournalSearchTableAdapters.JournalTableTableAdapter
        Me.TableAdapterManager = New AccountPro3000.DataSetJournalSearchTableAdapters.TableAdapterManager
        Me.JournalTableBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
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
        Me.JournalTableBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton
        Me.JournalTableDataGridView = New System.Windows.Forms.DataGridView
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.HelpProviderDE = New System.Windows.Forms.HelpProvider
        Me.ButtonReport = New System.Windows.Forms.Button
        Me.LinkLabelColumnWidth = New System.Windows.Forms.LinkLabel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxPeriod.SuspendLayout()
        CType(Me.DataSetJournalSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JournalTableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JournalTableBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JournalTableBindingNavigator.SuspendLayout()
        CType(Me.JournalTableDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.AccessibleDescription = Nothing
        Me.Cancel_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.BackgroundImage = Nothing
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.Cancel_Button, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.Cancel_Button, CType(resources.GetObject("Cancel_Button.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.Cancel_Button, Nothing)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.HelpProviderDE.SetShowHelp(Me.Cancel_Button, CType(resources.GetObject("Cancel_Button.ShowHelp"), Boolean))
        Me.Cancel_Button.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Cancel_Button, resources.GetString("Cancel_Button.ToolTip"))
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.CheckBoxTotal)
        Me.GroupBox1.Controls.Add(Me.GroupBoxPeriod)
        Me.GroupBox1.Controls.Add(Me.ComboBoxSearch)
        Me.GroupBox1.Controls.Add(Me.RadioButtonX)
        Me.GroupBox1.Controls.Add(Me.CheckBoxExact)
        Me.GroupBox1.Controls.Add(Me.RadioButtonMemo)
        Me.GroupBox1.Controls.Add(Me.RadioButtonMemoText)
        Me.GroupBox1.Controls.Add(Me.CheckBoxFC)
        Me.GroupBox1.Controls.Add(Me.LabelResults)
        Me.GroupBox1.Controls.Add(Me.ButtonCancelSearch)
        Me.GroupBox1.Controls.Add(Me.RadioButtonID)
        Me.GroupBox1.Controls.Add(Me.ButtonSearch)
        Me.GroupBox1.Controls.Add(Me.RadioButtonCC)
        Me.GroupBox1.Controls.Add(Me.RadioButtonVoucher)
        Me.GroupBox1.Controls.Add(Me.RadioButtonAmount)
        Me.GroupBox1.Controls.Add(Me.RadioButtonDescription)
        Me.GroupBox1.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.GroupBox1, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.GroupBox1, CType(resources.GetObject("GroupBox1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.GroupBox1, Nothing)
        Me.GroupBox1.Name = "GroupBox1"
        Me.HelpProviderDE.SetShowHelp(Me.GroupBox1, CType(resources.GetObject("GroupBox1.ShowHelp"), Boolean))
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'CheckBoxTotal
        '
        Me.CheckBoxTotal.AccessibleDescription = Nothing
        Me.CheckBoxTotal.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBoxTotal, "CheckBoxTotal")
        Me.CheckBoxTotal.BackgroundImage = Nothing
        Me.CheckBoxTotal.Checked = My.MySettings.Default.SearchTotal
        Me.CheckBoxTotal.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "SearchTotal", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxTotal.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.CheckBoxTotal, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.CheckBoxTotal, CType(resources.GetObject("CheckBoxTotal.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.CheckBoxTotal, Nothing)
        Me.CheckBoxTotal.Name = "CheckBoxTotal"
        Me.HelpProviderDE.SetShowHelp(Me.CheckBoxTotal, CType(resources.GetObject("CheckBoxTotal.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.CheckBoxTotal, resources.GetString("CheckBoxTotal.ToolTip"))
        Me.CheckBoxTotal.UseVisualStyleBackColor = True
        '
        'GroupBoxPeriod
        '
        Me.GroupBoxPeriod.AccessibleDescription = Nothing
        Me.GroupBoxPeriod.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBoxPeriod, "GroupBoxPeriod")
        Me.GroupBoxPeriod.BackgroundImage = Nothing
        Me.GroupBoxPeriod.Controls.Add(Me.LabelTo)
        Me.GroupBoxPeriod.Controls.Add(Me.LabelFrom)
        Me.GroupBoxPeriod.Controls.Add(Me.DateTimePickerTo)
        Me.GroupBoxPeriod.Controls.Add(Me.DateTimePickerFrom)
        Me.GroupBoxPeriod.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.GroupBoxPeriod, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.GroupBoxPeriod, CType(resources.GetObject("GroupBoxPeriod.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.GroupBoxPeriod, Nothing)
        Me.GroupBoxPeriod.Name = "GroupBoxPeriod"
        Me.HelpProviderDE.SetShowHelp(Me.GroupBoxPeriod, CType(resources.GetObject("GroupBoxPeriod.ShowHelp"), Boolean))
        Me.GroupBoxPeriod.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBoxPeriod, resources.GetString("GroupBoxPeriod.ToolTip"))
        '
        'LabelTo
        '
        Me.LabelTo.AccessibleDescription = Nothing
        Me.LabelTo.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelTo, "LabelTo")
        Me.LabelTo.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.LabelTo, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.LabelTo, CType(resources.GetObject("LabelTo.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.LabelTo, Nothing)
        Me.LabelTo.Name = "LabelTo"
        Me.HelpProviderDE.SetShowHelp(Me.LabelTo, CType(resources.GetObject("LabelTo.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.LabelTo, resources.GetString("LabelTo.ToolTip"))
        '
        'LabelFrom
        '
        Me.LabelFrom.AccessibleDescription = Nothing
        Me.LabelFrom.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelFrom, "LabelFrom")
        Me.LabelFrom.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.LabelFrom, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.LabelFrom, CType(resources.GetObject("LabelFrom.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.LabelFrom, Nothing)
        Me.LabelFrom.Name = "LabelFrom"
        Me.HelpProviderDE.SetShowHelp(Me.LabelFrom, CType(resources.GetObject("LabelFrom.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.LabelFrom, resources.GetString("LabelFrom.ToolTip"))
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
        Me.HelpProviderDE.SetHelpKeyword(Me.DateTimePickerTo, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.DateTimePickerTo, CType(resources.GetObject("DateTimePickerTo.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.DateTimePickerTo, Nothing)
        Me.DateTimePickerTo.Name = "DateTimePickerTo"
        Me.HelpProviderDE.SetShowHelp(Me.DateTimePickerTo, CType(resources.GetObject("DateTimePickerTo.ShowHelp"), Boolean))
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
        Me.HelpProviderDE.SetHelpKeyword(Me.DateTimePickerFrom, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.DateTimePickerFrom, CType(resources.GetObject("DateTimePickerFrom.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.DateTimePickerFrom, Nothing)
        Me.DateTimePickerFrom.Name = "DateTimePickerFrom"
        Me.HelpProviderDE.SetShowHelp(Me.DateTimePickerFrom, CType(resources.GetObject("DateTimePickerFrom.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.DateTimePickerFrom, resources.GetString("DateTimePickerFrom.ToolTip"))
        '
        'ComboBoxSearch
        '
        Me.ComboBoxSearch.AccessibleDescription = Nothing
        Me.ComboBoxSearch.AccessibleName = Nothing
        resources.ApplyResources(Me.ComboBoxSearch, "ComboBoxSearch")
        Me.ComboBoxSearch.BackgroundImage = Nothing
        Me.ComboBoxSearch.Font = Nothing
        Me.ComboBoxSearch.FormattingEnabled = True
        Me.HelpProviderDE.SetHelpKeyword(Me.ComboBoxSearch, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.ComboBoxSearch, CType(resources.GetObject("ComboBoxSearch.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.ComboBoxSearch, Nothing)
        Me.ComboBoxSearch.Items.AddRange(New Object() {resources.GetString("ComboBoxSearch.Items"), resources.GetString("ComboBoxSearch.Items1"), resources.GetString("ComboBoxSearch.Items2"), resources.GetString("ComboBoxSearch.Items3")})
        Me.ComboBoxSearch.Name = "ComboBoxSearch"
        Me.HelpProviderDE.SetShowHelp(Me.ComboBoxSearch, CType(resources.GetObject("ComboBoxSearch.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.ComboBoxSearch, resources.GetString("ComboBoxSearch.ToolTip"))
        '
        'RadioButtonX
        '
        Me.RadioButtonX.AccessibleDescription = Nothing
        Me.RadioButtonX.AccessibleName = Nothing
        resources.ApplyResources(Me.RadioButtonX, "RadioButtonX")
        Me.RadioButtonX.BackgroundImage = Nothing
        Me.RadioButtonX.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.RadioButtonX, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.RadioButtonX, CType(resources.GetObject("RadioButtonX.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.RadioButtonX, Nothing)
        Me.RadioButtonX.Name = "RadioButtonX"
        Me.HelpProviderDE.SetShowHelp(Me.RadioButtonX, CType(resources.GetObject("RadioButtonX.ShowHelp"), Boolean))
        Me.RadioButtonX.TabStop = True
        Me.ToolTip1.SetToolTip(Me.RadioButtonX, resources.GetString("RadioButtonX.ToolTip"))
        Me.RadioButtonX.UseVisualStyleBackColor = True
        '
        'CheckBoxExact
        '
        Me.CheckBoxExact.AccessibleDescription = Nothing
        Me.CheckBoxExact.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBoxExact, "CheckBoxExact")
        Me.CheckBoxExact.BackgroundImage = Nothing
        Me.CheckBoxExact.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.CheckBoxExact, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.CheckBoxExact, CType(resources.GetObject("CheckBoxExact.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.CheckBoxExact, Nothing)
        Me.CheckBoxExact.Name = "CheckBoxExact"
        Me.HelpProviderDE.SetShowHelp(Me.CheckBoxExact, CType(resources.GetObject("CheckBoxExact.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.CheckBoxExact, resources.GetString("CheckBoxExact.ToolTip"))
        Me.CheckBoxExact.UseVisualStyleBackColor = True
        '
        'RadioButtonMemo
        '
        Me.RadioButtonMemo.AccessibleDescription = Nothing
        Me.RadioButtonMemo.AccessibleName = Nothing
        resources.ApplyResources(Me.RadioButtonMemo, "RadioButtonMemo")
        Me.RadioButtonMemo.BackgroundImage = Nothing
        Me.RadioButtonMemo.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.RadioButtonMemo, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.RadioButtonMemo, CType(resources.GetObject("RadioButtonMemo.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.RadioButtonMemo, Nothing)
        Me.RadioButtonMemo.Name = "RadioButtonMemo"
        Me.HelpProviderDE.SetShowHelp(Me.RadioButtonMemo, CType(resources.GetObject("RadioButtonMemo.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.RadioButtonMemo, resources.GetString("RadioButtonMemo.ToolTip"))
        Me.RadioButtonMemo.UseVisualStyleBackColor = True
        '
        'RadioButtonMemoText
        '
        Me.RadioButtonMemoText.AccessibleDescription = Nothing
        Me.RadioButtonMemoText.AccessibleName = Nothing
        resources.ApplyResources(Me.RadioButtonMemoText, "RadioButtonMemoText")
        Me.RadioButtonMemoText.BackgroundImage = Nothing
        Me.RadioButtonMemoText.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.RadioButtonMemoText, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.RadioButtonMemoText, CType(resources.GetObject("RadioButtonMemoText.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.RadioButtonMemoText, Nothing)
        Me.RadioButtonMemoText.Name = "RadioButtonMemoText"
        Me.HelpProviderDE.SetShowHelp(Me.RadioButtonMemoText, CType(resources.GetObject("RadioButtonMemoText.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.RadioButtonMemoText, resources.GetString("RadioButtonMemoText.ToolTip"))
        Me.RadioButtonMemoText.UseVisualStyleBackColor = True
        '
        'CheckBoxFC
        '
        Me.CheckBoxFC.AccessibleDescription = Nothing
        Me.CheckBoxFC.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBoxFC, "CheckBoxFC")
        Me.CheckBoxFC.BackgroundImage = Nothing
        Me.CheckBoxFC.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.CheckBoxFC, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.CheckBoxFC, CType(resources.GetObject("CheckBoxFC.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.CheckBoxFC, Nothing)
        Me.CheckBoxFC.Name = "CheckBoxFC"
        Me.HelpProviderDE.SetShowHelp(Me.CheckBoxFC, CType(resources.GetObject("CheckBoxFC.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.CheckBoxFC, resources.GetString("CheckBoxFC.ToolTip"))
        Me.CheckBoxFC.UseVisualStyleBackColor = True
        '
        'LabelResults
        '
        Me.LabelResults.AccessibleDescription = Nothing
        Me.LabelResults.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelResults, "LabelResults")
        Me.LabelResults.Font = Nothing
        Me.LabelResults.ForeColor = System.Drawing.Color.Navy
        Me.HelpProviderDE.SetHelpKeyword(Me.LabelResults, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.LabelResults, CType(resources.GetObject("LabelResults.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.LabelResults, Nothing)
        Me.LabelResults.Name = "LabelResults"
        Me.HelpProviderDE.SetShowHelp(Me.LabelResults, CType(resources.GetObject("LabelResults.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.LabelResults, resources.GetString("LabelResults.ToolTip"))
        '
        'ButtonCancelSearch
        '
        Me.ButtonCancelSearch.AccessibleDescription = Nothing
        Me.ButtonCancelSearch.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonCancelSearch, "ButtonCancelSearch")
        Me.ButtonCancelSearch.BackgroundImage = Nothing
        Me.ButtonCancelSearch.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.ButtonCancelSearch, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.ButtonCancelSearch, CType(resources.GetObject("ButtonCancelSearch.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.ButtonCancelSearch, Nothing)
        Me.ButtonCancelSearch.Image = My.Resources.Resources.DeleteHS
        Me.ButtonCancelSearch.Name = "ButtonCancelSearch"
        Me.HelpProviderDE.SetShowHelp(Me.ButtonCancelSearch, CType(resources.GetObject("ButtonCancelSearch.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.ButtonCancelSearch, resources.GetString("ButtonCancelSearch.ToolTip"))
        Me.ButtonCancelSearch.UseVisualStyleBackColor = True
        '
        'RadioButtonID
        '
        Me.RadioButtonID.AccessibleDescription = Nothing
        Me.RadioButtonID.AccessibleName = Nothing
        resources.ApplyResources(Me.RadioButtonID, "RadioButtonID")
        Me.RadioButtonID.BackgroundImage = Nothing
        Me.RadioButtonID.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.RadioButtonID, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.RadioButtonID, CType(resources.GetObject("RadioButtonID.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.RadioButtonID, resources.GetString("RadioButtonID.HelpString"))
        Me.RadioButtonID.Name = "RadioButtonID"
        Me.HelpProviderDE.SetShowHelp(Me.RadioButtonID, CType(resources.GetObject("RadioButtonID.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.RadioButtonID, resources.GetString("RadioButtonID.ToolTip"))
        Me.RadioButtonID.UseVisualStyleBackColor = True
        '
        'ButtonSearch
        '
        Me.ButtonSearch.AccessibleDescription = Nothing
        Me.ButtonSearch.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonSearch, "ButtonSearch")
        Me.ButtonSearch.BackgroundImage = Nothing
        Me.ButtonSearch.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.ButtonSearch, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.ButtonSearch, CType(resources.GetObject("ButtonSearch.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.ButtonSearch, Nothing)
        Me.ButtonSearch.Image = My.Resources.Resources.search1klein
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.HelpProviderDE.SetShowHelp(Me.ButtonSearch, CType(resources.GetObject("ButtonSearch.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.ButtonSearch, resources.GetString("ButtonSearch.ToolTip"))
        Me.ButtonSearch.UseVisualStyleBackColor = True
        '
        'RadioButtonCC
        '
        Me.RadioButtonCC.AccessibleDescription = Nothing
        Me.RadioButtonCC.AccessibleName = Nothing
        resources.ApplyResources(Me.RadioButtonCC, "RadioButtonCC")
        Me.RadioButtonCC.BackgroundImage = Nothing
        Me.RadioButtonCC.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.RadioButtonCC, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.RadioButtonCC, CType(resources.GetObject("RadioButtonCC.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.RadioButtonCC, Nothing)
        Me.RadioButtonCC.Name = "RadioButtonCC"
        Me.HelpProviderDE.SetShowHelp(Me.RadioButtonCC, CType(resources.GetObject("RadioButtonCC.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.RadioButtonCC, resources.GetString("RadioButtonCC.ToolTip"))
        Me.RadioButtonCC.UseVisualStyleBackColor = True
        '
        'RadioButtonVoucher
        '
        Me.RadioButtonVoucher.AccessibleDescription = Nothing
        Me.RadioButtonVoucher.AccessibleName = Nothing
        resources.ApplyResources(Me.RadioButtonVoucher, "RadioButtonVoucher")
        Me.RadioButtonVoucher.BackgroundImage = Nothing
        Me.RadioButtonVoucher.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.RadioButtonVoucher, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.RadioButtonVoucher, CType(resources.GetObject("RadioButtonVoucher.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.RadioButtonVoucher, Nothing)
        Me.RadioButtonVoucher.Name = "RadioButtonVoucher"
        Me.HelpProviderDE.SetShowHelp(Me.RadioButtonVoucher, CType(resources.GetObject("RadioButtonVoucher.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.RadioButtonVoucher, resources.GetString("RadioButtonVoucher.ToolTip"))
        Me.RadioButtonVoucher.UseVisualStyleBackColor = True
        '
        'RadioButtonAmount
        '
        Me.RadioButtonAmount.AccessibleDescription = Nothing
        Me.RadioButtonAmount.AccessibleName = Nothing
        resources.ApplyResources(Me.RadioButtonAmount, "RadioButtonAmount")
        Me.RadioButtonAmount.BackgroundImage = Nothing
        Me.RadioButtonAmount.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.RadioButtonAmount, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.RadioButtonAmount, CType(resources.GetObject("RadioButtonAmount.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.RadioButtonAmount, Nothing)
        Me.RadioButtonAmount.Name = "RadioButtonAmount"
        Me.HelpProviderDE.SetShowHelp(Me.RadioButtonAmount, CType(resources.GetObject("RadioButtonAmount.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.RadioButtonAmount, resources.GetString("RadioButtonAmount.ToolTip"))
        Me.RadioButtonAmount.UseVisualStyleBackColor = True
        '
        'RadioButtonDescription
        '
        Me.RadioButtonDescription.AccessibleDescription = Nothing
        Me.RadioButtonDescription.AccessibleName = Nothing
        resources.ApplyResources(Me.RadioButtonDescription, "RadioButtonDescription")
        Me.RadioButtonDescription.BackgroundImage = Nothing
        Me.RadioButtonDescription.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.RadioButtonDescription, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.RadioButtonDescription, CType(resources.GetObject("RadioButtonDescription.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.RadioButtonDescription, Nothing)
        Me.RadioButtonDescription.Name = "RadioButtonDescription"
        Me.HelpProviderDE.SetShowHelp(Me.RadioButtonDescription, CType(resources.GetObject("RadioButtonDescription.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.RadioButtonDescription, resources.GetString("RadioButtonDescription.ToolTip"))
        Me.RadioButtonDescription.UseVisualStyleBackColor = True
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPreview
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'ButtonPrint
        '
        Me.ButtonPrint.AccessibleDescription = Nothing
        Me.ButtonPrint.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonPrint, "ButtonPrint")
        Me.ButtonPrint.BackgroundImage = Nothing
        Me.ButtonPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPrint.FlatAppearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.ButtonPrint.FlatAppearance.BorderSize = 0
        Me.ButtonPrint.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.ButtonPrint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        Me.ButtonPrint.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.ButtonPrint, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.ButtonPrint, CType(resources.GetObject("ButtonPrint.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.ButtonPrint, Nothing)
        Me.ButtonPrint.Image = My.Resources.Resources.Foto24x24bright1
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.HelpProviderDE.SetShowHelp(Me.ButtonPrint, CType(resources.GetObject("ButtonPrint.ShowHelp"), Boolean))
        Me.ButtonPrint.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ButtonPrint, resources.GetString("ButtonPrint.ToolTip"))
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'DataSetJournalSearch
        '
        Me.DataSetJournalSearch.DataSetName = "DataSetJournalSearch"
        Me.DataSetJournalSearch.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'JournalTableBindingSource
        '
        Me.JournalTableBindingSource.DataMember = "JournalTable"
        Me.JournalTableBindingSource.DataSource = Me.DataSetJournalSearch
        '
        'JournalTableTableAdapter
        '
        Me.JournalTableTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.JournalTableTableAdapter = Me.JournalTableTableAdapter
        Me.TableAdapterManager.UpdateOrder = AccountPro3000.DataSetJournalSearchTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'JournalTableBindingNavigator
        '
        Me.JournalTableBindingNavigator.AccessibleDescription = Nothing
        Me.JournalTableBindingNavigator.AccessibleName = Nothing
        Me.JournalTableBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        resources.ApplyResources(Me.JournalTableBindingNavigator, "JournalTableBindingNavigator")
        Me.JournalTableBindingNavigator.BackgroundImage = Nothing
        Me.JournalTableBindingNavigator.BindingSource = Me.JournalTableBindingSource
        Me.JournalTableBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.JournalTableBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.JournalTableBindingNavigator.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.JournalTableBindingNavigator, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.JournalTableBindingNavigator, CType(resources.GetObject("JournalTableBindingNavigator.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.JournalTableBindingNavigator, Nothing)
        Me.JournalTableBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.JournalTableBindingNavigatorSaveItem})
        Me.JournalTableBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.JournalTableBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.JournalTableBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.JournalTableBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.JournalTableBindingNavigator.Name = "JournalTableBindingNavigator"
        Me.JournalTableBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.HelpProviderDE.SetShowHelp(Me.JournalTableBindingNavigator, CType(resources.GetObject("JournalTableBindingNavigator.ShowHelp"), Boolean))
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
        'JournalTableDataGridView
        '
        Me.JournalTableDataGridView.AccessibleDescription = Nothing
        Me.JournalTableDataGridView.AccessibleName = Nothing
        Me.JournalTableDataGridView.AllowUserToAddRows = False
        Me.JournalTableDataGridView.AllowUserToDeleteRows = False
        Me.JournalTableDataGridView.AllowUserToResizeRows = False
        resources.ApplyResources(Me.JournalTableDataGridView, "JournalTableDataGridView")
        Me.JournalTableDataGridView.AutoGenerateColumns = False
        Me.JournalTableDataGridView.BackgroundColor = System.Drawing.SystemColors.Control
        Me.JournalTableDataGridView.BackgroundImage = Nothing
        Me.JournalTableDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.JournalTableDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16})
        Me.JournalTableDataGridView.DataSource = Me.JournalTableBindingSource
        Me.JournalTableDataGridView.Font = Nothing
        Me.JournalTableDataGridView.GridColor = System.Drawing.Color.LightGray
        Me.HelpProviderDE.SetHelpKeyword(Me.JournalTableDataGridView, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.JournalTableDataGridView, CType(resources.GetObject("JournalTableDataGridView.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.JournalTableDataGridView, Nothing)
        Me.JournalTableDataGridView.MultiSelect = False
        Me.JournalTableDataGridView.Name = "JournalTableDataGridView"
        Me.JournalTableDataGridView.ReadOnly = True
        Me.JournalTableDataGridView.RowHeadersVisible = False
        Me.JournalTableDataGridView.RowTemplate.Height = 20
        Me.JournalTableDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HelpProviderDE.SetShowHelp(Me.JournalTableDataGridView, CType(resources.GetObject("JournalTableDataGridView.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.JournalTableDataGridView, resources.GetString("JournalTableDataGridView.ToolTip"))
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'HelpProviderDE
        '
        Me.HelpProviderDE.HelpNamespace = Nothing
        '
        'ButtonReport
        '
        Me.ButtonReport.AccessibleDescription = Nothing
        Me.ButtonReport.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonReport, "ButtonReport")
        Me.ButtonReport.BackgroundImage = Nothing
        Me.ButtonReport.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.ButtonReport, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.ButtonReport, CType(resources.GetObject("ButtonReport.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.ButtonReport, Nothing)
        Me.ButtonReport.Name = "ButtonReport"
        Me.HelpProviderDE.SetShowHelp(Me.ButtonReport, CType(resources.GetObject("ButtonReport.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.ButtonReport, resources.GetString("ButtonReport.ToolTip"))
        Me.ButtonReport.UseVisualStyleBackColor = True
        '
        'LinkLabelColumnWidth
        '
        Me.LinkLabelColumnWidth.AccessibleDescription = Nothing
        Me.LinkLabelColumnWidth.AccessibleName = Nothing
        resources.ApplyResources(Me.LinkLabelColumnWidth, "LinkLabelColumnWidth")
        Me.LinkLabelColumnWidth.Font = Nothing
        Me.HelpProviderDE.SetHelpKeyword(Me.LinkLabelColumnWidth, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me.LinkLabelColumnWidth, CType(resources.GetObject("LinkLabelColumnWidth.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me.LinkLabelColumnWidth, Nothing)
        Me.LinkLabelColumnWidth.LinkColor = System.Drawing.Color.Silver
        Me.LinkLabelColumnWidth.Name = "LinkLabelColumnWidth"
        Me.HelpProviderDE.SetShowHelp(Me.LinkLabelColumnWidth, CType(resources.GetObject("LinkLabelColumnWidth.ShowHelp"), Boolean))
        Me.LinkLabelColumnWidth.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabelColumnWidth, resources.GetString("LinkLabelColumnWidth.ToolTip"))
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "Locked"
        resources.ApplyResources(Me.DataGridViewCheckBoxColumn1, "DataGridViewCheckBoxColumn1")
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Date"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Description"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomLeft
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Memo"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "DebitAccount"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "CreditAccount"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Amount"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "JournalDataID"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Voucher"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "CostCenter"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "FCDebitAmount"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "FCCreditAmount"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.DataGridViewTextBoxColumn11, "DataGridViewTextBoxColumn11")
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "FCRate"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn12, "DataGridViewTextBoxColumn12")
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "FCSymbol"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn13, "DataGridViewTextBoxColumn13")
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "MemoText"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn14, "DataGridViewTextBoxColumn14")
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "PostedBy"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn15, "DataGridViewTextBoxColumn15")
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Tag"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn16, "DataGridViewTextBoxColumn16")
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        '
        'DialogSearch
        '
        Me.AcceptButton = Me.ButtonSearch
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.LinkLabelColumnWidth)
        Me.Controls.Add(Me.ButtonReport)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.JournalTableDataGridView)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.JournalTableBindingNavigator)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "DSearchLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.HelpProviderDE.SetHelpKeyword(Me, Nothing)
        Me.HelpProviderDE.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProviderDE.SetHelpString(Me, Nothing)
        Me.Location = My.MySettings.Default.DSearchLoc
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogSearch"
        Me.HelpProviderDE.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxPeriod.ResumeLayout(False)
        Me.GroupBoxPeriod.PerformLayout()
        CType(Me.DataSetJournalSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JournalTableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JournalTableBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JournalTableBindingNavigator.ResumeLayout(False)
        Me.JournalTableBindingNavigator.PerformLayout()
        CType(Me.JournalTableDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
