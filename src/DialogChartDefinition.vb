' A designer-generated partial Windows Forms dialog that declares the form's controls (an OleDb
' connection, group boxes, buttons, a radio button, labels, a tooltip, a link label and grid text
' columns) and releases its component container on disposal. It also holds private state: a
' password string, two Boolean flags, the account number, name, level, type, class and class ID of
' a selection, and a period start and end date. Level codes are declared as string constants.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogChartDefinition
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call, not from the finalizer, and
        ' components stays Nothing when the designer created no container-owned components, so
        ' both checks are needed before touching it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the form always releases its own
        ' handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the control fields are declared WithEvents, any Handles clause attached to them
    ''' moves to whatever object is assigned next.
    ''' </summary>
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents GroupBoxMoveRow As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonForCur As System.Windows.Forms.Button
    Friend WithEvents RadioButtonPL As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonCheckStructure As System.Windows.Forms.Button
    Friend WithEvents GroupBoxCheckStructure As System.Windows.Forms.GroupBox
    Friend WithEvents LabelEquity As System.Windows.Forms.Label
    Friend WithEvents LabelLiabilities As System.Windows.Forms.Label
    Friend WithEvents LabelAssets As System.Windows.Forms.Label
    Friend WithEvents LabelInterim As System.Windows.Forms.Label
    Friend WithEvents LabelPL As System.Windows.Forms.Label
    Friend WithEvents LabelOB As System.Windows.Forms.Label
    Friend WithEvents LabelExpenses As System.Windows.Forms.Label
    Friend WithEvents LabelRevenues As System.Windows.Forms.Label
    Friend WithEvents ButtonReport As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Level As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccountClassID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LinkLabelColumnWidth As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' Dim at class level declares private fields. Strings start as Nothing, Booleans as False and
    ''' Dates as Date.MinValue until assigned.
    ''' </summary>
    Dim strConnPW As String
    Dim DeactivateMyChartLockAllowed As Boolean
    Dim DGVMouseEntered As Boolean
    Dim SelectedAccountNumber As String
    Dim SelectedAccountName As String
    Dim SelectedLevel As String
    Dim SelectedType As String
    Dim SelectedClass As String
    Dim SelectedClassID As String
    Dim PeriodStartDate As Date
    Dim PeriodEndDate As Date

    ' level codes as stored in the AccountLevel cell
    Private Const CONTROL_LEVEL1 As String = "1"
    ''' <summary>
    ''' The level codes are strings, so a level cell's value is matched as text. "3" is the highest
    ''' code declared here.
    ''' </summary>
    Private Const CONTROL_LEVEL2 As String = "2"
    Private Const CONTROL_LEVEL3_OR_DETAILLEVEL As String = "3"

End Class
