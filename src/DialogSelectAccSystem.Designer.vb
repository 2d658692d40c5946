<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogSelectAccSystem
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
        Dim ClientNumberLabel As System.Windows.Forms.Label
        Dim ClientNameLabel As System.Windows.Forms.Label
        Dim StreetLabel As System.Windows.Forms.Label
        Dim CityLabel As System.Windows.Forms.Label
        Dim PhoneLabel As System.Windows.Forms.Label
        Dim MobilLabel As System.Windows.Forms.Label
        Dim EMailLabel As System.Windows.Forms.Label
        Dim CommentsLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogSelectAccSystem))
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.TextBoxDBPathAndName = New System.Windows.Forms.TextBox
        Me.ButtonNewSystem = New System.Windows.Forms.Button
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.ButtonChangeDirectory = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButtonAll = New System.Windows.Forms.RadioButton
        Me.RadioButtonClient = New System.Windows.Forms.RadioButton
        Me.LabelMandant = New System.Windows.Forms.Label
        Me.ButtonOpen = New System.Windows.Forms.Button
        Me.PanelSystem = New System.Windows.Forms.Panel
        Me.LabelAccountingSystem = New System.Windows.Forms.Label
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelClient = New System.Windows.Forms.Panel
        Me.GroupBoxDirectory = New System.Windows.Forms.GroupBox
        Me.TextBoxSelectedDirectory = New System.Windows.Forms.TextBox
        Me.LabelFile = New System.Windows.Forms.Label
        Me.LabelDirectory = New System.Windows.Forms.Label
        Me.ButtonStandardFolder = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CheckBoxHidden = New System.Windows.Forms.CheckBox
        Me.CheckBoxCheckRights = New System.Windows.Forms.CheckBox
        Me.ButtonRights = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ButtonDefine = New System.Windows.Forms.Button
        Me.LinkLabelEMail = New System.Windows.Forms.LinkLabel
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
        Me.ClientNameComboBox = New System.Windows.Forms.ComboBox
        Me.StreetTextBox = New System.Windows.Forms.TextBox
        Me.CityTextBox = New System.Windows.Forms.TextBox
        Me.PhoneTextBox = New System.Windows.Forms.TextBox
        Me.MobilTextBox = New System.Windows.Forms.TextBox
        Me.EMailTextBox = New System.Windows.Forms.TextBox
        Me.CommentsTextBox = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ClientsTableAdapter = New AccountPro3000.DataSetClientSystemsTableAdapters.ClientsTableAdapter
        Me.TableAdapterManager = New AccountPro3000.DataSetClientSystemsTableAdapters.TableAdapterManager
        Me.ClientSystemsTableAdapter = New AccountPro3000.DataSetClientSystemsTableAdapters.ClientSystemsTableAdapter
        Me.ClientSystemsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        ClientNumberLabel = New System.Windows.Forms.Label
        ClientNameLabel = New System.Windows.Forms.Label
        StreetLabel = New System.Windows.Forms.Label
        CityLabel = New System.Windows.Forms.Label
        PhoneLabel = New System.Windows.Forms.Label
        MobilLabel = New System.Windows.Forms.Label
        EMailLabel = New System.Windows.Forms.Label
        CommentsLabel = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanelSystem.SuspendLayout()
        Me.GroupBoxDirectory.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.ClientsBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientsBindingNavigator.SuspendLayout()
        CType(Me.ClientsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetClientSystems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.ClientSystemsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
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
        ClientNameLabel.ForeColor = System.Drawing.SystemColors.HotTrack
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
        'ButtonClose
        '
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonClose.Image = My.Resources.Resources.RestartHS1
        resources.ApplyResources(Me.ButtonClose, "ButtonClose")
        Me.ButtonClose.Name = "ButtonClose"
        '
        'TextBoxDBPathAndName
        '
        Me.TextBoxDBPathAndName.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.TextBoxDBPathAndName, "TextBoxDBPathAndName")
        Me.TextBoxDBPathAndName.Name = "TextBoxDBPathAndName"
        Me.TextBoxDBPathAndName.ReadOnly = True
        Me.TextBoxDBPathAndName.TabStop = False
        '
        'ButtonNewSystem
        '
        Me.ButtonNewSystem.Image = My.Resources.Resources.NewReportHS
        resources.ApplyResources(Me.ButtonNewSystem, "ButtonNewSystem")
        Me.ButtonNewSystem.Name = "ButtonNewSystem"
        Me.ToolTip1.SetToolTip(Me.ButtonNewSystem, resources.GetString("ButtonNewSystem.ToolTip"))
        Me.ButtonNewSystem.UseVisualStyleBackColor = True
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'OleDbConnection1
        '
        Me.OleDbConnection1.ConnectionString = My.MySettings.Default.RendaToConnectionStringConfig
        '
        'ButtonChangeDirectory
        '
        resources.ApplyResources(Me.ButtonChangeDirectory, "ButtonChangeDirectory")
        Me.ButtonChangeDirectory.Name = "ButtonChangeDirectory"
        Me.ButtonChangeDirectory.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ButtonChangeDirectory, resources.GetString("ButtonChangeDirectory.ToolTip"))
        Me.ButtonChangeDirectory.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.LabelMandant)
        Me.GroupBox2.Controls.Add(Me.ButtonOpen)
        Me.GroupBox2.Controls.Add(Me.PanelSystem)
        Me.GroupBox2.Controls.Add(Me.ButtonClose)
        Me.GroupBox2.Controls.Add(Me.ButtonNewSystem)
        Me.GroupBox2.Controls.Add(Me.ListView1)
        Me.GroupBox2.Controls.Add(Me.PanelClient)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButtonAll)
        Me.GroupBox1.Controls.Add(Me.RadioButtonClient)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'RadioButtonAll
        '
        resources.ApplyResources(Me.RadioButtonAll, "RadioButtonAll")
        Me.RadioButtonAll.Name = "RadioButtonAll"
        Me.RadioButtonAll.TabStop = True
        Me.ToolTip1.SetToolTip(Me.RadioButtonAll, resources.GetString("RadioButtonAll.ToolTip"))
        Me.RadioButtonAll.UseVisualStyleBackColor = True
        '
        'RadioButtonClient
        '
        resources.ApplyResources(Me.RadioButtonClient, "RadioButtonClient")
        Me.RadioButtonClient.Checked = My.MySettings.Default.ShowClientSystems
        Me.RadioButtonClient.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ShowClientSystems", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RadioButtonClient.Name = "RadioButtonClient"
        Me.RadioButtonClient.TabStop = True
        Me.ToolTip1.SetToolTip(Me.RadioButtonClient, resources.GetString("RadioButtonClient.ToolTip"))
        Me.RadioButtonClient.UseVisualStyleBackColor = True
        '
        'LabelMandant
        '
        Me.LabelMandant.AutoEllipsis = True
        resources.ApplyResources(Me.LabelMandant, "LabelMandant")
        Me.LabelMandant.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LabelMandant.MaximumSize = New System.Drawing.Size(340, 24)
        Me.LabelMandant.Name = "LabelMandant"
        '
        'ButtonOpen
        '
        Me.ButtonOpen.Image = My.Resources.Resources.export2
        resources.ApplyResources(Me.ButtonOpen, "ButtonOpen")
        Me.ButtonOpen.Name = "ButtonOpen"
        Me.ToolTip1.SetToolTip(Me.ButtonOpen, resources.GetString("ButtonOpen.ToolTip"))
        Me.ButtonOpen.UseVisualStyleBackColor = True
        '
        'PanelSystem
        '
        Me.PanelSystem.Controls.Add(Me.LabelAccountingSystem)
        resources.ApplyResources(Me.PanelSystem, "PanelSystem")
        Me.PanelSystem.Name = "PanelSystem"
        '
        'LabelAccountingSystem
        '
        resources.ApplyResources(Me.LabelAccountingSystem, "LabelAccountingSystem")
        Me.LabelAccountingSystem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LabelAccountingSystem.Name = "LabelAccountingSystem"
        '
        'ListView1
        '
        Me.ListView1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListView1.CausesValidation = False
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.ForeColor = System.Drawing.Color.Navy
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.HideSelection = False
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowGroups = False
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ToolTip1.SetToolTip(Me.ListView1, resources.GetString("ListView1.ToolTip"))
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "journalentry.ico")
        '
        'PanelClient
        '
        resources.ApplyResources(Me.PanelClient, "PanelClient")
        Me.PanelClient.Name = "PanelClient"
        '
        'GroupBoxDirectory
        '
        Me.GroupBoxDirectory.Controls.Add(Me.TextBoxSelectedDirectory)
        Me.GroupBoxDirectory.Controls.Add(Me.LabelFile)
        Me.GroupBoxDirectory.Controls.Add(Me.LabelDirectory)
        Me.GroupBoxDirectory.Controls.Add(Me.ButtonStandardFolder)
        Me.GroupBoxDirectory.Controls.Add(Me.PictureBox1)
        Me.GroupBoxDirectory.Controls.Add(Me.CheckBoxHidden)
        Me.GroupBoxDirectory.Controls.Add(Me.CheckBoxCheckRights)
        Me.GroupBoxDirectory.Controls.Add(Me.ButtonRights)
        Me.GroupBoxDirectory.Controls.Add(Me.TextBoxDBPathAndName)
        Me.GroupBoxDirectory.Controls.Add(Me.ButtonChangeDirectory)
        resources.ApplyResources(Me.GroupBoxDirectory, "GroupBoxDirectory")
        Me.GroupBoxDirectory.Name = "GroupBoxDirectory"
        Me.GroupBoxDirectory.TabStop = False
        '
        'TextBoxSelectedDirectory
        '
        resources.ApplyResources(Me.TextBoxSelectedDirectory, "TextBoxSelectedDirectory")
        Me.TextBoxSelectedDirectory.Name = "TextBoxSelectedDirectory"
        Me.TextBoxSelectedDirectory.ReadOnly = True
        '
        'LabelFile
        '
        resources.ApplyResources(Me.LabelFile, "LabelFile")
        Me.LabelFile.Name = "LabelFile"
        '
        'LabelDirectory
        '
        resources.ApplyResources(Me.LabelDirectory, "LabelDirectory")
        Me.LabelDirectory.Name = "LabelDirectory"
        '
        'ButtonStandardFolder
        '
        resources.ApplyResources(Me.ButtonStandardFolder, "ButtonStandardFolder")
        Me.ButtonStandardFolder.Name = "ButtonStandardFolder"
        Me.ToolTip1.SetToolTip(Me.ButtonStandardFolder, resources.GetString("ButtonStandardFolder.ToolTip"))
        Me.ButtonStandardFolder.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.notcertificate_gray_40x56
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, resources.GetString("PictureBox1.ToolTip"))
        '
        'CheckBoxHidden
        '
        resources.ApplyResources(Me.CheckBoxHidden, "CheckBoxHidden")
        Me.CheckBoxHidden.Name = "CheckBoxHidden"
        Me.ToolTip1.SetToolTip(Me.CheckBoxHidden, resources.GetString("CheckBoxHidden.ToolTip"))
        Me.CheckBoxHidden.UseVisualStyleBackColor = True
        '
        'CheckBoxCheckRights
        '
        resources.ApplyResources(Me.CheckBoxCheckRights, "CheckBoxCheckRights")
        Me.CheckBoxCheckRights.Checked = My.MySettings.Default.DataAccessCheck
        Me.CheckBoxCheckRights.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "DataAccessCheck", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxCheckRights.Name = "CheckBoxCheckRights"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCheckRights, resources.GetString("CheckBoxCheckRights.ToolTip"))
        Me.CheckBoxCheckRights.UseVisualStyleBackColor = True
        '
        'ButtonRights
        '
        resources.ApplyResources(Me.ButtonRights, "ButtonRights")
        Me.ButtonRights.Name = "ButtonRights"
        Me.ButtonRights.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ButtonRights, resources.GetString("ButtonRights.ToolTip"))
        Me.ButtonRights.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Controls.Add(Me.ButtonDefine)
        Me.TabPage3.Controls.Add(Me.LinkLabelEMail)
        Me.TabPage3.Controls.Add(Me.ClientsBindingNavigator)
        Me.TabPage3.Controls.Add(ClientNumberLabel)
        Me.TabPage3.Controls.Add(Me.ClientNumberTextBox)
        Me.TabPage3.Controls.Add(ClientNameLabel)
        Me.TabPage3.Controls.Add(Me.ClientNameComboBox)
        Me.TabPage3.Controls.Add(StreetLabel)
        Me.TabPage3.Controls.Add(Me.StreetTextBox)
        Me.TabPage3.Controls.Add(CityLabel)
        Me.TabPage3.Controls.Add(Me.CityTextBox)
        Me.TabPage3.Controls.Add(PhoneLabel)
        Me.TabPage3.Controls.Add(Me.PhoneTextBox)
        Me.TabPage3.Controls.Add(MobilLabel)
        Me.TabPage3.Controls.Add(Me.MobilTextBox)
        Me.TabPage3.Controls.Add(EMailLabel)
        Me.TabPage3.Controls.Add(Me.EMailTextBox)
        Me.TabPage3.Controls.Add(CommentsLabel)
        Me.TabPage3.Controls.Add(Me.CommentsTextBox)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ButtonDefine
        '
        resources.ApplyResources(Me.ButtonDefine, "ButtonDefine")
        Me.ButtonDefine.Name = "ButtonDefine"
        Me.ToolTip1.SetToolTip(Me.ButtonDefine, resources.GetString("ButtonDefine.ToolTip"))
        Me.ButtonDefine.UseVisualStyleBackColor = True
        '
        'LinkLabelEMail
        '
        resources.ApplyResources(Me.LinkLabelEMail, "LinkLabelEMail")
        Me.LinkLabelEMail.Name = "LinkLabelEMail"
        Me.LinkLabelEMail.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabelEMail, resources.GetString("LinkLabelEMail.ToolTip"))
        '
        'ClientsBindingNavigator
        '
        Me.ClientsBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.ClientsBindingNavigator.BindingSource = Me.ClientsBindingSource
        Me.ClientsBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.ClientsBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        resources.ApplyResources(Me.ClientsBindingNavigator, "ClientsBindingNavigator")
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
        Me.ClientNumberTextBox.TabStop = False
        '
        'ClientNameComboBox
        '
        Me.ClientNameComboBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientNameComboBox.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.ClientNameComboBox, "ClientNameComboBox")
        Me.ClientNameComboBox.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ClientNameComboBox.FormattingEnabled = True
        Me.ClientNameComboBox.Name = "ClientNameComboBox"
        Me.ToolTip1.SetToolTip(Me.ClientNameComboBox, resources.GetString("ClientNameComboBox.ToolTip"))
        '
        'StreetTextBox
        '
        Me.StreetTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ClientsBindingSource, "Street", True))
        resources.ApplyResources(Me.StreetTextBox, "StreetTextBox")
        Me.StreetTextBox.Name = "StreetTextBox"
        Me.StreetTextBox.ReadOnly = True
        '
        'CityTextBox
        '
        Me.CityTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ClientsBindingSource, "City", True))
        resources.ApplyResources(Me.CityTextBox, "CityTextBox")
        Me.CityTextBox.Name = "CityTextBox"
        Me.CityTextBox.ReadOnly = True
        '
        'PhoneTextBox
        '
        Me.PhoneTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ClientsBindingSource, "Phone", True))
        resources.ApplyResources(Me.PhoneTextBox, "PhoneTextBox")
        Me.PhoneTextBox.Name = "PhoneTextBox"
        Me.PhoneTextBox.ReadOnly = True
        '
        'MobilTextBox
        '
        Me.MobilTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ClientsBindingSource, "Mobil", True))
        resources.ApplyResources(Me.MobilTextBox, "MobilTextBox")
        Me.MobilTextBox.Name = "MobilTextBox"
        Me.MobilTextBox.ReadOnly = True
        '
        'EMailTextBox
        '
        Me.EMailTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ClientsBindingSource, "EMail", True))
        resources.ApplyResources(Me.EMailTextBox, "EMailTextBox")
        Me.EMailTextBox.Name = "EMailTextBox"
        Me.EMailTextBox.ReadOnly = True
        '
        'CommentsTextBox
        '
        Me.CommentsTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ClientsBindingSource, "Comments", True))
        resources.ApplyResources(Me.CommentsTextBox, "CommentsTextBox")
        Me.CommentsTextBox.Name = "CommentsTextBox"
        Me.CommentsTextBox.ReadOnly = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.GroupBoxDirectory)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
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
        'ClientSystemsBindingSource
        '
        Me.ClientSystemsBindingSource.DataMember = "ClientSystems"
        Me.ClientSystemsBindingSource.DataSource = Me.DataSetClientSystems
        '
        'DialogSelectAccSystem
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonClose
        Me.Controls.Add(Me.TabControl1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "DSelectAccSystemLoc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = My.MySettings.Default.DSelectAccSystemLoc
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogSelectAccSystem"
        Me.ShowInTaskbar = False
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelSystem.ResumeLayout(False)
        Me.PanelSystem.PerformLayout()
        Me.GroupBoxDirectory.ResumeLayout(False)
        Me.GroupBoxDirectory.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.ClientsBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientsBindingNavigator.ResumeLayout(False)
        Me.ClientsBindingNavigator.PerformLayout()
        CType(Me.ClientsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetClientSystems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.ClientSystemsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents TextBoxDBPathAndName As System.Windows.Forms.TextBox
    Friend WithEvents ButtonNewSystem As System.Windows.Forms.Button
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents ButtonChangeDirectory As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelAccountingSystem As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBoxDirectory As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents PanelSystem As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonOpen As System.Windows.Forms.Button
    Friend WithEvents ButtonRights As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents DataSetClientSystems As AccountPro3000.DataSetClientSystems
    Friend WithEvents ClientsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ClientsTableAdapter As AccountPro3000.DataSetClientSystemsTableAdapters.ClientsTableAdapter
    Friend WithEvents TableAdapterManager As AccountPro3000.DataSetClientSystemsTableAdapters.TableAdapterManager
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
    Friend WithEvents ClientNumberTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ClientNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StreetTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PhoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MobilTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EMailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CommentsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelMandant As System.Windows.Forms.Label
    Friend WithEvents ClientSystemsTableAdapter As AccountPro3000.DataSetClientSystemsTableAdapters.ClientSystemsTableAdapter
    Friend WithEvents ClientSystemsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonAll As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonClient As System.Windows.Forms.RadioButton
    Friend WithEvents LinkLabelEMail As System.Windows.Forms.LinkLabel
    Friend WithEvents ButtonDefine As System.Windows.Forms.Button
    Friend WithEvents CheckBoxCheckRights As System.Windows.Forms.CheckBox
    Friend WithEvents PanelClient As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxHidden As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonStandardFolder As System.Windows.Forms.Button
    Friend WithEvents LabelDirectory As System.Windows.Forms.Label
    Friend WithEvents LabelFile As System.Windows.Forms.Label
    Friend WithEvents TextBoxSelectedDirectory As System.Windows.Forms.TextBox
End Class
