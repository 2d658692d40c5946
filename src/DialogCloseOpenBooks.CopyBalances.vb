' Copies account balances from the old-year database into the new-year database as opening entries
' for the new year. The new-year connection is reset to strConnPW, and the period start date read
' from it becomes the date of every entry. The opening-balance account is then found in the chart
' loaded by ModuleDataSets. For each selected account the routine sums the old-year AC table,
' seeds a '1OB' row in the new-year table and posts a journal entry against the opening-balance
' account. It also writes a mirror row carrying the running total. The fields
' strOpeningBalanceDate and BALANCEFORWARD are set here and pasted into the SQL text, and most
' failures only show a message and let the run go on.
Partial Public Class DialogCloseOpenBooks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Carries each level-3 account of class 1, 2, 3 or 80 into the new year. It reads the
    ''' old-year sums, writes an opening row into the new-year AC table, posts a '1OB' journal
    ''' entry and writes the mirror row into the opening-balance account.
    ''' </summary>
    Private Sub CopyAccBalancesInNewYear()
        ' ID of the journal entry just posted for the current account; it links the account row,
        ' the mirror row and the running-total update that closes each pass.
        Dim intJournalDataID As Integer
        Dim dblBalance As Double
        Dim strAccClassID As String
        Dim strAccLevel As String
        Dim strAccNo As String
        Dim dblFCBalance As Double
        ' Running total of all '1OB' rows in the opening-balance account so far.
        Dim dblOBBalance As Double
        Dim strOBAccNo As String
        Dim datPeriodStart As Date
        Dim strSQLMaxID As String
        Dim strSQLSumOB As String
        Dim strSQLInsertCounter As String
        Dim strSQLInsertOB As String
        Dim strSQLUpdate As String
        Dim strSQLUpdateOB As String
        Dim strBalance As String
        Dim strFCBalance As String
        Dim strOBBalance As String
        Dim strSQL As String
        Dim strSQLSum As String
        Dim strSQLSumFC As String
        Dim strSQLJournal As String

        ' Closing first lets the connection string be replaced. If the open fails, only a message
        ' is shown and the method carries on, so later commands fail inside their own Try blocks.
        OleDbConnectionNewYear.Close()
        OleDbConnectionNewYear.ConnectionString = strConnPW
        Try
            If OleDbConnectionNewYear.State = ConnectionState.Closed Then
                OleDbConnectionNewYear.Open()
            End If
        Catch ex As Exception
            MsgBox("'CopyAccBalancesInNewYear' failed!" & vbLf & ex.Message, MsgBoxStyle.OkOnly)
        End Try

        Try
            ' strOpeningBalanceDate is pasted into the SQL without quotes, so getDatStr must
            ' return a complete date literal. If this read fails, the field keeps whatever value
            ' it already held.
            strSQL = "SELECT PeriodStartDate FROM SystemInfo WHERE ID = 1"
            OleDbCommandNewYear.CommandText = strSQL
            datPeriodStart = CDate(OleDbCommandNewYear.ExecuteScalar())
            strOpeningBalanceDate = getDatStr(datPeriodStart)
        Catch ex As Exception
            MsgBox("'SQLGetOpenBalDate' failed!" & vbLf & ex.Message, MsgBoxStyle.OkOnly)
        End Try

        ' Both loops read chart columns by position: 2 is the account number, 4 the level and 9
        ' the class, so reordering the chart columns changes what is matched.
        ModuleDataSets.LoadModuleDataSetChart1()
        strOBAccNo = String.Empty
        strAccLevel = String.Empty
        strAccClassID = String.Empty

        Try
            For Each row As DataRow In ModuleDataSets.dsChart1.Tables("Table1").Rows
                strAccLevel = row(4).ToString()
                strAccClassID = row(9).ToString()
                ' If several rows match, the last one wins. If none match, strOBAccNo stays
                ' empty. A non-numeric level or class ends the scan through the Catch.
                If CDbl(strAccLevel) = 3 And CDbl(strAccClassID) = 70 Then
                    strOBAccNo = row(2).ToString()
                End If
            Next
        Catch ex As Exception
            MsgBox("'CopyAccBalancesInNewYear' failed!" & vbLf & ex.Message, MsgBoxStyle.OkOnly)
        End Try

        Try
            ' The old-year connection keeps its existing connection string and is only opened
            ' here.
            If OleDbConnectionOldYear.State = ConnectionState.Closed Then
                OleDbConnectionOldYear.Open()
            End If
        Catch ex As Exception
            MsgBox("'CopyAccBalancesInNewYear' failed!" & vbLf & ex.Message, MsgBoxStyle.OkOnly)
        End Try

        strAccNo = String.Empty
        Try
            ' Any exception in this body jumps to the outer Catch and stops all remaining
            ' accounts, including a non-numeric level or class or a failed insert. Rows already
            ' written stay in place.
            For Each row As DataRow In ModuleDataSets.dsChart1.Tables("Table1").Rows
                strAccNo = row(2).ToString()
                strAccLevel = row(4).ToString()
                strAccClassID = row(9).ToString()
                ' Only these level-3 account classes are carried into the new year. All other
                ' rows are skipped.
                If CDbl(strAccLevel) = 3 And (CDbl(strAccClassID) = 1 Or CDbl(strAccClassID) = 2 Or CDbl(strAccClassID) = 3 Or CDbl(strAccClassID) = 80) Then
                    strAccNo = row(2).ToString()
                    strAccClassID = row(9).ToString()

                    ' Classes 1 to 3 get an opening-balance text and class 80 a carried-forward
                    ' income text. Any other language falls back to English.
                    Select Case strAccClassID
                        Case 1, 2, 3
                            Select Case My.Forms.FORM_MAIN.CurrentLanguage
                                Case "en", "en-EN"
                                    BALANCEFORWARD = "Opening Balance"
                                Case "de", "de-DE"
                                    BALANCEFORWARD = "EBK Saldovortrag"
                                Case Else
                                    BALANCEFORWARD = "Opening Balance"
                            End Select
                        Case 80
                            Select Case My.Forms.FORM_MAIN.CurrentLanguage
                                Case "en", "en-EN"
                                    BALANCEFORWARD = "Income brought forward"
                                Case "de", "de-DE"
                                    BALANCEFORWARD = "GuV Ergebnisvortrag"
                                Case Else
                                    BALANCEFORWARD = "Income brought forward"
                            End Select
                    End Select

                    Try
                        ' Example: old-year debits of 500 and credits of 200 give 300. An empty
                        ' table yields a Null sum that CDbl cannot convert, and a missing table
                        ' fails outright. Both land in the Catch as 0, so such an account is
                        ' carried with a zero balance.
                        strSQLSum = "SELECT SUM(Debit - Credit) FROM AC" & strAccNo
                        OleDbCommandOldYear.CommandText = strSQLSum
                        dblBalance = CDbl(OleDbCommandOldYear.ExecuteScalar())
                    Catch ex As Exception
                        dblBalance = 0
                    End Try
                    ' The formatted amount is pasted unquoted into the SQL, so it must read as a
                    ' numeric literal.
                    strBalance = getBetragStr(dblBalance)

                    Try
                        ' The foreign-currency balance is summed separately and plays no part in
                        ' choosing the posting side below.
                        strSQLSumFC = "SELECT SUM(FCDebit - FCCredit) FROM AC" & strAccNo
                        OleDbCommandOldYear.CommandText = strSQLSumFC
                        dblFCBalance = CDbl(OleDbCommandOldYear.ExecuteScalar())
                    Catch ex As Exception
                        dblFCBalance = 0
                    End Try
                    strFCBalance = getBetragStr(dblFCBalance)

                    ' The new row starts with all amounts at zero. The updates below fill them in
                    ' once the journal ID is known.
                    strSQLInsertOB = "INSERT INTO AC" & strAccNo & " (TransDate, Description, CounterAcc, Debit, Credit, Balance, FCDebit, FCCredit, FCBalance, Tag) VALUES (" & strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strOBAccNo & "', 0, 0, 0, 0, 0, 0, '1OB')"
                    OleDbCommandNewYear.CommandText = strSQLInsertOB
                    OleDbCommandNewYear.ExecuteNonQuery()

                    ' The WHERE clause finds the new row only if it received AutoID 1, so the
                    ' new-year table must start empty with a fresh counter. Otherwise nothing is
                    ' updated.
                    strSQLUpdate = "UPDATE AC" & strAccNo & " SET Balance = " & strBalance & ", FCBalance = " & strFCBalance & " WHERE Tag = '1OB' AND AutoID = 1"
                    OleDbCommandNewYear.CommandText = strSQLUpdate
                    OleDbCommandNewYear.ExecuteNonQuery()

                    ' The sign of the base-currency balance picks the side. For example, a balance
                    ' of 300 debits the account and credits the opening-balance account with 300.
                    Select Case dblBalance
                        Case Is > 0
                            strSQLJournal = "INSERT INTO JournalTable ([Date], Description, DebitAccount, CreditAccount, Amount, PostedBy, Tag) VALUES (" & strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strAccNo & "', '" & strOBAccNo & "', " & strBalance & ", '" & Replace(User, "'", "''") & "', '1OB')"
                            OleDbCommandNewYear.CommandText = strSQLJournal
                            OleDbCommandNewYear.ExecuteNonQuery()

                            Try
                                ' Taking the highest '1OB' ID relies on IDs growing, so the entry
                                ' just inserted is the maximum. If the read fails, 0 is stored as
                                ' the link.
                                strSQLMaxID = "SELECT MAX(JournalDataID) FROM JournalTable WHERE Tag = '1OB' "
                                OleDbCommandNewYear.CommandText = strSQLMaxID
                                intJournalDataID = CInt(OleDbCommandNewYear.ExecuteScalar())
                            Catch ex As Exception
                                intJournalDataID = 0
                            End Try

                            ' The foreign-currency balance goes to FCDebit whatever its own sign,
                            ' because the side follows the base balance only.
                            strSQLUpdate = "UPDATE AC" & strAccNo & " SET Debit = " & strBalance & ", FCDebit = " & strFCBalance & ", JournalDataID = " & CStr(intJournalDataID) & " WHERE Tag = '1OB' AND AutoID = 1"
                            OleDbCommandNewYear.CommandText = strSQLUpdate
                            OleDbCommandNewYear.ExecuteNonQuery()

                            ' The mirror row takes the opposite side with the same amount and
                            ' journal ID, so the pair nets to zero.
                            strSQLInsertCounter = "INSERT INTO AC" & strOBAccNo & " (TransDate, Description, CounterAcc, Debit, Credit, JournalDataID, Tag) VALUES (" & strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strAccNo & "', 0, " & strBalance & ", " & CStr(intJournalDataID) & ", '1OB')"
                            OleDbCommandNewYear.CommandText = strSQLInsertCounter
                            OleDbCommandNewYear.ExecuteNonQuery()

                        Case Is < 0
                            ' A negative balance swaps the sides, and the leading minus makes the
                            ' posted amount positive. For -300, the opening-balance account is
                            ' debited and the account is credited with 300.
                            strSQLJournal = "INSERT INTO JournalTable ([Date], Description, DebitAccount, CreditAccount, Amount, PostedBy, Tag) VALUES (" & strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strOBAccNo & "', '" & strAccNo & "', -" & strBalance & ", '" & Replace(User, "'", "''") & "', '1OB')"
                            OleDbCommandNewYear.CommandText = strSQLJournal
                            OleDbCommandNewYear.ExecuteNonQuery()

                            Try
                                strSQLMaxID = "SELECT MAX(JournalDataID) FROM JournalTable WHERE Tag = '1OB' "
                                OleDbCommandNewYear.CommandText = strSQLMaxID
                                intJournalDataID = CInt(OleDbCommandNewYear.ExecuteScalar())
                            Catch ex As Exception
                                intJournalDataID = 0
                            End Try

                            ' Both the base and the foreign-currency amounts are negated onto the
                            ' credit side.
                            strSQLUpdate = "UPDATE AC" & strAccNo & " SET Credit = -" & strBalance & ", FCCredit = -" & strFCBalance & ", JournalDataID = " & CStr(intJournalDataID) & " WHERE Tag = '1OB' AND AutoID = 1"
                            OleDbCommandNewYear.CommandText = strSQLUpdate
                            OleDbCommandNewYear.ExecuteNonQuery()

                            ' The mirror row takes the negated amount on its debit side.
                            strSQLInsertCounter = "INSERT INTO AC" & strOBAccNo & " (TransDate, Description, CounterAcc, Debit, Credit, JournalDataID, Tag) VALUES (" & strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strAccNo & "', -" & strBalance & ", 0, " & CStr(intJournalDataID) & ", '1OB')"
                            OleDbCommandNewYear.CommandText = strSQLInsertCounter
                            OleDbCommandNewYear.ExecuteNonQuery()

                        ' A zero balance still posts an entry with amount 0, so every account
                        ' gets an opening row linked to a journal entry. Class 1 goes on the
                        ' debit side; classes 2, 3 and 80 go on the credit side.
                        Case 0
                            ' Unlike the numeric test above, this is a plain text match. A class
                            ' such as "01" passes the filter but matches neither case, so no entry
                            ' is posted and intJournalDataID keeps the previous account's value.
                            Select Case strAccClassID
                                Case "1"
                                    strSQLJournal = "INSERT INTO JournalTable ([Date], Description, DebitAccount, CreditAccount, Amount, PostedBy, Tag) VALUES (" & strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strAccNo & "', '" & strOBAccNo & "', " & strBalance & ", '" & Replace(User, "'", "''") & "', '1OB')"
                                    OleDbCommandNewYear.CommandText = strSQLJournal
                                    OleDbCommandNewYear.ExecuteNonQuery()

                                    Try
                                        strSQLMaxID = "SELECT MAX(JournalDataID) FROM JournalTable WHERE Tag = '1OB' "
                                        OleDbCommandNewYear.CommandText = strSQLMaxID
                                        intJournalDataID = CInt(OleDbCommandNewYear.ExecuteScalar())
                                    Catch ex As Exception
                                        intJournalDataID = 0
                                    End Try

                                    strSQLUpdate = "UPDATE AC" & strAccNo & " SET Debit = " & strBalance & ", FCDebit = " & strFCBalance & ", JournalDataID = " & CStr(intJournalDataID) & " WHERE Tag = '1OB' AND AutoID = 1"
                                    OleDbCommandNewYear.CommandText = strSQLUpdate
                                    OleDbCommandNewYear.ExecuteNonQuery()

                                    strSQLInsertCounter = "INSERT INTO AC" & strOBAccNo & " (TransDate, Description, CounterAcc, Debit, Credit, JournalDataID, Tag) VALUES (" & strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strAccNo & "', 0, " & strBalance & ", " & CStr(intJournalDataID) & ", '1OB')"
                                    OleDbCommandNewYear.CommandText = strSQLInsertCounter
                                    OleDbCommandNewYear.ExecuteNonQuery()

                                Case "2", "3", "80"
                                    ' The steps are the same as for class 1 with the sides
                                    ' swapped: the opening-balance account is debited and the
                                    ' account is credited.
                                    strSQLJournal = "INSERT INTO JournalTable ([Date], Description, DebitAccount, CreditAccount, Amount, PostedBy, Tag) VALUES (" & strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strOBAccNo & "', '" & strAccNo & "', " & strBalance & ", '" & Replace(User, "'", "''") & "', '1OB')"
                                    OleDbCommandNewYear.CommandText = strSQLJournal
                                    OleDbCommandNewYear.ExecuteNonQuery()

                                    Try
                                        strSQLMaxID = "SELECT MAX(JournalDataID) FROM JournalTable WHERE Tag = '1OB' "
                                        OleDbCommandNewYear.CommandText = strSQLMaxID
                                        intJournalDataID = CInt(OleDbCommandNewYear.ExecuteScalar())
                                    Catch ex As Exception
                                        intJournalDataID = 0
                                    End Try

                                    strSQLUpdate = "UPDATE AC" & strAccNo & " SET Credit = " & strBalance & ", FCCredit = " & strFCBalance & ", JournalDataID = " & CStr(intJournalDataID) & " WHERE Tag = '1OB' AND AutoID = 1"
                                    OleDbCommandNewYear.CommandText = strSQLUpdate
                                    OleDbCommandNewYear.ExecuteNonQuery()

                                    strSQLInsertCounter = "INSERT INTO AC" & strOBAccNo & " (TransDate, Description, CounterAcc, Debit, Credit, JournalDataID, Tag) VALUES (" & strOpeningBalanceDate & ", '" & BALANCEFORWARD & "', '" & strAccNo & "', " & strBalance & ", 0, " & CStr(intJournalDataID) & ", '1OB')"
                                    OleDbCommandNewYear.CommandText = strSQLInsertCounter
                                    OleDbCommandNewYear.ExecuteNonQuery()
                            End Select
                    End Select

                    Try
                        ' The sum covers every '1OB' row written so far. For example, a first
                        ' account of 300 credits the mirror account, giving -300. A second account
                        ' of -100 debits it with 100, giving -200.
                        strSQLSumOB = "SELECT SUM(Debit - Credit) FROM AC" & strOBAccNo & " WHERE Tag = '1OB' "
                        OleDbCommandNewYear.CommandText = strSQLSumOB
                        dblOBBalance = CDbl(OleDbCommandNewYear.ExecuteScalar())
                    Catch ex As Exception
                        dblOBBalance = 0
                    End Try
                    strOBBalance = getBetragStr(dblOBBalance)

                    ' Only the mirror row of this account's entry gets the total, so each earlier
                    ' row keeps the running total from its own step.
                    strSQLUpdateOB = "UPDATE AC" & strOBAccNo & " SET Balance = " & strOBBalance & " WHERE JournalDataID = " & CStr(intJournalDataID) & " AND Tag = '1OB' "
                    OleDbCommandNewYear.CommandText = strSQLUpdateOB
                    OleDbCommandNewYear.ExecuteNonQuery()
                End If
            Next
        Catch ex As Exception
            MsgBox("'CopyAccBalancesInNewYear' failed!" & vbLf & "'alle Konten im DataSet durchlaufen...' failed!" & vbLf & ex.Message, MsgBoxStyle.OkOnly)
        End Try

        ' Both connections are closed even when earlier steps failed.
        OleDbConnectionNewYear.Close()
        OleDbConnectionOldYear.Close()
    End Sub
End Class
