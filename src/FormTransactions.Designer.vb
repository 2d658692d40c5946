Partial Class FormTransactions
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim AmountLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormTransactions))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim HelpProvider1 As System.Windows.Forms.HelpProvider
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LabelDAcc = New System.Windows.Forms.Label
        Me.LabelCAcc = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ButtonEnter = New System.Windows.Forms.Button
        Me.CancelLineButton = New System.Windows.Forms.Button
        Me.ButtonPostToJournal = New System.Windows.Forms.Button
        Me.LabelCC = New System.Windows.Forms.Label
        Me.DateDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.AmountTextBox = New System.Windows.Forms.TextBox
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox
        Me.JournalDataIDTextBox = New System.Windows.Forms.TextBox
        Me.JournalTableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetTransactions = New AccountPro3000.DataSetTransactions
        Me.VoucherTextBox = New System.Windows.Forms.TextBox
        Me.CostCenterComboBox = New System.Windows.Forms.ComboBox
        Me.JournalTableDataGridView = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FCDebitAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FCCreditAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MemoText = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PostedBy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VATTag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.FCRateTextBox = New System.Windows.Forms.TextBox
        Me.FCAmountTextBox = New System.Windows.Forms.TextBox
        Me.LabelRate = New System.Windows.Forms.Label
        Me.GroupBoxFC = New System.Windows.Forms.GroupBox
        Me.LabelFCSymbol = New System.Windows.Forms.Label
        Me.DebitAccountTextBox = New System.Windows.Forms.TextBox
        Me.CreditAccountTextBox = New System.Windows.Forms.TextBox
        Me.LinkLabelDebitAcc = New System.Windows.Forms.LinkLabel
        Me.LinkLabelCreditAcc = New System.Windows.Forms.LinkLabel
        Me.LabelDebitBalance = New System.Windows.Forms.Label
        Me.LabelCreditBalance = New System.Windows.Forms.Label
        Me.ButtonCalculator = New System.Windows.Forms.Button
        Me.ButtonMemo = New System.Windows.Forms.Button
        Me.ButtonChartCredit = New System.Windows.Forms.Button
        Me.ButtonChartDebit = New System.Windows.Forms.Button
        Me.VoucherComboBox = New System.Windows.Forms.ComboBox
        Me.VoucherBindingSource4 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetVoucher = New AccountPro3000.DataSetVoucher
        Me.LabelVoucherDefault = New System.Windows.Forms.Label
        Me.GroupBoxVoucher = New System.Windows.Forms.GroupBox
        Me.LabelDebitFCSymbol = New System.Windows.Forms.Label
        Me.LabelCreditFCSymbol = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ButtonStandard = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.LabelHeader = New System.Windows.Forms.Label
        Me.ButtonScreenShot = New System.Windows.Forms.Button
        Me.LinkLabelColumnWidth = New System.Windows.Forms.LinkLabel
        Me.JournalTableTableAdapter = New AccountPro3000.DataSetTransactionsTableAdapters.JournalTableTableAdapter
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.VoucherTableAdapter = New AccountPro3000.DataSetVoucherTableAdapters.VoucherTableAdapter
        Me.VoucherTableAdapterManager = New AccountPro3000.DataSetVoucherTableAdapters.TableAdapterManager
        Me.DataSetTransactionsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        AmountLabel = New System.Windows.Forms.Label
        HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox2.SuspendLayout()
        CType(Me.JournalTableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JournalTableDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxFC.SuspendLayout()
        CType(Me.VoucherBindingSource4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetVoucher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxVoucher.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DataSetTransactionsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AmountLabel
        '
        resources.ApplyResources(AmountLabel, "AmountLabel")
        AmountLabel.Name = "AmountLabel"
        HelpProvider1.SetShowHelp(AmountLabel, CType(resources.GetObject("AmountLabel.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1.Name = "Label1"
        HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Name = "Label2"
        HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'LabelDAcc
        '
        resources.ApplyResources(Me.LabelDAcc, "LabelDAcc")
        Me.LabelDAcc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelDAcc.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelDAcc.Name = "LabelDAcc"
        HelpProvider1.SetShowHelp(Me.LabelDAcc, CType(resources.GetObject("LabelDAcc.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.LabelDAcc, resources.GetString("LabelDAcc.ToolTip"))
        '
        'LabelCAcc
        '
        resources.ApplyResources(Me.LabelCAcc, "LabelCAcc")
        Me.LabelCAcc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCAcc.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelCAcc.Name = "LabelCAcc"
        HelpProvider1.SetShowHelp(Me.LabelCAcc, CType(resources.GetObject("LabelCAcc.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.LabelCAcc, resources.GetString("LabelCAcc.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Name = "Label5"
        HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Name = "Label6"
        HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButtonEnter)
        Me.GroupBox2.Controls.Add(Me.CancelLineButton)
        Me.GroupBox2.Controls.Add(Me.ButtonPostToJournal)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        HelpProvider1.SetShowHelp(Me.GroupBox2, CType(resources.GetObject("GroupBox2.ShowHelp"), Boolean))
        Me.GroupBox2.TabStop = False
        '
        'ButtonEnter
        '
        resources.ApplyResources(Me.ButtonEnter, "ButtonEnter")
        Me.ButtonEnter.Image = My.Resources.FormRunHS
        Me.ButtonEnter.Name = "ButtonEnter"
        HelpProvider1.SetShowHelp(Me.ButtonEnter, CType(resources.GetObject("ButtonEnter.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.ButtonEnter, resources.GetString("ButtonEnter.ToolTip"))
        Me.ButtonEnter.UseVisualStyleBackColor = True
        '
        'CancelLineButton
        '
        Me.CancelLineButton.BackgroundImage = My.Resources.DeleteHS
        resources.ApplyResources(Me.CancelLineButton, "CancelLineButton")
        Me.CancelLineButton.Name = "CancelLineButton"
        HelpProvider1.SetShowHelp(Me.CancelLineButton, CType(resources.GetObject("CancelLineButton.ShowHelp"), Boolean))
        Me.CancelLineButton.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CancelLineButton, resources.GetString("CancelLineButton.ToolTip"))
        Me.CancelLineButton.UseVisualStyleBackColor = True
        '
        'ButtonPostToJournal
        '
        Me.ButtonPostToJournal.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ButtonPostToJournal, "ButtonPostToJournal")
        Me.ButtonPostToJournal.Image = My.Resources.SaveAllHS
        Me.ButtonPostToJournal.Name = "ButtonPostToJournal"
        HelpProvider1.SetShowHelp(Me.ButtonPostToJournal, CType(resources.GetObject("ButtonPostToJournal.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.ButtonPostToJournal, resources.GetString("ButtonPostToJournal.ToolTip"))
        Me.ButtonPostToJournal.UseVisualStyleBackColor = True
        '
        'LabelCC
        '
        resources.ApplyResources(Me.LabelCC, "LabelCC")
        Me.LabelCC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCC.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelCC.Name = "LabelCC"
        HelpProvider1.SetShowHelp(Me.LabelCC, CType(resources.GetObject("LabelCC.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.LabelCC, resources.GetString("LabelCC.ToolTip"))
        '
        'DateDateTimePicker
        '
        Me.DateDateTimePicker.CausesValidation = False
        Me.DateDateTimePicker.Cursor = System.Windows.Forms.Cursors.Default
        Me.DateDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateDateTimePicker, "DateDateTimePicker")
        Me.DateDateTimePicker.MaxDate = New Date(2050, 12, 31, 0, 0, 0, 0)
        Me.DateDateTimePicker.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DateDateTimePicker.Name = "DateDateTimePicker"
        HelpProvider1.SetShowHelp(Me.DateDateTimePicker, CType(resources.GetObject("DateDateTimePicker.ShowHelp"), Boolean))
        Me.DateDateTimePicker.Value = New Date(2007, 11, 27, 0, 0, 0, 0)
        '
        'AmountTextBox
        '
        HelpProvider1.SetHelpString(Me.AmountTextBox, resources.GetString("AmountTextBox.HelpString"))
        resources.ApplyResources(Me.AmountTextBox, "AmountTextBox")
        Me.AmountTextBox.Name = "AmountTextBox"
        HelpProvider1.SetShowHelp(Me.AmountTextBox, CType(resources.GetObject("AmountTextBox.ShowHelp"), Boolean))
        '
        'DescriptionTextBox
        '
        HelpProvider1.SetHelpString(Me.DescriptionTextBox, resources.GetString("DescriptionTextBox.HelpString"))
        resources.ApplyResources(Me.DescriptionTextBox, "DescriptionTextBox")
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        HelpProvider1.SetShowHelp(Me.DescriptionTextBox, CType(resources.GetObject("DescriptionTextBox.ShowHelp"), Boolean))
        '
        'JournalDataIDTextBox
        '
        Me.JournalDataIDTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.JournalTableBindingSource, "JournalDataID", True))
        resources.ApplyResources(Me.JournalDataIDTextBox, "JournalDataIDTextBox")
        Me.JournalDataIDTextBox.Name = "JournalDataIDTextBox"
        Me.JournalDataIDTextBox.ReadOnly = True
        HelpProvider1.SetShowHelp(Me.JournalDataIDTextBox, CType(resources.GetObject("JournalDataIDTextBox.ShowHelp"), Boolean))
        Me.JournalDataIDTextBox.TabStop = False
        '
        'JournalTableBindingSource
        '
        Me.JournalTableBindingSource.DataMember = "JournalTable"
        Me.JournalTableBindingSource.DataSource = Me.DataSetTransactions
        '
        'DataSetTransactions
        '
        Me.DataSetTransactions.DataSetName = "DataSetTransactions"
        Me.DataSetTransactions.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'VoucherTextBox
        '
        resources.ApplyResources(Me.VoucherTextBox, "VoucherTextBox")
        Me.VoucherTextBox.Name = "VoucherTextBox"
        HelpProvider1.SetShowHelp(Me.VoucherTextBox, CType(resources.GetObject("VoucherTextBox.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.VoucherTextBox, resources.GetString("VoucherTextBox.ToolTip"))
        '
        'CostCenterComboBox
        '
        Me.CostCenterComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CostCenterComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.CostCenterComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.CostCenterComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.CostCenterComboBox.DropDownHeight = 1
        Me.CostCenterComboBox.DropDownWidth = 1
        Me.CostCenterComboBox.FormattingEnabled = True
        resources.ApplyResources(Me.CostCenterComboBox, "CostCenterComboBox")
        Me.CostCenterComboBox.Name = "CostCenterComboBox"
        HelpProvider1.SetShowHelp(Me.CostCenterComboBox, CType(resources.GetObject("CostCenterComboBox.ShowHelp"), Boolean))
        '
        'JournalTableDataGridView
        '
        Me.JournalTableDataGridView.AllowUserToAddRows = False
        Me.JournalTableDataGridView.AllowUserToDeleteRows = False
        Me.JournalTableDataGridView.AllowUserToResizeRows = False
        Me.JournalTableDataGridView.AutoGenerateColumns = False
        Me.JournalTableDataGridView.BackgroundColor = System.Drawing.SystemColors.Control
        Me.JournalTableDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.JournalTableDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.JournalTableDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn8, Me.FCDebitAmount, Me.FCCreditAmount, Me.MemoText, Me.PostedBy, Me.VATTag})
        Me.JournalTableDataGridView.DataSource = Me.JournalTableBindingSource
        Me.JournalTableDataGridView.GridColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.JournalTableDataGridView, "JournalTableDataGridView")
        Me.JournalTableDataGridView.MultiSelect = False
        Me.JournalTableDataGridView.Name = "JournalTableDataGridView"
        Me.JournalTableDataGridView.ReadOnly = True
        Me.JournalTableDataGridView.RowHeadersVisible = False
        Me.JournalTableDataGridView.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.JournalTableDataGridView.RowTemplate.Height = 20
        Me.JournalTableDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        HelpProvider1.SetShowHelp(Me.JournalTableDataGridView, CType(resources.GetObject("JournalTableDataGridView.ShowHelp"), Boolean))
        Me.JournalTableDataGridView.TabStop = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "JournalDataID"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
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
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle9.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Description"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomLeft
        DataGridViewCellStyle10.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Memo"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "DebitAccount"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "CreditAccount"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Amount"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = Nothing
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Voucher"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "CostCenter"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomLeft
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FCDebitAmount
        '
        Me.FCDebitAmount.DataPropertyName = "FCDebitAmount"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.FCDebitAmount.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.FCDebitAmount, "FCDebitAmount")
        Me.FCDebitAmount.Name = "FCDebitAmount"
        Me.FCDebitAmount.ReadOnly = True
        '
        'FCCreditAmount
        '
        Me.FCCreditAmount.DataPropertyName = "FCCreditAmount"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.FCCreditAmount.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.FCCreditAmount, "FCCreditAmount")
        Me.FCCreditAmount.Name = "FCCreditAmount"
        Me.FCCreditAmount.ReadOnly = True
        '
        'MemoText
        '
        Me.MemoText.DataPropertyName = "MemoText"
        resources.ApplyResources(Me.MemoText, "MemoText")
        Me.MemoText.MaxInputLength = 255
        Me.MemoText.Name = "MemoText"
        Me.MemoText.ReadOnly = True
        '
        'PostedBy
        '
        Me.PostedBy.DataPropertyName = "PostedBy"
        resources.ApplyResources(Me.PostedBy, "PostedBy")
        Me.PostedBy.Name = "PostedBy"
        Me.PostedBy.ReadOnly = True
        '
        'VATTag
        '
        resources.ApplyResources(Me.VATTag, "VATTag")
        Me.VATTag.Name = "VATTag"
        Me.VATTag.ReadOnly = True
        '
        'ButtonClose
        '
        Me.ButtonClose.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ButtonClose, "ButtonClose")
        Me.ButtonClose.Name = "ButtonClose"
        HelpProvider1.SetShowHelp(Me.ButtonClose, CType(resources.GetObject("ButtonClose.ShowHelp"), Boolean))
        Me.ButtonClose.TabStop = False
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'FCRateTextBox
        '
        resources.ApplyResources(Me.FCRateTextBox, "FCRateTextBox")
        Me.FCRateTextBox.Name = "FCRateTextBox"
        HelpProvider1.SetShowHelp(Me.FCRateTextBox, CType(resources.GetObject("FCRateTextBox.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.FCRateTextBox, resources.GetString("FCRateTextBox.ToolTip"))
        '
        'FCAmountTextBox
        '
        resources.ApplyResources(Me.FCAmountTextBox, "FCAmountTextBox")
        Me.FCAmountTextBox.Name = "FCAmountTextBox"
        HelpProvider1.SetShowHelp(Me.FCAmountTextBox, CType(resources.GetObject("FCAmountTextBox.ShowHelp"), Boolean))
        Me.FCAmountTextBox.TabStop = False
        Me.ToolTip1.SetToolTip(Me.FCAmountTextBox, resources.GetString("FCAmountTextBox.ToolTip"))
        '
        'LabelRate
        '
        resources.ApplyResources(Me.LabelRate, "LabelRate")
        Me.LabelRate.ForeColor = System.Drawing.Color.DarkOrange
        Me.LabelRate.Name = "LabelRate"
        HelpProvider1.SetShowHelp(Me.LabelRate, CType(resources.GetObject("LabelRate.ShowHelp"), Boolean))
        '
        'GroupBoxFC
        '
        Me.GroupBoxFC.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBoxFC.Controls.Add(Me.LabelRate)
        Me.GroupBoxFC.Controls.Add(Me.LabelHeader)
        Me.GroupBoxFC.Controls.Add(Me.LabelFCSymbol)
        Me.GroupBoxFC.Controls.Add(Me.FCRateTextBox)
        Me.GroupBoxFC.Controls.Add(Me.FCAmountTextBox)
        resources.ApplyResources(Me.GroupBoxFC, "GroupBoxFC")
        Me.GroupBoxFC.Name = "GroupBoxFC"
        HelpProvider1.SetShowHelp(Me.GroupBoxFC, CType(resources.GetObject("GroupBoxFC.ShowHelp"), Boolean))
        Me.GroupBoxFC.TabStop = False
        '
        'LabelFCSymbol
        '
        resources.ApplyResources(Me.LabelFCSymbol, "LabelFCSymbol")
        Me.LabelFCSymbol.ForeColor = System.Drawing.Color.DarkOrange
        Me.LabelFCSymbol.Name = "LabelFCSymbol"
        HelpProvider1.SetShowHelp(Me.LabelFCSymbol, CType(resources.GetObject("LabelFCSymbol.ShowHelp"), Boolean))
        '
        'DebitAccountTextBox
        '
        Me.DebitAccountTextBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.DebitAccountTextBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        resources.ApplyResources(Me.DebitAccountTextBox, "DebitAccountTextBox")
        Me.DebitAccountTextBox.Name = "DebitAccountTextBox"
        HelpProvider1.SetShowHelp(Me.DebitAccountTextBox, CType(resources.GetObject("DebitAccountTextBox.ShowHelp"), Boolean))
        '
        'CreditAccountTextBox
        '
        Me.CreditAccountTextBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CreditAccountTextBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        resources.ApplyResources(Me.CreditAccountTextBox, "CreditAccountTextBox")
        Me.CreditAccountTextBox.Name = "CreditAccountTextBox"
        HelpProvider1.SetShowHelp(Me.CreditAccountTextBox, CType(resources.GetObject("CreditAccountTextBox.ShowHelp"), Boolean))
        '
        'LinkLabelDebitAcc
        '
        Me.LinkLabelDebitAcc.AutoEllipsis = True
        resources.ApplyResources(Me.LinkLabelDebitAcc, "LinkLabelDebitAcc")
        Me.LinkLabelDebitAcc.ForeColor = System.Drawing.Color.Navy
        Me.LinkLabelDebitAcc.MaximumSize = New System.Drawing.Size(140, 15)
        Me.LinkLabelDebitAcc.Name = "LinkLabelDebitAcc"
        HelpProvider1.SetShowHelp(Me.LinkLabelDebitAcc, CType(resources.GetObject("LinkLabelDebitAcc.ShowHelp"), Boolean))
        Me.LinkLabelDebitAcc.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabelDebitAcc, resources.GetString("LinkLabelDebitAcc.ToolTip"))
        '
        'LinkLabelCreditAcc
        '
        Me.LinkLabelCreditAcc.AutoEllipsis = True
        resources.ApplyResources(Me.LinkLabelCreditAcc, "LinkLabelCreditAcc")
        Me.LinkLabelCreditAcc.MaximumSize = New System.Drawing.Size(200, 15)
        Me.LinkLabelCreditAcc.Name = "LinkLabelCreditAcc"
        HelpProvider1.SetShowHelp(Me.LinkLabelCreditAcc, CType(resources.GetObject("LinkLabelCreditAcc.ShowHelp"), Boolean))
        Me.LinkLabelCreditAcc.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabelCreditAcc, resources.GetString("LinkLabelCreditAcc.ToolTip"))
        '
        'LabelDebitBalance
        '
        Me.LabelDebitBalance.AutoEllipsis = True
        resources.ApplyResources(Me.LabelDebitBalance, "LabelDebitBalance")
        Me.LabelDebitBalance.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelDebitBalance.MaximumSize = New System.Drawing.Size(140, 17) ' 17, not 13: Mono draws no text in a 13 px label with its font
        Me.LabelDebitBalance.Name = "LabelDebitBalance"
        HelpProvider1.SetShowHelp(Me.LabelDebitBalance, CType(resources.GetObject("LabelDebitBalance.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.LabelDebitBalance, resources.GetString("LabelDebitBalance.ToolTip"))
        '
        'LabelCreditBalance
        '
        Me.LabelCreditBalance.AutoEllipsis = True
        resources.ApplyResources(Me.LabelCreditBalance, "LabelCreditBalance")
        Me.LabelCreditBalance.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelCreditBalance.MaximumSize = New System.Drawing.Size(200, 17)
        Me.LabelCreditBalance.Name = "LabelCreditBalance"
        HelpProvider1.SetShowHelp(Me.LabelCreditBalance, CType(resources.GetObject("LabelCreditBalance.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.LabelCreditBalance, resources.GetString("LabelCreditBalance.ToolTip"))
        '
        'ButtonCalculator
        '
        resources.ApplyResources(Me.ButtonCalculator, "ButtonCalculator")
        Me.ButtonCalculator.Image = My.Resources.Calc15x15
        Me.ButtonCalculator.Name = "ButtonCalculator"
        HelpProvider1.SetShowHelp(Me.ButtonCalculator, CType(resources.GetObject("ButtonCalculator.ShowHelp"), Boolean))
        Me.ButtonCalculator.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ButtonCalculator, resources.GetString("ButtonCalculator.ToolTip"))
        Me.ButtonCalculator.UseVisualStyleBackColor = True
        '
        'ButtonMemo
        '
        resources.ApplyResources(Me.ButtonMemo, "ButtonMemo")
        Me.ButtonMemo.Image = My.Resources.MemoS
        Me.ButtonMemo.Name = "ButtonMemo"
        HelpProvider1.SetShowHelp(Me.ButtonMemo, CType(resources.GetObject("ButtonMemo.ShowHelp"), Boolean))
        Me.ButtonMemo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ButtonMemo, resources.GetString("ButtonMemo.ToolTip"))
        Me.ButtonMemo.UseVisualStyleBackColor = True
        '
        'ButtonChartCredit
        '
        Me.ButtonChartCredit.Image = My.Resources.CreditBlue
        resources.ApplyResources(Me.ButtonChartCredit, "ButtonChartCredit")
        Me.ButtonChartCredit.Name = "ButtonChartCredit"
        HelpProvider1.SetShowHelp(Me.ButtonChartCredit, CType(resources.GetObject("ButtonChartCredit.ShowHelp"), Boolean))
        Me.ButtonChartCredit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ButtonChartCredit, resources.GetString("ButtonChartCredit.ToolTip"))
        Me.ButtonChartCredit.UseVisualStyleBackColor = True
        '
        'ButtonChartDebit
        '
        resources.ApplyResources(Me.ButtonChartDebit, "ButtonChartDebit")
        Me.ButtonChartDebit.Image = My.Resources.DebitBlue
        Me.ButtonChartDebit.Name = "ButtonChartDebit"
        HelpProvider1.SetShowHelp(Me.ButtonChartDebit, CType(resources.GetObject("ButtonChartDebit.ShowHelp"), Boolean))
        Me.ButtonChartDebit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ButtonChartDebit, resources.GetString("ButtonChartDebit.ToolTip"))
        Me.ButtonChartDebit.UseVisualStyleBackColor = True
        '
        'VoucherComboBox
        '
        resources.ApplyResources(Me.VoucherComboBox, "VoucherComboBox")
        Me.VoucherComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.VoucherComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.VoucherComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.VoucherComboBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VoucherComboBox.DataSource = Me.VoucherBindingSource4
        Me.VoucherComboBox.DisplayMember = "Voucher"
        Me.VoucherComboBox.FormattingEnabled = True
        Me.VoucherComboBox.Name = "VoucherComboBox"
        HelpProvider1.SetShowHelp(Me.VoucherComboBox, CType(resources.GetObject("VoucherComboBox.ShowHelp"), Boolean))
        Me.VoucherComboBox.TabStop = False
        Me.ToolTip1.SetToolTip(Me.VoucherComboBox, resources.GetString("VoucherComboBox.ToolTip"))
        '
        'VoucherBindingSource4
        '
        Me.VoucherBindingSource4.DataMember = "Voucher"
        Me.VoucherBindingSource4.DataSource = Me.DataSetVoucher
        '
        'DataSetVoucher
        '
        Me.DataSetVoucher.DataSetName = "DataSetVoucher"
        Me.DataSetVoucher.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'LabelVoucherDefault
        '
        resources.ApplyResources(Me.LabelVoucherDefault, "LabelVoucherDefault")
        Me.LabelVoucherDefault.BackColor = System.Drawing.SystemColors.Control
        Me.LabelVoucherDefault.ForeColor = System.Drawing.Color.DimGray
        Me.LabelVoucherDefault.Name = "LabelVoucherDefault"
        HelpProvider1.SetShowHelp(Me.LabelVoucherDefault, CType(resources.GetObject("LabelVoucherDefault.ShowHelp"), Boolean))
        '
        'GroupBoxVoucher
        '
        Me.GroupBoxVoucher.Controls.Add(Me.LabelVoucherDefault)
        Me.GroupBoxVoucher.Controls.Add(Me.VoucherComboBox)
        Me.GroupBoxVoucher.Controls.Add(Me.VoucherTextBox)
        resources.ApplyResources(Me.GroupBoxVoucher, "GroupBoxVoucher")
        Me.GroupBoxVoucher.Name = "GroupBoxVoucher"
        HelpProvider1.SetShowHelp(Me.GroupBoxVoucher, CType(resources.GetObject("GroupBoxVoucher.ShowHelp"), Boolean))
        Me.GroupBoxVoucher.TabStop = False
        '
        'LabelDebitFCSymbol
        '
        resources.ApplyResources(Me.LabelDebitFCSymbol, "LabelDebitFCSymbol")
        Me.LabelDebitFCSymbol.ForeColor = System.Drawing.Color.DarkOrange
        Me.LabelDebitFCSymbol.Name = "LabelDebitFCSymbol"
        HelpProvider1.SetShowHelp(Me.LabelDebitFCSymbol, CType(resources.GetObject("LabelDebitFCSymbol.ShowHelp"), Boolean))
        '
        'LabelCreditFCSymbol
        '
        resources.ApplyResources(Me.LabelCreditFCSymbol, "LabelCreditFCSymbol")
        Me.LabelCreditFCSymbol.ForeColor = System.Drawing.Color.DarkOrange
        Me.LabelCreditFCSymbol.Name = "LabelCreditFCSymbol"
        HelpProvider1.SetShowHelp(Me.LabelCreditFCSymbol, CType(resources.GetObject("LabelCreditFCSymbol.ShowHelp"), Boolean))
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.LinkLabelDebitAcc)
        Me.Panel1.MaximumSize = New System.Drawing.Size(140, 20)
        Me.Panel1.Name = "Panel1"
        HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.LinkLabelCreditAcc)
        Me.Panel2.MaximumSize = New System.Drawing.Size(200, 20)
        Me.Panel2.Name = "Panel2"
        HelpProvider1.SetShowHelp(Me.Panel2, CType(resources.GetObject("Panel2.ShowHelp"), Boolean))
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.LabelDebitBalance)
        Me.Panel3.MaximumSize = New System.Drawing.Size(140, 20)
        Me.Panel3.Name = "Panel3"
        HelpProvider1.SetShowHelp(Me.Panel3, CType(resources.GetObject("Panel3.ShowHelp"), Boolean))
        '
        'ButtonStandard
        '
        Me.ButtonStandard.Image = My.Resources.RepeatHS
        resources.ApplyResources(Me.ButtonStandard, "ButtonStandard")
        Me.ButtonStandard.Name = "ButtonStandard"
        HelpProvider1.SetShowHelp(Me.ButtonStandard, CType(resources.GetObject("ButtonStandard.ShowHelp"), Boolean))
        Me.ButtonStandard.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ButtonStandard, resources.GetString("ButtonStandard.ToolTip"))
        Me.ButtonStandard.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Controls.Add(Me.LabelCreditBalance)
        Me.Panel4.MaximumSize = New System.Drawing.Size(200, 20)
        Me.Panel4.Name = "Panel4"
        HelpProvider1.SetShowHelp(Me.Panel4, CType(resources.GetObject("Panel4.ShowHelp"), Boolean))
        '
        'LabelHeader
        '
        Me.LabelHeader.AutoEllipsis = True
        resources.ApplyResources(Me.LabelHeader, "LabelHeader")
        Me.LabelHeader.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.LabelHeader.Name = "LabelHeader"
        HelpProvider1.SetShowHelp(Me.LabelHeader, CType(resources.GetObject("LabelHeader.ShowHelp"), Boolean))
        '
        'ButtonScreenShot
        '
        Me.ButtonScreenShot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonScreenShot.FlatAppearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.ButtonScreenShot.FlatAppearance.BorderSize = 0
        Me.ButtonScreenShot.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.ButtonScreenShot.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.ButtonScreenShot, "ButtonScreenShot")
        Me.ButtonScreenShot.Image = My.Resources.Foto24x24bright1
        Me.ButtonScreenShot.Name = "ButtonScreenShot"
        HelpProvider1.SetShowHelp(Me.ButtonScreenShot, CType(resources.GetObject("ButtonScreenShot.ShowHelp"), Boolean))
        Me.ButtonScreenShot.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ButtonScreenShot, resources.GetString("ButtonScreenShot.ToolTip"))
        Me.ButtonScreenShot.UseVisualStyleBackColor = True
        '
        'LinkLabelColumnWidth
        '
        resources.ApplyResources(Me.LinkLabelColumnWidth, "LinkLabelColumnWidth")
        Me.LinkLabelColumnWidth.ForeColor = System.Drawing.Color.Gray
        Me.LinkLabelColumnWidth.LinkColor = System.Drawing.Color.Silver
        Me.LinkLabelColumnWidth.Name = "LinkLabelColumnWidth"
        HelpProvider1.SetShowHelp(Me.LinkLabelColumnWidth, CType(resources.GetObject("LinkLabelColumnWidth.ShowHelp"), Boolean))
        Me.LinkLabelColumnWidth.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabelColumnWidth, resources.GetString("LinkLabelColumnWidth.ToolTip"))
        '
        'JournalTableTableAdapter
        '
        Me.JournalTableTableAdapter.ClearBeforeFill = True
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'VoucherTableAdapter
        '
        Me.VoucherTableAdapter.ClearBeforeFill = True
        '
        'VoucherTableAdapterManager
        '
        Me.VoucherTableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.VoucherTableAdapterManager.UpdateOrder = AccountPro3000.DataSetVoucherTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        Me.VoucherTableAdapterManager.VoucherTableAdapter = Me.VoucherTableAdapter
        '
        'DataSetTransactionsBindingSource
        '
        Me.DataSetTransactionsBindingSource.DataSource = Me.DataSetTransactions
        Me.DataSetTransactionsBindingSource.Position = 0
        '
        'FormTransactions
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.LinkLabelColumnWidth)
        Me.Controls.Add(Me.ButtonScreenShot)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.ButtonStandard)
        Me.Controls.Add(Me.LabelCreditFCSymbol)
        Me.Controls.Add(Me.LabelDebitFCSymbol)
        Me.Controls.Add(Me.ButtonChartDebit)
        Me.Controls.Add(Me.ButtonChartCredit)
        Me.Controls.Add(Me.CreditAccountTextBox)
        Me.Controls.Add(Me.DebitAccountTextBox)
        Me.Controls.Add(Me.JournalTableDataGridView)
        Me.Controls.Add(Me.CostCenterComboBox)
        Me.Controls.Add(Me.JournalDataIDTextBox)
        Me.Controls.Add(Me.DescriptionTextBox)
        Me.Controls.Add(Me.AmountTextBox)
        Me.Controls.Add(Me.DateDateTimePicker)
        Me.Controls.Add(AmountLabel)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.LabelCC)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ButtonCalculator)
        Me.Controls.Add(Me.ButtonMemo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LabelCAcc)
        Me.Controls.Add(Me.LabelDAcc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBoxFC)
        Me.Controls.Add(Me.GroupBoxVoucher)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "TransacLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        HelpProvider1.SetHelpString(Me, resources.GetString("$this.HelpString"))
        Me.KeyPreview = True
        Me.Location = My.MySettings.Default.TransacLoc
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormTransactions"
        HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.JournalTableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JournalTableDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxFC.ResumeLayout(False)
        Me.GroupBoxFC.PerformLayout()
        CType(Me.VoucherBindingSource4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetVoucher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxVoucher.ResumeLayout(False)
        Me.GroupBoxVoucher.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.DataSetTransactionsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
