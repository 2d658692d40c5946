' Declares the main window's fields and its disposal logic as a designer-generated partial class
' built on System.Windows.Forms.Form. WithEvents fields hold the menu items, tool strip buttons,
' labels, dialogs, timer, OLE DB objects and Process components, so methods can attach to their
' events with Handles clauses. Public fields carry settings such as language, open-item and
' reversal filters and the period bounds, and any code holding the form can read or change them.
' Dispose frees the component container first and then the form itself.
Imports System.Data.OleDb
Imports System.Threading
Imports System.Resources
Imports System.Diagnostics
Imports System.Windows.Forms
Imports System.Drawing.Color

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FORM_MAIN
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when called through Dispose(), not from the finalizer, so managed
        ' components are released only then. components stays Nothing if no container was ever
        ' created, and the check keeps Dispose from throwing in that case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whatever the outcome of the check above, releasing the window handle
        ' and child controls after the container's components have been freed.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a new instance to one of these fields detaches Handles-bound
    ''' handlers from the old object and attaches them to the new one, while setting the field to
    ''' Nothing detaches them.
    ''' </summary>
    Friend WithEvents AboutAccountPro3000ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Process component raises Exited only when its EnableRaisingEvents property is True, so a
    ''' Handles method on this field receives nothing unless that property is set.
    ''' </summary>
    Friend WithEvents ProcessCalculator As System.Diagnostics.Process
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProcessRDLDesigner As System.Diagnostics.Process
    Friend WithEvents ToolStripButtonAssets As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GermanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelDateTime As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so a handler can update labels such as
    ''' LabelDateTime directly without Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialogMyReports As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' An OleDbCommand can execute only when its Connection property refers to an open
    ''' OleDbConnection, and opening and closing that connection is left to the code that uses them.
    ''' </summary>
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OpenFileDialogReportTemplates As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LabelAccSystem As System.Windows.Forms.Label
    Friend WithEvents ToolStripButtonIncome As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SumsAndBalancesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshAccountBalancesInNextPeriodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelPeriod As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialogBackup As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents BackUpFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderForAccountingDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DefineForeignCurrenciesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefineForeignCurrenciesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RevaluationOfForeignCurrencyAccountsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasswordOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RDLEportDesignerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactUsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CostCenterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenItemsToolStripMenuItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CostCenterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChartOfAccountsReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VATSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GlobalSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VATReceivableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VATPayableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabelChart As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents OleDbCommandMetaDataMDB As System.Data.OleDb.OleDbCommand
    Friend WithEvents TransactionsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupCurrentAccountingSystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportLanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GermanToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportLanguageToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GermanToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportLanguageLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents WwwaccountserverorgToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuditorModeLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FullControlPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuditorPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These public fields have no validation, and until assigned the strings are Nothing and the
    ''' Booleans are False.
    ''' </summary>
    Public CurrentLanguage As String
    Public MemoRequestor As String
    ''' <summary>
    ''' With their default of False, the open-item, reversed-entry and cost-center flags all start
    ''' switched off until code sets them.
    ''' </summary>
    Public ShowOpenReceivableItems As Boolean
    Public ShowOpenPayableItems As Boolean
    Public ShowOtherOpenItems As Boolean
    Public ShowReversedEntries As Boolean
    Public ShowCCEntries As Boolean
    ''' <summary>
    ''' Kept private, so only members of this class can change whether closing the books is allowed.
    ''' </summary>
    Private AllowClosingBooks As Boolean
    Private PeriodLabelText As String
    ''' <summary>
    ''' The period bounds start at the Date type's default value until assigned, so any comparison
    ''' made before then uses that value rather than a real period.
    ''' </summary>
    Public PeriodStartDate As Date
    Public PeriodEndDate As Date

    ''' <summary>
    ''' The four backup path strings default to Nothing rather than an empty string: the &amp;
    ''' operator treats Nothing as empty, but calling a String member on one of them throws
    ''' NullReferenceException.
    ''' </summary>
    Private OriginalDBPathAndFileNameToSave As String
    Private TargetPath As String
    Private FileName As String
    Private TargetDBPathAndFileName As String

    ''' <summary>
    ''' Starts at 0 as the Integer default.
    ''' </summary>
    Private Zaehler As Integer
End Class
