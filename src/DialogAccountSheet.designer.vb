<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogAccountSheet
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogAccountSheet))
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.AccountSheetTempDataGridView = New System.Windows.Forms.DataGridView
        Me.AccountSheetTempBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetAccountSheet = New AccountPro3000.DataSetAccountSheet
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabelSearch = New System.Windows.Forms.ToolStripLabel
        Me.TextBoxSearchString = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ButtonSearch = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.LabelSearchResults = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonColor = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ButtonStorno = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.LabelNumber = New System.Windows.Forms.ToolStripLabel
        Me.LabelColumnWidth = New System.Windows.Forms.ToolStripLabel
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.AccountSheetTempTableAdapter = New AccountPro3000.DataSetAccountSheetTableAdapters.AccountSheetTempTableAdapter
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.TransDateDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescriptionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MemorandumDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CounterAccDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DebitDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreditDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BalanceDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.JournalDataIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VoucherDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CCenterDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.AccountSheetTempDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountSheetTempBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetAccountSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'AccountSheetTempDataGridView
        '
        Me.AccountSheetTempDataGridView.AccessibleDescription = Nothing
        Me.AccountSheetTempDataGridView.AccessibleName = Nothing
        Me.AccountSheetTempDataGridView.AllowUserToAddRows = False
        Me.AccountSheetTempDataGridView.AllowUserToDeleteRows = False
        Me.AccountSheetTempDataGridView.AllowUserToResizeRows = False
        resources.ApplyResources(Me.AccountSheetTempDataGridView, "AccountSheetTempDataGridView")
        Me.AccountSheetTempDataGridView.AutoGenerateColumns = False
        Me.AccountSheetTempDataGridView.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.AccountSheetTempDataGridView.BackgroundColor = System.Drawing.SystemColors.Control
        Me.AccountSheetTempDataGridView.BackgroundImage = Nothing
        Me.AccountSheetTempDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AccountSheetTempDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.AccountSheetTempDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.AccountSheetTempDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TransDateDataGridViewTextBoxColumn, Me.DescriptionDataGridViewTextBoxColumn, Me.MemorandumDataGridViewTextBoxColumn, Me.CounterAccDataGridViewTextBoxColumn, Me.DebitDataGridViewTextBoxColumn, Me.CreditDataGridViewTextBoxColumn, Me.BalanceDataGridViewTextBoxColumn, Me.JournalDataIDDataGridViewTextBoxColumn, Me.VoucherDataGridViewTextBoxColumn, Me.CCenterDataGridViewTextBoxColumn})
        Me.AccountSheetTempDataGridView.DataSource = Me.AccountSheetTempBindingSource
        Me.AccountSheetTempDataGridView.Font = Nothing
        Me.AccountSheetTempDataGridView.GridColor = System.Drawing.Color.LightGray
        Me.AccountSheetTempDataGridView.MultiSelect = False
        Me.AccountSheetTempDataGridView.Name = "AccountSheetTempDataGridView"
        Me.AccountSheetTempDataGridView.ReadOnly = True
        Me.AccountSheetTempDataGridView.RowHeadersVisible = False
        Me.AccountSheetTempDataGridView.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.AccountSheetTempDataGridView.RowTemplate.Height = 20
        Me.AccountSheetTempDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'AccountSheetTempBindingSource
        '
        Me.AccountSheetTempBindingSource.DataMember = "AccountSheetTemp"
        Me.AccountSheetTempBindingSource.DataSource = Me.DataSetAccountSheet
        '
        'DataSetAccountSheet
        '
        Me.DataSetAccountSheet.DataSetName = "DataSetAccountSheet"
        Me.DataSetAccountSheet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AccessibleDescription = Nothing
        Me.ToolStrip1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.silverbar
        Me.ToolStrip1.Font = Nothing
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripLabelSearch, Me.TextBoxSearchString, Me.ToolStripSeparator2, Me.ButtonSearch, Me.ToolStripSeparator4, Me.LabelSearchResults, Me.ToolStripSeparator5, Me.ToolStripButtonColor, Me.ToolStripSeparator3, Me.ToolStripSeparator7, Me.ButtonStorno, Me.ToolStripSeparator8, Me.ToolStripButton1, Me.ToolStripSeparator9, Me.ToolStripButtonClose, Me.ToolStripSeparator6, Me.LabelNumber, Me.LabelColumnWidth})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AccessibleDescription = Nothing
        Me.ToolStripSeparator1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripLabelSearch
        '
        Me.ToolStripLabelSearch.AccessibleDescription = Nothing
        Me.ToolStripLabelSearch.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripLabelSearch, "ToolStripLabelSearch")
        Me.ToolStripLabelSearch.BackgroundImage = Nothing
        Me.ToolStripLabelSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripLabelSearch.Name = "ToolStripLabelSearch"
        '
        'TextBoxSearchString
        '
        Me.TextBoxSearchString.AccessibleDescription = Nothing
        Me.TextBoxSearchString.AccessibleName = Nothing
        resources.ApplyResources(Me.TextBoxSearchString, "TextBoxSearchString")
        Me.TextBoxSearchString.Name = "TextBoxSearchString"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.AccessibleDescription = Nothing
        Me.ToolStripSeparator2.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ButtonSearch
        '
        Me.ButtonSearch.AccessibleDescription = Nothing
        Me.ButtonSearch.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonSearch, "ButtonSearch")
        Me.ButtonSearch.BackgroundImage = Nothing
        Me.ButtonSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButtonSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonSearch.Name = "ButtonSearch"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.AccessibleDescription = Nothing
        Me.ToolStripSeparator4.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'LabelSearchResults
        '
        Me.LabelSearchResults.AccessibleDescription = Nothing
        Me.LabelSearchResults.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelSearchResults, "LabelSearchResults")
        Me.LabelSearchResults.BackgroundImage = Nothing
        Me.LabelSearchResults.ForeColor = System.Drawing.Color.Navy
        Me.LabelSearchResults.Name = "LabelSearchResults"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.AccessibleDescription = Nothing
        Me.ToolStripSeparator5.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ToolStripButtonColor
        '
        Me.ToolStripButtonColor.AccessibleDescription = Nothing
        Me.ToolStripButtonColor.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripButtonColor, "ToolStripButtonColor")
        Me.ToolStripButtonColor.BackgroundImage = Nothing
        Me.ToolStripButtonColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripButtonColor.Image = My.Resources.Resources.LineColorHS
        Me.ToolStripButtonColor.Name = "ToolStripButtonColor"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.AccessibleDescription = Nothing
        Me.ToolStripSeparator3.AccessibleName = Nothing
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.AccessibleDescription = Nothing
        Me.ToolStripSeparator7.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'ButtonStorno
        '
        Me.ButtonStorno.AccessibleDescription = Nothing
        Me.ButtonStorno.AccessibleName = Nothing
        resources.ApplyResources(Me.ButtonStorno, "ButtonStorno")
        Me.ButtonStorno.BackgroundImage = Nothing
        Me.ButtonStorno.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButtonStorno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonStorno.Name = "ButtonStorno"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.AccessibleDescription = Nothing
        Me.ToolStripSeparator8.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AccessibleDescription = Nothing
        Me.ToolStripButton1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripButton1, "ToolStripButton1")
        Me.ToolStripButton1.BackgroundImage = Nothing
        Me.ToolStripButton1.CheckOnClick = True
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripButton1.Name = "ToolStripButton1"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.AccessibleDescription = Nothing
        Me.ToolStripSeparator9.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'ToolStripButtonClose
        '
        Me.ToolStripButtonClose.AccessibleDescription = Nothing
        Me.ToolStripButtonClose.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripButtonClose, "ToolStripButtonClose")
        Me.ToolStripButtonClose.BackgroundImage = Nothing
        Me.ToolStripButtonClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripButtonClose.Name = "ToolStripButtonClose"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.AccessibleDescription = Nothing
        Me.ToolStripSeparator6.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'LabelNumber
        '
        Me.LabelNumber.AccessibleDescription = Nothing
        Me.LabelNumber.AccessibleName = Nothing
        resources.ApplyResources(Me.LabelNumber, "LabelNumber")
        Me.LabelNumber.BackgroundImage = Nothing
        Me.LabelNumber.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LabelNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelNumber.Name = "LabelNumber"
        Me.LabelNumber.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        '
        'LabelColumnWidth
        '
        Me.LabelColumnWidth.AccessibleDescription = Nothing
        Me.LabelColumnWidth.AccessibleName = Nothing
        Me.LabelColumnWidth.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.LabelColumnWidth, "LabelColumnWidth")
        Me.LabelColumnWidth.BackgroundImage = Nothing
        Me.LabelColumnWidth.ForeColor = System.Drawing.Color.Gray
        Me.LabelColumnWidth.IsLink = True
        Me.LabelColumnWidth.LinkColor = System.Drawing.Color.Gray
        Me.LabelColumnWidth.Name = "LabelColumnWidth"
        Me.LabelColumnWidth.Padding = New System.Windows.Forms.Padding(0, 0, 30, 0)
        '
        'SaveFileDialog1
        '
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPreview
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = "Maxi"
        '
        'AccountSheetTempTableAdapter
        '
        Me.AccountSheetTempTableAdapter.ClearBeforeFill = True
        '
        'ColorDialog1
        '
        Me.ColorDialog1.Color = My.MySettings.Default.DGVAccColor
        '
        'TransDateDataGridViewTextBoxColumn
        '
        Me.TransDateDataGridViewTextBoxColumn.DataPropertyName = "TransDate"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle22.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.TransDateDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle22
        resources.ApplyResources(Me.TransDateDataGridViewTextBoxColumn, "TransDateDataGridViewTextBoxColumn")
        Me.TransDateDataGridViewTextBoxColumn.Name = "TransDateDataGridViewTextBoxColumn"
        Me.TransDateDataGridViewTextBoxColumn.ReadOnly = True
        Me.TransDateDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DescriptionDataGridViewTextBoxColumn
        '
        Me.DescriptionDataGridViewTextBoxColumn.DataPropertyName = "Description"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomLeft
        DataGridViewCellStyle23.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DescriptionDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle23
        resources.ApplyResources(Me.DescriptionDataGridViewTextBoxColumn, "DescriptionDataGridViewTextBoxColumn")
        Me.DescriptionDataGridViewTextBoxColumn.Name = "DescriptionDataGridViewTextBoxColumn"
        Me.DescriptionDataGridViewTextBoxColumn.ReadOnly = True
        Me.DescriptionDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'MemorandumDataGridViewTextBoxColumn
        '
        Me.MemorandumDataGridViewTextBoxColumn.DataPropertyName = "Memorandum"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.MemorandumDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle24
        resources.ApplyResources(Me.MemorandumDataGridViewTextBoxColumn, "MemorandumDataGridViewTextBoxColumn")
        Me.MemorandumDataGridViewTextBoxColumn.MaxInputLength = 10
        Me.MemorandumDataGridViewTextBoxColumn.Name = "MemorandumDataGridViewTextBoxColumn"
        Me.MemorandumDataGridViewTextBoxColumn.ReadOnly = True
        Me.MemorandumDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'CounterAccDataGridViewTextBoxColumn
        '
        Me.CounterAccDataGridViewTextBoxColumn.DataPropertyName = "CounterAcc"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.CounterAccDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle25
        resources.ApplyResources(Me.CounterAccDataGridViewTextBoxColumn, "CounterAccDataGridViewTextBoxColumn")
        Me.CounterAccDataGridViewTextBoxColumn.Name = "CounterAccDataGridViewTextBoxColumn"
        Me.CounterAccDataGridViewTextBoxColumn.ReadOnly = True
        Me.CounterAccDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DebitDataGridViewTextBoxColumn
        '
        Me.DebitDataGridViewTextBoxColumn.DataPropertyName = "Debit"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle26.Format = "N2"
        DataGridViewCellStyle26.NullValue = Nothing
        DataGridViewCellStyle26.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.DebitDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle26
        resources.ApplyResources(Me.DebitDataGridViewTextBoxColumn, "DebitDataGridViewTextBoxColumn")
        Me.DebitDataGridViewTextBoxColumn.Name = "DebitDataGridViewTextBoxColumn"
        Me.DebitDataGridViewTextBoxColumn.ReadOnly = True
        Me.DebitDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'CreditDataGridViewTextBoxColumn
        '
        Me.CreditDataGridViewTextBoxColumn.DataPropertyName = "Credit"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.NullValue = Nothing
        DataGridViewCellStyle27.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.CreditDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle27
        resources.ApplyResources(Me.CreditDataGridViewTextBoxColumn, "CreditDataGridViewTextBoxColumn")
        Me.CreditDataGridViewTextBoxColumn.Name = "CreditDataGridViewTextBoxColumn"
        Me.CreditDataGridViewTextBoxColumn.ReadOnly = True
        Me.CreditDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'BalanceDataGridViewTextBoxColumn
        '
        Me.BalanceDataGridViewTextBoxColumn.DataPropertyName = "Balance"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.NullValue = Nothing
        DataGridViewCellStyle28.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.BalanceDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle28
        resources.ApplyResources(Me.BalanceDataGridViewTextBoxColumn, "BalanceDataGridViewTextBoxColumn")
        Me.BalanceDataGridViewTextBoxColumn.Name = "BalanceDataGridViewTextBoxColumn"
        Me.BalanceDataGridViewTextBoxColumn.ReadOnly = True
        Me.BalanceDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'JournalDataIDDataGridViewTextBoxColumn
        '
        Me.JournalDataIDDataGridViewTextBoxColumn.DataPropertyName = "JournalDataID"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.JournalDataIDDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle21
        resources.ApplyResources(Me.JournalDataIDDataGridViewTextBoxColumn, "JournalDataIDDataGridViewTextBoxColumn")
        Me.JournalDataIDDataGridViewTextBoxColumn.Name = "JournalDataIDDataGridViewTextBoxColumn"
        Me.JournalDataIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.JournalDataIDDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'VoucherDataGridViewTextBoxColumn
        '
        Me.VoucherDataGridViewTextBoxColumn.DataPropertyName = "Voucher"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.VoucherDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle29
        resources.ApplyResources(Me.VoucherDataGridViewTextBoxColumn, "VoucherDataGridViewTextBoxColumn")
        Me.VoucherDataGridViewTextBoxColumn.Name = "VoucherDataGridViewTextBoxColumn"
        Me.VoucherDataGridViewTextBoxColumn.ReadOnly = True
        Me.VoucherDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'CCenterDataGridViewTextBoxColumn
        '
        Me.CCenterDataGridViewTextBoxColumn.DataPropertyName = "CCenter"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomLeft
        DataGridViewCellStyle30.NullValue = Nothing
        DataGridViewCellStyle30.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CCenterDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle30
        resources.ApplyResources(Me.CCenterDataGridViewTextBoxColumn, "CCenterDataGridViewTextBoxColumn")
        Me.CCenterDataGridViewTextBoxColumn.Name = "CCenterDataGridViewTextBoxColumn"
        Me.CCenterDataGridViewTextBoxColumn.ReadOnly = True
        Me.CCenterDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DialogAccountSheet
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.AccountSheetTempDataGridView)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "AccountSheetLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.Location = My.MySettings.Default.AccountSheetLoc
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogAccountSheet"
        Me.ShowInTaskbar = False
        CType(Me.AccountSheetTempDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountSheetTempBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetAccountSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AccountSheetTempDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataSetAccountSheet As AccountPro3000.DataSetAccountSheet
    Friend WithEvents AccountSheetTempBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents AccountSheetTempTableAdapter As AccountPro3000.DataSetAccountSheetTableAdapters.AccountSheetTempTableAdapter
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ButtonSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBoxSearchString As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabelSearch As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LabelSearchResults As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonStorno As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents LabelNumber As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LabelColumnWidth As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TransDateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemorandumDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CounterAccDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebitDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreditDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalanceDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JournalDataIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCenterDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
