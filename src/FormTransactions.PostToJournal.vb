' Posts each row of the transactions grid as a double-entry booking: one journal row, one debit
' row in the debit account's AC table and one credit row in the credit account's AC table.
' POSTAllToJOURNAL drives this row by row. For each row it may call AccountTableCleanUp on a
' back-dated account, then calls SetAccountBalance for both accounts and PostToCostCenter when a
' cost center is set. After the loop, UpdateProfitLossAccount writes the IncomeProfit total into
' the row tagged '2PL' of the result account. All methods share OleDbConnection1, the single
' OleDbCommand1 (reused by overwriting CommandText) and class-level row-id and balance fields.
Imports System.Data.OleDb

Partial Public Class FormTransactions
    Inherits System.Windows.Forms.Form

    '*** Eingeloggter Benutzer

    ''' <summary>
    ''' Bucht alle Zeilen vom DataGrid per INSERT INTO into die Journaltabelle und die 
    ''' passenden Konten-Tabellen und bereinigt abschließend die zugehörigen Tabellen.
    ''' </summary>
    Private Sub POSTAllToJOURNAL()

        ' Every journal, debit and credit row inserted by this method gets this value in its Tag
        ' column, so all three rows of one booking carry the same tag.
        Const TAG_AD = "3CD"

        UpdateRowID()
        Dim tempStrInputBetrag As String = String.Empty
        Dim strDebitAccTableName As String = String.Empty
        Dim strCreditAccTableName As String = String.Empty
        Dim SQLPostToJournal As String = String.Empty
        Dim tempStrInputFCBetrag As String = String.Empty
        Dim tempStrInputFCBetragC As String = String.Empty
        Dim SQLDebitEntry As String = String.Empty
        Dim SQLCreditEntry As String = String.Empty
        Dim SQLMaxDate As String
        Dim SQLMaxDateC As String
        Dim strMemoText As String
        Dim datMaxDate As Date
        Dim datMaxDateC As Date
        Dim JournalMaxID As Integer
        Dim Description As String
        Dim Memo As String
        Dim Voucher As String
        Dim strCostCenter As String

        Dim strTransDate As String


        'Datenbank Verbindung öffnen
        Try
            ' If opening fails, the error is only shown and the loop still runs; each statement
            ' then fails into its own Catch.
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        For Each GridRow As DataGridViewRow In JournalTableDataGridView.Rows

            Dim datTransDate As Date

            Dim dblBetrag As Double = 0.0
            Dim dblFCBetrag As Double = 0.0
            Dim dblFCBetragC As Double = 0.0

            Dim diffDateDiff As Long
            Dim diffDateDiffC As Long


            ' The grid date becomes the SQL date text from getDatStr. It is inserted unquoted into
            ' every statement and is also the lower bound SetAccountBalance uses for TransDate.
            strTransDate = getDatStr(Convert.ToDateTime(GridRow.Cells(2).Value))
            ' Doubling single quotes lets the text sit inside a single-quoted SQL literal, e.g.
            ' it's becomes it''s; Voucher, cost center and memo text get the same treatment.
            Description = Replace(CStr(GridRow.Cells(3).Value), "'", "''")
            Dim tag As String = GridRow.Cells(4).Value.ToString
            ' Only these four tag values reach the Memo and Memorandum columns; any other cell
            ' value is written as an empty string.
            If tag = "M" Then
                Memo = "M"
            ElseIf tag = "O" Then
                Memo = "O"
            ElseIf tag = "+|" Then
                Memo = "+|"
            ElseIf tag = "|-" Then
                Memo = "|-"
            Else
                Memo = String.Empty
            End If
            ' The account numbers stay plain text for the journal and CounterAcc columns, and go
            ' through AccTableName wherever they name a table.
            strDebitAccTableName = GridRow.Cells(5).Value.ToString
            strCreditAccTableName = GridRow.Cells(6).Value.ToString

            ' The amount passes through Double and Decimal before getBetragStr turns it into the
            ' numeric text placed unquoted in the SQL.
            dblBetrag = CDbl(GridRow.Cells(7).Value)
            tempStrInputBetrag = getBetragStr(CDec(dblBetrag))

            Voucher = Replace(GridRow.Cells(8).Value.ToString, "'", "''")
            strCostCenter = Replace(GridRow.Cells(9).Value.ToString, "'", "''")

            ' The foreign-currency amounts are optional. An empty cell writes the literal 0, cell
            ' 10 feeds the debit side (FCDebitAmount / FCDebit) and cell 11 the credit side
            ' (FCCreditAmount / FCCredit).
            Select Case GridRow.Cells(10).Value.ToString
                Case Is <> String.Empty
                    dblFCBetrag = CDbl(GridRow.Cells(10).Value)
                    tempStrInputFCBetrag = getBetragStr(CDec(dblFCBetrag))
                Case String.Empty
                    tempStrInputFCBetrag = "0"

            End Select

            Select Case GridRow.Cells(11).Value.ToString
                Case Is <> String.Empty
                    dblFCBetragC = CDbl(GridRow.Cells(11).Value)
                    tempStrInputFCBetragC = getBetragStr(CDec(dblFCBetragC))
                Case String.Empty
                    tempStrInputFCBetragC = "0"
            End Select


            strMemoText = Replace(GridRow.Cells(12).Value.ToString, "'", "''")

            ' Each INSERT has its own Try. A failed journal or debit insert is shown and the rest of
            ' the row is skipped, so no ledger gets one side of an entry alone.
            Try
                SQLPostToJournal = "INSERT INTO JournalTable ([Date], " & _
                        "Description, " & _
                        "[Memo], " & _
                        "DebitAccount, " & _
                        "CreditAccount, " & _
                        "Amount, " & _
                        "CostCenter, " & _
                        "Voucher, " & _
                        "FCDebitAmount, " & _
                        "FCCreditAmount, " & _
                        "MemoText, " & _
                        "PostedBy, " & _
                        "Tag" & _
                        ") VALUES (" & _
                        strTransDate & _
                        ", " & "'" & Description & "'" & _
                        ", " & "'" & Memo & "'" & _
                        ", " & "'" & Replace(strDebitAccTableName, "'", "''") & "'" & _
                        ", " & "'" & Replace(strCreditAccTableName, "'", "''") & "'" & _
                        ", " & tempStrInputBetrag & _
                        ", " & "'" & strCostCenter & "'" & _
                        ", " & "'" & Voucher & "'" & _
                        ", " & tempStrInputFCBetrag & _
                        ", " & tempStrInputFCBetragC & _
                        ", " & "'" & strMemoText & "'" & _
                            ", '" & Replace(User, "'", "''") & "'" & _
                            ", '" & TAG_AD & "'" & _
                        ")"

                OleDbCommand1.CommandText = SQLPostToJournal
                OleDbCommand1.ExecuteNonQuery()

            Catch ex As Exception
                MsgBox("'SQLPostToJournal' failed!" & vbLf & ex.Message)
                ' Skips the rest of this row, so no AC rows or balances are written for a booking
                ' that has no journal row.
                Continue For
            End Try

            'Datum des aktuell letzten Eintrags ermitteln
            Try

                'Datum des letzen Saldoeintrags ermitteln
                SQLMaxDate = "SELECT MAX(Transdate) FROM " & AccTableName(strDebitAccTableName)
                ' The latest date is read before this booking's AC rows are inserted, so the
                ' comparison is against entries that already existed.
                OleDbCommand1.CommandText = SQLMaxDate
                ' On an empty table MAX returns DBNull and CDate throws, so the Catch sets a
                ' far-future date. Any earlier booking date then yields a positive day difference
                ' and the cleanup runs.
                datMaxDate = CDate(OleDbCommand1.ExecuteScalar)

            Catch ex As Exception
                datMaxDate = #2100-01-01#
            End Try

            Try
                SQLMaxDateC = "SELECT MAX(Transdate) FROM " & AccTableName(strCreditAccTableName)
                OleDbCommand1.CommandText = SQLMaxDateC
                datMaxDateC = CDate(OleDbCommand1.ExecuteScalar)


            Catch ex As Exception
                datMaxDateC = #2100-01-01#
            End Try


            Try
                ' Read after the journal insert, this is taken as the id that links the debit and
                ' credit rows to the journal row through JournalDataID. If the read fails, the
                ' value left from the previous row (or 0) is used.
                JournalMaxID = CInt(JournalTableTableAdapter.JournalMaxID)
            Catch ex As Exception

            End Try

            Try
                ' Persists the same id in the application settings; a failure here is ignored.
                My.Settings.MaxJournalDataID = JournalMaxID
            Catch ex As Exception

            End Try

            '***************************************************************
            ' BUCHUNG IN DAS JEWEILIGE SOLL KONTO
            '***************************************************************
            ' Loop für die AC Tabellen und dort die entsprechenden Felder füllen (Soll)
            '**********************************************************************

            Try

                ' Debit side: CounterAcc is the credit account, Debit holds the amount, Credit is
                ' 0, FCDebit holds the cell 10 amount and FCCredit is 0.
                Dim DebitEntryParts() As String = {
                    "INSERT INTO ", AccTableName(strDebitAccTableName),
                        " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, " & _
                        "FCDebit, FCCredit, JournalDataID, CCenter, Voucher, Tag) " & _
                        "VALUES (",
                        strTransDate,
                           ", '",
                           Description,
                           "', '",
                           Memo,
                           "', '",
                           Replace(strCreditAccTableName, "'", "''"),
                           "', ",
                           tempStrInputBetrag,
                           ", 0, ",
                           tempStrInputFCBetrag,
                           ", 0, ",
                           CStr(JournalMaxID),
                           ", '",
                           strCostCenter,
                           "', '",
                           Voucher,
                           "', '" & TAG_AD & "')"
                    }


                ' String.Concat joins the array pieces in order, so the values must stay aligned
                ' with the column list above.
                SQLDebitEntry = String.Concat(DebitEntryParts)
                OleDbCommand1.CommandText = SQLDebitEntry
                OleDbCommand1.ExecuteNonQuery()

            Catch ex As Exception
                MsgBox("'SQLDebitEntry' failed!" & vbLf & ex.Message)
                ' When the debit row fails, the credit row is not written either, which keeps the
                ' two ledgers from holding only one side.
                Continue For
            End Try

            Try

                ' Credit side mirrors the debit row: CounterAcc is the debit account, Debit is 0,
                ' Credit holds the amount, FCDebit is 0 and FCCredit holds the cell 11 amount.
                Dim CreditEntryParts() As String = {
                    "INSERT INTO ", AccTableName(strCreditAccTableName),
                    " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, " & _
                    "FCDebit, FCCredit, JournalDataID, CCenter, Voucher, Tag) " & _
                    "VALUES (",
                        strTransDate,
                           ", '",
                           Description,
                           "', '",
                           Memo,
                           "', '",
                           Replace(strDebitAccTableName, "'", "''"),
                           "', 0, ",
                           tempStrInputBetrag,
                           ", 0, ",
                           tempStrInputFCBetragC,
                           ", ",
                           CStr(JournalMaxID),
                           ", '",
                           strCostCenter,
                           "', '",
                           Voucher,
                           "', '" & TAG_AD & "')"
                    }

                SQLCreditEntry = String.Concat(CreditEntryParts)
                OleDbCommand1.CommandText = SQLCreditEntry
                OleDbCommand1.ExecuteNonQuery()

            Catch ex As Exception
                ' No Continue For here, so balances and cost center posting still run after a
                ' failed credit insert.
                MsgBox("'SQLCreditEntry' failed!" & vbLf & ex.Message)
            End Try

            '*****************************************************************************************
            'Bereinigen der ACxxxx Tabellen für das Soll- und Haben-Konto
            '' Datum aus dem Grid ins Date Format konvertieren
            Try
                ' The date is read again as a Date value because strTransDate is SQL text and
                ' cannot feed DateDiff.
                datTransDate = Convert.ToDateTime(GridRow.Cells(2).Value)
            Catch ex As Exception

            End Try

            'Datumsdifferenz
            Try
                ' A positive result means the booking is dated before the latest existing entry. A
                ' booking three days older gives 3; a booking on the same day gives 0.
                diffDateDiff = DateDiff(DateInterval.Day, datTransDate, datMaxDate)
            Catch ex As Exception

            End Try

            ' Cleanup only runs for back-dated bookings; a same-day or later booking goes straight
            ' to balancing.
            If diffDateDiff > 0 Then
                Try
                    AccountTableCleanUp(strDebitAccTableName)
                Catch ex As Exception

                End Try
            End If

            Try
                diffDateDiffC = DateDiff(DateInterval.Day, datTransDate, datMaxDateC)
            Catch ex As Exception

            End Try

            If diffDateDiffC > 0 Then
                Try
                    AccountTableCleanUp(strCreditAccTableName)
                Catch ex As Exception

                End Try
            End If


            ' Both accounts are rebalanced after any cleanup, so the running balances are computed
            ' on the table as cleanup leaves it.
            SetAccountBalance(strDebitAccTableName, strTransDate)
            SetAccountBalance(strCreditAccTableName, strTransDate)

            ' Cost center posting happens only when cell 9 is filled, and receives the raw cell
            ' text rather than the quote-doubled strCostCenter.
            If GridRow.Cells(9).Value.ToString <> String.Empty Then
                ' Buchung auf Kostenstellen vornehmen
                PostToCostCenter(strTransDate, tempStrInputBetrag, strDebitAccTableName, strCreditAccTableName, GridRow.Cells(9).Value.ToString)
            End If

            Try
                ' One progress step per processed grid row; failures in the main form's UI are
                ' ignored so posting goes on.
                FORM_MAIN.ProgressBarPosting.PerformStep()

            Catch ex As Exception

            End Try


            Try
                ' Counts down the remaining rows on the status strip; Refresh repaints it while
                ' the loop still blocks the UI thread.
                intCountDown = intCountDown - 1

                FORM_MAIN.TransNoLabel.Text = "  " & intCountDown.ToString & " . . . "
                FORM_MAIN.StatusStrip1.Refresh()
            Catch ex As Exception

            End Try


        Next


        ' Profit/loss is recomputed once, after every row has been posted, not per row.
        UpdateProfitLossAccount()

        ' Closed here, after UpdateProfitLossAccount, which uses the same open connection.
        OleDbConnection1.Close()


        ' Daten aus dem Grid löschen
        DataSetTransactions.Clear()

        'Add a row to the Grid so the User can enter data
        JournalTableBindingSource.AddNew()
        ' A blank row is added after clearing the dataset so the grid is ready for new input;
        ' CurrentRow below then refers to it.
        JournalTableDataGridView.ClearSelection()

        'Disable the SaveButton
        ButtonPostToJournal.Enabled = False
        ' Posting is disabled until new data is entered.
        ButtonPostToJournal.BackColor = Color.Empty

        ' Update RowID
        UpdateRowID()

        ' Shows the id of the new current row in the id text box.
        JournalDataIDTextBox.Text = JournalTableDataGridView.CurrentRow.Cells(0).Value
        ' Triggers the cancel button's handler to reset the entry line.
        CancelLineButton.PerformClick()

        ' Passes 0 to PostingInProgress after posting has finished.
        PostingInProgress(0)

        Try
            ' Hides the progress controls on the main form; errors there are swallowed so the
            ' method always ends cleanly.
            FORM_MAIN.ProgressBarPosting.Visible = False
            FORM_MAIN.TransNoLabel.Visible = False
            ' den Curser wieder normal darstellen
            FORM_MAIN.PleaseWait(False)
            Me.Cursor = Cursors.Default
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Aktualisiert das hinterlegte Konto Gewinn und Verlust mit der Summe
    ''' aller Erlöse und Aufwände im Kontenplan
    ''' </summary>
    Private Sub UpdateProfitLossAccount()
        'Create or Update Profit/Loss Account Allocation, print out loss/profit
        Dim Createok As Boolean = True
        ' Holds the IncomeProfit total rounded to two decimals.
        Dim AccProfLoss As Double
        ' True when the result account already has a '2PL' row, which is then updated instead of
        ' inserted.
        Dim CreateMan As Boolean
        Dim strIncProf, strResultman, SqlMaxTagID, SqlString As String
        Dim MinID As Integer
        Dim CounterAcc As String = String.Empty
        Dim IncomeProfitText As String = String.Empty
        Dim IncomeLossText As String = String.Empty

        ' Picks the texts written into the result row; any language other than English or German
        ' falls back to the English texts.
        Select Case FORM_MAIN.CurrentLanguage
            Case Is = "en", "en-EN"
                CounterAcc = "Income Acc."
                IncomeProfitText = "Income (Profit)"
                IncomeLossText = "Income (Loss)"

            Case Is = "de", "de-DE"
                CounterAcc = "Erfolgsktn."
                IncomeProfitText = "Jahresergebnis (Gewinn)"
                IncomeLossText = "Jahresergebnis (Verlust)"

            Case Else
                CounterAcc = "Income Acc."
                IncomeProfitText = "Income (Profit)"
                IncomeLossText = "Income (Loss)"
        End Select

        ' Format gives text with two decimals, which is converted back to Double, e.g. 1234.567
        ' becomes 1234.57.
        AccProfLoss = Format((IncomeProfit), "F2")
        strResultman = String.Empty
        MinID = 0
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
        Catch ex As Exception

        End Try

        ' Reads the number of the result account. It is appended after AC without AccTableName, so
        ' the table name is not bracketed here.
        strResultman = "SELECT AccountNumber FROM TableChartAccounts WHERE AccountClassID = '80' AND AccountLevel = '3'"
        OleDbCommand1.CommandText = strResultman
        strResultman = OleDbCommand1.ExecuteScalar()

        MinID = 0
        CreateMan = False
        Try
            SqlMaxTagID = "SELECT MAX(AutoID) FROM AC" & strResultman & " WHERE Tag = '2PL' "
            OleDbCommand1.CommandText = SqlMaxTagID
            ' With no tagged row MAX returns DBNull, assigning it to the Integer throws, and the
            ' Catch leaves MinID at 0, which selects the insert path below.
            MinID = OleDbCommand1.ExecuteScalar()

        Catch ex As Exception
            MinID = 0
        End Try
        If MinID >= 1 Then
            CreateMan = True

        ElseIf MinID = 0 Then
            CreateMan = False

        End If

        strIncProf = String.Empty
        strIncProf = getBetragStr(CDec(AccProfLoss))
        ' Zero counts as profit. A profit is written to Credit and a loss to Debit, each with
        ' Debit and Credit set explicitly.
        Select Case AccProfLoss
            Case Is >= 0D
                If Not CreateMan Then
                    SqlString = "INSERT INTO AC" & strResultman & _
                    " (Description, CounterAcc, Debit, Credit, Tag) " & _
                    "VALUES ('" & IncomeProfitText & "','" & CounterAcc & "' , 0, " & strIncProf & ", '2PL')"
                    OleDbCommand1.CommandText = SqlString
                    OleDbCommand1.ExecuteNonQuery()
                ElseIf CreateMan = Createok Then
                    ' Rewrites every row tagged '2PL', so the result row is replaced on each
                    ' posting rather than added again.
                    SqlString = "UPDATE AC" & strResultman & _
                    " SET Description = '" & IncomeProfitText & "', CounterAcc = '" & CounterAcc & "', Debit = 0 , Credit = " & _
                    strIncProf & " WHERE Tag = '2PL' "
                    OleDbCommand1.CommandText = SqlString
                    OleDbCommand1.ExecuteNonQuery()
                Else

                End If
            Case Is < 0D
                If Not CreateMan Then
                    ' The loss amount is written with a leading minus into Debit, where the profit
                    ' case writes it unsigned into Credit.
                    SqlString = "INSERT INTO AC" & strResultman & _
                   " (Description, CounterAcc, Debit, Credit, Tag) " & _
                   "VALUES ('" & IncomeLossText & "','" & CounterAcc & "' , -" & strIncProf & ", 0, '2PL')"
                    OleDbCommand1.CommandText = SqlString
                    OleDbCommand1.ExecuteNonQuery()
                ElseIf CreateMan = Createok Then
                    SqlString = "UPDATE AC" & strResultman & _
                    " SET Description = '" & IncomeLossText & "', CounterAcc = '" & CounterAcc & "', Debit = -" & _
                    strIncProf & ", Credit = 0 WHERE Tag = '2PL' "
                    OleDbCommand1.CommandText = SqlString
                    OleDbCommand1.ExecuteNonQuery()
                Else

                End If
        End Select

        Try
            ' Cleanup runs before the balance loop so balances are computed on the cleaned table.
            AccountTableCleanUp(strResultman)
        Catch ex As Exception

        End Try

        Try
            ' Unlike SetAccountBalance, this recomputes the result account from AutoID 1 upward,
            ' since the '2PL' row can change on every posting.
            SQLMaxID = "SELECT MAX(AutoID) FROM AC" & strResultman
            OleDbCommand1.CommandText = SQLMaxID
            RowIDMax = OleDbCommand1.ExecuteScalar
            RowIDCurrent = 1
            While RowIDCurrent <= RowIDMax
                'SQL get balance between starting row and current row
                SQLAccBal = "SELECT SUM(Debit - Credit) FROM AC" & strResultman & " WHERE AutoID BETWEEN 1 AND " & RowIDCurrent
                OleDbCommand1.CommandText = SQLAccBal
                dblCurrRowBalance = OleDbCommand1.ExecuteScalar
                strCurrRowBalance = getBetragStr(CDec(dblCurrRowBalance))
                'String for updating balance
                SQLUpdateBal = "UPDATE AC" & strResultman & " SET Balance = " & strCurrRowBalance & " WHERE AutoID = " & RowIDCurrent
                OleDbCommand1.CommandText = SQLUpdateBal
                OleDbCommand1.ExecuteNonQuery()
                RowIDCurrent = RowIDCurrent + 1
            End While
        Catch ex As Exception
            MsgBox("Balance setzen " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Ermittelt Gewinn/Verlust aus allen Konten mit Kategorie Aufwand od. Erlös
    ''' </summary>
    ''' <returns>Summe von Gewinn oder Verlust</returns>
    Private Function IncomeProfit()
        ' Receives each matching account's sum; it is reset to 0 when a query fails.
        Dim AccBalance As Double = 0.0
        Dim AccNo As String
        Dim ClassID As String
        Dim SqlString As String
        Dim CheckClassID As String
        Dim AccDeltaSet As DataSet
        Dim Accdatas As DataTable
        Dim Accdatadapter As OleDbDataAdapter
        Dim dblIncomeProfit As Double = 0.0

        Try
            If OleDbConnection1.State = ConnectionState.Closed Then

                OleDbConnection1.Open()
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbLf & vbLf & "Open connection to old year failed!")
        End Try

        AccDeltaSet = New DataSet
        ' A named table "Table1" in a new DataSet is the target the adapter fills below.
        Accdatas = AccDeltaSet.Tables("Table1")    'Neu
        AccDeltaSet.Clear()    'Neu
        ' Loads every chart-of-accounts row with a non-empty AccountNumber.
        SqlString = "SELECT * FROM TableChartAccounts WHERE AccountNumber <>''"
        Accdatadapter = New OleDbDataAdapter(SqlString, OleDbConnection1)
        Accdatadapter.Fill(AccDeltaSet, "Table1")

        CheckClassID = String.Empty
        For Each Accrow As DataRow In AccDeltaSet.Tables("Table1").Rows
            AccNo = Accrow.Item(4).ToString
            CheckClassID = Accrow.Item(9).ToString
            ' Only rows whose column 4 is 3 and whose column 9 is 4 or 5 are summed; CDbl requires
            ' numeric text in both columns.
            If CDbl(AccNo) = 3 And (CDbl(CheckClassID) = 4 Or CDbl(CheckClassID) = 5) Then
                ' Column 2 of the chart row supplies the suffix of the AC table that is summed.
                ClassID = Accrow.Item(2).ToString
                Try
                    ' Credit - Debit makes credits positive. A table with credits of 500 adds 500
                    ' and one with debits of 200 adds -200, giving 300.
                    SqlString = "SELECT SUM(Credit - Debit) FROM AC" & ClassID

                    OleDbCommand1.CommandText = SqlString
                    AccBalance = OleDbCommand1.ExecuteScalar

                Catch ex As Exception
                    ' An empty table returns DBNull from SUM, the Double assignment throws, and
                    ' the account then counts as 0.
                    AccBalance = 0
                End Try
                dblIncomeProfit = dblIncomeProfit + AccBalance
            End If
        Next

        ' Positive means profit, negative means loss; UpdateProfitLossAccount decides between
        ' profit and loss by this sign.
        Return dblIncomeProfit

    End Function


    ''' <summary>
    ''' Datumsdifferenz von Haupt- und Buchpostenerfassung
    ''' </summary>
    ''' <param name="datTransDate">Datum der Buchung</param>
    ''' <param name="AccMaxDate">Letztes Datum in der Tabelle</param>
    ''' <returns>Ganze Tage die das Buchungsdatum vor dem 
    ''' letztdatierten Eintrag (AccMaxDate) liegt </returns>
    Public Function Datumsdifferenz(ByVal datTransDate As Date, ByVal AccMaxDate As Date)


        Dim lngDateDiff As Long

        ' Days from the booking date to the latest entry date: 2 when the booking is two days
        ' older, negative when it is newer.
        lngDateDiff = DateDiff(DateInterval.Day, datTransDate, AccMaxDate)

        ' Shows the day count in a message box before returning it.
        MsgBox(lngDateDiff)
        Return lngDateDiff

    End Function

    ''' <summary>
    ''' Setzt die Saldowerte in einer AC-Tabelle. Wenn das Buchungsdatum gleich dem
    ''' letzdatierten Eintrag ist, wird nur 1 Saldo gesetzt, wenn das Buchungsdatum älter ist als 
    ''' das letzte Eitragssaldo werden mehrere Salden in die Tabelle eingetragen.
    ''' </summary>
    ''' <param name="AccountTable">Name der AC-Tabelle</param>
    ''' <param name="strTransDate">Buchungsdatum der Buchung in der Form YYYY-MM-DD</param>
    Private Sub SetAccountBalance(ByVal AccountTable As String, ByVal strTransDate As String)

        '*********************************************************************
        ' Erstes und wenn zutreffend weitere Salden eintragen (immer für Soll- und Habenkonto)
        Try
            '** Minimum bestimmen (alle Salden seit dem Buchungsdatum, startend aus dem ersten)
            SQLMinID = "SELECT MIN(AutoID) FROM " & AccTableName(AccountTable) & " WHERE (TransDate >= " & strTransDate & " AND Balance = 0)"
            ' Starts at the first row on or after the booking date whose Balance is still 0. Rows
            ' before it keep their stored balances.
            OleDbCommand1.CommandText = SQLMinID
            RowIDMin = OleDbCommand1.ExecuteScalar()

            '** Maximum bestimmen
            SQLMaxID = "SELECT MAX(AutoID) FROM " & AccTableName(AccountTable)
            OleDbCommand1.CommandText = SQLMaxID
            ' The loop runs up to the highest AutoID, so every row after the start point is
            ' rebalanced, including rows with later dates.
            RowIDMax = OleDbCommand1.ExecuteScalar
            ' Saldierung vom Einstellungsdatum bis zum letzten datierten Eintrag
            RowIDCurrent = RowIDMin

            '*** Schleife: AC-Tabellenzeilen durchlaufen und die Salden eintragen
            While RowIDCurrent <= RowIDMax
                'SQL get balance between starting row and current row
                SQLAccBal = "SELECT SUM(Debit - Credit) FROM " & AccTableName(AccountTable) & " WHERE AutoID BETWEEN 1 AND " & RowIDCurrent
                ' Running balance in AutoID order: rows 1 to 3 with debit 100, credit 40 and debit
                ' 10 get 100, 60 and 70. With a start of 2, only rows 2 and 3 are rewritten.
                OleDbCommand1.CommandText = SQLAccBal
                dblCurrRowBalance = OleDbCommand1.ExecuteScalar
                strCurrRowBalance = getBetragStr(CDec(dblCurrRowBalance))
                'String for updating balance
                SQLUpdateBal = "UPDATE " & AccTableName(AccountTable) & " SET Balance = " & strCurrRowBalance & " WHERE AutoID = " & RowIDCurrent
                OleDbCommand1.CommandText = SQLUpdateBal
                OleDbCommand1.ExecuteNonQuery()
                RowIDCurrent = RowIDCurrent + 1
            End While

            '*********************************************************************************************************************************************
            ' ********* FC FC FC FC FC FC FC FC FC FC FC FC FC FC FC FC FC ************
            If IsForeignCurrencyAccount(AccountTable) Then

                ' Reuses the same AutoID range as the home-currency pass, so both balance columns
                ' cover the same rows.
                RowIDCurrent = RowIDMin

                While RowIDCurrent <= RowIDMax


                    ' Same cumulative sum as above, over FCDebit - FCCredit, written into
                    ' FCBalance.
                    SQLFCAccBal = "SELECT SUM(FCDebit - FCCredit) FROM " & AccTableName(AccountTable) & " WHERE AutoID BETWEEN 1 AND " & RowIDCurrent
                    OleDbCommand1.CommandText = SQLFCAccBal
                    dblCurrFCRowBalance = OleDbCommand1.ExecuteScalar
                    strCurrFCRowBalance = getBetragStr(CDec(dblCurrFCRowBalance))
                    SQLUpdateFCBal = "UPDATE " & AccTableName(AccountTable) & " SET FCBalance = " & strCurrFCRowBalance & " WHERE AutoID = " & RowIDCurrent
                    OleDbCommand1.CommandText = SQLUpdateFCBal
                    OleDbCommand1.ExecuteNonQuery()
                    RowIDCurrent = RowIDCurrent + 1


                End While

            End If

        Catch ex As Exception
            ' Any failure in either pass stops rebalancing this account. Rows already updated keep
            ' their new balance and the rest keep their old one.
            MsgBox("'Sub SetAccountBalance' failed!" & vbLf & vbLf & ex.Message)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Liefert den in eckige Klammern gesetzten Namen der AC-Tabelle eines Kontos.
    ''' </summary>
    ''' <param name="account">Kontonummer</param>
    Private Function AccTableName(ByVal account As String) As String
        ' Brackets the table name and doubles any closing bracket in the account text, e.g. 1000
        ' gives [AC1000] and 10]x gives [AC10]]x].
        Return "[AC" & Replace(account, "]", "]]") & "]"
    End Function

End Class
