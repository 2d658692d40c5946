Option Strict Off
Option Explicit On

Namespace DataSetChartAccountsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class TableChartAccountsTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private _adapter As Global.System.Data.OleDb.OleDbDataAdapter
        
        Private _connection As Global.System.Data.OleDb.OleDbConnection
        
        Private _commandCollection() As Global.System.Data.OleDb.OleDbCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.OleDb.OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Property Connection() As Global.System.Data.OleDb.OleDbConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        Me.CommandCollection(i).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.OleDb.OleDbCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.OleDb.OleDbDataAdapter()
            Me._adapter.DeleteCommand = New Global.System.Data.OleDb.OleDbCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM TableChartAccounts WHERE (ChartDataID = ?)"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("Original_ChartDataID", Global.System.Data.OleDb.OleDbType.[Integer], 0, "ChartDataID")).SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.UpdatedRowSource = Global.System.Data.UpdateRowSource.None
            Me._adapter.InsertCommand = New Global.System.Data.OleDb.OleDbCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO TableChartAccounts (RowIndex, AccountNumber, AccountName, AccountLevel, AccountType, AccountClass, AccountClassID) VALUES (?, ?, ?, ?, ?, ?, ?)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("RowIndex", Global.System.Data.OleDb.OleDbType.[Integer], 0, "RowIndex"))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("AccountNumber", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "AccountNumber"))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("AccountName", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "AccountName"))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("AccountLevel", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "AccountLevel"))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("AccountType", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "AccountType"))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("AccountClass", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "AccountClass"))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("AccountClassID", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "AccountClassID"))
            Me._adapter.InsertCommand.UpdatedRowSource = Global.System.Data.UpdateRowSource.None
            Me._adapter.UpdateCommand = New Global.System.Data.OleDb.OleDbCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE TableChartAccounts SET RowIndex = ?, AccountNumber = ?, AccountName = ?, AccountLevel = ?, AccountType = ?, AccountClass = ?, AccountClassID = ? WHERE (ChartDataID = ?)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("RowIndex", Global.System.Data.OleDb.OleDbType.[Integer], 0, "RowIndex"))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("AccountNumber", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "AccountNumber"))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("AccountName", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "AccountName"))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("AccountLevel", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "AccountLevel"))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("AccountType", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "AccountType"))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("AccountClass", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "AccountClass"))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("AccountClassID", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "AccountClassID"))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("Original_ChartDataID", Global.System.Data.OleDb.OleDbType.[Integer], 0, "ChartDataID")).SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.UpdatedRowSource = Global.System.Data.UpdateRowSource.None
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.OleDb.OleDbConnection()
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.OleDb.OleDbCommand(11) {}
            Me._commandCollection(0) = New Global.System.Data.OleDb.OleDbCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ChartDataID, RowIndex, AccountNumber, AccountName, AccountLevel, AccountType, AccountClass, AccountClassID FROM TableChartAccounts ORDER BY RowIndex"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.OleDb.OleDbCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT ChartDataID, RowIndex, AccountNumber, AccountName, AccountLevel, AccountType, AccountClass, AccountClassID FROM TableChartAccounts WHERE (AccountClass = ? OR AccountClass = ?) ORDER BY RowIndex"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("ASSET1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Asset"
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("ASSET2", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Aktiva"
            Me._commandCollection(2) = New Global.System.Data.OleDb.OleDbCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT ChartDataID, RowIndex, AccountNumber, AccountName, AccountLevel, AccountType, AccountClass, AccountClassID FROM TableChartAccounts WHERE (AccountClass = ? OR AccountClass = ?) ORDER BY RowIndex"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("RECEIVABLE1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Receivable"
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("RECEIVABLE2", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Debitoren"
            Me._commandCollection(3) = New Global.System.Data.OleDb.OleDbCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT ChartDataID, RowIndex, AccountNumber, AccountName, AccountLevel, AccountType, AccountClass, AccountClassID FROM TableChartAccounts WHERE (AccountClass = ? OR AccountClass = ?) ORDER BY RowIndex"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("LIABILITY1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Liability"
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("LIABILITY2", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Passiva"
            Me._commandCollection(4) = New Global.System.Data.OleDb.OleDbCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT ChartDataID, RowIndex, AccountNumber, AccountName, AccountLevel, AccountType, AccountClass, AccountClassID FROM TableChartAccounts WHERE (AccountClass = ? OR AccountClass = ?) ORDER BY RowIndex"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("PAYABLE1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Payable"
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("PAYABLE2", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Kreditoren"
            Me._commandCollection(5) = New Global.System.Data.OleDb.OleDbCommand()
            Me._commandCollection(5).Connection = Me.Connection
            Me._commandCollection(5).CommandText = "SELECT ChartDataID, RowIndex, AccountNumber, AccountName, AccountLevel, AccountType, AccountClass, AccountClassID FROM TableChartAccounts WHERE (AccountClass = ? OR AccountClass = ?) ORDER BY RowIndex"
            Me._commandCollection(5).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("EQUITY1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Equity"
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("EQUITY2", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Eigenkapital"
            Me._commandCollection(6) = New Global.System.Data.OleDb.OleDbCommand()
            Me._commandCollection(6).Connection = Me.Connection
            Me._commandCollection(6).CommandText = "SELECT ChartDataID, RowIndex, AccountNumber, AccountName, AccountLevel, AccountType, AccountClass, AccountClassID FROM TableChartAccounts WHERE (AccountClass = ? OR AccountClass = ? OR AccountClass = ? OR AccountClass = ?) ORDER BY RowIndex"
            Me._commandCollection(6).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("LIABILITY_EQUITY1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Liability"
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("LIABILITY_EQUITY2", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Passiva"
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("LIABILITY_EQUITY3", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Equity"
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("LIABILITY_EQUITY4", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Eigenkapital"
            Me._commandCollection(7) = New Global.System.Data.OleDb.OleDbCommand()
            Me._commandCollection(7).Connection = Me.Connection
            Me._commandCollection(7).CommandText = "SELECT ChartDataID, RowIndex, AccountNumber, AccountName, AccountLevel, AccountType, AccountClass, AccountClassID FROM TableChartAccounts WHERE (AccountClass = ? OR AccountClass = ?) ORDER BY RowIndex"
            Me._commandCollection(7).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("REVENUE1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Revenue"
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("REVENUE2", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Ertrag"
            Me._commandCollection(8) = New Global.System.Data.OleDb.OleDbCommand()
            Me._commandCollection(8).Connection = Me.Connection
            Me._commandCollection(8).CommandText = "SELECT ChartDataID, RowIndex, AccountNumber, AccountName, AccountLevel, AccountType, AccountClass, AccountClassID FROM TableChartAccounts WHERE (AccountClass = ? OR AccountClass = ?) ORDER BY RowIndex"
            Me._commandCollection(8).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("EXPENSE1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Expense"
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("EXPENSE2", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Aufwand"
            Me._commandCollection(9) = New Global.System.Data.OleDb.OleDbCommand()
            Me._commandCollection(9).Connection = Me.Connection
            Me._commandCollection(9).CommandText = "SELECT ChartDataID, RowIndex, AccountNumber, AccountName, AccountLevel, AccountType, AccountClass, AccountClassID FROM TableChartAccounts WHERE (AccountClass = ? OR AccountClass = ?) ORDER BY RowIndex"
            Me._commandCollection(9).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("CAPITAL1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "OBS-Account"
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("CAPITAL2", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "EBK"
            Me._commandCollection(10) = New Global.System.Data.OleDb.OleDbCommand()
            Me._commandCollection(10).Connection = Me.Connection
            Me._commandCollection(10).CommandText = "SELECT ChartDataID, RowIndex, AccountNumber, AccountName, AccountLevel, AccountType, AccountClass, AccountClassID FROM TableChartAccounts WHERE (AccountClass = ? OR AccountClass = ?) ORDER BY RowIndex"
            Me._commandCollection(10).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(10).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("PROFITLOSS1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "P+L-Account"
            Me._commandCollection(10).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("PROFITLOSS2", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "G+V-Konto"
            Me._commandCollection(11) = New Global.System.Data.OleDb.OleDbCommand()
            Me._commandCollection(11).Connection = Me.Connection
            Me._commandCollection(11).CommandText = "SELECT ChartDataID, RowIndex, AccountNumber, AccountName, AccountLevel, AccountType, AccountClass, AccountClassID FROM TableChartAccounts WHERE (AccountClass = ? OR AccountClass = ?) ORDER BY RowIndex"
            Me._commandCollection(11).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(11).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("INTERIM1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Interim-Account"
            Me._commandCollection(11).Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("INTERIM2", Global.System.Data.OleDb.OleDbType.VarWChar, 0, "")).Value = "Sammelkonto"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overridable Overloads Function FillByRowIndex(ByVal dataTable As DataSetChartAccounts.TableChartAccountsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByASSET(ByVal dataTable As DataSetChartAccounts.TableChartAccountsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByRECEIVABLE(ByVal dataTable As DataSetChartAccounts.TableChartAccountsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByLIABILITY(ByVal dataTable As DataSetChartAccounts.TableChartAccountsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByPAYABLE(ByVal dataTable As DataSetChartAccounts.TableChartAccountsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByEQUITY(ByVal dataTable As DataSetChartAccounts.TableChartAccountsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByLIABILITY_EQUITY(ByVal dataTable As DataSetChartAccounts.TableChartAccountsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(6)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByREVENUE(ByVal dataTable As DataSetChartAccounts.TableChartAccountsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(7)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByEXPENSE(ByVal dataTable As DataSetChartAccounts.TableChartAccountsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(8)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByCAPITAL(ByVal dataTable As DataSetChartAccounts.TableChartAccountsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(9)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByPROFITLOSS(ByVal dataTable As DataSetChartAccounts.TableChartAccountsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(10)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByINTERIM(ByVal dataTable As DataSetChartAccounts.TableChartAccountsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(11)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Overloads Function Update(ByVal dataTable As DataSetChartAccounts.TableChartAccountsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
    End Class
End Namespace
