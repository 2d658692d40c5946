' Rebuilds the new financial year's opening balance account and rewrites the opening entry of
' every carried-forward account from its closing totals in the old year. The method reads the
' period start date and finds the opening balance account in the chart. It saves that account's
' 3CD rows, then drops and recreates its table. For each level 3 account of class 1, 2, 3 or 80 it
' sums the old-year debits minus credits, writes that amount onto the account's first row and into
' JournalTable, and appends a 1OB counter row to the opening balance account. Afterwards the saved
' 3CD rows are appended again, each with a recomputed running balance, and both connections are
' closed.
Imports System.Data.OleDb

Partial Public Class DialogCloseOpenBooks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and works on shared state: it reads and writes the fields
    ''' strOpeningBalanceDate, BALANCEFORWARD, OpenBalAccBalance, strOpenBalAccBalance and
    ''' SQLUpdateOpenAccBal. OleDbCommand3CDAccType runs its inserts on OleDbConnectionNewYear
    ''' without opening it here, so that connection must already be open when this method is called.
    ''' </summary>
    Private Sub UpdateAccBalancesInNewYear()

        Dim strSQL As String

        ' Old-year closing totals of the current account: Debit minus Credit, and FCDebit minus
        ' FCCredit.
        Dim dblAmount As Double
        Dim dblFCAmount As Double

        ' Text forms of the totals made by getBetragStr; they are spliced straight into the SQL,
        ' so they must be in a form the database reads as a number literal.
        Dim strOldBalance As String
        Dim strOldFCBalance As String
        ' Tag of the first row (AutoID 1) in the account's new-year table; 1OB, 1OBINSERT, 3CD or
        ' empty selects the booking path further down.
        Dim strOldTag As String
        Dim intOldJournalDataID As Integer

        ' Hold one saved 3CD row of the opening balance account while that account is rebuilt; the
        ' row is written back after the account loop.
        Dim strSQLINSERTCDOBTable As String
        Dim OleDbAdapterCDOBTable As OleDbDataAdapter
        Dim dsCDOBAccTable As DataSet
        Dim dblDebitCDOBTable As Double
        Dim dblCreditCDOBTable As Double
        Dim strCCenterCDOBTable As String
        Dim strVoucherCDOBTable As String
        Dim strCounterAccCDOBTable As String
        Dim strMemorandumCDOBTable As String
        Dim strDescCDOBTable As String
        Dim datestrTransDate As Date
        Dim strTransDateCDOBTable As String
        Dim strDebitCDOBTable As String
        Dim strCreditCDOBTable As String
        Dim intJournalDataID As Integer

        ' Written as MemoText on the journal entries this method inserts for 1OBINSERT accounts;
        ' any language code other than the listed English and German ones gets the English text.
        Dim strJournalEntryMemorandum As String = String.Empty

        ' Period start of the new year. Its text form strOpeningBalanceDate is the date of every
        ' opening entry, journal row and JournalTable lookup below.
        Dim dateOpeningBalanceDate As Date

        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                strJournalEntryMemorandum = "Additional Opening Balance figure! This account was created in the previous financial year after the initial year-end closing procedure had been run."
            Case "de", "de-DE"
                strJournalEntryMemorandum = "Nachträglicher EBK Saldovortrag! Dieses Konto wurde im vorhergehenden Geschäftsjahr nachträglich hinzugefügt, nachdem das Geschäftsjahr erstmals abgeschlossen und ein neues Rechnungssystem eröffnet wurde."
            Case Else
                strJournalEntryMemorandum = "Additional Opening Balance figure! This account was created in the previous financial year after the initial year-end closing procedure had been run."
        End Select

        Try
            ' SystemInfo row 1 holds the period start. On failure only a message is shown and the
            ' method carries on, so strOpeningBalanceDate keeps whatever it held before.
            strSQL = "SELECT PeriodStartDate FROM SystemInfo WHERE ID = 1"
            OleDbCommandNewYear.CommandText = strSQL
            dateOpeningBalanceDate = OleDbCommandNewYear.ExecuteScalar()
            ' getDatStr turns the date into the literal spliced into SQL, for example in the WHERE
            ' [Date] = filters on JournalTable.
            strOpeningBalanceDate = getDatStr(dateOpeningBalanceDate)
        Catch ex As Exception
            MsgBox("'SQLGetOpenBalDate' failed!" & vbLf & Err.Description)
        End Try

        Dim intAutoID As Integer

        'Update the database after copying the transactions into the new financial year
        'Update the open balance information in the page view
        ModuleDataSets.LoadModuleDataSetChart1()
        ModuleDataSets.LoadDataSetForCurAccounts()
        ' Number of the opening balance account. It is also the suffix of its table name (AC +
        ' number) and the counter account of every opening entry.
        Dim CLBalAccOldYear As String = String.Empty
        Dim strAccNumber As String
        Dim strAccountLevel As String = String.Empty

        'Get the CLBalAcc for the !newyear
        Dim strAccClassID As String = String.Empty
        Dim rowchart1tbl As DataRow
        Dim intJournalDataIDCDOBTable As Integer

        ' Only rows with level 3 and strAccClassID 70 set CLBalAccOldYear; if several match, the last
        ' one wins. If none match, it stays empty and every statement below addresses a table
        ' named just "AC".
        For Each rowchart1tbl In ModuleDataSets.dsChart1.Tables("Table1").Rows

            ' Chart columns used here and in the second loop: 2 is the account number, 4 the level
            ' and 9 the class ID. The text values are compared with numbers, so VB compares them
            ' numerically.
            strAccountLevel = rowchart1tbl(4).ToString()
            strAccClassID = rowchart1tbl(9).ToString()
            If strAccountLevel = 3 And strAccClassID = 70 Then
                CLBalAccOldYear = rowchart1tbl(2).ToString()
            End If
        Next
        'Adding account 3CD to the data table "AC" + CLBalAccOldYear

        Dim OleDbCommand3CDAccType As New OleDbCommand

        ' The 3CD rows are read before the table is dropped. They are the only rows of the opening
        ' balance account that survive the rebuild, and they are appended back after the account
        ' loop.
        OleDbCommand3CDAccType.CommandText = "SELECT TransDate, Description, Memorandum, CounterAcc, Debit, Credit, JournalDataID, CCenter, Voucher FROM AC" & CLBalAccOldYear & " WHERE Tag = '3CD' "
        OleDbCommand3CDAccType.Connection = OleDbConnectionNewYear

        OleDbAdapterCDOBTable = New OleDbDataAdapter

        OleDbAdapterCDOBTable.SelectCommand = OleDbCommand3CDAccType
        dsCDOBAccTable = New DataSet
        dsCDOBAccTable.Clear()

        'Fill the data in OleDbAdapterCDOBTable into the dataset dsCDOBAccTable
        OleDbAdapterCDOBTable.Fill(dsCDOBAccTable, "CDOBAccTable")

        'Delete table "AC+number" in !NewYear
        Try
            ' Dropping and recreating the table discards every earlier row of the opening balance
            ' account, so the account loop rebuilds its 1OB rows from an empty table with AutoID
            ' starting again. Failures are only reported; if the drop fails, the CREATE below
            ' fails too and later inserts add to the existing rows.
            strSQL = "DROP TABLE AC" & CLBalAccOldYear
            OleDbCommandNewYear.CommandText = strSQL
            OleDbCommandNewYear.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

        Try
            ' Account table layout: Debit, Credit and their FC counterparts default to 0, Balance
            ' holds the running balance written later in this method, and Tag marks the row kind
            ' such as 1OB or 3CD.
            strSQL = "CREATE TABLE AC" & CLBalAccOldYear & "(AutoID AUTOINCREMENT, PRIMARY KEY (AutoID), TransDate DATE, Description VARCHAR(50), " & _
        "Memorandum VARCHAR(3), CounterAcc VARCHAR(15), Debit DOUBLE DEFAULT 0, Credit DOUBLE DEFAULT 0, " & _
        "Balance DOUBLE DEFAULT 0, FCDebit DOUBLE DEFAULT 0, FCCredit DOUBLE DEFAULT 0, " & _
        "FCBalance DOUBLE DEFAULT 0, JournalDataID LONG, CCenter VARCHAR(30), Voucher VARCHAR(20), Tag VARCHAR(15), " & _
        "TagA VARCHAR(15), TagB VARCHAR(15), TagDate DATE)"

            OleDbCommandNewYear.CommandText = strSQL
            OleDbCommandNewYear.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

        Try
            ' Old-year totals are read through OleDbCommandOldYear. The connection is opened only
            ' when it is closed, and it is closed again at the end of the method.
            If OleDbConnectionOldYear.State = ConnectionState.Closed Then OleDbConnectionOldYear.Open()
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

        For Each rowchart1tbl In ModuleDataSets.dsChart1.Tables("Table1").Rows
            strAccNumber = rowchart1tbl(2).ToString()
            strAccountLevel = rowchart1tbl(4).ToString()
            strAccClassID = rowchart1tbl(9).ToString()

            ' Only level 3 accounts with strAccClassID 1, 2, 3 or 80 are carried forward. The opening
            ' balance account itself (strAccClassID 70) is not one of them.
            If strAccountLevel = 3 And (strAccClassID = 1 Or strAccClassID = 2 Or strAccClassID = 3 Or _
                                                        strAccClassID = 80) Then

                strAccNumber = rowchart1tbl(2).ToString()
                strAccClassID = rowchart1tbl(9).ToString()
                Select Case strAccClassID
                    ' The label depends on the account class. Classes 1 to 3 get the opening
                    ' balance text, and class 80 gets the income brought forward text.
                    Case 1, 2, 3
                        Select Case FORM_MAIN.CurrentLanguage
                            Case "en", "en-EN"
                                ' An en-US language code falls to Case Else, which gives the same
                                ' English text.
                                BALANCEFORWARD = "Opening Balance"
                            Case "de", "de-DE"
                                BALANCEFORWARD = "EBK Saldovortrag"
                            Case Else
                                BALANCEFORWARD = "Opening Balance"
                        End Select

                    Case 80
                        'SET THE CORRECT 'BALANCED' TO APPEAR ON THE OLD YEARS ENTRY
                        Select Case FORM_MAIN.CurrentLanguage
                            Case "en", "en-EN"
                                BALANCEFORWARD = "Income brought forward"
                            Case "de", "de-DE"
                                BALANCEFORWARD = "GuV Ergebnisvortrag"
                            Case Else
                                BALANCEFORWARD = "Income brought forward"
                        End Select
                End Select

                'Find out the closing balance of the acc in the old year and update the balance in the !newyear
                Try
                    ' Old-year closing total of the account, for example debits of 1,000 and
                    ' credits of 400 give 600. An empty table yields a null sum, which fails to
                    ' convert to Double and is caught, so the total becomes 0. A missing table
                    ' also gives 0.
                    strSQL = "SELECT SUM(Debit - Credit) FROM AC" & strAccNumber
                    OleDbCommandOldYear.CommandText = strSQL
                    dblAmount = OleDbCommandOldYear.ExecuteScalar()
                Catch ex As Exception
                    dblAmount = 0.0
                End Try
                strOldBalance = getBetragStr(dblAmount)

                'Find out the closing balance of the acc in the old year and update the balance in the !newyear - FC
                Try
                    ' Same total in foreign currency from FCDebit and FCCredit, with the same
                    ' fallback to 0.
                    strSQL = "SELECT SUM(FCDebit - FCCredit) FROM AC" & strAccNumber
                    OleDbCommandOldYear.CommandText = strSQL
                    dblFCAmount = OleDbCommandOldYear.ExecuteScalar()
                Catch ex As Exception
                    dblFCAmount = 0.0
                End Try
                strOldFCBalance = getBetragStr(dblFCAmount)

                Try
                    ' Read from the new-year table, whose first row is the account's opening
                    ' entry. If the table has no rows, ExecuteScalar returns Nothing, and the
                    ' later Select Case treats Nothing like the empty string.
                    strSQL = "SELECT Tag FROM AC" & strAccNumber & " WHERE AutoID = 1"
                    OleDbCommandNewYear.CommandText = strSQL
                    strOldTag = OleDbCommandNewYear.ExecuteScalar()
                Catch ex As Exception
                    strOldTag = String.Empty
                End Try

                Try
                    ' Journal ID of the existing opening entry, which the 1OB paths use to find
                    ' its JournalTable row. A missing row, or a first row not tagged 1OB or
                    ' 1OBINSERT, leaves 0.
                    strSQL = "SELECT JournalDataID FROM AC" & strAccNumber & " WHERE AutoID = 1 AND (Tag = '1OB' OR Tag = '1OBINSERT')"
                    OleDbCommandNewYear.CommandText = strSQL
                    intOldJournalDataID = OleDbCommandNewYear.ExecuteScalar()
                Catch ex As Exception
                    intOldJournalDataID = 0
                End Try

                ' Stores the old totals as Balance and FCBalance of the opening row. A first row
                ' with any other tag, or no first row, is left unchanged.
                strSQL = "UPDATE AC" & strAccNumber & " SET Balance = " & strOldBalance & ", FCBalance = " & strOldFCBalance & " WHERE AutoID = 1 AND (Tag = '1OB' OR Tag = '1OBINSERT')"
                OleDbCommandNewYear.CommandText = strSQL
                OleDbCommandNewYear.ExecuteNonQuery()

                ' The sign of the old total decides the side. A positive total debits the account
                ' and credits the opening balance account, a negative total does the reverse, and
                ' zero falls back to the account class.
                Select Case dblAmount
                    Case Is > 0
                        Select Case strOldTag
                            ' 1OB means a journal entry already exists, so it is rewritten in
                            ' place rather than inserted.
                            Case "1OB"
                                ' The entry is found by opening date, old journal ID, the account
                                ' on either side and tag 1OB. For example, a total of 600 becomes
                                ' a 600 debit to the account and a 600 credit to CLBalAccOldYear.
                                strSQL = "UPDATE JournalTable SET DebitAccount = '" & strAccNumber & "', CreditAccount = '" & CLBalAccOldYear & _
"', Amount = " & strOldBalance & " WHERE [Date] = " & strOpeningBalanceDate & " AND JournalDataID = " & intOldJournalDataID & _
" AND (DebitAccount = '" & strAccNumber & "' OR CreditAccount = '" & strAccNumber & "') AND Tag = '1OB' "
                                OleDbCommandNewYear.CommandText = strSQL
                                OleDbCommandNewYear.ExecuteNonQuery()

                                ' The opening row's debit sides take the totals and its credit
                                ' sides are zeroed; its Balance was already set above.
                                strSQL = "UPDATE AC" & strAccNumber & " SET Debit = " & strOldBalance & ", Credit = 0" & _
                                ", FCDebit = " & strOldFCBalance & ", FCCredit = 0, Tag = '1OB' WHERE AutoID = 1 AND (Tag = '1OB' OR Tag = '1OBINSERT')"
                                OleDbCommandNewYear.CommandText = strSQL
                                OleDbCommandNewYear.ExecuteNonQuery()

                                ' Counter row in the recreated opening balance table: a credit
                                ' equal to the account's debit, with CounterAcc naming the
                                ' account. No JournalDataID is written here; it is filled in after
                                ' this Select from the JournalTable lookup.
                                strSQL = "INSERT INTO AC" & CLBalAccOldYear & " (TransDate, Description, CounterAcc, Debit, Credit, Tag) VALUES (" & _
                                        strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strAccNumber & "', " & 0 & ", " & strOldBalance & ", '1OB')"
                                OleDbCommandNewYear.CommandText = strSQL
                                OleDbCommandNewYear.ExecuteNonQuery()

                            ' 1OBINSERT marks an opening row with no journal entry yet. One is
                            ' inserted here and the row is retagged 1OB, so a later run takes the
                            ' update path instead.
                            Case "1OBINSERT"
                                ' OleDb binds the two ? placeholders by position, so MemoText must
                                ' be added before PostedBy. A null User is stored as an empty
                                ' string.
                                strSQL = "INSERT INTO JournalTable ([Date], Description, [Memo], DebitAccount, CreditAccount, Amount, MemoText, PostedBy, Tag) VALUES (" & _
        strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', 'M', '" & strAccNumber & "', '" & CLBalAccOldYear & "', " & _
        strOldBalance & ", ?, ?, '" & "1OB" & "')"
                                OleDbCommandNewYear.CommandText = strSQL
                                OleDbCommandNewYear.Parameters.Clear()
                                OleDbCommandNewYear.Parameters.AddWithValue("@MemoText", strJournalEntryMemorandum)
                                OleDbCommandNewYear.Parameters.AddWithValue("@PostedBy", If(User, String.Empty))
                                OleDbCommandNewYear.ExecuteNonQuery()
                                ' Cleared again so later statements on the shared
                                ' OleDbCommandNewYear run without these parameters.
                                OleDbCommandNewYear.Parameters.Clear()

                                'Get the JournalID of the new entry
                                Try
                                    ' The new entry is taken to be the highest 1OB JournalDataID
                                    ' in JournalTable. On failure only a message is shown and
                                    ' intJournalDataID keeps its previous value.
                                    strSQL = "SELECT MAX(JournalDataID) FROM JournalTable WHERE Tag = '1OB' "
                                    OleDbCommandNewYear.CommandText = strSQL
                                    intJournalDataID = OleDbCommandNewYear.ExecuteScalar()
                                Catch ex As Exception
                                    MsgBox(Err.Description)
                                End Try

                                ' Rewrites the whole opening row: opening date, counter account,
                                ' debit totals, new journal ID and tag 1OB.
                                strSQL = "UPDATE AC" & strAccNumber & " SET TransDate = " & strOpeningBalanceDate & ", CounterAcc = '" & CLBalAccOldYear & "', Debit = " & strOldBalance & ", Credit = 0" & _
                                        ", FCDebit = " & strOldFCBalance & ", FCCredit = 0, JournalDataID = " & intJournalDataID & ", Tag = '1OB' WHERE AutoID = 1 AND (Tag = '1OB' OR Tag = '1OBINSERT')"

                                OleDbCommandNewYear.CommandText = strSQL
                                OleDbCommandNewYear.ExecuteNonQuery()

                                ' The counter row carries the same journal ID, so both sides of
                                ' the opening entry point at one journal row.
                                strSQL = "INSERT INTO AC" & CLBalAccOldYear & " (TransDate, Description, CounterAcc, Debit, Credit, JournalDataID, Tag) VALUES (" & _
                                        strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strAccNumber & "', " & 0 & ", " & strOldBalance & ", " & intJournalDataID & ", '" & "1OB" & "')"

                                OleDbCommandNewYear.CommandText = strSQL
                                OleDbCommandNewYear.ExecuteNonQuery()
                        End Select

                    ' Negative total, so the account is credited. The minus sign written before
                    ' strOldBalance negates it inside the SQL, so a total of -250 is stored as 250
                    ' in Credit and in the journal Amount.
                    Case Is < 0
                        Select Case strOldTag
                            Case "1OB"
                                ' Same lookup as in the positive case with the sides swapped:
                                ' CLBalAccOldYear is debited and the account is credited.
                                strSQL = "UPDATE JournalTable SET DebitAccount = '" & CLBalAccOldYear & "', CreditAccount = '" & strAccNumber & _
                                         "', Amount = -" & strOldBalance & " WHERE [Date] = " & strOpeningBalanceDate & " AND JournalDataID = " & intOldJournalDataID & _
                                         " AND (DebitAccount = '" & strAccNumber & "' OR CreditAccount = '" & strAccNumber & "') AND Tag = '1OB' "
                                OleDbCommandNewYear.CommandText = strSQL
                                OleDbCommandNewYear.ExecuteNonQuery()

                                strSQL = "UPDATE AC" & strAccNumber & " SET Debit = 0, Credit = -" & strOldBalance & _
                                ", FCDebit = 0, FCCredit = -" & strOldFCBalance & ", Tag = '1OB' WHERE AutoID = 1 AND (Tag = '1OB' OR Tag = '1OBINSERT')"

                                OleDbCommandNewYear.CommandText = strSQL
                                OleDbCommandNewYear.ExecuteNonQuery()

                                ' The counter row debits the opening balance account by the
                                ' negated total.
                                strSQL = "INSERT INTO AC" & CLBalAccOldYear & " (TransDate, Description, CounterAcc, Debit, Credit, Tag) VALUES (" & _
                                        strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strAccNumber & "', -" & strOldBalance & ", " & 0 & ", '1OB')"
                                OleDbCommandNewYear.CommandText = strSQL
                                OleDbCommandNewYear.ExecuteNonQuery()

                            Case "1OBINSERT"
                                ' Journal entry with the opening balance account on the debit
                                ' side; the placeholders take MemoText and then PostedBy, as
                                ' above.
                                strSQL = "INSERT INTO JournalTable ([Date], Description, [Memo], DebitAccount, CreditAccount, Amount, MemoText, PostedBy, Tag) VALUES (" & _
        strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', 'M', '" & CLBalAccOldYear & "', '" & strAccNumber & "', -" & strOldBalance & ", " & _
        "?, ?, '" & "1OB" & "')"
                                OleDbCommandNewYear.CommandText = strSQL
                                OleDbCommandNewYear.Parameters.Clear()
                                OleDbCommandNewYear.Parameters.AddWithValue("@MemoText", strJournalEntryMemorandum)
                                OleDbCommandNewYear.Parameters.AddWithValue("@PostedBy", If(User, String.Empty))
                                OleDbCommandNewYear.ExecuteNonQuery()
                                OleDbCommandNewYear.Parameters.Clear()

                                'Get the JournalID of the new entry
                                Try
                                    strSQL = "SELECT MAX(JournalDataID) FROM JournalTable WHERE Tag = '1OB' "
                                    OleDbCommandNewYear.CommandText = strSQL
                                    intJournalDataID = OleDbCommandNewYear.ExecuteScalar()
                                Catch ex As Exception
                                    MsgBox(Err.Description)
                                End Try

                                ' The opening row gets the negated totals in Credit and FCCredit
                                ' and zeros on the debit sides.
                                strSQL = "UPDATE AC" & strAccNumber & " SET TransDate = " & strOpeningBalanceDate & ", CounterAcc = '" & CLBalAccOldYear & "', Debit = 0, Credit = -" & strOldBalance & _
                                        ", FCDebit = 0, FCCredit = -" & strOldFCBalance & ", JournalDataID = " & intJournalDataID & ", Tag = '1OB' WHERE AutoID = 1 AND (Tag = '1OB' OR Tag = '1OBINSERT')"

                                OleDbCommandNewYear.CommandText = strSQL
                                OleDbCommandNewYear.ExecuteNonQuery()

                                strSQL = "INSERT INTO AC" & CLBalAccOldYear & " (TransDate, Description, CounterAcc, Debit, Credit, JournalDataID, Tag) VALUES (" & _
                                        strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strAccNumber & "', -" & strOldBalance & ", " & 0 & ", " & intJournalDataID & ", '" & "1OB" & "')"

                                OleDbCommandNewYear.CommandText = strSQL
                                OleDbCommandNewYear.ExecuteNonQuery()
                        End Select

                    ' A zero balance still produces a journal entry and a counter line, so every
                    ' carried-forward account keeps a 1OB row in the opening balance account.
                    ' strAccClassID 1 is booked on the debit side; 2, 3 and 80 on the credit side.
                    Case 0.0
                        Select Case strAccClassID
                            Case "1"
                                Select Case strOldTag
                                    Case "1OB"
                                        ' With a zero total, strOldBalance is the text of 0. The
                                        ' journal amount and both sides are written as zero, while
                                        ' the accounts, links and tags are still set.
                                        strSQL = "UPDATE JournalTable SET DebitAccount = '" & strAccNumber & "', CreditAccount = '" & CLBalAccOldYear & _
"', Amount = " & strOldBalance & " WHERE [Date] = " & strOpeningBalanceDate & " AND JournalDataID = " & intOldJournalDataID & _
" AND (DebitAccount = '" & strAccNumber & "' OR CreditAccount = '" & strAccNumber & "') AND Tag = '1OB' "
                                        OleDbCommandNewYear.CommandText = strSQL
                                        OleDbCommandNewYear.ExecuteNonQuery()

                                        strSQL = "UPDATE AC" & strAccNumber & " SET Debit = " & strOldBalance & ", Credit = 0" & _
                                        ", FCDebit = " & strOldFCBalance & ", FCCredit = 0, Tag = '1OB' WHERE AutoID = 1 AND (Tag = '1OB' OR Tag = '1OBINSERT')"
                                        OleDbCommandNewYear.CommandText = strSQL
                                        OleDbCommandNewYear.ExecuteNonQuery()

                                        strSQL = "INSERT INTO AC" & CLBalAccOldYear & " (TransDate, Description, CounterAcc, Debit, Credit, Tag) VALUES (" & _
                                        strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strAccNumber & "', " & 0 & ", " & strOldBalance & ", '1OB')"
                                        OleDbCommandNewYear.CommandText = strSQL
                                        OleDbCommandNewYear.ExecuteNonQuery()

                                    Case "1OBINSERT"
                                        strSQL = "INSERT INTO JournalTable ([Date], Description, [Memo], DebitAccount, CreditAccount, Amount, MemoText, PostedBy, Tag) VALUES (" & _
        strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', 'M', '" & strAccNumber & "', '" & CLBalAccOldYear & "', " & _
        strOldBalance & ", ?, ?, '" & "1OB" & "')"
                                        OleDbCommandNewYear.CommandText = strSQL
                                        OleDbCommandNewYear.Parameters.Clear()
                                        OleDbCommandNewYear.Parameters.AddWithValue("@MemoText", strJournalEntryMemorandum)
                                        OleDbCommandNewYear.Parameters.AddWithValue("@PostedBy", If(User, String.Empty))
                                        OleDbCommandNewYear.ExecuteNonQuery()
                                        OleDbCommandNewYear.Parameters.Clear()

                                        'Get the JournalID of the new entry
                                        Try
                                            strSQL = "SELECT MAX(JournalDataID) FROM JournalTable WHERE Tag = '1OB' "
                                            OleDbCommandNewYear.CommandText = strSQL
                                            intJournalDataID = OleDbCommandNewYear.ExecuteScalar()
                                        Catch ex As Exception
                                            MsgBox(Err.Description)
                                        End Try

                                        strSQL = "UPDATE AC" & strAccNumber & " SET TransDate = " & strOpeningBalanceDate & ", CounterAcc = '" & CLBalAccOldYear & "', Debit = " & strOldBalance & ", Credit = 0" & _
                                                ", FCDebit = " & strOldFCBalance & ", FCCredit = 0, JournalDataID = " & intJournalDataID & ", Tag = '1OB' WHERE AutoID = 1 AND (Tag = '1OB' OR Tag = '1OBINSERT')"

                                        OleDbCommandNewYear.CommandText = strSQL
                                        OleDbCommandNewYear.ExecuteNonQuery()

                                        strSQL = "INSERT INTO AC" & CLBalAccOldYear & " (TransDate, Description, CounterAcc, Debit, Credit, JournalDataID, Tag) VALUES (" & _
                                                strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strAccNumber & "', " & 0 & ", " & strOldBalance & ", " & intJournalDataID & ", '" & "1OB" & "')"

                                        OleDbCommandNewYear.CommandText = strSQL
                                        OleDbCommandNewYear.ExecuteNonQuery()
                                End Select

                            ' Credit-side classes debit the opening balance account, like the
                            ' negative case, but without negation because the amount is zero.
                            Case "2", "3", "80"
                                Select Case strOldTag
                                    Case "1OB"
                                        strSQL = "UPDATE JournalTable SET DebitAccount = '" & CLBalAccOldYear & "', CreditAccount = '" & strAccNumber & _
                                                 "', Amount = " & strOldBalance & " WHERE [Date] = " & strOpeningBalanceDate & " AND JournalDataID = " & intOldJournalDataID & _
                                                 " AND (DebitAccount = '" & strAccNumber & "' OR CreditAccount = '" & strAccNumber & "') AND Tag = '1OB' "
                                        OleDbCommandNewYear.CommandText = strSQL
                                        OleDbCommandNewYear.ExecuteNonQuery()

                                        strSQL = "UPDATE AC" & strAccNumber & " SET Debit = 0, Credit = " & strOldBalance & _
                                        ", FCDebit = 0, FCCredit = " & strOldFCBalance & ", Tag = '1OB' WHERE AutoID = 1 AND (Tag = '1OB' OR Tag = '1OBINSERT')"

                                        OleDbCommandNewYear.CommandText = strSQL
                                        OleDbCommandNewYear.ExecuteNonQuery()

                                        strSQL = "INSERT INTO AC" & CLBalAccOldYear & " (TransDate, Description, CounterAcc, Debit, Credit, Tag) VALUES (" & _
                                                    strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strAccNumber & "', " & strOldBalance & ", " & 0 & ", '1OB')"
                                        OleDbCommandNewYear.CommandText = strSQL
                                        OleDbCommandNewYear.ExecuteNonQuery()

                                    Case "1OBINSERT"
                                        strSQL = "INSERT INTO JournalTable ([Date], Description, [Memo], DebitAccount, CreditAccount, Amount, MemoText, PostedBy, Tag) VALUES (" & _
                                        strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', 'M', '" & CLBalAccOldYear & "', '" & strAccNumber & "', " & _
                                        strOldBalance & ", ?, ?, '" & "1OB" & "')"
                                        OleDbCommandNewYear.CommandText = strSQL
                                        OleDbCommandNewYear.Parameters.Clear()
                                        OleDbCommandNewYear.Parameters.AddWithValue("@MemoText", strJournalEntryMemorandum)
                                        OleDbCommandNewYear.Parameters.AddWithValue("@PostedBy", If(User, String.Empty))
                                        OleDbCommandNewYear.ExecuteNonQuery()
                                        OleDbCommandNewYear.Parameters.Clear()

                                        'Get the JournalID of the new entry
                                        Try
                                            strSQL = "SELECT MAX(JournalDataID) FROM JournalTable WHERE Tag = '1OB' "
                                            OleDbCommandNewYear.CommandText = strSQL
                                            intJournalDataID = OleDbCommandNewYear.ExecuteScalar()
                                        Catch ex As Exception
                                            MsgBox(Err.Description)
                                        End Try

                                        strSQL = "UPDATE AC" & strAccNumber & " SET TransDate = " & strOpeningBalanceDate & ", CounterAcc = '" & CLBalAccOldYear & "', Debit = 0, Credit = " & strOldBalance & _
                                                ", FCDebit = 0, FCCredit = " & strOldFCBalance & ", JournalDataID = " & intJournalDataID & ", Tag = '1OB' WHERE AutoID = 1 AND (Tag = '1OB' OR Tag = '1OBINSERT')"

                                        OleDbCommandNewYear.CommandText = strSQL
                                        OleDbCommandNewYear.ExecuteNonQuery()

                                        strSQL = "INSERT INTO AC" & CLBalAccOldYear & " (TransDate, Description, CounterAcc, Debit, Credit, JournalDataID, Tag) VALUES (" & _
                                                strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strAccNumber & "', " & strOldBalance & ", " & 0 & ", " & intJournalDataID & ", '" & "1OB" & "')"

                                        OleDbCommandNewYear.CommandText = strSQL
                                        OleDbCommandNewYear.ExecuteNonQuery()
                                End Select
                        End Select
                End Select

                'Find out the postdate before updating(the first entry) and getting the correct balance for the new balance acc in the 'new' year
                Try
                    ' Running total of all 1OB counter rows written so far. For example, a first
                    ' account with a 600 debit gives a counter credit of 600 and a total of -600;
                    ' a second account with -250 adds a debit of 250, giving -350.
                    strSQL = "SELECT SUM(Debit - Credit) FROM AC" & CLBalAccOldYear & " WHERE Tag = '1OB' "
                    OleDbCommandNewYear.CommandText = strSQL
                    OpenBalAccBalance = OleDbCommandNewYear.ExecuteScalar()
                Catch ex As Exception
                    OpenBalAccBalance = 0.0
                End Try

                strOpenBalAccBalance = getBetragStr(OpenBalAccBalance)

                Try
                    ' Journal ID of this account's opening entry on the opening date, whether it
                    ' was updated or newly inserted. No match gives 0; a failure only shows a
                    ' message and leaves the previous value.
                    strSQL = "SELECT JournalDataID FROM JournalTable WHERE [Date] = " & strOpeningBalanceDate & " AND (DebitAccount = '" & strAccNumber & _
                    "' OR CreditAccount = '" & strAccNumber & "') AND Tag = '1OB' "
                    OleDbCommandNewYear.CommandText = strSQL
                    intJournalDataID = OleDbCommandNewYear.ExecuteScalar()
                Catch ex As Exception
                    MsgBox(Err.Description)
                End Try

                ' strOldTag still holds the tag read before the updates. Only 1OB and 1OBINSERT
                ' accounts received a counter row, so only they get a running balance; any other
                ' tag value passes with nothing done here.
                Select Case strOldTag
                    Case "1OB", "1OBINSERT"

                        'Get the 'botom row Autoid of the balance acc in the new financial year
                        Try
                            ' The newest 1OB row is the counter row just inserted for this
                            ' account, because the table was recreated and AutoID grows with each
                            ' insert.
                            strSQL = "SELECT MAX(AutoID) FROM AC" & CLBalAccOldYear & " WHERE Tag = '1OB' "
                            OleDbCommandNewYear.CommandText = strSQL
                            intAutoID = OleDbCommandNewYear.ExecuteScalar()

                            ' Stores the running total as that row's Balance and links it to the
                            ' journal entry; this also fills JournalDataID for counter rows
                            ' inserted on the 1OB path.
                            SQLUpdateOpenAccBal = "UPDATE AC" & CLBalAccOldYear & " SET Balance = " & strOpenBalAccBalance & ", JournalDataID = " & _
                                intJournalDataID & " WHERE AutoID = " & intAutoID & " AND Tag = '1OB' "
                            OleDbCommandNewYear.CommandText = SQLUpdateOpenAccBal
                            OleDbCommandNewYear.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox("'SQLUpdateOpenAccBal' failed!" & Err.Description)
                        End Try

                    ' An account tagged 3CD, or with no opening row, got no journal entry or
                    ' counter row above and only gets this notice.
                    Case "3CD", ""
                        FORM_MAIN.PleaseWait(False)
                        Select Case FORM_MAIN.CurrentLanguage
                            Case "en", "en-US"
                                MessageBox.Show("Account '" & strAccNumber & "' did not exist in the closed financial year.", "New Account '" & _
                                                strAccNumber & "' found in the new financial year", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Case "de", "de-DE"
                                MessageBox.Show("Konto '" & strAccNumber & "' war im abgeschlossenen Geschäftsjahr noch nicht vorhanden.", "Neues Konto '" & _
                                strAccNumber & "' im neuen Geschäftsjahr gefunden", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Case Else
                                MessageBox.Show("Account '" & strAccNumber & "' did not exist in the closed financial year.", "New Account '" & _
                                                strAccNumber & "' found in the new financial year", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End Select

                End Select
                'Update the running balance
                Try
                    ' Called for every carried-forward account whatever its tag; any exception is
                    ' swallowed so the loop goes on to the next account.
                    UpdateRunningBalance(strAccNumber)
                Catch ex As Exception

                End Try
            End If
        Next

        'Set the current year old year data in the data table CloseDown+financial year

        For Each rowCDOBAccTable As DataRow In dsCDOBAccTable.Tables("CDOBAccTable").Rows
            ' Saved 3CD rows are reinserted in the order the adapter returned them, after all 1OB
            ' rows, so they get the highest AutoIDs. The date text is converted to Date and back
            ' through getDatStr to get the same SQL date form used elsewhere.
            strTransDateCDOBTable = rowCDOBAccTable(0).ToString()
            datestrTransDate = strTransDateCDOBTable
            strTransDateCDOBTable = getDatStr(datestrTransDate)
            strDescCDOBTable = rowCDOBAccTable(1).ToString()
            strMemorandumCDOBTable = rowCDOBAccTable(2).ToString()
            strCounterAccCDOBTable = rowCDOBAccTable(3).ToString()
            ' Amounts are reformatted with getBetragStr so they enter the SQL as number literals;
            ' the text columns go in as parameters.
            dblDebitCDOBTable = CDbl(rowCDOBAccTable(4).ToString())
            dblCreditCDOBTable = CDbl(rowCDOBAccTable(5).ToString())
            strDebitCDOBTable = getBetragStr(dblDebitCDOBTable)
            strCreditCDOBTable = getBetragStr(dblCreditCDOBTable)
            intJournalDataIDCDOBTable = CInt(rowCDOBAccTable(6).ToString())
            strCCenterCDOBTable = rowCDOBAccTable(7).ToString()
            strVoucherCDOBTable = rowCDOBAccTable(8).ToString()

            ' Only the selected columns are written back, so the FC amounts of these rows take
            ' their default 0 and TagA, TagB and TagDate stay empty.
            strSQLINSERTCDOBTable = "INSERT INTO AC" & CLBalAccOldYear & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, JournalDataID, CCenter, Voucher, Tag) VALUES (" _
            & strTransDateCDOBTable & ", ?, ?, ?, " _
            & strDebitCDOBTable & ", " & strCreditCDOBTable & ", " & intJournalDataIDCDOBTable & ", ?, ?, '" & "3CD" & "')"

            OleDbCommand3CDAccType.CommandText = strSQLINSERTCDOBTable
            ' OleDb binds ? placeholders by position, so the values must be added in the order
            ' Description, Memorandum, CounterAcc, CCenter, Voucher, matching the column list.
            OleDbCommand3CDAccType.Parameters.Clear()
            OleDbCommand3CDAccType.Parameters.AddWithValue("@Description", strDescCDOBTable)
            OleDbCommand3CDAccType.Parameters.AddWithValue("@Memorandum", strMemorandumCDOBTable)
            OleDbCommand3CDAccType.Parameters.AddWithValue("@CounterAcc", strCounterAccCDOBTable)
            OleDbCommand3CDAccType.Parameters.AddWithValue("@CCenter", strCCenterCDOBTable)
            OleDbCommand3CDAccType.Parameters.AddWithValue("@Voucher", strVoucherCDOBTable)
            OleDbCommand3CDAccType.ExecuteNonQuery()

            'Update the new balance
            'Find out the closing balance of the acc in the old year and update the balance in the !newyear
            Try
                ' Total over every row of the table, 1OB and 3CD alike, so each reinserted row
                ' continues the running balance. For example, counter rows totalling -350 followed
                ' by a 3CD row with a debit of 350 give 0.
                strSQL = "SELECT SUM(Debit - Credit) FROM AC" & CLBalAccOldYear
                OleDbCommandNewYear.CommandText = strSQL
                OpenBalAccBalance = OleDbCommandNewYear.ExecuteScalar()
            Catch ex As Exception
                OpenBalAccBalance = 0.0
            End Try

            strOpenBalAccBalance = getBetragStr(OpenBalAccBalance)

            Try
                ' The highest AutoID is the 3CD row inserted in this pass. If the query fails,
                ' AutoID 0 matches no row and the update changes nothing.
                strSQL = "SELECT MAX(AutoID) FROM AC" & CLBalAccOldYear
                OleDbCommandNewYear.CommandText = strSQL
                intAutoID = OleDbCommandNewYear.ExecuteScalar()
            Catch ex As Exception
                intAutoID = 0
            End Try

            SQLUpdateOpenAccBal = "UPDATE AC" & CLBalAccOldYear & " SET Balance = " & strOpenBalAccBalance & " WHERE AutoID = " & intAutoID
            OleDbCommandNewYear.CommandText = SQLUpdateOpenAccBal
            OleDbCommandNewYear.ExecuteNonQuery()
        Next

        ' DialogSelectAccSystem is shown modally, so the connections and data sets stay open until
        ' the dialog is closed.
        FORM_MAIN.PleaseWait(False)
        DialogSelectAccSystem.ShowDialog()

        ' Both connections are closed here, including the new-year one, which this method did not
        ' open.
        OleDbConnectionNewYear.Close()
        OleDbConnectionOldYear.Close()

        dsChart1.Dispose()
        dsCDOBAccTable.Dispose()
        dsForCurAccounts.Dispose()

        FORM_MAIN.PleaseWait(False)
    End Sub

End Class
