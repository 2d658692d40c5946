' Loads tables from the OleDb database into module-wide DataSets that other code reads. Each
' loader first re-reads the connection string into strConnPW, empties its DataSet with Clear,
' builds a SELECT and lets an OleDbDataAdapter Fill a named table; the adapter opens and closes
' the connection itself when it finds it closed. The dt fields are taken from their DataSets once,
' when the module starts. Two loaders read a per-account table whose name is built from an account
' number.
Imports System.Data.OleDb

Module ModuleDataSets
    ''' <summary>
    ''' Seeded at module start-up and overwritten at the top of every loader, so a changed
    ''' connection string takes effect on the next load.
    ''' </summary>
    Dim strConnPW As String = CStr(Module1_DBInfo.strConnPW())

    Public dsChart1 As New DataSet
    ''' <summary>
    ''' Taken once at module start-up, before any loader has run, so Table1 does not yet exist in
    ''' dsChart1 at that moment; no loader here reassigns this field.
    ''' </summary>
    Public dtChart1 As DataTable = dsChart1.Tables("Table1")

    Public dsChart3 As New DataSet

    Public dsAccountEmptyCheck As New DataSet

    Public dsCostCenter As New DataSet
    ''' <summary>
    ''' Like dtChart1, this is read before the first Fill and never reassigned here.
    ''' </summary>
    Public dtCostCenter As DataTable = dsCostCenter.Tables("Table1")

    Public dsCtrl As New DataSet
    Public dtCtrl As DataTable = dsCtrl.Tables("Table1")

    Public dsVATPayable As New DataSet
    Public dtVATPayable As DataTable = dsVATPayable.Tables("Table1")

    Public dsVATReceivable As New DataSet
    Public dtVATReceivable As DataTable = dsVATReceivable.Tables("Table1")

    Public dsStdTrans As New DataSet
    Public dtStdTrans As DataTable = dsStdTrans.Tables("TableCtrl")

    Public dsLinkedAccounts As New DataSet
    Public dtLinkedAccounts As DataTable = dsLinkedAccounts.Tables("Table1")

    Public dsForCurAccounts As New DataSet
    Public dtForCurAccounts As DataTable = dsForCurAccounts.Tables("ForCurAccounts")

    Public dsCurrentAcc As New DataSet
    Public dtCurrentAcc As DataTable = dsCurrentAcc.Tables("CurrentAccount")

    Public Sub LoadModuleDataSetChart1()
        strConnPW = CStr(Module1_DBInfo.strConnPW())
        ' Clear removes the rows but keeps the Table1 schema, so Fill puts fresh rows into the
        ' same table instead of adding them to the old ones.
        dsChart1.Clear()
        Dim myConnection As New OleDb.OleDbConnection(strConnPW)
        Dim myCommand As OleDbDataAdapter
        ' Rows with an empty AccountNumber are skipped, and a Null AccountNumber also fails the <>
        ' test in SQL, so it is skipped too.
        Dim mySQL As String = "SELECT * FROM TableChartAccounts WHERE AccountNumber <>''"
        myCommand = New OleDbDataAdapter(mySQL, myConnection)
        myCommand.Fill(dsChart1, "Table1")
    End Sub

    Public Sub FilldsChartAllAcc()
        strConnPW = CStr(Module1_DBInfo.strConnPW())
        dsChart3.Clear()
        Dim myConnection As New OleDb.OleDbConnection(strConnPW)
        Dim myCommand As OleDbDataAdapter
        ' AccountLevel is compared as the text '3', so only level-3 accounts land in ChartTable3,
        ' which has no dt field of its own.
        Dim mySQL As String = "SELECT AccountNumber, AccountName, AccountClass FROM TableChartAccounts WHERE AccountNumber <>'' AND AccountLevel = '3'"
        myCommand = New OleDbDataAdapter(mySQL, myConnection)
        myCommand.Fill(dsChart3, "ChartTable3")
    End Sub

'#Fill dsAccountEmptyCheck
    Public Sub LoadDataSetAccountEmptyCheck(ByVal AccountNumberToDelete As String)
        strConnPW = CStr(Module1_DBInfo.strConnPW())
        dsAccountEmptyCheck.Clear()
        Dim myConnection As New OleDb.OleDbConnection(strConnPW)
        Dim myCommand As OleDbDataAdapter
        ' Each account keeps its own table named AC plus the account number, so 4000 gives
        ' [AC4000], and doubling any ] keeps the name inside the brackets. AutoID = 1 fetches at
        ' most one row, which is enough to tell whether the account table holds anything.
        Dim mySQL As String = "SELECT AutoID, Debit, Credit, Balance, Tag FROM [AC" & _
            Replace(AccountNumberToDelete, "]", "]]") & "] WHERE AutoID = 1"
        myCommand = New OleDbDataAdapter(mySQL, myConnection)
        myCommand.Fill(dsAccountEmptyCheck, "AccountTable")
    End Sub

'#Fill dsCostCenter
    Public Sub LoadModuleDataSetCostCenters()
        strConnPW = CStr(Module1_DBInfo.strConnPW())
        dsCostCenter.Clear()
        Dim myConnection As New OleDb.OleDbConnection(strConnPW)
        Dim myCommand As OleDbDataAdapter
        Dim mySQL As String = "SELECT RowIndex, CCNumber, Description, StartDate, EndDate, Status, Tag, AutoID FROM CostCenters WHERE CCNumber <>''"
        myCommand = New OleDbDataAdapter(mySQL, myConnection)
        ' Opening first keeps one connection open through Fill and the Finally close. If Open
        ' throws, the error is dropped and Fill tries the connection again itself.
        Try : myConnection.Open() : Catch ex As Exception : End Try
        Try
            myCommand.Fill(dsCostCenter, "Table1")
        Finally
            myConnection.Close()
        End Try
    End Sub

'#Fill dsCtrl
    Public Sub LoadDataSetCtrl()
        strConnPW = CStr(Module1_DBInfo.strConnPW())
        dsCtrl.Clear()
        Dim myConnection As New OleDb.OleDbConnection(strConnPW)
        Dim myCommand As OleDbDataAdapter
        Dim mySQL As String = "SELECT * FROM Ctrl WHERE KeyChar <>''"
        myCommand = New OleDbDataAdapter(mySQL, myConnection)
        myCommand.Fill(dsCtrl, "Table1")
    End Sub

'#Fill dsVATPayable
    Public Sub LoadDataSetVATPayable()
        strConnPW = CStr(Module1_DBInfo.strConnPW())
        dsVATPayable.Clear()
        Dim myConnection As New OleDb.OleDbConnection(strConnPW)
        Dim myCommand As OleDbDataAdapter
        Dim mySQL As String = "SELECT VATPercent, VATAccNumber, Ctrl, TurnoverAccNumber, Linked, Tag, RowIndex, AutoID FROM VATPayable WHERE VATAccNumber <> ''"
        myCommand = New OleDbDataAdapter(mySQL, myConnection)
        myCommand.Fill(dsVATPayable, "Table1")
    End Sub

'#Fill dsVATReceivable
    Public Sub LoadDataSetVATReceivable()
        strConnPW = CStr(Module1_DBInfo.strConnPW())
        dsVATReceivable.Clear()
        Dim myConnection As New OleDb.OleDbConnection(strConnPW)
        Dim myCommand As OleDbDataAdapter
        Dim mySQL As String = "SELECT VATPercent, VATAccNumber, Ctrl, TurnoverAccNumber, Linked, Tag, RowIndex, AutoID FROM VATReceivable WHERE VATAccNumber <> ''"
        myCommand = New OleDbDataAdapter(mySQL, myConnection)
        myCommand.Fill(dsVATReceivable, "Table1")
    End Sub

    '#Fill dsStdTrans
    Public Sub LoadDataSetStdTransCtrl()
        strConnPW = CStr(Module1_DBInfo.strConnPW())
        dsStdTrans.Clear()
        Dim myConnection As New OleDb.OleDbConnection(strConnPW)
        Dim myCommand As OleDbDataAdapter
        Dim mySQL As String = "SELECT * FROM StdTrans WHERE Ctrl <> ''"
        myCommand = New OleDbDataAdapter(mySQL, myConnection)
        ' Filled under TableCtrl, the name dtStdTrans looks up, unlike the Table1 name used by
        ' most other loaders.
        myCommand.Fill(dsStdTrans, "TableCtrl")
    End Sub

    '#Fill dsLinkedAccounts
    Public Sub LoadDataSetLinkedAccounts()
        strConnPW = CStr(Module1_DBInfo.strConnPW())
        dsLinkedAccounts.Clear()
        Dim myConnection As New OleDb.OleDbConnection(strConnPW)
        Dim myCommand As OleDbDataAdapter
        Dim mySQL As String = "SELECT * FROM LinkedAccounts WHERE AccountNumber <>''"
        myCommand = New OleDbDataAdapter(mySQL, myConnection)
        myCommand.Fill(dsLinkedAccounts, "Table1")
    End Sub

    '#Fill dsForCurAccounts
    Public Sub LoadDataSetForCurAccounts()
        strConnPW = CStr(Module1_DBInfo.strConnPW())
        dsForCurAccounts.Clear()
        Dim myConnection As New OleDb.OleDbConnection(strConnPW)
        Dim myCommand As OleDbDataAdapter
        Dim mySQL As String = "SELECT * FROM ForCurAccounts WHERE FCSymbol <>'' "
        myCommand = New OleDbDataAdapter(mySQL, myConnection)
        ' The FCSymbol filter drops rows without a currency symbol, and the trailing space in the
        ' SQL has no effect.
        myCommand.Fill(dsForCurAccounts, "ForCurAccounts")
    End Sub

    Public Sub FilldsCurrentAcc(ByVal CurrentAccount As String)
        strConnPW = CStr(Module1_DBInfo.strConnPW())
        dsCurrentAcc.Clear()
        Dim myConnection As New OleDb.OleDbConnection(strConnPW)
        Dim myCommand As OleDbDataAdapter
        ' Uses the same AC-prefixed table naming as LoadDataSetAccountEmptyCheck. Rows come back
        ' grouped by Tag, then in date order, with JournalDataID breaking ties within a date.
        Dim mySQL As String = "SELECT * FROM [AC" & Replace(CurrentAccount, "]", "]]") & "] ORDER BY Tag, TransDate, JournalDataID"
        myCommand = New OleDbDataAdapter(mySQL, myConnection)
        myCommand.Fill(dsCurrentAcc, "CurrentAccount")
    End Sub

End Module
