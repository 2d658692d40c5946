Partial Class FORM_MAIN
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FORM_MAIN))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClientsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ClientsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DefineClientsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetDefaultClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AssignAccountingSystemsToClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.BackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackUpFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupCurrentAccountingSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FolderForAccountingDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintAllInOneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PortraitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LandscapeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintAccountsExtraPageAccToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PortraitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.LandscapeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransactionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransactionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.StandardTransactionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransactionEntryFormToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.VoucherSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AccountSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AllAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContinouslyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PortraitToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.LandscapeToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.NewPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PortaitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LandscapeToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ScrollAccountsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SumsAndBalancesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BalanceSheetAndIncomeStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AccountSumsAndBalancesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CostCenterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JournalViewsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenItemsToolStripMenuItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReceivablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PayablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OtherOpenItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReversedEntriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator
        Me.RDLEportDesignerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.ReportLanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnglishToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.GermanToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportHeaderToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ClientNameToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AccountingSystemToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.StructureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChartOfAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChartOfAccountsReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CostCenterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DefineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DefineForeignCurrenciesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DefineForeignCurrenciesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.RevaluationOfForeignCurrencyAccountsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GermanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportLanguageToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EnglishToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.GermanToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportHeaderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClientNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AccountingSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasswordOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FullControlPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AuditorPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VATSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VATReceivableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VATPayableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GUIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GlobalSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CarryOverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CarryOverToNextAccountingPeriodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshAccountBalancesInNextPeriodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UsersManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.EnterRegistrationCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.ContactUsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.WwwaccountserverorgToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutAccountPro3000ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProcessCalculator = New System.Diagnostics.Process
        Me.ProcessRDLDesigner = New System.Diagnostics.Process
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonFiles = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonTrans = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonAccounts = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonJournal = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonBalance = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonIncome = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonChart = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonAssets = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonSearch = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonBackup = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonCalculator = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonHELP = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonEXIT = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator
        Me.LabelDateTime = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialogMyReports = New System.Windows.Forms.OpenFileDialog
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.OpenFileDialogReportTemplates = New System.Windows.Forms.OpenFileDialog
        Me.LabelAccSystem = New System.Windows.Forms.Label
        Me.LabelPeriod = New System.Windows.Forms.Label
        Me.FolderBrowserDialogBackup = New System.Windows.Forms.FolderBrowserDialog
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ReportLanguageLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.AuditorModeLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabelChart = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabelLicence = New System.Windows.Forms.ToolStripStatusLabel
        Me.ProgressBarPosting = New System.Windows.Forms.ToolStripProgressBar
        Me.TransNoLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.LabelLicense = New System.Windows.Forms.Label
        Me.LabelCurrentClient = New System.Windows.Forms.Label
        Me.OleDbCommandMetaDataMDB = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnectionMetaDataMDB = New System.Data.OleDb.OleDbConnection
        Me.ProcessAssetServer = New System.Diagnostics.Process
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackgroundImage = My.Resources.Resources.startup_back
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.TransactionsToolStripMenuItem, Me.ViewToolStripMenuItem, Me.ReportsToolStripMenuItem, Me.StructureToolStripMenuItem, Me.CostCenterToolStripMenuItem1, Me.OptionsToolStripMenuItem, Me.CarryOverToolStripMenuItem, Me.HelpToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖffnenToolStripMenuItem, Me.ClientsToolStripMenuItem, Me.ToolStripSeparator1, Me.ClientsToolStripMenuItem1, Me.ToolStripSeparator2, Me.BackupToolStripMenuItem, Me.FolderForAccountingDataToolStripMenuItem, Me.ToolStripSeparator3, Me.PrintToolStripMenuItem, Me.ToolStripSeparator18, Me.ExitToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        resources.ApplyResources(Me.DateiToolStripMenuItem, "DateiToolStripMenuItem")
        '
        'ÖffnenToolStripMenuItem
        '
        Me.ÖffnenToolStripMenuItem.Image = My.Resources.Resources.export2
        resources.ApplyResources(Me.ÖffnenToolStripMenuItem, "ÖffnenToolStripMenuItem")
        Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
        '
        'ClientsToolStripMenuItem
        '
        Me.ClientsToolStripMenuItem.Image = My.Resources.Resources.NewReportHS
        Me.ClientsToolStripMenuItem.Name = "ClientsToolStripMenuItem"
        resources.ApplyResources(Me.ClientsToolStripMenuItem, "ClientsToolStripMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ClientsToolStripMenuItem1
        '
        Me.ClientsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DefineClientsToolStripMenuItem, Me.SetDefaultClientToolStripMenuItem, Me.AssignAccountingSystemsToClientToolStripMenuItem, Me.CreateToolStripMenuItem})
        Me.ClientsToolStripMenuItem1.Image = My.Resources.Resources.Kreditoren
        Me.ClientsToolStripMenuItem1.Name = "ClientsToolStripMenuItem1"
        resources.ApplyResources(Me.ClientsToolStripMenuItem1, "ClientsToolStripMenuItem1")
        '
        'DefineClientsToolStripMenuItem
        '
        Me.DefineClientsToolStripMenuItem.Name = "DefineClientsToolStripMenuItem"
        resources.ApplyResources(Me.DefineClientsToolStripMenuItem, "DefineClientsToolStripMenuItem")
        '
        'SetDefaultClientToolStripMenuItem
        '
        Me.SetDefaultClientToolStripMenuItem.Name = "SetDefaultClientToolStripMenuItem"
        resources.ApplyResources(Me.SetDefaultClientToolStripMenuItem, "SetDefaultClientToolStripMenuItem")
        '
        'AssignAccountingSystemsToClientToolStripMenuItem
        '
        Me.AssignAccountingSystemsToClientToolStripMenuItem.Name = "AssignAccountingSystemsToClientToolStripMenuItem"
        resources.ApplyResources(Me.AssignAccountingSystemsToClientToolStripMenuItem, "AssignAccountingSystemsToClientToolStripMenuItem")
        '
        'CreateToolStripMenuItem
        '
        Me.CreateToolStripMenuItem.Name = "CreateToolStripMenuItem"
        resources.ApplyResources(Me.CreateToolStripMenuItem, "CreateToolStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'BackupToolStripMenuItem
        '
        Me.BackupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackUpFolderToolStripMenuItem, Me.BackupCurrentAccountingSystemToolStripMenuItem})
        Me.BackupToolStripMenuItem.Image = My.Resources.Resources.Save48
        Me.BackupToolStripMenuItem.Name = "BackupToolStripMenuItem"
        resources.ApplyResources(Me.BackupToolStripMenuItem, "BackupToolStripMenuItem")
        '
        'BackUpFolderToolStripMenuItem
        '
        Me.BackUpFolderToolStripMenuItem.Name = "BackUpFolderToolStripMenuItem"
        resources.ApplyResources(Me.BackUpFolderToolStripMenuItem, "BackUpFolderToolStripMenuItem")
        '
        'BackupCurrentAccountingSystemToolStripMenuItem
        '
        Me.BackupCurrentAccountingSystemToolStripMenuItem.Name = "BackupCurrentAccountingSystemToolStripMenuItem"
        resources.ApplyResources(Me.BackupCurrentAccountingSystemToolStripMenuItem, "BackupCurrentAccountingSystemToolStripMenuItem")
        '
        'FolderForAccountingDataToolStripMenuItem
        '
        Me.FolderForAccountingDataToolStripMenuItem.Name = "FolderForAccountingDataToolStripMenuItem"
        resources.ApplyResources(Me.FolderForAccountingDataToolStripMenuItem, "FolderForAccountingDataToolStripMenuItem")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintAllInOneToolStripMenuItem, Me.PrintAccountsExtraPageAccToolStripMenuItem, Me.PrintAccountsToolStripMenuItem})
        Me.PrintToolStripMenuItem.Image = My.Resources.Resources.PrintHS
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        resources.ApplyResources(Me.PrintToolStripMenuItem, "PrintToolStripMenuItem")
        '
        'PrintAllInOneToolStripMenuItem
        '
        Me.PrintAllInOneToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PortraitToolStripMenuItem, Me.LandscapeToolStripMenuItem})
        Me.PrintAllInOneToolStripMenuItem.Name = "PrintAllInOneToolStripMenuItem"
        resources.ApplyResources(Me.PrintAllInOneToolStripMenuItem, "PrintAllInOneToolStripMenuItem")
        '
        'PortraitToolStripMenuItem
        '
        Me.PortraitToolStripMenuItem.Name = "PortraitToolStripMenuItem"
        resources.ApplyResources(Me.PortraitToolStripMenuItem, "PortraitToolStripMenuItem")
        '
        'LandscapeToolStripMenuItem
        '
        Me.LandscapeToolStripMenuItem.Name = "LandscapeToolStripMenuItem"
        resources.ApplyResources(Me.LandscapeToolStripMenuItem, "LandscapeToolStripMenuItem")
        '
        'PrintAccountsExtraPageAccToolStripMenuItem
        '
        Me.PrintAccountsExtraPageAccToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PortraitToolStripMenuItem1, Me.LandscapeToolStripMenuItem1})
        Me.PrintAccountsExtraPageAccToolStripMenuItem.Name = "PrintAccountsExtraPageAccToolStripMenuItem"
        resources.ApplyResources(Me.PrintAccountsExtraPageAccToolStripMenuItem, "PrintAccountsExtraPageAccToolStripMenuItem")
        '
        'PortraitToolStripMenuItem1
        '
        Me.PortraitToolStripMenuItem1.Name = "PortraitToolStripMenuItem1"
        resources.ApplyResources(Me.PortraitToolStripMenuItem1, "PortraitToolStripMenuItem1")
        '
        'LandscapeToolStripMenuItem1
        '
        Me.LandscapeToolStripMenuItem1.Name = "LandscapeToolStripMenuItem1"
        resources.ApplyResources(Me.LandscapeToolStripMenuItem1, "LandscapeToolStripMenuItem1")
        '
        'PrintAccountsToolStripMenuItem
        '
        Me.PrintAccountsToolStripMenuItem.Name = "PrintAccountsToolStripMenuItem"
        resources.ApplyResources(Me.PrintAccountsToolStripMenuItem, "PrintAccountsToolStripMenuItem")
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        resources.ApplyResources(Me.ToolStripSeparator18, "ToolStripSeparator18")
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        resources.ApplyResources(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem")
        '
        'TransactionsToolStripMenuItem
        '
        Me.TransactionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TransactionsToolStripMenuItem1, Me.StandardTransactionsToolStripMenuItem, Me.TransactionEntryFormToolStripMenuItem1, Me.VoucherSystemToolStripMenuItem})
        Me.TransactionsToolStripMenuItem.Name = "TransactionsToolStripMenuItem"
        resources.ApplyResources(Me.TransactionsToolStripMenuItem, "TransactionsToolStripMenuItem")
        '
        'TransactionsToolStripMenuItem1
        '
        Me.TransactionsToolStripMenuItem1.Image = My.Resources.Resources.img_write_small
        Me.TransactionsToolStripMenuItem1.Name = "TransactionsToolStripMenuItem1"
        resources.ApplyResources(Me.TransactionsToolStripMenuItem1, "TransactionsToolStripMenuItem1")
        '
        'StandardTransactionsToolStripMenuItem
        '
        Me.StandardTransactionsToolStripMenuItem.Image = My.Resources.Resources.RepeatHS
        Me.StandardTransactionsToolStripMenuItem.Name = "StandardTransactionsToolStripMenuItem"
        resources.ApplyResources(Me.StandardTransactionsToolStripMenuItem, "StandardTransactionsToolStripMenuItem")
        '
        'TransactionEntryFormToolStripMenuItem1
        '
        Me.TransactionEntryFormToolStripMenuItem1.Name = "TransactionEntryFormToolStripMenuItem1"
        resources.ApplyResources(Me.TransactionEntryFormToolStripMenuItem1, "TransactionEntryFormToolStripMenuItem1")
        '
        'VoucherSystemToolStripMenuItem
        '
        Me.VoucherSystemToolStripMenuItem.Name = "VoucherSystemToolStripMenuItem"
        resources.ApplyResources(Me.VoucherSystemToolStripMenuItem, "VoucherSystemToolStripMenuItem")
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AccountSheetToolStripMenuItem, Me.AllAccountsToolStripMenuItem, Me.ScrollAccountsToolStripMenuItem1, Me.SumsAndBalancesToolStripMenuItem, Me.BalanceSheetAndIncomeStatementToolStripMenuItem, Me.AccountSumsAndBalancesToolStripMenuItem, Me.CostCenterToolStripMenuItem, Me.JournalViewsToolStripMenuItem, Me.OpenItemsToolStripMenuItemToolStripMenuItem, Me.ReversedEntriesToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        resources.ApplyResources(Me.ViewToolStripMenuItem, "ViewToolStripMenuItem")
        '
        'AccountSheetToolStripMenuItem
        '
        Me.AccountSheetToolStripMenuItem.Image = My.Resources.Resources.AccountSheets2
        Me.AccountSheetToolStripMenuItem.Name = "AccountSheetToolStripMenuItem"
        resources.ApplyResources(Me.AccountSheetToolStripMenuItem, "AccountSheetToolStripMenuItem")
        '
        'AllAccountsToolStripMenuItem
        '
        Me.AllAccountsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContinouslyToolStripMenuItem, Me.NewPageToolStripMenuItem})
        Me.AllAccountsToolStripMenuItem.Image = My.Resources.Resources.accounts2
        Me.AllAccountsToolStripMenuItem.Name = "AllAccountsToolStripMenuItem"
        resources.ApplyResources(Me.AllAccountsToolStripMenuItem, "AllAccountsToolStripMenuItem")
        '
        'ContinouslyToolStripMenuItem
        '
        Me.ContinouslyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PortraitToolStripMenuItem2, Me.LandscapeToolStripMenuItem2})
        Me.ContinouslyToolStripMenuItem.Name = "ContinouslyToolStripMenuItem"
        resources.ApplyResources(Me.ContinouslyToolStripMenuItem, "ContinouslyToolStripMenuItem")
        '
        'PortraitToolStripMenuItem2
        '
        Me.PortraitToolStripMenuItem2.Name = "PortraitToolStripMenuItem2"
        resources.ApplyResources(Me.PortraitToolStripMenuItem2, "PortraitToolStripMenuItem2")
        '
        'LandscapeToolStripMenuItem2
        '
        Me.LandscapeToolStripMenuItem2.Name = "LandscapeToolStripMenuItem2"
        resources.ApplyResources(Me.LandscapeToolStripMenuItem2, "LandscapeToolStripMenuItem2")
        '
        'NewPageToolStripMenuItem
        '
        Me.NewPageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PortaitToolStripMenuItem, Me.LandscapeToolStripMenuItem3})
        Me.NewPageToolStripMenuItem.Name = "NewPageToolStripMenuItem"
        resources.ApplyResources(Me.NewPageToolStripMenuItem, "NewPageToolStripMenuItem")
        '
        'PortaitToolStripMenuItem
        '
        Me.PortaitToolStripMenuItem.Name = "PortaitToolStripMenuItem"
        resources.ApplyResources(Me.PortaitToolStripMenuItem, "PortaitToolStripMenuItem")
        '
        'LandscapeToolStripMenuItem3
        '
        Me.LandscapeToolStripMenuItem3.Name = "LandscapeToolStripMenuItem3"
        resources.ApplyResources(Me.LandscapeToolStripMenuItem3, "LandscapeToolStripMenuItem3")
        '
        'ScrollAccountsToolStripMenuItem1
        '
        Me.ScrollAccountsToolStripMenuItem1.Image = My.Resources.Resources.idr_dll
        Me.ScrollAccountsToolStripMenuItem1.Name = "ScrollAccountsToolStripMenuItem1"
        resources.ApplyResources(Me.ScrollAccountsToolStripMenuItem1, "ScrollAccountsToolStripMenuItem1")
        '
        'SumsAndBalancesToolStripMenuItem
        '
        Me.SumsAndBalancesToolStripMenuItem.Image = My.Resources.Resources.Summe
        Me.SumsAndBalancesToolStripMenuItem.Name = "SumsAndBalancesToolStripMenuItem"
        resources.ApplyResources(Me.SumsAndBalancesToolStripMenuItem, "SumsAndBalancesToolStripMenuItem")
        '
        'BalanceSheetAndIncomeStatementToolStripMenuItem
        '
        resources.ApplyResources(Me.BalanceSheetAndIncomeStatementToolStripMenuItem, "BalanceSheetAndIncomeStatementToolStripMenuItem")
        Me.BalanceSheetAndIncomeStatementToolStripMenuItem.Name = "BalanceSheetAndIncomeStatementToolStripMenuItem"
        '
        'AccountSumsAndBalancesToolStripMenuItem
        '
        Me.AccountSumsAndBalancesToolStripMenuItem.Image = My.Resources.Resources.Income
        Me.AccountSumsAndBalancesToolStripMenuItem.Name = "AccountSumsAndBalancesToolStripMenuItem"
        resources.ApplyResources(Me.AccountSumsAndBalancesToolStripMenuItem, "AccountSumsAndBalancesToolStripMenuItem")
        '
        'CostCenterToolStripMenuItem
        '
        Me.CostCenterToolStripMenuItem.Image = My.Resources.Resources.graphhs
        Me.CostCenterToolStripMenuItem.Name = "CostCenterToolStripMenuItem"
        resources.ApplyResources(Me.CostCenterToolStripMenuItem, "CostCenterToolStripMenuItem")
        '
        'JournalViewsToolStripMenuItem
        '
        Me.JournalViewsToolStripMenuItem.Image = My.Resources.Resources.Journal4
        Me.JournalViewsToolStripMenuItem.Name = "JournalViewsToolStripMenuItem"
        resources.ApplyResources(Me.JournalViewsToolStripMenuItem, "JournalViewsToolStripMenuItem")
        '
        'OpenItemsToolStripMenuItemToolStripMenuItem
        '
        Me.OpenItemsToolStripMenuItemToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReceivablesToolStripMenuItem, Me.PayablesToolStripMenuItem, Me.OtherOpenItemsToolStripMenuItem})
        Me.OpenItemsToolStripMenuItemToolStripMenuItem.Image = My.Resources.Resources.FindHS
        Me.OpenItemsToolStripMenuItemToolStripMenuItem.Name = "OpenItemsToolStripMenuItemToolStripMenuItem"
        resources.ApplyResources(Me.OpenItemsToolStripMenuItemToolStripMenuItem, "OpenItemsToolStripMenuItemToolStripMenuItem")
        '
        'ReceivablesToolStripMenuItem
        '
        Me.ReceivablesToolStripMenuItem.Name = "ReceivablesToolStripMenuItem"
        resources.ApplyResources(Me.ReceivablesToolStripMenuItem, "ReceivablesToolStripMenuItem")
        '
        'PayablesToolStripMenuItem
        '
        Me.PayablesToolStripMenuItem.Name = "PayablesToolStripMenuItem"
        resources.ApplyResources(Me.PayablesToolStripMenuItem, "PayablesToolStripMenuItem")
        '
        'OtherOpenItemsToolStripMenuItem
        '
        Me.OtherOpenItemsToolStripMenuItem.Name = "OtherOpenItemsToolStripMenuItem"
        resources.ApplyResources(Me.OtherOpenItemsToolStripMenuItem, "OtherOpenItemsToolStripMenuItem")
        '
        'ReversedEntriesToolStripMenuItem
        '
        Me.ReversedEntriesToolStripMenuItem.Image = My.Resources.Resources.Edit_UndoHS
        Me.ReversedEntriesToolStripMenuItem.Name = "ReversedEntriesToolStripMenuItem"
        resources.ApplyResources(Me.ReversedEntriesToolStripMenuItem, "ReversedEntriesToolStripMenuItem")
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CToolStripMenuItem, Me.ToolStripSeparator28, Me.RDLEportDesignerToolStripMenuItem, Me.ToolStripSeparator21, Me.ReportLanguageToolStripMenuItem, Me.ReportHeaderToolStripMenuItem1})
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        resources.ApplyResources(Me.ReportsToolStripMenuItem, "ReportsToolStripMenuItem")
        '
        'CToolStripMenuItem
        '
        Me.CToolStripMenuItem.Image = My.Resources.Resources.Book_StackOfReportsHS
        Me.CToolStripMenuItem.Name = "CToolStripMenuItem"
        resources.ApplyResources(Me.CToolStripMenuItem, "CToolStripMenuItem")
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        resources.ApplyResources(Me.ToolStripSeparator28, "ToolStripSeparator28")
        '
        'RDLEportDesignerToolStripMenuItem
        '
        Me.RDLEportDesignerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1})
        Me.RDLEportDesignerToolStripMenuItem.Image = My.Resources.Resources.SaveFormDesignHS
        Me.RDLEportDesignerToolStripMenuItem.Name = "RDLEportDesignerToolStripMenuItem"
        resources.ApplyResources(Me.RDLEportDesignerToolStripMenuItem, "RDLEportDesignerToolStripMenuItem")
        '
        'HelpToolStripMenuItem1
        '
        resources.ApplyResources(Me.HelpToolStripMenuItem1, "HelpToolStripMenuItem1")
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        resources.ApplyResources(Me.ToolStripSeparator21, "ToolStripSeparator21")
        '
        'ReportLanguageToolStripMenuItem
        '
        Me.ReportLanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem1, Me.GermanToolStripMenuItem1})
        Me.ReportLanguageToolStripMenuItem.Image = My.Resources.Resources.SpeechMicHS
        Me.ReportLanguageToolStripMenuItem.Name = "ReportLanguageToolStripMenuItem"
        resources.ApplyResources(Me.ReportLanguageToolStripMenuItem, "ReportLanguageToolStripMenuItem")
        '
        'EnglishToolStripMenuItem1
        '
        Me.EnglishToolStripMenuItem1.Name = "EnglishToolStripMenuItem1"
        resources.ApplyResources(Me.EnglishToolStripMenuItem1, "EnglishToolStripMenuItem1")
        '
        'GermanToolStripMenuItem1
        '
        Me.GermanToolStripMenuItem1.Name = "GermanToolStripMenuItem1"
        resources.ApplyResources(Me.GermanToolStripMenuItem1, "GermanToolStripMenuItem1")
        '
        'ReportHeaderToolStripMenuItem1
        '
        Me.ReportHeaderToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientNameToolStripMenuItem1, Me.AccountingSystemToolStripMenuItem1})
        resources.ApplyResources(Me.ReportHeaderToolStripMenuItem1, "ReportHeaderToolStripMenuItem1")
        Me.ReportHeaderToolStripMenuItem1.Name = "ReportHeaderToolStripMenuItem1"
        '
        'ClientNameToolStripMenuItem1
        '
        Me.ClientNameToolStripMenuItem1.Checked = My.MySettings.Default.ReportHeaderClient
        Me.ClientNameToolStripMenuItem1.CheckOnClick = True
        Me.ClientNameToolStripMenuItem1.Name = "ClientNameToolStripMenuItem1"
        resources.ApplyResources(Me.ClientNameToolStripMenuItem1, "ClientNameToolStripMenuItem1")
        '
        'AccountingSystemToolStripMenuItem1
        '
        Me.AccountingSystemToolStripMenuItem1.CheckOnClick = True
        Me.AccountingSystemToolStripMenuItem1.Name = "AccountingSystemToolStripMenuItem1"
        resources.ApplyResources(Me.AccountingSystemToolStripMenuItem1, "AccountingSystemToolStripMenuItem1")
        '
        'StructureToolStripMenuItem
        '
        Me.StructureToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChartOfAccountsToolStripMenuItem, Me.ChartOfAccountsReportToolStripMenuItem})
        Me.StructureToolStripMenuItem.Name = "StructureToolStripMenuItem"
        resources.ApplyResources(Me.StructureToolStripMenuItem, "StructureToolStripMenuItem")
        '
        'ChartOfAccountsToolStripMenuItem
        '
        Me.ChartOfAccountsToolStripMenuItem.Image = My.Resources.Resources.PropertiesHS
        Me.ChartOfAccountsToolStripMenuItem.Name = "ChartOfAccountsToolStripMenuItem"
        resources.ApplyResources(Me.ChartOfAccountsToolStripMenuItem, "ChartOfAccountsToolStripMenuItem")
        '
        'ChartOfAccountsReportToolStripMenuItem
        '
        Me.ChartOfAccountsReportToolStripMenuItem.Image = My.Resources.Resources.LegendHS
        Me.ChartOfAccountsReportToolStripMenuItem.Name = "ChartOfAccountsReportToolStripMenuItem"
        resources.ApplyResources(Me.ChartOfAccountsReportToolStripMenuItem, "ChartOfAccountsReportToolStripMenuItem")
        '
        'CostCenterToolStripMenuItem1
        '
        Me.CostCenterToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewToolStripMenuItem1, Me.DefineToolStripMenuItem})
        Me.CostCenterToolStripMenuItem1.Name = "CostCenterToolStripMenuItem1"
        resources.ApplyResources(Me.CostCenterToolStripMenuItem1, "CostCenterToolStripMenuItem1")
        '
        'ViewToolStripMenuItem1
        '
        Me.ViewToolStripMenuItem1.Image = My.Resources.Resources.graphhs
        resources.ApplyResources(Me.ViewToolStripMenuItem1, "ViewToolStripMenuItem1")
        Me.ViewToolStripMenuItem1.Name = "ViewToolStripMenuItem1"
        '
        'DefineToolStripMenuItem
        '
        Me.DefineToolStripMenuItem.Image = My.Resources.Resources.OrgChartHS
        Me.DefineToolStripMenuItem.Name = "DefineToolStripMenuItem"
        resources.ApplyResources(Me.DefineToolStripMenuItem, "DefineToolStripMenuItem")
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DefineForeignCurrenciesToolStripMenuItem, Me.LanguageToolStripMenuItem, Me.ReportLanguageToolStripMenuItem1, Me.ReportHeaderToolStripMenuItem, Me.PasswordOptionsToolStripMenuItem, Me.VATSettingsToolStripMenuItem, Me.GUIToolStripMenuItem, Me.GlobalSettingsToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        resources.ApplyResources(Me.OptionsToolStripMenuItem, "OptionsToolStripMenuItem")
        '
        'DefineForeignCurrenciesToolStripMenuItem
        '
        Me.DefineForeignCurrenciesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DefineForeignCurrenciesToolStripMenuItem1, Me.RevaluationOfForeignCurrencyAccountsToolStripMenuItem1})
        Me.DefineForeignCurrenciesToolStripMenuItem.Name = "DefineForeignCurrenciesToolStripMenuItem"
        resources.ApplyResources(Me.DefineForeignCurrenciesToolStripMenuItem, "DefineForeignCurrenciesToolStripMenuItem")
        '
        'DefineForeignCurrenciesToolStripMenuItem1
        '
        Me.DefineForeignCurrenciesToolStripMenuItem1.Name = "DefineForeignCurrenciesToolStripMenuItem1"
        resources.ApplyResources(Me.DefineForeignCurrenciesToolStripMenuItem1, "DefineForeignCurrenciesToolStripMenuItem1")
        '
        'RevaluationOfForeignCurrencyAccountsToolStripMenuItem1
        '
        resources.ApplyResources(Me.RevaluationOfForeignCurrencyAccountsToolStripMenuItem1, "RevaluationOfForeignCurrencyAccountsToolStripMenuItem1")
        Me.RevaluationOfForeignCurrencyAccountsToolStripMenuItem1.Name = "RevaluationOfForeignCurrencyAccountsToolStripMenuItem1"
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.GermanToolStripMenuItem})
        Me.LanguageToolStripMenuItem.Image = My.Resources.Resources.SpeechMicHS
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        resources.ApplyResources(Me.LanguageToolStripMenuItem, "LanguageToolStripMenuItem")
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.CheckOnClick = True
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        resources.ApplyResources(Me.EnglishToolStripMenuItem, "EnglishToolStripMenuItem")
        '
        'GermanToolStripMenuItem
        '
        Me.GermanToolStripMenuItem.CheckOnClick = True
        Me.GermanToolStripMenuItem.Name = "GermanToolStripMenuItem"
        resources.ApplyResources(Me.GermanToolStripMenuItem, "GermanToolStripMenuItem")
        '
        'ReportLanguageToolStripMenuItem1
        '
        Me.ReportLanguageToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem2, Me.GermanToolStripMenuItem2})
        Me.ReportLanguageToolStripMenuItem1.Image = My.Resources.Resources.SpeechMicHS
        Me.ReportLanguageToolStripMenuItem1.Name = "ReportLanguageToolStripMenuItem1"
        resources.ApplyResources(Me.ReportLanguageToolStripMenuItem1, "ReportLanguageToolStripMenuItem1")
        '
        'EnglishToolStripMenuItem2
        '
        Me.EnglishToolStripMenuItem2.Name = "EnglishToolStripMenuItem2"
        resources.ApplyResources(Me.EnglishToolStripMenuItem2, "EnglishToolStripMenuItem2")
        '
        'GermanToolStripMenuItem2
        '
        Me.GermanToolStripMenuItem2.Name = "GermanToolStripMenuItem2"
        resources.ApplyResources(Me.GermanToolStripMenuItem2, "GermanToolStripMenuItem2")
        '
        'ReportHeaderToolStripMenuItem
        '
        Me.ReportHeaderToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientNameToolStripMenuItem, Me.AccountingSystemToolStripMenuItem})
        Me.ReportHeaderToolStripMenuItem.Image = My.Resources.Resources.Kopfzeile
        Me.ReportHeaderToolStripMenuItem.Name = "ReportHeaderToolStripMenuItem"
        resources.ApplyResources(Me.ReportHeaderToolStripMenuItem, "ReportHeaderToolStripMenuItem")
        '
        'ClientNameToolStripMenuItem
        '
        Me.ClientNameToolStripMenuItem.Checked = My.MySettings.Default.ReportHeaderClient
        Me.ClientNameToolStripMenuItem.CheckOnClick = True
        Me.ClientNameToolStripMenuItem.Name = "ClientNameToolStripMenuItem"
        resources.ApplyResources(Me.ClientNameToolStripMenuItem, "ClientNameToolStripMenuItem")
        '
        'AccountingSystemToolStripMenuItem
        '
        Me.AccountingSystemToolStripMenuItem.CheckOnClick = True
        Me.AccountingSystemToolStripMenuItem.Name = "AccountingSystemToolStripMenuItem"
        resources.ApplyResources(Me.AccountingSystemToolStripMenuItem, "AccountingSystemToolStripMenuItem")
        '
        'PasswordOptionsToolStripMenuItem
        '
        Me.PasswordOptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FullControlPasswordToolStripMenuItem, Me.AuditorPasswordToolStripMenuItem})
        Me.PasswordOptionsToolStripMenuItem.Image = My.Resources.Resources.ProtectFormHS
        Me.PasswordOptionsToolStripMenuItem.Name = "PasswordOptionsToolStripMenuItem"
        resources.ApplyResources(Me.PasswordOptionsToolStripMenuItem, "PasswordOptionsToolStripMenuItem")
        '
        'FullControlPasswordToolStripMenuItem
        '
        Me.FullControlPasswordToolStripMenuItem.Name = "FullControlPasswordToolStripMenuItem"
        resources.ApplyResources(Me.FullControlPasswordToolStripMenuItem, "FullControlPasswordToolStripMenuItem")
        '
        'AuditorPasswordToolStripMenuItem
        '
        Me.AuditorPasswordToolStripMenuItem.Name = "AuditorPasswordToolStripMenuItem"
        resources.ApplyResources(Me.AuditorPasswordToolStripMenuItem, "AuditorPasswordToolStripMenuItem")
        '
        'VATSettingsToolStripMenuItem
        '
        Me.VATSettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VATReceivableToolStripMenuItem, Me.VATPayableToolStripMenuItem})
        Me.VATSettingsToolStripMenuItem.Name = "VATSettingsToolStripMenuItem"
        resources.ApplyResources(Me.VATSettingsToolStripMenuItem, "VATSettingsToolStripMenuItem")
        '
        'VATReceivableToolStripMenuItem
        '
        Me.VATReceivableToolStripMenuItem.Name = "VATReceivableToolStripMenuItem"
        resources.ApplyResources(Me.VATReceivableToolStripMenuItem, "VATReceivableToolStripMenuItem")
        '
        'VATPayableToolStripMenuItem
        '
        Me.VATPayableToolStripMenuItem.Name = "VATPayableToolStripMenuItem"
        resources.ApplyResources(Me.VATPayableToolStripMenuItem, "VATPayableToolStripMenuItem")
        '
        'GUIToolStripMenuItem
        '
        Me.GUIToolStripMenuItem.Image = My.Resources.Resources.ColorHS
        Me.GUIToolStripMenuItem.Name = "GUIToolStripMenuItem"
        resources.ApplyResources(Me.GUIToolStripMenuItem, "GUIToolStripMenuItem")
        '
        'GlobalSettingsToolStripMenuItem
        '
        Me.GlobalSettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetOptionsToolStripMenuItem})
        Me.GlobalSettingsToolStripMenuItem.Image = My.Resources.Resources.zahnraeder
        Me.GlobalSettingsToolStripMenuItem.Name = "GlobalSettingsToolStripMenuItem"
        resources.ApplyResources(Me.GlobalSettingsToolStripMenuItem, "GlobalSettingsToolStripMenuItem")
        '
        'ResetOptionsToolStripMenuItem
        '
        Me.ResetOptionsToolStripMenuItem.Name = "ResetOptionsToolStripMenuItem"
        resources.ApplyResources(Me.ResetOptionsToolStripMenuItem, "ResetOptionsToolStripMenuItem")
        '
        'CarryOverToolStripMenuItem
        '
        Me.CarryOverToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CarryOverToNextAccountingPeriodToolStripMenuItem, Me.RefreshAccountBalancesInNextPeriodToolStripMenuItem})
        Me.CarryOverToolStripMenuItem.Name = "CarryOverToolStripMenuItem"
        resources.ApplyResources(Me.CarryOverToolStripMenuItem, "CarryOverToolStripMenuItem")
        '
        'CarryOverToNextAccountingPeriodToolStripMenuItem
        '
        Me.CarryOverToNextAccountingPeriodToolStripMenuItem.Image = My.Resources.Resources.Book_StackOfReportsHS
        Me.CarryOverToNextAccountingPeriodToolStripMenuItem.Name = "CarryOverToNextAccountingPeriodToolStripMenuItem"
        resources.ApplyResources(Me.CarryOverToNextAccountingPeriodToolStripMenuItem, "CarryOverToNextAccountingPeriodToolStripMenuItem")
        '
        'RefreshAccountBalancesInNextPeriodToolStripMenuItem
        '
        Me.RefreshAccountBalancesInNextPeriodToolStripMenuItem.Image = My.Resources.Resources.SychronizeListHS
        Me.RefreshAccountBalancesInNextPeriodToolStripMenuItem.Name = "RefreshAccountBalancesInNextPeriodToolStripMenuItem"
        resources.ApplyResources(Me.RefreshAccountBalancesInNextPeriodToolStripMenuItem, "RefreshAccountBalancesInNextPeriodToolStripMenuItem")
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UsersManualToolStripMenuItem, Me.ToolStripSeparator23, Me.EnterRegistrationCodeToolStripMenuItem, Me.ToolStripSeparator24, Me.ContactUsToolStripMenuItem, Me.ToolStripSeparator4, Me.WwwaccountserverorgToolStripMenuItem, Me.AboutAccountPro3000ToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        resources.ApplyResources(Me.HelpToolStripMenuItem, "HelpToolStripMenuItem")
        '
        'UsersManualToolStripMenuItem
        '
        Me.UsersManualToolStripMenuItem.Image = My.Resources.Resources.help1
        Me.UsersManualToolStripMenuItem.Name = "UsersManualToolStripMenuItem"
        resources.ApplyResources(Me.UsersManualToolStripMenuItem, "UsersManualToolStripMenuItem")
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        resources.ApplyResources(Me.ToolStripSeparator23, "ToolStripSeparator23")
        '
        'EnterRegistrationCodeToolStripMenuItem
        '
        Me.EnterRegistrationCodeToolStripMenuItem.Image = My.Resources.Resources.Keys
        Me.EnterRegistrationCodeToolStripMenuItem.Name = "EnterRegistrationCodeToolStripMenuItem"
        resources.ApplyResources(Me.EnterRegistrationCodeToolStripMenuItem, "EnterRegistrationCodeToolStripMenuItem")
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        resources.ApplyResources(Me.ToolStripSeparator24, "ToolStripSeparator24")
        '
        'ContactUsToolStripMenuItem
        '
        Me.ContactUsToolStripMenuItem.Image = My.Resources.Resources.NewCardHS
        Me.ContactUsToolStripMenuItem.Name = "ContactUsToolStripMenuItem"
        resources.ApplyResources(Me.ContactUsToolStripMenuItem, "ContactUsToolStripMenuItem")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'WwwaccountserverorgToolStripMenuItem
        '
        Me.WwwaccountserverorgToolStripMenuItem.Image = My.Resources.Resources.Icon_14
        Me.WwwaccountserverorgToolStripMenuItem.Name = "WwwaccountserverorgToolStripMenuItem"
        resources.ApplyResources(Me.WwwaccountserverorgToolStripMenuItem, "WwwaccountserverorgToolStripMenuItem")
        '
        'AboutAccountPro3000ToolStripMenuItem
        '
        Me.AboutAccountPro3000ToolStripMenuItem.Name = "AboutAccountPro3000ToolStripMenuItem"
        resources.ApplyResources(Me.AboutAccountPro3000ToolStripMenuItem, "AboutAccountPro3000ToolStripMenuItem")
        '
        'ProcessCalculator
        '
        Me.ProcessCalculator.EnableRaisingEvents = True
        Me.ProcessCalculator.StartInfo.CreateNoWindow = True
        Me.ProcessCalculator.StartInfo.Domain = ""
        Me.ProcessCalculator.StartInfo.FileName = "calc.exe"
        Me.ProcessCalculator.StartInfo.LoadUserProfile = False
        Me.ProcessCalculator.StartInfo.Password = Nothing
        Me.ProcessCalculator.StartInfo.StandardErrorEncoding = Nothing
        Me.ProcessCalculator.StartInfo.StandardOutputEncoding = Nothing
        Me.ProcessCalculator.StartInfo.UserName = ""
        Me.ProcessCalculator.SynchronizingObject = Me
        '
        'ProcessRDLDesigner
        '
        Me.ProcessRDLDesigner.StartInfo.Domain = ""
        Me.ProcessRDLDesigner.StartInfo.LoadUserProfile = False
        Me.ProcessRDLDesigner.StartInfo.Password = Nothing
        Me.ProcessRDLDesigner.StartInfo.StandardErrorEncoding = Nothing
        Me.ProcessRDLDesigner.StartInfo.StandardOutputEncoding = Nothing
        Me.ProcessRDLDesigner.StartInfo.UserName = ""
        Me.ProcessRDLDesigner.SynchronizingObject = Me
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Silver
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.silverbar
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator16, Me.ToolStripButtonFiles, Me.ToolStripSeparator5, Me.ToolStripButtonTrans, Me.ToolStripSeparator7, Me.ToolStripButtonAccounts, Me.ToolStripSeparator8, Me.ToolStripButtonJournal, Me.ToolStripSeparator9, Me.ToolStripButtonBalance, Me.ToolStripSeparator10, Me.ToolStripButtonIncome, Me.ToolStripSeparator15, Me.ToolStripButtonChart, Me.ToolStripSeparator11, Me.ToolStripButtonAssets, Me.ToolStripSeparator26, Me.ToolStripButtonSearch, Me.ToolStripSeparator12, Me.ToolStripButtonBackup, Me.ToolStripSeparator6, Me.ToolStripButtonCalculator, Me.ToolStripSeparator13, Me.ToolStripButtonHELP, Me.ToolStripSeparator14, Me.ToolStripButtonEXIT, Me.ToolStripSeparator27})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'ToolStripButtonFiles
        '
        resources.ApplyResources(Me.ToolStripButtonFiles, "ToolStripButtonFiles")
        Me.ToolStripButtonFiles.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonFiles.Image = My.Resources.Resources.Cab32large
        Me.ToolStripButtonFiles.Name = "ToolStripButtonFiles"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'ToolStripButtonTrans
        '
        resources.ApplyResources(Me.ToolStripButtonTrans, "ToolStripButtonTrans")
        Me.ToolStripButtonTrans.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTrans.Image = My.Resources.Resources.img_write
        Me.ToolStripButtonTrans.Name = "ToolStripButtonTrans"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'ToolStripButtonAccounts
        '
        resources.ApplyResources(Me.ToolStripButtonAccounts, "ToolStripButtonAccounts")
        Me.ToolStripButtonAccounts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAccounts.Image = My.Resources.Resources.AccountSheets3
        Me.ToolStripButtonAccounts.Name = "ToolStripButtonAccounts"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'ToolStripButtonJournal
        '
        resources.ApplyResources(Me.ToolStripButtonJournal, "ToolStripButtonJournal")
        Me.ToolStripButtonJournal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonJournal.Image = My.Resources.Resources.Journal4
        Me.ToolStripButtonJournal.Name = "ToolStripButtonJournal"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'ToolStripButtonBalance
        '
        Me.ToolStripButtonBalance.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonBalance.Image = My.Resources.Resources.OOBilanzBright
        resources.ApplyResources(Me.ToolStripButtonBalance, "ToolStripButtonBalance")
        Me.ToolStripButtonBalance.Name = "ToolStripButtonBalance"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'ToolStripButtonIncome
        '
        resources.ApplyResources(Me.ToolStripButtonIncome, "ToolStripButtonIncome")
        Me.ToolStripButtonIncome.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButtonIncome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonIncome.Name = "ToolStripButtonIncome"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'ToolStripButtonChart
        '
        resources.ApplyResources(Me.ToolStripButtonChart, "ToolStripButtonChart")
        Me.ToolStripButtonChart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonChart.Image = My.Resources.Resources.chart1
        Me.ToolStripButtonChart.Name = "ToolStripButtonChart"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'ToolStripButtonAssets
        '
        resources.ApplyResources(Me.ToolStripButtonAssets, "ToolStripButtonAssets")
        Me.ToolStripButtonAssets.BackColor = System.Drawing.Color.Silver
        Me.ToolStripButtonAssets.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAssets.Image = My.Resources.Resources.faswin7
        Me.ToolStripButtonAssets.Name = "ToolStripButtonAssets"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        resources.ApplyResources(Me.ToolStripSeparator26, "ToolStripSeparator26")
        '
        'ToolStripButtonSearch
        '
        resources.ApplyResources(Me.ToolStripButtonSearch, "ToolStripButtonSearch")
        Me.ToolStripButtonSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSearch.Image = My.Resources.Resources.Icon_127
        Me.ToolStripButtonSearch.Name = "ToolStripButtonSearch"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'ToolStripButtonBackup
        '
        resources.ApplyResources(Me.ToolStripButtonBackup, "ToolStripButtonBackup")
        Me.ToolStripButtonBackup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonBackup.Image = My.Resources.Resources.Save48
        Me.ToolStripButtonBackup.Name = "ToolStripButtonBackup"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'ToolStripButtonCalculator
        '
        resources.ApplyResources(Me.ToolStripButtonCalculator, "ToolStripButtonCalculator")
        Me.ToolStripButtonCalculator.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonCalculator.Image = My.Resources.Resources.Calc32_Mil
        Me.ToolStripButtonCalculator.Name = "ToolStripButtonCalculator"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'ToolStripButtonHELP
        '
        resources.ApplyResources(Me.ToolStripButtonHELP, "ToolStripButtonHELP")
        Me.ToolStripButtonHELP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonHELP.Image = My.Resources.Resources.Question481
        Me.ToolStripButtonHELP.Name = "ToolStripButtonHELP"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'ToolStripButtonEXIT
        '
        resources.ApplyResources(Me.ToolStripButtonEXIT, "ToolStripButtonEXIT")
        Me.ToolStripButtonEXIT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonEXIT.Image = My.Resources.Resources.OffButton48
        Me.ToolStripButtonEXIT.Name = "ToolStripButtonEXIT"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        resources.ApplyResources(Me.ToolStripSeparator27, "ToolStripSeparator27")
        '
        'LabelDateTime
        '
        resources.ApplyResources(Me.LabelDateTime, "LabelDateTime")
        Me.LabelDateTime.BackColor = System.Drawing.Color.Transparent
        Me.LabelDateTime.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "LabelForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.LabelDateTime.ForeColor = My.MySettings.Default.LabelForeColor
        Me.LabelDateTime.Name = "LabelDateTime"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 300
        '
        'OpenFileDialogMyReports
        '
        Me.OpenFileDialogMyReports.FileName = "OpenFileDialogReports"
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.Connection = Me.OleDbConnection1
        '
        'OpenFileDialogReportTemplates
        '
        Me.OpenFileDialogReportTemplates.FileName = "OpenFileDialog1"
        Me.OpenFileDialogReportTemplates.ReadOnlyChecked = True
        Me.OpenFileDialogReportTemplates.ShowReadOnly = True
        '
        'LabelAccSystem
        '
        resources.ApplyResources(Me.LabelAccSystem, "LabelAccSystem")
        Me.LabelAccSystem.BackColor = System.Drawing.Color.Transparent
        Me.LabelAccSystem.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "LabelForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.LabelAccSystem.ForeColor = My.MySettings.Default.LabelForeColor
        Me.LabelAccSystem.Name = "LabelAccSystem"
        '
        'LabelPeriod
        '
        resources.ApplyResources(Me.LabelPeriod, "LabelPeriod")
        Me.LabelPeriod.BackColor = System.Drawing.Color.Transparent
        Me.LabelPeriod.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "LabelForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.LabelPeriod.ForeColor = My.MySettings.Default.LabelForeColor
        Me.LabelPeriod.Name = "LabelPeriod"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackgroundImage = My.Resources.Resources.startup_back
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReportLanguageLabel, Me.AuditorModeLabel, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabelChart, Me.ToolStripStatusLabelLicence, Me.ProgressBarPosting, Me.TransNoLabel})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'ReportLanguageLabel
        '
        Me.ReportLanguageLabel.BackgroundImage = My.Resources.Resources.startup_back
        Me.ReportLanguageLabel.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ReportLanguageLabel.Name = "ReportLanguageLabel"
        Me.ReportLanguageLabel.Padding = New System.Windows.Forms.Padding(50, 0, 0, 0)
        resources.ApplyResources(Me.ReportLanguageLabel, "ReportLanguageLabel")
        '
        'AuditorModeLabel
        '
        Me.AuditorModeLabel.BackgroundImage = My.Resources.Resources.startup_back
        Me.AuditorModeLabel.ForeColor = System.Drawing.Color.Navy
        Me.AuditorModeLabel.Name = "AuditorModeLabel"
        resources.ApplyResources(Me.AuditorModeLabel, "AuditorModeLabel")
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackgroundImage = My.Resources.Resources.startup_back
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Padding = New System.Windows.Forms.Padding(30, 0, 20, 0)
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        '
        'ToolStripStatusLabelChart
        '
        Me.ToolStripStatusLabelChart.BackgroundImage = My.Resources.Resources.startup_back
        Me.ToolStripStatusLabelChart.Image = My.Resources.Resources.warning16x16x32
        Me.ToolStripStatusLabelChart.Name = "ToolStripStatusLabelChart"
        Me.ToolStripStatusLabelChart.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        resources.ApplyResources(Me.ToolStripStatusLabelChart, "ToolStripStatusLabelChart")
        Me.ToolStripStatusLabelChart.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'ToolStripStatusLabelLicence
        '
        Me.ToolStripStatusLabelLicence.Name = "ToolStripStatusLabelLicence"
        resources.ApplyResources(Me.ToolStripStatusLabelLicence, "ToolStripStatusLabelLicence")
        '
        'ProgressBarPosting
        '
        Me.ProgressBarPosting.Name = "ProgressBarPosting"
        resources.ApplyResources(Me.ProgressBarPosting, "ProgressBarPosting")
        Me.ProgressBarPosting.Step = 1
        '
        'TransNoLabel
        '
        Me.TransNoLabel.BackgroundImage = My.Resources.Resources.startup_back
        resources.ApplyResources(Me.TransNoLabel, "TransNoLabel")
        Me.TransNoLabel.ForeColor = System.Drawing.Color.Navy
        Me.TransNoLabel.Name = "TransNoLabel"
        '
        'LabelLicense
        '
        resources.ApplyResources(Me.LabelLicense, "LabelLicense")
        Me.LabelLicense.ForeColor = System.Drawing.Color.Orange
        Me.LabelLicense.Name = "LabelLicense"
        '
        'LabelCurrentClient
        '
        resources.ApplyResources(Me.LabelCurrentClient, "LabelCurrentClient")
        Me.LabelCurrentClient.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "LabelForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.LabelCurrentClient.ForeColor = My.MySettings.Default.LabelForeColor
        Me.LabelCurrentClient.Name = "LabelCurrentClient"
        '
        'OleDbCommandMetaDataMDB
        '
        Me.OleDbCommandMetaDataMDB.Connection = Me.OleDbConnectionMetaDataMDB
        '
        'ProcessAssetServer
        '
        Me.ProcessAssetServer.StartInfo.Domain = ""
        Me.ProcessAssetServer.StartInfo.LoadUserProfile = False
        Me.ProcessAssetServer.StartInfo.Password = Nothing
        Me.ProcessAssetServer.StartInfo.StandardErrorEncoding = Nothing
        Me.ProcessAssetServer.StartInfo.StandardOutputEncoding = Nothing
        Me.ProcessAssetServer.StartInfo.UserName = ""
        Me.ProcessAssetServer.SynchronizingObject = Me
        '
        'FORM_MAIN
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = My.MySettings.Default.BackColor
        Me.Controls.Add(Me.LabelCurrentClient)
        Me.Controls.Add(Me.LabelLicense)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.LabelAccSystem)
        Me.Controls.Add(Me.LabelDateTime)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.LabelPeriod)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.HelpButton = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FORM_MAIN"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
