' Builds the database for a new accounting year from the previous year's one, all through OleDb
' SQL on shared connection and command fields of the dialog. CloneAllTables copies tables out of
' the old-year file with SELECT INTO ... IN, and CloneAllCCAccounts copies one CC table per cost
' centre listed in the new file. LinkedAccountsTableCleanup, CreateTableSystemInfo, SetSystemInfo
' and CreateTableJournal work on the new file, and SetNextSystemInfoInOldYear writes the new
' period back into the old file. SetSystemInfo inserts into the SystemInfo table that
' CreateTableSystemInfo creates. Each method opens its connection only if it is closed and closes
' it when done.
Imports System.Data.OleDb
Imports System.ComponentModel

Partial Public Class DialogCloseOpenBooks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies each listed table from the old-year database into the Access file at
    ''' NewSystemPathandName. SELECT INTO creates the target table in that file.
    ''' </summary>
    Private Sub CloneAllTables(ByVal NewSystemPathandName As String)

        'Clone all Tables

        Me.OleDbConnectionOldYear.ConnectionString = strConnOldYear
        ' If Open fails, a message is shown and the method goes on; the first ExecuteNonQuery then
        ' fails and is reported by the outer handler.
        Try
            If OleDbConnectionOldYear.State = ConnectionState.Closed Then
                OleDbConnectionOldYear.Open()
            End If
        Catch exp As System.Exception
            MsgBox("'CloneAllTables' failed!" & vbLf & vbLf & exp.Message)
        End Try

        Try
            Dim SqlTextCostCenter As String
            Dim SQLCreateChartFile As String
            Dim SQLCreateForCurDefinition As String
            Dim SQLCreateForCurAccounts As String
            Dim SqlTextVAT As String
            Dim SqlTextVATPayable As String
            Dim SQLCreateCtrlFile As String
            Dim SqlTextLinked As String
            Dim SqlTextStdTrans As String
            Dim SqlTextVoucher As String

            ' This copy has its own handler, so a failure here is reported and the remaining
            ' tables are still copied.
            Try
                SQLCreateChartFile = "SELECT * INTO TableChartAccounts IN '" & NewSystemPathandName & "' 'Access' FROM TableChartAccounts"
                OleDbCommandOldYear.CommandText = SQLCreateChartFile
                OleDbCommandOldYear.ExecuteNonQuery()
            Catch exp As System.Exception
                MsgBox("'SQLCloneChartAcc' failed!" & vbLf & exp.Message)
            End Try

            ' From here on the copies share the outer handler. The first one that fails stops
            ' every copy after it.
            SQLCreateForCurDefinition = "SELECT * INTO ForCurDefinition IN '" & NewSystemPathandName & "' 'Access' FROM ForCurDefinition"
            OleDbCommandOldYear.CommandText = SQLCreateForCurDefinition
            OleDbCommandOldYear.ExecuteNonQuery()

            SQLCreateForCurAccounts = "SELECT * INTO ForCurAccounts IN '" & NewSystemPathandName & "' 'Access' FROM ForCurAccounts"
            OleDbCommandOldYear.CommandText = SQLCreateForCurAccounts
            OleDbCommandOldYear.ExecuteNonQuery()

            SqlTextVoucher = "SELECT * INTO Voucher IN '" & NewSystemPathandName & "' 'Access' FROM Voucher"
            OleDbCommandOldYear.CommandText = SqlTextVoucher
            OleDbCommandOldYear.ExecuteNonQuery()

            ' Only cost centres that are not closed are carried over, under either status word. A
            ' row with a Null Status is also left out, because comparing Null with <> is never
            ' true in Jet SQL.
            SqlTextCostCenter = "SELECT * INTO CostCenters IN '" & NewSystemPathandName & "' 'Access' FROM CostCenters WHERE Status <> 'Closed' AND Status <> 'Geschlossen'"
            OleDbCommandOldYear.CommandText = SqlTextCostCenter
            OleDbCommandOldYear.ExecuteNonQuery()

            SqlTextVATPayable = "SELECT * INTO VATReceivable IN '" & NewSystemPathandName & "' 'Access' FROM VATReceivable"
            OleDbCommandOldYear.CommandText = SqlTextVATPayable
            OleDbCommandOldYear.ExecuteNonQuery()

            SqlTextVAT = "SELECT * INTO VATPayable IN '" & NewSystemPathandName & "' 'Access' FROM VATPayable"
            OleDbCommandOldYear.CommandText = SqlTextVAT
            OleDbCommandOldYear.ExecuteNonQuery()

            SQLCreateCtrlFile = "SELECT * INTO Ctrl IN '" & NewSystemPathandName & "' 'Access' FROM Ctrl"
            OleDbCommandOldYear.CommandText = SQLCreateCtrlFile
            OleDbCommandOldYear.ExecuteNonQuery()

            SqlTextLinked = "SELECT * INTO LinkedAccounts IN '" & NewSystemPathandName & "' 'Access' FROM LinkedAccounts"
            OleDbCommandOldYear.CommandText = SqlTextLinked
            OleDbCommandOldYear.ExecuteNonQuery()

            SqlTextStdTrans = "SELECT * INTO StdTrans IN '" & NewSystemPathandName & "' 'Access' FROM StdTrans"
            OleDbCommandOldYear.CommandText = SqlTextStdTrans
            OleDbCommandOldYear.ExecuteNonQuery()

        Catch exp As System.Exception
            MsgBox("'CloneAllTables' failed!'" & vbLf & vbLf & exp.Message)
        Finally
            ' Closes the old-year connection whether or not the copies succeeded.
            OleDbConnectionOldYear.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds LinkedAccounts in the new-year file so AutoID is a fresh AUTOINCREMENT key numbered
    ''' in AccountNumber order. For example, accounts 1000 and 2000 end up with AutoID 1 and 2. The
    ''' connection string is not set here, so it relies on one set by an earlier call.
    ''' </summary>
    Private Sub LinkedAccountsTableCleanup()

        ' Any error is swallowed with no message, and the steps after the failing one do not run.
        ' A failure after the DROP leaves the data only in tempLinkedAccounts. If
        ' tempLinkedAccounts already exists, the first CREATE fails and nothing changes.
        Try

            If OleDbConnectionNewYear.State = ConnectionState.Closed Then
                OleDbConnectionNewYear.Open()
            End If

            Dim strSql As String = String.Empty

' The labels only mark the steps and are never jumped to.
CreateTable:
            strSql = "CREATE TABLE tempLinkedAccounts " _
            & "(AutoID AUTOINCREMENT, PRIMARY KEY (AutoID), " _
            & "AccountNumber VARCHAR(15), AccountName VARCHAR(50), Linked BIT DEFAULT False, " _
            & "LinkedWith VARCHAR(15), Tag VARCHAR(15))"
            OleDbCommandNewYear.CommandText = strSql
            OleDbCommandNewYear.ExecuteNonQuery()

CopyData:
            ' Only the data columns are copied, so the temporary table assigns its own AutoID
            ' values.
            strSql = "INSERT INTO tempLinkedAccounts (AccountNumber, AccountName, Linked, LinkedWith, Tag) " _
                & "SELECT AccountNumber, AccountName, Linked, LinkedWith, Tag " _
                & "FROM LinkedAccounts ORDER BY AccountNumber"
            OleDbCommandNewYear.CommandText = strSql
            OleDbCommandNewYear.ExecuteNonQuery()

DeleteTable:
            strSql = "DROP TABLE LinkedAccounts"
            OleDbCommandNewYear.CommandText = strSql
            OleDbCommandNewYear.ExecuteNonQuery()

RecreateTable:
            ' Recreated with the same schema as the temporary table so the copy back matches
            ' column for column.
            strSql = "CREATE TABLE LinkedAccounts " _
                    & "(AutoID AUTOINCREMENT, PRIMARY KEY (AutoID), " _
                    & "AccountNumber VARCHAR(15), AccountName VARCHAR(50), Linked BIT DEFAULT False, " _
                    & "LinkedWith VARCHAR(15), Tag VARCHAR(15))"
            OleDbCommandNewYear.CommandText = strSql
            OleDbCommandNewYear.ExecuteNonQuery()

RecopyDatafromTemptable:
            strSql = "INSERT INTO LinkedAccounts (AccountNumber, AccountName, Linked, LinkedWith, Tag) " _
                & "SELECT AccountNumber, AccountName, Linked, LinkedWith, Tag " _
                & "FROM tempLinkedAccounts ORDER BY AccountNumber"
            OleDbCommandNewYear.CommandText = strSql
            OleDbCommandNewYear.ExecuteNonQuery()

DeleteTempTable:
            strSql = "DROP TABLE tempLinkedAccounts"
            OleDbCommandNewYear.CommandText = strSql
            OleDbCommandNewYear.ExecuteNonQuery()

        Catch ex As Exception
        Finally
            OleDbConnectionNewYear.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates an empty SystemInfo table in the new-year database, connected with strConnPW.
    ''' </summary>
    Private Sub CreateTableSystemInfo()
        'SystemInfo-Tabelle Neu Anlegen ****************************************************
        Try
            OleDbConnectionNewYear.ConnectionString = strConnPW
            Dim SqlTextTableSystemInfo As String

            ' An Open failure is only shown. The CREATE TABLE below then fails and is reported and
            ' rethrown by the outer handler.
            Try
                If OleDbConnectionNewYear.State = ConnectionState.Closed Then
                    OleDbConnectionNewYear.Open()
                End If
            Catch exp As System.Exception
                MsgBox("'CreateTableSystemInfo' failed!" & vbLf & vbLf & exp.Message)
            End Try

            SqlTextTableSystemInfo = "CREATE TABLE SystemInfo (" _
                  & "ID AUTOINCREMENT, " _
                  & "PRIMARY KEY (ID), " _
                  & "SystemName VARCHAR(50), " _
                  & "PeriodStartDate DATE, " _
                  & "PeriodEndDate DATE, " _
                  & "NextSystemName VARCHAR(50), " _
                  & "NextPeriodStartDate DATE, " _
                  & "NextPeriodEndDate DATE, " _
                  & "SystemInUse BIT, " _
                  & "Posting BIT, " _
                  & "ChartInUse BIT, " _
                  & "ChartError BIT, " _
                  & "ClientNumber LONG, " _
                  & "ClientName VARCHAR(50), " _
                  & "TagA BIT, " _
                  & "TagB BIT, " _
                  & "TagC VARCHAR(50), " _
                  & "TagD VARCHAR(50), " _
                  & "TagDate1 DATE, TagDate2 DATE)"
            OleDbCommandNewYear.CommandText = SqlTextTableSystemInfo
            OleDbCommandNewYear.ExecuteNonQuery()

        Catch exp As System.Exception
            MsgBox("'SQLCreateSysInfo' failed!" & vbLf & exp.Message)
            ' Rethrows after the message so the caller also sees the failure.
            Throw
        Finally
            OleDbConnectionNewYear.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts the new system's name and period into SystemInfo in the new database; the table must
    ''' already exist.
    ''' </summary>
    Private Sub SetSystemInfo()
        Dim SystemName As Object = String.Empty
        SystemName = TextBoxSystemName.Text
        Dim PeriodStartDate, PeriodEndDate As Date
        Dim SqlTextDates, SqlTextStartDate, SqlTextEndDate As String
        PeriodStartDate = DateTimePickerFrom.Value
        PeriodEndDate = DateTimePickerTo.Value

        ' The date strings from getDatStr go into the SQL unquoted, next to the quoted name.
        SqlTextStartDate = getDatStr(PeriodStartDate)
        SqlTextEndDate = getDatStr(PeriodEndDate)

        Try
            OleDbConnectionNewYear.ConnectionString = strConnPW
            If OleDbConnectionNewYear.State = ConnectionState.Closed Then
                OleDbConnectionNewYear.Open()
            End If

            ' Apostrophes in the name are doubled so the SQL literal stays intact. For example,
            ' Year's End becomes 'Year''s End'.
            SqlTextDates = "INSERT INTO SystemInfo (SystemName, PeriodStartDate, PeriodEndDate) VALUES(" _
                             & "'" & Replace(CStr(SystemName), "'", "''") & "', " & SqlTextStartDate & ", " & SqlTextEndDate & ")"

            'Write into SystemInfo
            OleDbCommandNewYear.CommandText = SqlTextDates
            OleDbCommandNewYear.ExecuteNonQuery()

        Catch exp As System.Exception
            ' The connection is closed here and again in Finally. Closing an already closed
            ' OleDbConnection does nothing.
            OleDbConnectionNewYear.Close()
            MsgBox("'SetSystemInfo' in new system failed!" & vbLf & vbLf & exp.Message)
            ' Rethrown after the message, so the caller sees the failure.
            Throw
        Finally
            OleDbConnectionNewYear.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the new system's name and period into the Next... columns of the old-year SystemInfo
    ''' row. It uses whatever connection string the old-year connection already has.
    ''' </summary>
    Private Sub SetNextSystemInfoInOldYear()
        Dim SystemName As Object = String.Empty
        SystemName = TextBoxSystemName.Text
        Dim PeriodStartDate, PeriodEndDate As Date
        Dim SqlTextDates, SqlTextStartDate, SqlTextEndDate As String
        PeriodStartDate = DateTimePickerFrom.Value
        PeriodEndDate = DateTimePickerTo.Value

        SqlTextStartDate = getDatStr(PeriodStartDate)
        SqlTextEndDate = getDatStr(PeriodEndDate)

        Try
            ' Errors here and in the UPDATE are only shown, never rethrown.
            If OleDbConnectionOldYear.State = ConnectionState.Closed Then
                OleDbConnectionOldYear.Open()
            End If

            '*** Write NextSystemInfo into Systeminfo(old year) ***
            SqlTextDates = "UPDATE SystemInfo SET NextSystemName = '" & Replace(CStr(SystemName), "'", "''") & "'" _
                        & ", NextPeriodStartDate = " & SqlTextStartDate _
                        & ", NextPeriodEndDate = " & SqlTextEndDate _
                        & " WHERE ID = 1"

            ' Only the row with ID = 1 is updated. If no such row exists, nothing changes and no
            ' error is raised.
            OleDbCommandOldYear.CommandText = SqlTextDates
            OleDbCommandOldYear.ExecuteNonQuery()

        Catch exp As System.Exception
            MsgBox("'SetSystemInfo' in previous year system failed!" & vbLf & vbLf & exp.Message)
        Finally
            OleDbConnectionOldYear.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the cost-centre numbers from the new-year database, then copies each matching CC table
    ''' from the old-year database into the file at My.Settings.DBPathAndName.
    ''' </summary>
    Private Sub CloneAllCCAccounts()
        Dim DataSetCCAcc As New DataSetCostCenters
        DataSetCCAcc.Clear()
        Dim DataTableCC As DataTable = DataSetCCAcc.CostCenters
        Dim AdapterCostCenters As New OleDb.OleDbDataAdapter("SELECT CCNumber FROM CostCenters WHERE CCNumber <>''", OleDbConnectionNewYear)

        Try
            If OleDbConnectionNewYear.State = ConnectionState.Closed Then
                OleDbConnectionNewYear.Open()
            End If

            ' A failed read is only shown. The table then stays empty and the loop below copies
            ' nothing.
            AdapterCostCenters.Fill(DataSetCCAcc.CostCenters)

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbConnectionNewYear.Close()
        End Try

        Dim NewYearDBPath As String = My.Settings.DBPathAndName
        Dim CCnm As String = String.Empty

        Try
            If OleDbConnectionOldYear.State = ConnectionState.Closed Then
                OleDbConnectionOldYear.Open()
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

        ' A failure on one cost centre is shown and the loop continues with the next.
        For Each row As DataRow In DataTableCC.Rows
            CCnm = row(2).ToString
            ' Empty numbers are skipped, since they would give the bare table name CC.
            If CCnm <> String.Empty Then
                Try
                    ' The target table name is CC plus the number, so number 100 copies CC100 into
                    ' CC100. Every copied row gets Tag set to 'HD'.
                    Dim strSqlCCTable As String = "SELECT AutoID, TransDate, AccountNumber, AccountName, Debit, Credit, 'HD' AS Tag INTO CC" _
                        & CCnm & " IN '" & NewYearDBPath & "' 'Access' FROM CC" & CCnm

                    OleDbCommandOldYear.CommandText = strSqlCCTable
                    OleDbCommandOldYear.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Next

        ' Closed outside a Finally, after the loop has handled all per-row errors.
        OleDbConnectionOldYear.Close()

        DataSetCCAcc.Dispose()

    End Sub

    ''' <summary>
    ''' Registers the new system in SystemMetaData.mdb under the client of the current system.
    ''' </summary>
    Private Sub SetClientName()
        Dim ClientName As String
        Dim SystemName As String

        ' The current system's name comes from the main form label; the new name comes from
        ' TextBoxSystemName.
        SystemName = Trim(FORM_MAIN.LabelAccSystem.Text.ToString)
        ClientName = Trim(TextBoxSystemName.Text.ToString)

        Dim dbPathandName As String

        dbPathandName = My.Settings.SelectedDBPath & "\" & "SystemMetaData.mdb"

        ' Also stores the built connection string in My.Settings for other code that reads it.
        My.Settings.strConnMetaDataMDB = BuildMetaDataMDBConnectionString(dbPathandName)

        OleDbConnectionMetaData.ConnectionString = My.Settings.strConnMetaDataMDB

        ' Any error in this block is swallowed without a message.
        Try
            OleDbConnectionMetaData.Open()

            'Get ClientNumber
            Dim strGetClientNumberQry As String
            strGetClientNumberQry = "SELECT ClientNumber FROM ClientSystems WHERE SystemName = '" & Replace(SystemName, "'", "''") & "'"
            OleDbCommandMetaData.CommandText = strGetClientNumberQry
            Dim ClientNumber As Integer = 0
            Try
                ' If no row matches, ExecuteScalar returns Nothing and CInt gives 0. A DBNull
                ' value throws, is ignored, and also leaves 0.
                ClientNumber = CInt(OleDbCommandMetaData.ExecuteScalar)
            Catch ex As Exception
            End Try

            Dim LastClientNumber As String
            LastClientNumber = String.Empty
            ' For an Integer this is a test against 0, so a missing or zero client number skips
            ' the insert.
            If ClientNumber <> Nothing Then
                ' Get LastClientNumber
                Dim strGetLastClientNmQry As String
                ' Despite the variable name, the value read here is the client's name.
                strGetLastClientNmQry = "SELECT ClientName FROM Clients WHERE ClientNumber = " & ClientNumber
                OleDbCommandMetaData.CommandText = strGetLastClientNmQry
                LastClientNumber = CStr(OleDbCommandMetaData.ExecuteScalar)

                'First use
                Dim strGetFirstClientDataQry As String

                ' Adds a ClientSystems row that links the client's number and name to the new
                ' system name.
                strGetFirstClientDataQry = "INSERT INTO ClientSystems (ClientNumber, ClientName, SystemName)" _
                & " VALUES (" & ClientNumber & ", '" & Replace(LastClientNumber, "'", "''") & "', '" & Replace(ClientName, "'", "''") & "')"
                OleDbCommandMetaData.CommandText = strGetFirstClientDataQry
                OleDbCommandMetaData.ExecuteNonQuery()
            End If

        Catch ex As Exception
        Finally
            OleDbConnectionMetaData.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates an empty JournalTable in the new-year database. Open and CREATE failures are
    ''' reported the same way as in CreateTableSystemInfo, and the CREATE failure is rethrown.
    ''' </summary>
    Private Sub CreateTableJournal()
        'Journal Neu anlegen ************************************************

        Try
            OleDbConnectionNewYear.ConnectionString = strConnPW
            Dim SqlTextTableJournal As String

            Try
                If OleDbConnectionNewYear.State = ConnectionState.Closed Then
                    OleDbConnectionNewYear.Open()
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' Date and Memo are bracketed because they are reserved words in Jet SQL.
            SqlTextTableJournal = "CREATE TABLE JournalTable (" _
                  & "JournalDataID AUTOINCREMENT, " _
                  & "PRIMARY KEY (JournalDataID), " _
                  & "Locked BIT DEFAULT False, " _
                  & "[Date] DATE, " _
                  & "Description VARCHAR(50), " _
                  & "[Memo] VARCHAR(5), " _
                  & "DebitAccount VARCHAR(15), " _
                  & "CreditAccount VARCHAR(15), " _
                  & "Amount DOUBLE DEFAULT 0, " _
                  & "CostCenter VARCHAR(30), " _
                  & "Voucher VARCHAR(20), " _
                  & "FCDebitAmount DOUBLE, " _
                  & "FCCreditAmount DOUBLE, " _
                  & "FCRate DOUBLE, " _
                  & "FCSymbol VARCHAR(5), " _
                  & "MemoText VARCHAR(255), " _
                  & "PostedBy VARCHAR(50), " _
                  & "Tag VARCHAR(15), " _
                  & "TagA VARCHAR(15), " _
                  & "TagB VARCHAR(15), " _
                  & "TagDate DATE)"

            OleDbCommandNewYear.CommandText = SqlTextTableJournal
            OleDbCommandNewYear.ExecuteNonQuery()

        Catch exp As System.Exception
            MsgBox("'CreateTableJournal' failed!" & vbLf & exp.Message)
            Throw
        Finally
            OleDbConnectionNewYear.Close()
        End Try

    End Sub

End Class
