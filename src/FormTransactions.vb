' Holds the designer-declared part of a transactions form: its controls, a voucher data set with
' its table adapter, adapter manager and binding sources, and the columns of a transactions grid.
' It also declares form-level state: SQL text, running balances and their string forms, period
' dates, account numbers and ID ranges. The declarations hold no logic. The only behaviour here is
' the Dispose override, which releases the component container before the base form cleans up.
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormTransactions
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a new object to one moves any
    ''' Handles-clause event handlers to that object.
    ''' </summary>
    Friend WithEvents VoucherComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents LabelVoucherDefault As System.Windows.Forms.Label
    ''' <summary>
    ''' The typed data set, its table adapter and the adapter manager are declared together, since
    ''' the manager coordinates updates through adapters such as this one.
    ''' </summary>
    Friend WithEvents DataSetVoucher As AccountPro3000.DataSetVoucher
    Friend WithEvents VoucherTableAdapter As AccountPro3000.DataSetVoucherTableAdapters.VoucherTableAdapter
    Friend WithEvents VoucherTableAdapterManager As AccountPro3000.DataSetVoucherTableAdapters.TableAdapterManager
    Friend WithEvents DataSetTransactionsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents VoucherBindingSource4 As System.Windows.Forms.BindingSource
    Friend WithEvents GroupBoxVoucher As System.Windows.Forms.GroupBox
    Friend WithEvents LabelDebitFCSymbol As System.Windows.Forms.Label
    Friend WithEvents LabelCreditFCSymbol As System.Windows.Forms.Label
    Friend WithEvents LabelFCSymbol As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ButtonStandard As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LabelHeader As System.Windows.Forms.Label
    Friend WithEvents ButtonScreenShot As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These grid columns carry designer names rather than numbered ones.
    ''' </summary>
    Friend WithEvents FCDebitAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FCCreditAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemoText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PostedBy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VATTag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LinkLabelColumnWidth As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' These fields are Public, so code outside this form can set the memo text and checkbox states
    ''' or read them back.
    ''' </summary>
    Public MemoTextToPost As String
    Public MemoTextDGVDisplay As String
    Public CheckBoxGeneralChecked As Boolean
    Public CheckBoxReceivableChecked As Boolean
    Public CheckBoxPayableChecked As Boolean
    ''' <summary>
    ''' The pair holds the start and end of a period as Date values, with no range or ordering
    ''' enforced here.
    ''' </summary>
    Dim PeriodStartDate As Date
    Dim PeriodEndDate As Date
    ''' <summary>
    ''' Each SQL field holds statement text as a plain String and is kept at form level.
    ''' </summary>
    Dim SQLMinID As String
    Dim SQLMaxID As String
    Dim SQLAccBal As String
    ''' <summary>
    ''' Each balance is kept twice, once as a Double and once as a String, so the two copies can
    ''' differ unless they are updated together.
    ''' </summary>
    Dim dblCurrRowBalance As Double
    Dim strCurrRowBalance As String
    Dim SQLUpdateBal As String
    Dim SQLFCAccBal As String
    Dim dblCurrFCRowBalance As Double
    Dim strCurrFCRowBalance As String
    Dim SQLUpdateFCBal As String
    Dim DebitAccClassID As String
    Dim CreditAccClassID As String
    Dim SQLCCDebitEntry As String
    Dim SQLCCCreditEntry As String
    '---------------------------------------
    'For acc balance rep (update accbalance)
    '------------------------------------
    Dim CostCenter As String
    ''' <summary>
    ''' These fields hold the account and ID range to view, plus the running totals.
    ''' </summary>
    Dim AccNumberToView As String
    Dim ViewAccFromID As Integer
    Dim ViewAccToID As Integer
    Dim BalForwardFromID As Integer
    Dim TotalDebit As Double
    Dim TotalCredit As Double
    Dim TotalBalance As Double
    Dim TotalDebitBalance As Double
    Dim TotalCreditBalance As Double
    ''' <summary>
    ''' Like the memo fields above, these Public account numbers can be set from outside the form.
    ''' </summary>
    Public DebitAccNumber As String
    Public CreditAccNumber As String
    'Transactions_Voucher variables for control
    Dim NumberLenght As Integer
    Dim FullLenght As Integer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True, and only if the container exists,
        ' so a container that was never created is skipped.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose is called in every case, so the form's own cleanup still runs when the
        ' container is skipped.
        MyBase.Dispose(disposing)
    End Sub
End Class
