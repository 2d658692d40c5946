<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogDefineClients
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Für Microsoft Windows Form-Designer erforderlich.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ClientNumberLabel As System.Windows.Forms.Label
        Dim ClientNameLabel As System.Windows.Forms.Label
        Dim StreetLabel As System.Windows.Forms.Label
        Dim CityLabel As System.Windows.Forms.Label
        Dim PhoneLabel As System.Windows.Forms.Label
        Dim MobilLabel As System.Windows.Forms.Label
        Dim EMailLabel As System.Windows.Forms.Label
        Dim CommentsLabel As System.Windows.Forms.Label
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogDefineClients))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.LinkLabelEMail = New System.Windows.Forms.LinkLabel
        Me.LabelClients = New System.Windows.Forms.Label
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.ButtonLast = New System.Windows.Forms.Button
        Me.ButtonFirst = New System.Windows.Forms.Button
        Me.ClientsBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton
        Me.ClientsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetClientSystems = New AccountPro3000.DataSetClientSystems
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
        Me.ClientsBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton
        Me.ClientNumberTextBox = New System.Windows.Forms.TextBox
        Me.ClientNameTextBox = New System.Windows.Forms.TextBox
        Me.StreetTextBox = New System.Windows.Forms.TextBox
        Me.CityTextBox = New System.Windows.Forms.TextBox
        Me.PhoneTextBox = New System.Windows.Forms.TextBox
        Me.MobilTextBox = New System.Windows.Forms.TextBox
        Me.EMailTextBox = New System.Windows.Forms.TextBox
        Me.CommentsTextBox = New System.Windows.Forms.TextBox
        Me.ButtonNext = New System.Windows.Forms.Button
        Me.ButtonPrevious = New System.Windows.Forms.Button
        Me.ButtonDelete = New System.Windows.Forms.Button
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonAddNew = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Button1 = New System.Windows.Forms.Button
        Me.ButtonRemove = New System.Windows.Forms.Button
        Me.ButtonAdd = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.ClientSystemsDataGridView = New System.Windows.Forms.DataGridView
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ClientSystemsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelCurrentClient = New System.Windows.Forms.Label
        Me.ClientsTableAdapter = New AccountPro3000.DataSetClientSystemsTableAdapters.ClientsTableAdapter
        Me.TableAdapterManager = New AccountPro3000.DataSetClientSystemsTableAdapters.TableAdapterManager
        Me.ClientSystemsTableAdapter = New AccountPro3000.DataSetClientSystemsTableAdapters.ClientSystemsTableAdapter
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        ClientNumberLabel = New System.Windows.Forms.Label
        ClientNameLabel = New System.Windows.Forms.Label
        StreetLabel = New System.Windows.Forms.Label
        CityLabel = New System.Windows.Forms.Label
        PhoneLabel = New System.Windows.Forms.Label
        MobilLabel = New System.Windows.Forms.Label
        EMailLabel = New System.Windows.Forms.Label
        CommentsLabel = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.ClientsBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientsBindingNavigator.SuspendLayout()
        CType(Me.ClientsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetClientSystems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.ClientSystemsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientSystemsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ClientNumberLabel
        '
        resources.ApplyResources(ClientNumberLabel, "ClientNumberLabel")
        ClientNumberLabel.Name = "ClientNumberLabel"
        '
        'ClientNameLabel
        '
        resources.ApplyResources(ClientNameLabel, "ClientNameLabel")
        ClientNameLabel.Name = "ClientNameLabel"
        '
        'StreetLabel
        '
        resources.ApplyResources(StreetLabel, "StreetLabel")
        StreetLabel.Name = "StreetLabel"
        '
        'CityLabel
        '
        resources.ApplyResources(CityLabel, "CityLabel")
        CityLabel.Name = "CityLabel"
        '
        'PhoneLabel
        '
        resources.ApplyResources(PhoneLabel, "PhoneLabel")
        PhoneLabel.Name = "PhoneLabel"
        '
        'MobilLabel
        '
        resources.ApplyResources(MobilLabel, "MobilLabel")
        MobilLabel.Name = "MobilLabel"
        '
        'EMailLabel
        '
        resources.ApplyResources(EMailLabel, "EMailLabel")
        EMailLabel.Name = "EMailLabel"
        '
        'CommentsLabel
        '
        resources.ApplyResources(CommentsLabel, "CommentsLabel")
        CommentsLabel.Name = "CommentsLabel"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage1
        '
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Controls.Add(Me.LinkLabelEMail)
        Me.TabPage1.Controls.Add(Me.LabelClients)
        Me.TabPage1.Controls.Add(Me.ButtonClose)
        Me.TabPage1.Controls.Add(Me.ButtonLast)
        Me.TabPage1.Controls.Add(Me.ButtonFirst)
        Me.TabPage1.Controls.Add(Me.ClientsBindingNavigator)
        Me.TabPage1.Controls.Add(ClientNumberLabel)
        Me.TabPage1.Controls.Add(Me.ClientNumberTextBox)
        Me.TabPage1.Controls.Add(ClientNameLabel)
        Me.TabPage1.Controls.Add(Me.ClientNameTextBox)
        Me.TabPage1.Controls.Add(StreetLabel)
        Me.TabPage1.Controls.Add(Me.StreetTextBox)
        Me.TabPage1.Controls.Add(CityLabel)
        Me.TabPage1.Controls.Add(Me.CityTextBox)
        Me.TabPage1.Controls.Add(PhoneLabel)
        Me.TabPage1.Controls.Add(Me.PhoneTextBox)
        Me.TabPage1.Controls.Add(MobilLabel)
        Me.TabPage1.Controls.Add(Me.MobilTextBox)
        Me.TabPage1.Controls.Add(EMailLabel)
        Me.TabPage1.Controls.Add(Me.EMailTextBox)
        Me.TabPage1.Controls.Add(CommentsLabel)
        Me.TabPage1.Controls.Add(Me.CommentsTextBox)
        Me.TabPage1.Controls.Add(Me.ButtonNext)
        Me.TabPage1.Controls.Add(Me.ButtonPrevious)
        Me.TabPage1.Controls.Add(Me.ButtonDelete)
        Me.TabPage1.Controls.Add(Me.ButtonSave)
        Me.TabPage1.Controls.Add(Me.ButtonAddNew)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'LinkLabelEMail
        '
        resources.ApplyResources(Me.LinkLabelEMail, "LinkLabelEMail")
        Me.LinkLabelEMail.Name = "LinkLabelEMail"
        Me.LinkLabelEMail.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabelEMail, resources.GetString("LinkLabelEMail.ToolTip"))
        '
        'LabelClients
        '
        resources.ApplyResources(Me.LabelClients, "LabelClients")
        Me.LabelClients.ForeColor = System.Drawing.Color.Navy
        Me.LabelClients.Name = "LabelClients"
        '
        'ButtonClose
        '
        resources.ApplyResources(Me.ButtonClose, "ButtonClose")
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ButtonLast
        '
        resources.ApplyResources(Me.ButtonLast, "ButtonLast")
        Me.ButtonLast.Name = "ButtonLast"
        Me.ButtonLast.UseVisualStyleBackColor = True
        '
        'ButtonFirst
        '
        resources.ApplyResources(Me.ButtonFirst, "ButtonFirst")
        Me.ButtonFirst.Name = "ButtonFirst"
        Me.ButtonFirst.UseVisualStyleBackColor = True
        '
        'ClientsBindingNavigator
        '
        Me.ClientsBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        resources.ApplyResources(Me.ClientsBindingNavigator, "ClientsBindingNavigator")
        Me.ClientsBindingNavigator.BindingSource = Me.ClientsBindingSource
        Me.ClientsBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.ClientsBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.ClientsBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.ClientsBindingNavigatorSaveItem})
        Me.ClientsBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.ClientsBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.ClientsBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.ClientsBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.ClientsBindingNavigator.Name = "ClientsBindingNavigator"
        Me.ClientsBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorAddNewItem, "BindingNavigatorAddNewItem")
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        '
        'ClientsBindingSource
        '
        Me.ClientsBindingSource.DataMember = "Clients"
        Me.ClientsBindingSource.DataSource = Me.DataSetClientSystems
        '
        'DataSetClientSystems
        '
        Me.DataSetClientSystems.DataSetName = "DataSetClientSystems"
        Me.DataSetClientSystems.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'ClientsBindingNavigatorSaveItem
        '
        Me.ClientsBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ClientsBindingNavigatorSaveItem, "ClientsBindingNavigatorSaveItem")
        Me.ClientsBindingNavigatorSaveItem.Name = "ClientsBindingNavigatorSaveItem"
        '
        'ClientNumberTextBox
        '
        Me.ClientNumberTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ClientsBindingSource, "ClientNumber", True))
        resources.ApplyResources(Me.ClientNumberTextBox, "ClientNumberTextBox")
        Me.ClientNumberTextBox.Name = "ClientNumberTextBox"
        Me.ClientNumberTextBox.ReadOnly = True
        '
        'ClientNameTextBox
        '
        Me.ClientNameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ClientsBindingSource, "ClientName", True))
        resources.ApplyResources(Me.ClientNameTextBox, "ClientNameTextBox")
        Me.ClientNameTextBox.Name = "ClientNameTextBox"
        '
        'StreetTextBox
        '
        Me.StreetTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ClientsBindingSource, "Street", True))
        resources.ApplyResources(Me.StreetTextBox, "StreetTextBox")
        Me.StreetTextBox.Name = "StreetTextBox"
        '
        'CityTextBox
        '
        Me.CityTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ClientsBindingSource, "City", True))
        resources.ApplyResources(Me.CityTextBox, "CityTextBox")
        Me.CityTextBox.Name = "CityTextBox"
        '
        'PhoneTextBox
        '
        Me.PhoneTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ClientsBindingSource, "Phone", True))
        resources.ApplyResources(Me.PhoneTextBox, "PhoneTextBox")
        Me.PhoneTextBox.Name = "PhoneTextBox"
        '
        'MobilTextBox
        '
        Me.MobilTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ClientsBindingSource, "Mobil", True))
        resources.ApplyResources(Me.MobilTextBox, "MobilTextBox")
        Me.MobilTextBox.Name = "MobilTextBox"
        '
        'EMailTextBox
        '
        Me.EMailTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ClientsBindingSource, "EMail", True))
        resources.ApplyResources(Me.EMailTextBox, "EMailTextBox")
        Me.EMailTextBox.Name = "EMailTextBox"
        '
        'CommentsTextBox
        '
        Me.CommentsTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ClientsBindingSource, "Comments", True))
        resources.ApplyResources(Me.CommentsTextBox, "CommentsTextBox")
        Me.CommentsTextBox.Name = "CommentsTextBox"
        '
        'ButtonNext
        '
        resources.ApplyResources(Me.ButtonNext, "ButtonNext")
        Me.ButtonNext.Name = "ButtonNext"
        Me.ButtonNext.TabStop = False
        Me.ButtonNext.UseVisualStyleBackColor = True
        '
        'ButtonPrevious
        '
        resources.ApplyResources(Me.ButtonPrevious, "ButtonPrevious")
        Me.ButtonPrevious.Name = "ButtonPrevious"
        Me.ButtonPrevious.TabStop = False
        Me.ButtonPrevious.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        resources.ApplyResources(Me.ButtonDelete, "ButtonDelete")
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ButtonDelete, resources.GetString("ButtonDelete.ToolTip"))
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        resources.ApplyResources(Me.ButtonSave, "ButtonSave")
        Me.ButtonSave.Name = "ButtonSave"
        Me.ToolTip1.SetToolTip(Me.ButtonSave, resources.GetString("ButtonSave.ToolTip"))
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonAddNew
        '
        resources.ApplyResources(Me.ButtonAddNew, "ButtonAddNew")
        Me.ButtonAddNew.Name = "ButtonAddNew"
        Me.ToolTip1.SetToolTip(Me.ButtonAddNew, resources.GetString("ButtonAddNew.ToolTip"))
        Me.ButtonAddNew.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.ButtonRemove)
        Me.TabPage2.Controls.Add(Me.ButtonAdd)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.ClientSystemsDataGridView)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.ListView1)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonRemove
        '
        resources.ApplyResources(Me.ButtonRemove, "ButtonRemove")
        Me.ButtonRemove.Name = "ButtonRemove"
        Me.ToolTip1.SetToolTip(Me.ButtonRemove, resources.GetString("ButtonRemove.ToolTip"))
        Me.ButtonRemove.UseVisualStyleBackColor = True
        '
        'ButtonAdd
        '
        resources.ApplyResources(Me.ButtonAdd, "ButtonAdd")
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ToolTip1.SetToolTip(Me.ButtonAdd, resources.GetString("ButtonAdd.ToolTip"))
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'ClientSystemsDataGridView
        '
        Me.ClientSystemsDataGridView.AllowUserToAddRows = False
        Me.ClientSystemsDataGridView.AllowUserToDeleteRows = False
        Me.ClientSystemsDataGridView.AllowUserToResizeColumns = False
        Me.ClientSystemsDataGridView.AllowUserToResizeRows = False
        Me.ClientSystemsDataGridView.AutoGenerateColumns = False
        Me.ClientSystemsDataGridView.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSystemsDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ClientSystemsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ClientSystemsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.ClientSystemsDataGridView.DataSource = Me.ClientSystemsBindingSource
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.267326!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ClientSystemsDataGridView.DefaultCellStyle = DataGridViewCellStyle6
        Me.ClientSystemsDataGridView.GridColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.ClientSystemsDataGridView, "ClientSystemsDataGridView")
        Me.ClientSystemsDataGridView.MultiSelect = False
        Me.ClientSystemsDataGridView.Name = "ClientSystemsDataGridView"
        Me.ClientSystemsDataGridView.ReadOnly = True
        Me.ClientSystemsDataGridView.RowHeadersVisible = False
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.267326!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSystemsDataGridView.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.ClientSystemsDataGridView.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.267326!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSystemsDataGridView.RowTemplate.Height = 20
        Me.ClientSystemsDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ClientSystemsDataGridView.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClientSystemsDataGridView, resources.GetString("ClientSystemsDataGridView.ToolTip"))
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        resources.ApplyResources(Me.ID, "ID")
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "ClientNumber"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "ClientName"
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.841584!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "SystemName"
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.841584!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Tag"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'ClientSystemsBindingSource
        '
        Me.ClientSystemsBindingSource.DataSource = Me.ClientsBindingSource
        Me.ClientSystemsBindingSource.DataMember = "Beziehung1" ' after DataSource: Mono drops a DataMember set before a BindingSource as DataSource
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'ListView1
        '
        Me.ListView1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView1.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowGroups = False
        Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ToolTip1.SetToolTip(Me.ListView1, resources.GetString("ListView1.ToolTip"))
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LabelCurrentClient)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'LabelCurrentClient
        '
        Me.LabelCurrentClient.AutoEllipsis = True
        resources.ApplyResources(Me.LabelCurrentClient, "LabelCurrentClient")
        Me.LabelCurrentClient.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LabelCurrentClient.MaximumSize = New System.Drawing.Size(410, 30)
        Me.LabelCurrentClient.Name = "LabelCurrentClient"
        '
        'ClientsTableAdapter
        '
        Me.ClientsTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.ClientsTableAdapter = Me.ClientsTableAdapter
        Me.TableAdapterManager.ClientSystemsTableAdapter = Me.ClientSystemsTableAdapter
        Me.TableAdapterManager.UpdateOrder = AccountPro3000.DataSetClientSystemsTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'ClientSystemsTableAdapter
        '
        Me.ClientSystemsTableAdapter.ClearBeforeFill = True
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'DialogDefineClients
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogDefineClients"
        Me.ShowInTaskbar = False
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.ClientsBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientsBindingNavigator.ResumeLayout(False)
        Me.ClientsBindingNavigator.PerformLayout()
        CType(Me.ClientsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetClientSystems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.ClientSystemsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientSystemsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ButtonNext As System.Windows.Forms.Button
    Friend WithEvents ButtonPrevious As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataSetClientSystems As AccountPro3000.DataSetClientSystems
    Friend WithEvents ClientsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ClientsTableAdapter As AccountPro3000.DataSetClientSystemsTableAdapters.ClientsTableAdapter
    Friend WithEvents TableAdapterManager As AccountPro3000.DataSetClientSystemsTableAdapters.TableAdapterManager
    Friend WithEvents ClientNumberTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ClientNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StreetTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PhoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MobilTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EMailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CommentsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ClientsBindingNavigator As System.Windows.Forms.BindingNavigator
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
    Friend WithEvents ClientsBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonLast As System.Windows.Forms.Button
    Friend WithEvents ButtonFirst As System.Windows.Forms.Button
    Friend WithEvents ButtonAddNew As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents LabelClients As System.Windows.Forms.Label
    Friend WithEvents LinkLabelEMail As System.Windows.Forms.LinkLabel
    Friend WithEvents ClientSystemsTableAdapter As AccountPro3000.DataSetClientSystemsTableAdapters.ClientSystemsTableAdapter
    Friend WithEvents ClientSystemsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ClientSystemsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents LabelCurrentClient As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ButtonRemove As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
