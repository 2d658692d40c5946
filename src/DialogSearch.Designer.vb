#Region "Imports"

Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Deployment.Application
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports RdlEngine
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogSearch
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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
    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDescription As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonVoucher As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonAmount As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonSearch As System.Windows.Forms.Button
    Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents JournalTableBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents JournalTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataSetJournalSearch As AccountPro3000.DataSetJournalSearch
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
    Friend WithEvents JournalTableTableAdapter As AccountPro3000.DataSetJournalSearchTableAdapters.JournalTableTableAdapter
    Friend WithEvents TableAdapterManager As AccountPro3000.DataSetJournalSearchTableAdapters.TableAdapterManager
    Private strConnPW As String = CStr(Module1_DBInfo.strConnPW())
    Friend WithEvents JournalTableDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents RadioButtonCC As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonID As System.Windows.Forms.RadioButton
    Private strReportTitle As String
    Friend WithEvents ButtonCancelSearch As System.Windows.Forms.Button
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents CheckBoxExact As System.Windows.Forms.CheckBox
    Friend WithEvents LabelResults As System.Windows.Forms.Label
    Friend WithEvents CheckBoxFC As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButtonMemoText As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonMemo As System.Windows.Forms.RadioButton
    Friend WithEvents HelpProviderDE As System.Windows.Forms.HelpProvider
    Friend WithEvents RadioButtonX As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    Private SQLSearchString As String
    Private strSearchFor As String = String.Empty
    Private Period As String = String.Empty
    Public AccountNumber As String
    Public AccountName As String
    Private PeriodStartDate As DateTime
    Private PeriodEndDate As DateTime
    Private DGVMouseEntered As Boolean = False
    Friend WithEvents ComboBoxSearch As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonReport As System.Windows.Forms.Button
    Friend WithEvents DateTimePickerFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelFrom As System.Windows.Forms.Label
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents GroupBoxPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxTotal As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabelColumnWidth As System.Windows.Forms.LinkLabel
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
