' Keeps per-account ledger tables (named "AC" plus the account number) and per-cost-center tables
' (named "CC" plus the cost center number) in step when a financial year is closed, and reads
' profit totals from the old- and new-year databases. UpdateRunningBalance rewrites each row's
' Balance and, for foreign-currency accounts, FCBalance as a cumulative sum.
' UpdateCostCenterAccounts rebuilds each new-year cost center table from three sources: it saves
' the rows tagged 'CD', drops and recreates the table, copies all old-year rows in as 'HD' through
' CopyOldCCDataToNewYear, and then inserts the saved 'CD' rows again. The routines share the
' OleDbConnectionOldYear/NewYear connections and their command objects, and several of them close
' a connection when they finish. Amounts and dates are written into SQL text through getBetragStr
' and getDatStr, so literals have the same shape whatever the current culture is.
Partial Public Class DialogCloseOpenBooks
    Inherits System.Windows.Forms.Form

#Region "update running balances"

    ''' <summary>
    ''' For each AutoID from the table's minimum to its maximum, sums Debit - Credit over every row
    ''' with AutoID from 1 up to the current one and stores that sum in the current row's Balance.
    ''' For example, rows 1 (Debit 100) and 2 (Credit 30) get 100 and 70. Any exception shows one
    ''' message box and skips the rest of this account, including the foreign-currency pass.
    ''' </summary>
    Private Sub UpdateRunningBalance(ByVal CurrentAccNumber As String)

        Try
            SQLMinID = "SELECT MIN(AutoID) FROM AC" & CurrentAccNumber
            OleDbCommandNewYear.CommandText = SQLMinID
            RowIDMin = OleDbCommandNewYear.ExecuteScalar

            SQLMaxID = "SELECT MAX(AutoID) FROM AC" & CurrentAccNumber
            OleDbCommandNewYear.CommandText = SQLMaxID
            RowIDMax = OleDbCommandNewYear.ExecuteScalar

            ' An AutoID with no row still runs the sum, but its UPDATE then matches no row. Every
            ' id therefore costs two statements, and each sum reads all earlier rows.
            For RowIDCurrent = RowIDMin To RowIDMax

                SQLAccBal = "SELECT SUM(Debit - Credit) FROM AC" & CurrentAccNumber & " WHERE AutoID BETWEEN 1 AND " & RowIDCurrent
                OleDbCommandNewYear.CommandText = SQLAccBal
                dblCurrRowBalance = OleDbCommandNewYear.ExecuteScalar

                ' Formatting with en-US gives a dot decimal separator, e.g. 70 becomes "70.00", so
                ' the number can be placed unquoted in the UPDATE text even under a German UI
                ' culture.
                strCurrRowBalance = getBetragStr(dblCurrRowBalance)
                SQLUpdateBal = "UPDATE AC" & CurrentAccNumber & " SET Balance = " & strCurrRowBalance & " WHERE AutoID = " & RowIDCurrent

                OleDbCommandNewYear.CommandText = SQLUpdateBal
                OleDbCommandNewYear.ExecuteNonQuery()

            Next

            ' Runs the same cumulative pass over FCDebit - FCCredit into FCBalance, but only for
            ' accounts listed in the foreign-currency table. It reuses the AutoID range found
            ' above.
            If IsForeignCurrencyAccount(CurrentAccNumber) Then

                For RowIDCurrent = RowIDMin To RowIDMax

                    SQLFCAccBal = "SELECT SUM(FCDebit - FCCredit) FROM AC" & CurrentAccNumber & " WHERE AutoID BETWEEN 1 AND " & RowIDCurrent
                    OleDbCommandNewYear.CommandText = SQLFCAccBal
                    dblCurrFCRowBalance = OleDbCommandNewYear.ExecuteScalar

                    strCurrFCRowBalance = getBetragStr(dblCurrFCRowBalance)
                    SQLUpdateFCBal = "UPDATE AC" & CurrentAccNumber & " SET FCBalance = " & strCurrFCRowBalance & " WHERE AutoID = " & RowIDCurrent

                    OleDbCommandNewYear.CommandText = SQLUpdateFCBal
                    OleDbCommandNewYear.ExecuteNonQuery()

                Next
            End If

        Catch ex As Exception
            MsgBox("'UpdateRunningBalance' failed!" & vbLf & vbLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Scans every row of the ForCurAccounts table and compares column index 2 as text with the
    ''' account number. The first match returns True; an empty table or no match returns False.
    ''' </summary>
    Private Function IsForeignCurrencyAccount(ByVal CurrentAccNumber As String) As Boolean
        Dim ReturnValue As Boolean = False

        For Each dr As DataRow In dsForCurAccounts.Tables("ForCurAccounts").Rows
            If dr.Item(2).ToString = CurrentAccNumber Then
                ReturnValue = True
                Exit For
            End If
        Next

        Return ReturnValue
    End Function

#End Region

#Region "calculations for the profit and loss account"

#End Region

    ''' <summary>
    ''' Loads the whole old-year chart of accounts. For each selected account it adds that account's
    ''' Credit - Debit total, so accounts totalling 500 and -120 give 380. The old-year connection
    ''' is closed afterwards.
    ''' </summary>
    Private Function OldYearIncomeProfit()

        Dim IncomeProfitAccNumber, IncomeProfitAccClassID As String
        Dim dblIncomeCreditBalance As Double = 0
        Dim dblIncomeProfitBalance As Double = 0

        'open the connection to old year
        Try
            If OleDbConnectionOldYear.State = ConnectionState.Closed Then OleDbConnectionOldYear.Open()
        Catch ex As Exception
            MsgBox(ex.Message & vbLf & vbLf & "Open connection to old year failed!")
        End Try

        'get the account classes 3 with 4 and 5 form the chart of accounts
        'and sum up tha balances
        Dim dsIncomeProfit As New DataSet
        Dim dtTable1 As DataTable = dsIncomeProfit.Tables("Table1")
        dsIncomeProfit.Clear()
        Dim SQLGetIncomeProfit As String = "SELECT * FROM TableChartAccounts WHERE AccountNumber <>''"
        Dim oleDataAdapterIncomeProfit As New OleDb.OleDbDataAdapter(SQLGetIncomeProfit, OleDbConnectionOldYear)
        oleDataAdapterIncomeProfit.Fill(dsIncomeProfit, "Table1")

        Dim strAccount As String
        strAccount = String.Empty
        For Each dr As DataRow In dsIncomeProfit.Tables("Table1").Rows
            IncomeProfitAccNumber = dr.Item(4).ToString
            IncomeProfitAccClassID = dr.Item(9).ToString
            ' Both columns hold text here, so Visual Basic converts them to numbers for these
            ' comparisons. Column index 2 then supplies the account number used in the table name.
            If IncomeProfitAccNumber = 3 And (IncomeProfitAccClassID = 4 Or IncomeProfitAccClassID = 5) Then
                strAccount = dr.Item(2).ToString

                Try
                    Dim SQLGetBalance As String = "SELECT SUM(Credit - Debit) FROM AC" & strAccount

                    OleDbCommandOldYear.CommandText = SQLGetBalance

                    dblIncomeCreditBalance = OleDbCommandOldYear.ExecuteScalar
                Catch ex As Exception
                    ' A missing AC table, or an empty one whose SUM is DBNull and cannot be
                    ' assigned to a Double, counts as 0 and does not stop the loop.
                    dblIncomeCreditBalance = 0
                End Try

                dblIncomeProfitBalance += dblIncomeCreditBalance

            End If

        Next

        OleDbConnectionOldYear.Close()

        OldYearIncomeProfit = dblIncomeProfitBalance

    End Function

    ''' <summary>
    ''' Points the old-year connection at strConnPW, finds the account with class 80 and level 3,
    ''' and returns its Credit - Debit total. Format uses the current culture, so 1234.5 becomes
    ''' "1234.50" or "1234,50", unlike getBetragStr.
    ''' </summary>
    Private Function GetPLAccountBalance()

        strConnOldYear = strConnPW
        OleDbConnectionOldYear.ConnectionString = strConnOldYear

        Try
            If OleDbConnectionOldYear.State = ConnectionState.Closed Then OleDbConnectionOldYear.Open()

            Try
                Dim SQLGetOpenBalAcc As String = "SELECT AccountNumber FROM TableChartAccounts WHERE AccountClassID = '80' AND AccountLevel = '3'"

                OleDbCommandOldYear.CommandText = SQLGetOpenBalAcc

                ' If this lookup fails, the error is swallowed and ProfitLossAccNumber keeps
                ' whatever value it held before.
                ProfitLossAccNumber = OleDbCommandOldYear.ExecuteScalar
            Catch ex As Exception

            End Try

            Try
                Dim SQLGetBalance As String = "SELECT SUM(Credit - Debit) FROM AC" & ProfitLossAccNumber

                OleDbCommandOldYear.CommandText = SQLGetBalance

                dblProfitLossAccBalance = OleDbCommandOldYear.ExecuteScalar

            Catch ex As Exception
                ' A failing or empty sum gives 0. The Finally closes the connection on every path.
                dblProfitLossAccBalance = 0
            End Try
        Catch ex As Exception
        Finally
            OleDbConnectionOldYear.Close()
        End Try

        GetPLAccountBalance = Format(dblProfitLossAccBalance, "F2")

    End Function

#Region "update cost centers"

    ''' <summary>
    ''' The new-year cost center list drives the loop. The old-year connection is opened here
    ''' because CopyOldCCDataToNewYear reads through it and does not open it itself.
    ''' </summary>
    Private Sub UpdateCostCenterAccounts()

        OleDbConnectionNewYear.ConnectionString = strConnPW

        Try
            If OleDbConnectionOldYear.State = ConnectionState.Closed Then OleDbConnectionOldYear.Open()
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

        Try
            If OleDbConnectionNewYear.State = ConnectionState.Closed Then OleDbConnectionNewYear.Open()
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

        Dim dsCostCenters As New DataSetCostCenters
        dsCostCenters.Clear()
        Dim dtCostCenters As DataTable = dsCostCenters.CostCenters
        Dim OleDbDataAdapterCC As New OleDb.OleDbDataAdapter("SELECT CCNumber FROM CostCenters WHERE CCNumber <>''", OleDbConnectionNewYear)
        OleDbDataAdapterCC.Fill(dsCostCenters.CostCenters)

        Dim OleDbCommandQuery As New OleDb.OleDbCommand
        OleDbCommandQuery.CommandText = String.Empty
        OleDbCommandQuery.Connection = OleDbConnectionNewYear

        Dim OleDbDataAdapterQueryCC As New OleDb.OleDbDataAdapter
        OleDbDataAdapterQueryCC.SelectCommand = OleDbCommandQuery

        Dim dsQueryCC As New DataSet

        Dim OleDbCommandText As String = My.Settings.DBPathAndName

        Dim CCNumber, AccNumberCD, SQLInsertCD, strDebit, strCredit, SQLCreateCD As String
        Dim dblDebit, dblCredit As Double

        Dim strCDDat As String
        Dim DatCD As Date

        CCNumber = String.Empty

        For Each drCostCenters As DataRow In dtCostCenters.Rows

            ' The number comes from column index 2 of the typed CostCenters table, not from the
            ' position of the selected column.
            CCNumber = drCostCenters.Item(2).ToString

            If CCNumber <> String.Empty Then

                'get the cost center's CD trans
                'this will fail if the trans table does not exist

                dsQueryCC.Clear()

                ' The 'CD' rows are read before the table is dropped, because they exist only in
                ' the new-year table. Clearing dsQueryCC first stops the previous cost center's
                ' rows from being reinserted here.
                OleDbCommandQuery.CommandText = "SELECT TransDate, AccountNumber, Debit, Credit FROM CC" & CCNumber & " WHERE Tag = 'CD' "
                OleDbDataAdapterQueryCC.SelectCommand = OleDbCommandQuery
                Try
                    OleDbDataAdapterQueryCC.Fill(dsQueryCC, "CDTable")
                Catch ex As Exception
                    ' When the CC table is missing, an empty CDTable is added so that the reinsert
                    ' loop below finds the table and simply has no rows to process.
                    If Not dsQueryCC.Tables.Contains("CDTable") Then dsQueryCC.Tables.Add("CDTable")
                End Try

                'delete an existing table
                Try
                    ' Dropping is best effort: a table that does not exist raises an error, which
                    ' is ignored.
                    Dim SQLDeleteTable As String = "DROP TABLE CC" & CCNumber
                    OleDbCommandNewYear.CommandText = SQLDeleteTable
                    OleDbCommandNewYear.ExecuteNonQuery()
                Catch ex As Exception
                End Try

                'create a table
                SQLCreateCD = "CREATE TABLE CC" & CCNumber & " (AutoID AUTOINCREMENT, PRIMARY KEY (AutoID), TransDate DATE, AccountNumber VARCHAR(10), AccountName VARCHAR(10), Debit DOUBLE DEFAULT 0, Credit DOUBLE DEFAULT 0, Tag VARCHAR(15))"
                OleDbCommandNewYear.CommandText = SQLCreateCD
                ' Unlike the other steps, this one is not wrapped in Try, so a failed CREATE ends
                ' the whole sub and leaves the remaining cost centers untouched.
                OleDbCommandNewYear.ExecuteNonQuery()

                'copy oped balances
                Try
                    ' An OleDbException derives from ExternalException, so a missing old-year
                    ' table lands in the first Catch. It is reported as a new cost center, in
                    ' German or English depending on the main form's language.
                    CopyOldCCDataToNewYear(CCNumber)
                Catch ex As Runtime.InteropServices.ExternalException
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-US"
                            MessageBox.Show("Cost Center '" & CCNumber & "' did not exist in the closed financial year.", "New Cost Center '" & CCNumber & "' found in the new financial year", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case "de", "de-DE"
                            MessageBox.Show("Kostenstelle '" & CCNumber & "' war im abgeschlossenen Finanzjahr noch nicht vorhanden.", "Neue Kostenstelle '" & CCNumber & "' im neuen Finanzjahr gefunden", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case Else
                            MessageBox.Show("Cost Center '" & CCNumber & "' did not exist in the closed financial year.", "New Cost Center '" & CCNumber & "' found in the new financial year", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Select
                Catch ex As Exception
                    MsgBox(ex.Message & vbLf & "SQLInsertHD failed!")
                End Try

                'enter opening balances
                For Each dr As DataRow In dsQueryCC.Tables("CDTable").Rows
                    ' Saved 'CD' rows go in after the copied 'HD' rows, so they get higher
                    ' AutoIDs. Rows with an empty account number are dropped.
                    If dr.Item(1).ToString <> String.Empty Then
                        DatCD = CDate(dr.Item(0).ToString)
                        strCDDat = getDatStr(DatCD)
                        AccNumberCD = dr.Item(1).ToString
                        dblDebit = CDbl(dr.Item(2).ToString)
                        dblCredit = CDbl(dr.Item(3).ToString)
                        strDebit = getBetragStr(dblDebit)
                        strCredit = getBetragStr(dblCredit)

                        Try
                            SQLInsertCD = "INSERT INTO CC" & CCNumber & " (TransDate, AccountNumber, Debit, Credit, Tag) VALUES (" & strCDDat & ", '" & AccNumberCD.Replace("'", "''") & "', " & strDebit & ", " & strCredit & ", 'CD')"
                            ' OleDbCommandQuery is bound to the new-year connection, so these
                            ' inserts target the freshly created table.
                            OleDbCommandQuery.CommandText = SQLInsertCD
                            OleDbCommandQuery.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message & vbLf & vbLf & "'SQLInsertCD' failed!")
                        End Try

                    End If

                Next

            End If

        Next

        dsCostCenters.Dispose()
        dsQueryCC.Dispose()

    End Sub

    ''' <summary>
    ''' Copies every old-year row of the cost center, whatever its tag, into the new-year table
    ''' under the tag 'HD'. If the old table is missing, Fill throws and the caller handles it. A
    ''' failed insert is reported and the loop moves on to the next row.
    ''' </summary>
    Private Sub CopyOldCCDataToNewYear(ByVal CCNumber As String)

        Dim OleDbCommandQuery As New OleDb.OleDbCommand
        OleDbCommandQuery.CommandText = "SELECT TransDate, AccountNumber, Debit, Credit FROM CC" & CCNumber
        OleDbCommandQuery.Connection = OleDbConnectionOldYear

        Dim OleDbDataAdapterQueryHD As New OleDb.OleDbDataAdapter
        OleDbDataAdapterQueryHD.SelectCommand = OleDbCommandQuery

        Dim dsQueryHD As New DataSet
        dsQueryHD.Clear()
        OleDbDataAdapterQueryHD.SelectCommand = OleDbCommandQuery
        OleDbDataAdapterQueryHD.Fill(dsQueryHD, "HDTable")

        Dim dblCredit, dblDebit As Double
        Dim AccNumberHD, strCredit, strDebit, strHDDat, SQLInsertHD As String
        Dim datHD As Date

        For Each dr As DataRow In dsQueryHD.Tables("HDTable").Rows
            If dr.Item(1).ToString <> String.Empty Then
                datHD = CDate(dr.Item(0).ToString)
                strHDDat = getDatStr(datHD)
                AccNumberHD = dr.Item(1).ToString
                dblDebit = CDbl(dr.Item(2).ToString)
                dblCredit = CDbl(dr.Item(3).ToString)
                strDebit = getBetragStr(dblDebit)
                strCredit = getBetragStr(dblCredit)

                Try
                    ' Doubling apostrophes keeps an account number containing ' from ending the
                    ' quoted string. The amounts and the date are already formatted as literals.
                    SQLInsertHD = "INSERT INTO CC" & CCNumber & " (TransDate, AccountNumber, Debit, Credit, Tag) VALUES (" & strHDDat & ", '" & AccNumberHD.Replace("'", "''") & "', " & strDebit & ", " & strCredit & ", 'HD')"
                    OleDbCommandNewYear.CommandText = SQLInsertHD
                    OleDbCommandNewYear.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message & vbLf & vbLf & "'SQLInsertHD' failed!")
                End Try

            End If

        Next

    End Sub

    ''' <summary>
    ''' Finds the new-year account with class 70 and level 3 and returns its Credit - Debit total.
    ''' If the lookup fails, the sum query names the bare table "AC", and any failure there yields
    ''' 0.
    ''' </summary>
    Private Function NewYearOpenBalanceProfit()

        Dim OpenBalAccNum As String = String.Empty

        'set up the open balance account

        Dim dblOpenBalanceProfit As Double = 0

        Try
            If OleDbConnectionNewYear.State = ConnectionState.Closed Then OleDbConnectionNewYear.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try

            Dim SQLGetOpenBalAcc As String = "SELECT AccountNumber FROM TableChartAccounts WHERE AccountClassID = '70' AND AccountLevel = '3'"

            OleDbCommandNewYear.CommandText = SQLGetOpenBalAcc

            OpenBalAccNum = OleDbCommandNewYear.ExecuteScalar

        Catch ex As Exception
            MsgBox("'SQLGetOpenBalAcc' failed!" & vbLf & ex.Message)
        End Try

        Try

            Dim SQLGetCostCenter As String = "SELECT SUM(Credit - Debit) FROM AC" & OpenBalAccNum

            OleDbCommandNewYear.CommandText = SQLGetCostCenter

            dblOpenBalanceProfit = OleDbCommandNewYear.ExecuteScalar
        Catch ex As Exception
            dblOpenBalanceProfit = 0
        Finally
            OleDbConnectionNewYear.Close()
        End Try

        ' The Finally has already closed the connection; calling Close again on a closed
        ' OleDbConnection has no effect.
        OleDbConnectionNewYear.Close()

        NewYearOpenBalanceProfit = dblOpenBalanceProfit

    End Function

#End Region

    ''' <summary>
    ''' Always uses two decimals, a dot separator and no grouping, e.g. 1234.567 becomes "1234.57",
    ''' so the text can be used directly as a numeric SQL literal.
    ''' </summary>
    Public Function getBetragStr(ByVal Betrag As Double) As String

        getBetragStr = Betrag.ToString("F2", New System.Globalization.CultureInfo("en-US"))

    End Function

    ''' <summary>
    ''' Produces an en-US short date (month first) wrapped in # characters, the date-literal form
    ''' used in this SQL, so day and month are not swapped under other cultures.
    ''' </summary>
    Private Function getDatStr(ByVal dat As Date) As String

        getDatStr = "#" & dat.ToString("d", New System.Globalization.CultureInfo("en-US")) & "#"

    End Function

End Class
