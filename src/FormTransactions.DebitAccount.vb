' Builds and shows account ledger sheets, computes running account balances, and validates the
' debit account entry for the transaction form, all through the shared OleDbConnection1 and
' OleDbCommand1. The sheet methods rebuild a scratch table for the current user, copy one account
' table into it, append separator, TOTAL and blank rows, fill in the totals, and then open
' DialogAccountSheet. The balance methods add a database sum to the effect of journal grid rows
' not yet posted and, for the debit side, the credit side in local currency, the amount being
' typed. The debit account's Validating handler chains lookup, equality, foreign-currency and
' balance checks in a fixed order. Each of these checks can cancel validation or clear the field.
Imports System.Data.OleDb

Partial Public Class FormTransactions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the per-user scratch table from account table AC&lt;AccountNumber&gt; and shows it in
    ''' DialogAccountSheet. It uses the foreign-currency columns when the credit currency symbol
    ''' label is visible. Each step has its own Try block with an empty Catch, so a failed step is
    ''' skipped silently and the later steps still run.
    ''' </summary>
    Private Sub ShowCreditAccountSheet(ByVal AccountNumber As String)

        Dim strTableName As String

        Dim strCurrentUser As String
        strCurrentUser = ComputerUser()
        ' The scratch table name comes from ComputerUser(), so each value gets its own table. Any
        ' ']' is doubled before the name is wrapped in brackets.
        strTableName = "[tempAcc" & Replace(strCurrentUser, "]", "]]") & "]"

        ' The command reuses this connection for every statement below, so it must be open before
        ' the first ExecuteNonQuery.
        If OleDbConnection1.State = ConnectionState.Closed Then
            OleDbConnection1.Open()
        End If

        'delete tempAcc**** table if exists
        Try
            Dim strDeleteTable As String
            ' On the first run the table does not exist yet, so DROP fails. The empty Catch
            ' ignores that and lets CREATE run next.
            strDeleteTable = "DROP TABLE " & strTableName

            OleDbCommand1.CommandText = strDeleteTable

            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        'create temporary table2
        Try
            Dim strCreateDataTable As String

            ' Column layout for the sheet. AutoID numbers the rows in insertion order, so the
            ' copied entries come first, followed by the separator, TOTAL and blank rows.
            strCreateDataTable = "CREATE TABLE " & strTableName & " (AutoID AUTOINCREMENT, TransDate DATE, Description VARCHAR(50), Memorandum VARCHAR(3), CounterAcc VARCHAR(15), Debit DOUBLE, Credit DOUBLE, Balance DOUBLE, JournalDataID LONG, Voucher VARCHAR(20), CCenter VARCHAR(50))"

            OleDbCommand1.CommandText = strCreateDataTable

            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        'add query results and total row and empty line to it
        Try
            Dim strAddData, strAddData2, strAddData3, strAddDataFromAcc As String

            strAddDataFromAcc = String.Empty
            ' A visible currency label means the credit account is foreign-currency. In that case
            ' FCDebit, FCCredit and FCBalance are copied into the Debit, Credit and Balance
            ' columns, so the sheet always reads from the same three columns.
            If LabelCreditFCSymbol.Visible Then
                strAddDataFromAcc = "INSERT INTO " & strTableName & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter) SELECT TransDate, Description, Memorandum, CounterAcc, FCDebit, FCCredit, FCBalance, JournalDataID, Voucher, CCenter FROM [AC" & Replace(AccountNumber, "]", "]]") & "]"
                ' Records which currency the copied amounts are in, or clears it below, so the
                ' form-level field always matches the columns copied.
                FCCreditLabel = LabelCreditFCSymbol.Text
            Else
                strAddDataFromAcc = "INSERT INTO " & strTableName & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter) SELECT TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter FROM [AC" & Replace(AccountNumber, "]", "]]") & "]"
                FCCreditLabel = String.Empty
            End If
            OleDbCommand1.CommandText = strAddDataFromAcc
            OleDbCommand1.ExecuteNonQuery()

            ' Separator row: only Description is set, and TransDate stays NULL like the two rows
            ' after it.
            strAddData = "INSERT INTO " & strTableName & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter) VALUES(NULL, '______________________________', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL)"
            OleDbCommand1.CommandText = strAddData
            OleDbCommand1.ExecuteNonQuery()

            ' The TOTAL row starts at 0/0. The zero-to-NULL step further down skips it because its
            ' TransDate is NULL.
            strAddData2 = "INSERT INTO " & strTableName & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter) VALUES(NULL, 'TOTAL:', NULL, NULL, 0, 0, NULL, NULL, NULL, NULL)"
            OleDbCommand1.CommandText = strAddData2
            OleDbCommand1.ExecuteNonQuery()

            ' Blank trailing row with every column NULL.
            strAddData3 = "INSERT INTO " & strTableName & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter) VALUES(NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL)"
            OleDbCommand1.CommandText = strAddData3
            OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception

        End Try

        'update total row with values
        Try
            Dim strSelectDebit, strSelectCredit, CommandText1, strBalance, TotalDebitStr, TotalCreditStr As String

            'updateTotalsDebit
            strSelectDebit = "SELECT SUM(Debit) FROM " & strTableName
            OleDbCommand1.CommandText = strSelectDebit
            ' SUM ignores NULL, so the separator and blank rows do not count, and the TOTAL row
            ' adds 0. The result is the sum of the copied entries only. On an empty account the
            ' SUM is NULL and the conversion fails, so the rest of this block is skipped and the
            ' TOTAL row keeps 0/0.
            TotalDebit = OleDbCommand1.ExecuteScalar()
            TotalDebitStr = getBetragStr(TotalDebit)

            'updateTotalsCredit
            strSelectCredit = "SELECT SUM(Credit) FROM " & strTableName
            OleDbCommand1.CommandText = strSelectCredit
            TotalCredit = OleDbCommand1.ExecuteScalar()
            TotalCreditStr = getBetragStr(TotalCredit)

            'update total balance
            TotalBalance = Format(TotalDebit - TotalCredit, "F2")
            strBalance = getBetragStr(TotalBalance)

            'update total row
            CommandText1 = "UPDATE " & strTableName & " SET Debit = " & TotalDebitStr & ", Credit = " & TotalCreditStr & ", Balance = " & strBalance & " WHERE Description = 'Total:'"
            ' The WHERE clause targets the row inserted as 'TOTAL:'. Because the casing differs,
            ' the match relies on the database comparing text without regard to case.
            OleDbCommand1.CommandText = CommandText1

            OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception

        End Try

        'replace 0 with null values for debit and credit
        Try
            Dim CommandText2, CommandText3 As String

            ' Only entry rows (TransDate set) lose their zero amounts, so a one-sided entry shows
            ' a blank instead of 0. The TOTAL row's zero totals are kept because its TransDate is
            ' NULL.
            CommandText2 = "UPDATE " & strTableName & " SET Debit = NULL WHERE TransDate IS NOT NULL AND Debit = 0"
            OleDbCommand1.CommandText = CommandText2
            OleDbCommand1.ExecuteNonQuery()

            CommandText3 = "UPDATE " & strTableName & " SET Credit = NULL WHERE TransDate IS NOT NULL AND Credit = 0"
            OleDbCommand1.CommandText = CommandText3
            OleDbCommand1.ExecuteNonQuery()

            ' The connection is closed before the dialog opens. The Finally block closes it again,
            ' which also covers the paths where an earlier statement failed.
            OleDbConnection1.Close()

            Try

                ' Modal, so this method returns only after the user closes the sheet. Errors
                ' raised while showing it are swallowed.
                DialogAccountSheet.ShowDialog()
            Catch ex As Exception

            End Try

        Catch ex As Exception

        Finally
            ' Runs even when one of the UPDATE statements throws. The dialog is then skipped, but
            ' the connection still ends up closed.
            OleDbConnection1.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Same sequence as ShowCreditAccountSheet, but it is keyed on the debit currency symbol label
    ''' and stores the symbol in FCDebitLabel.
    ''' </summary>
    Private Sub ShowDebitAccountSheet(ByVal AccountNumber As String)

        Dim strTableName As String

        Dim strCurrentUser As String
        strCurrentUser = ComputerUser()
        strTableName = "[tempAcc" & Replace(strCurrentUser, "]", "]]") & "]"

        If OleDbConnection1.State = ConnectionState.Closed Then
            OleDbConnection1.Open()
        End If

        'delete tempAcc**** table if exists
        Try
            Dim strDeleteTable As String
            strDeleteTable = "DROP TABLE " & strTableName

            OleDbCommand1.CommandText = strDeleteTable

            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        'create temporary table2
        Try
            Dim strCreateDataTable As String

            strCreateDataTable = "CREATE TABLE " & strTableName & " (AutoID AUTOINCREMENT, TransDate DATE, Description VARCHAR(50), Memorandum VARCHAR(3), CounterAcc VARCHAR(15), Debit DOUBLE, Credit DOUBLE, Balance DOUBLE, JournalDataID LONG, Voucher VARCHAR(20), CCenter VARCHAR(50))"

            OleDbCommand1.CommandText = strCreateDataTable

            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        'add query results and total row and empty line to it
        Try
            Dim strAddData, strAddData2, strAddData3, strAddDataFromAcc As String

            strAddDataFromAcc = String.Empty
            ' Visible debit currency label means the FC columns are copied, and FCDebitLabel
            ' receives the symbol.
            If LabelDebitFCSymbol.Visible Then
                strAddDataFromAcc = "INSERT INTO " & strTableName & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter) SELECT TransDate, Description, Memorandum, CounterAcc, FCDebit, FCCredit, FCBalance, JournalDataID, Voucher, CCenter FROM [AC" & Replace(AccountNumber, "]", "]]") & "]"
                FCDebitLabel = LabelDebitFCSymbol.Text
            Else
                strAddDataFromAcc = "INSERT INTO " & strTableName & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter) SELECT TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter FROM [AC" & Replace(AccountNumber, "]", "]]") & "]"
                FCDebitLabel = String.Empty
            End If
            OleDbCommand1.CommandText = strAddDataFromAcc
            OleDbCommand1.ExecuteNonQuery()

            strAddData = "INSERT INTO " & strTableName & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter) VALUES(NULL, '______________________________', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL)"
            OleDbCommand1.CommandText = strAddData
            OleDbCommand1.ExecuteNonQuery()

            strAddData2 = "INSERT INTO " & strTableName & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter) VALUES(NULL, 'TOTAL:', NULL, NULL, 0, 0, NULL, NULL, NULL, NULL)"
            OleDbCommand1.CommandText = strAddData2
            OleDbCommand1.ExecuteNonQuery()

            strAddData3 = "INSERT INTO " & strTableName & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter) VALUES(NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL)"
            OleDbCommand1.CommandText = strAddData3
            OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception

        End Try

        'update total row with values
        Try
            Dim strSelectDebit, strSelectCredit, CommandText1, strBalance, TotalDebitStr, TotalCreditStr As String

            'updateTotalsDebit
            strSelectDebit = "SELECT SUM(Debit) FROM " & strTableName
            OleDbCommand1.CommandText = strSelectDebit
            TotalDebit = OleDbCommand1.ExecuteScalar()
            TotalDebitStr = getBetragStr(TotalDebit)

            'updateTotalsCredit
            strSelectCredit = "SELECT SUM(Credit) FROM " & strTableName
            OleDbCommand1.CommandText = strSelectCredit
            TotalCredit = OleDbCommand1.ExecuteScalar()
            TotalCreditStr = getBetragStr(TotalCredit)

            'update total balance
            TotalBalance = Format(TotalDebit - TotalCredit, "F2")
            strBalance = getBetragStr(TotalBalance)

            'update total row
            CommandText1 = "UPDATE " & strTableName & " SET Debit = " & TotalDebitStr & ", Credit = " & TotalCreditStr & ", Balance = " & strBalance & " WHERE Description = 'Total:'"
            OleDbCommand1.CommandText = CommandText1

            OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception

        End Try

        'replace 0 with null values for debit and credit
        Try
            Dim CommandText2, CommandText3 As String

            CommandText2 = "UPDATE " & strTableName & " SET Debit = NULL WHERE TransDate IS NOT NULL AND Debit = 0"
            OleDbCommand1.CommandText = CommandText2
            OleDbCommand1.ExecuteNonQuery()

            CommandText3 = "UPDATE " & strTableName & " SET Credit = NULL WHERE TransDate IS NOT NULL AND Credit = 0"
            OleDbCommand1.CommandText = CommandText3
            OleDbCommand1.ExecuteNonQuery()

            OleDbConnection1.Close()

            Try

                DialogAccountSheet.ShowDialog()
            Catch ex As Exception

            End Try

        Catch ex As Exception

        Finally
            OleDbConnection1.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Scans dtChartAccounts for the first row whose column 2 equals the argument. On a match it
    ''' copies column 3 into LinkLabelDebitAcc and returns True. With no match the label is left
    ''' unchanged and the result stays False.
    ''' </summary>
    Private Function DebitAccountNumberExists(ByVal AccNumberToCheck) As Boolean

        DebitAccountNumberExists = False


        For Each row As DataRow In dtChartAccounts.Rows

            If row(2).ToString() = AccNumberToCheck Then

                LinkLabelDebitAcc.Text = row(3).ToString()
                DebitAccountNumberExists = True

                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Credit-side twin of DebitAccountNumberExists: same column 2 match, and column 3 goes to
    ''' LinkLabelCreditAcc.
    ''' </summary>
    Private Function CreditAccountNumberExists(ByVal AccNumberToCheck) As Boolean

        CreditAccountNumberExists = False

        For Each row As DataRow In dtChartAccounts.Rows

            If row(2).ToString() = AccNumberToCheck Then
                LinkLabelCreditAcc.Text = row(3).ToString()
                CreditAccountNumberExists = True

                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Same column 2 lookup over dtCostCenters. Unlike the account checks, it changes no label.
    ''' </summary>
    Public Function CostCenterNumberExists(ByVal CCNumberToCheck) As Boolean

        CostCenterNumberExists = False

        For Each row As DataRow In dtCostCenters.Rows

            If row(2).ToString() = CCNumberToCheck Then
                CostCenterNumberExists = True
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Shows the debit account's balance as the stored table total plus the grid rows that touch
    ''' the account. In local currency it also adds the amount being entered. The result goes to
    ''' TotalDebitBalance and LabelDebitBalance.
    ''' </summary>
    Public Sub ShowDebitAccountBalance()

        Dim SelectCommand As String
        Dim Balance As Double
        Dim BalanceNotFC As Double
        Dim bln As Boolean = True

        ' The text box value is kept in the form-level AccNumberToView, which both the SQL and the
        ' grid comparison read.
        AccNumberToView = DebitAccountTextBox.Text

        SelectCommand = String.Empty
        Balance = 0
        BalanceNotFC = 0

        Try
            ' If opening fails the user sees the message but the method continues. ExecuteScalar
            ' then throws and the stored part falls back to 0.
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
        ' Visible is a Boolean, so False matches Case 0 and True matches Case bln. The
        ' local-currency branch therefore runs when no currency symbol is shown.
        Select Case LabelDebitFCSymbol.Visible
            Case 0
                SelectCommand = "SELECT SUM(Debit-Credit) FROM [AC" & Replace(AccNumberToView, "]", "]]") & "]"

                Try
                    ' The text box value is converted implicitly. Empty or non-numeric text throws
                    ' and counts as 0, so the current amount counts toward the debit side.
                    BalanceNotFC = AmountTextBox.Text
                Catch ex As Exception
                    BalanceNotFC = 0
                End Try

                ' For each grid row, a match in cell 5 adds the amount in cell 7 and a match in
                ' cell 6 subtracts it. Example: rows (acc in 5, 100) and (acc in 6, 40) with an
                ' entered amount of 10 give 10 + 100 - 40 = 70.
                For Each row As DataGridViewRow In JournalTableDataGridView.Rows
                    If row.Cells(5).Value.ToString = AccNumberToView Then
                        Balance = row.Cells(7).Value
                        BalanceNotFC += Balance
                    Else
                        Balance = 0
                    End If
                    If row.Cells(6).Value.ToString = AccNumberToView Then
                        Balance = row.Cells(7).Value
                        BalanceNotFC -= Balance
                    Else
                        Balance = 0
                    End If
                Next
            Case bln
                ' Foreign-currency branch: it sums the FC columns and starts at 0, so the typed
                ' local amount is ignored. Grid cells 10 and 11 supply the added and subtracted FC
                ' amounts.
                SelectCommand = "SELECT SUM(FCDebit-FCCredit) FROM [AC" & Replace(AccNumberToView, "]", "]]") & "]"
                BalanceNotFC = 0

                For Each row As DataGridViewRow In JournalTableDataGridView.Rows
                    If row.Cells(5).Value.ToString = AccNumberToView Then
                        Balance = row.Cells(10).Value
                        BalanceNotFC += Balance
                    Else
                        Balance = 0
                    End If
                    If row.Cells(6).Value.ToString = AccNumberToView Then
                        Balance = row.Cells(11).Value
                        BalanceNotFC -= Balance
                    Else
                        Balance = 0
                    End If
                Next

        End Select

        OleDbCommand1.CommandText = SelectCommand
        Try
            ' A NULL SUM on an empty table cannot be converted and lands in the Catch as 0, just
            ' like a missing table.
            TotalDebitBalance = OleDbCommand1.ExecuteScalar()

        Catch ex As Exception
            TotalDebitBalance = 0
        Finally
            OleDbConnection1.Close()
        End Try

        ' Stored balance plus the grid and typed adjustment, formatted "N2" with group separators,
        ' e.g. 1234.5 shows as "1,234.50".
        TotalDebitBalance += BalanceNotFC
        LabelDebitBalance.Text = Format(TotalDebitBalance, "N2")

    End Sub

    ''' <summary>
    ''' Mirror of ShowDebitAccountBalance for the credit text box, writing to TotalCreditBalance and
    ''' LabelCreditBalance.
    ''' </summary>
    Public Sub ShowCreditAccountBalance()
        Dim SelectCommand As String
        Dim Balance As Double
        Dim BalanceNotFC As Double
        Dim bln As Boolean = True

        AccNumberToView = CreditAccountTextBox.Text

        SelectCommand = String.Empty
        Balance = 0
        BalanceNotFC = 0

        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
        Select Case LabelCreditFCSymbol.Visible
            Case 0
                SelectCommand = "SELECT SUM(Debit-Credit) FROM [AC" & Replace(AccNumberToView, "]", "]]") & "]"

                Try
                    ' The typed amount is negated because it credits this account. For example,
                    ' "25" contributes -25 and unparsable text contributes 0.
                    BalanceNotFC = -AmountTextBox.Text
                Catch ex As Exception
                    BalanceNotFC = 0
                End Try

                For Each row As DataGridViewRow In JournalTableDataGridView.Rows
                    If row.Cells(5).Value.ToString = AccNumberToView Then
                        Balance = row.Cells(7).Value
                        BalanceNotFC += Balance
                    Else
                        Balance = 0
                    End If
                    If row.Cells(6).Value.ToString = AccNumberToView Then
                        Balance = row.Cells(7).Value
                        BalanceNotFC -= Balance
                    Else
                        Balance = 0
                    End If
                Next
            Case bln
                SelectCommand = "SELECT SUM(FCDebit-FCCredit) FROM [AC" & Replace(AccNumberToView, "]", "]]") & "]"
                BalanceNotFC = 0

                For Each row As DataGridViewRow In JournalTableDataGridView.Rows
                    If row.Cells(5).Value.ToString = AccNumberToView Then
                        Balance = row.Cells(10).Value
                        BalanceNotFC += Balance
                    Else
                        Balance = 0
                    End If
                    If row.Cells(6).Value.ToString = AccNumberToView Then
                        Balance = row.Cells(11).Value
                        BalanceNotFC -= Balance
                    Else
                        Balance = 0
                    End If
                Next

        End Select

        OleDbCommand1.CommandText = SelectCommand
        Try
            TotalCreditBalance = OleDbCommand1.ExecuteScalar()
        Catch ex As Exception
            TotalCreditBalance = 0
        Finally
            OleDbConnection1.Close()
        End Try


        TotalCreditBalance += BalanceNotFC
        LabelCreditBalance.Text = Format(TotalCreditBalance, "N2")

    End Sub

    ''' <summary>
    ''' Double-clicking the field runs ButtonChartDebit's click handler.
    ''' </summary>
    Private Sub DebitAccountTextBox_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DebitAccountTextBox.MouseDoubleClick
        ButtonChartDebit.PerformClick()
    End Sub

    ''' <summary>
    ''' Validated fires only when Validating did not cancel, so the header is hidden only after an
    ''' accepted entry.
    ''' </summary>
    Private Sub DebitAccountTextBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DebitAccountTextBox.Validated
        LabelHeader.Visible = False
    End Sub

    ''' <summary>
    ''' Checks run in this order: name-to-number conversion, empty handling, equality with the
    ''' credit account, existence, currency compatibility, then the balance display. Setting
    ''' e.Cancel keeps focus in the field. Message texts follow FORM_MAIN.CurrentLanguage, and
    ''' English is used for any other value.
    ''' </summary>
    Private Sub DebitAccountTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DebitAccountTextBox.Validating

        Dim strErrorMessage1 As String = String.Empty
        Dim strErrorMessage2 As String = String.Empty
        Dim strErrorMessage3 As String = String.Empty
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                strErrorMessage1 = "The accounts must not be equal!"
                strErrorMessage2 = "This account does not exist!"
                strErrorMessage3 = "Account "
            Case "de", "de-DE"
                strErrorMessage1 = "Die beiden Konten dürfen nicht gleich sein!"
                strErrorMessage2 = "Dieses Konto existiert nicht!"
                strErrorMessage3 = "Konto "
            Case Else
                strErrorMessage1 = "The accounts must not be equal!"
                strErrorMessage2 = "This account does not exist!"
                strErrorMessage3 = "Account "
        End Select


        ' This runs first so that every later comparison sees the account number rather than a
        ' name.
        ConvertDebitAccNameToNumber()

        ' With the debit side cleared, foreign-currency mode is switched off only if the credit
        ' account is not foreign-currency. Otherwise just the debit marker is turned off, because
        ' the credit side still needs FC mode.
        If DebitAccountTextBox.Text = "" Then
            If Not IsForeignCurrencyAccount(CreditAccountTextBox.Text) Then
                ForCurrOff()
            Else
                DebitLineOn = False
                Me.Refresh()
            End If
            LabelDebitFCSymbol.Text = ""
            LabelDebitFCSymbol.Visible = False

        End If


        ' Equal accounts are rejected, and the field, balance and name label are cleared before
        ' returning.
        If AccountsEqual() = True Then
            e.Cancel = True
            MsgBox(strErrorMessage1, MsgBoxStyle.Exclamation)
            DebitAccountTextBox.Text = String.Empty
            LabelDebitBalance.Text = String.Empty
            LinkLabelDebitAcc.Text = String.Empty
            Exit Sub
        End If


        DebitAccNumber = DebitAccountTextBox.Text
        ' An empty field is accepted without cancelling. Only the balance and name labels are
        ' cleared.
        If DebitAccNumber = "" Then
            LabelDebitBalance.Text = ""
            LinkLabelDebitAcc.Text = ""
            Exit Sub
        End If

        If DebitAccountNumberExists(DebitAccNumber) Then

            ' This call can clear the text box when the two currencies differ. The empty check
            ' right after turns that case into a cancelled validation.
            CheckIfDebitAccountIsFCAccount()
            If DebitAccountTextBox.Text = "" Then
                e.Cancel = True
                Exit Sub
            End If
            ShowDebitAccountBalance()
            ' The FC label balances are adjusted only after a foreign amount has been typed.
            If Not FCAmountTextBox.Text = String.Empty Then
                AdjustFCLabelBalances()
            End If
        Else
            ' An unknown number cancels validation, shows the number in the caption, and empties
            ' the field.
            e.Cancel = True
            MessageBox.Show(strErrorMessage2, strErrorMessage3 & DebitAccNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DebitAccountTextBox.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when both fields are non-empty and hold identical text. If either is
    ''' empty, the preset False is returned.
    ''' </summary>
    Public Function AccountsEqual() As Boolean

        AccountsEqual = False

        ' Any non-empty string compares greater than "", so this tests that both fields have text.
        If DebitAccountTextBox.Text > "" And CreditAccountTextBox.Text > "" Then

            If DebitAccountTextBox.Text.ToString = CreditAccountTextBox.Text.ToString Then
                Return True
            Else
                Return False
            End If
        End If


    End Function

    ''' <summary>
    ''' Switches the form between local and foreign-currency entry based on the debit account. In FC
    ''' mode it sets the currency symbol and exchange rate, and rejects a debit currency that
    ''' differs from a foreign credit currency.
    ''' </summary>
    Public Sub CheckIfDebitAccountIsFCAccount()

        Dim bln As Boolean = True
        Dim strErrorMessage1 As String = String.Empty
        Dim strErrorMessage2 As String = String.Empty
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                strErrorMessage1 = "A direct transaction between two different foreign currency accounts is not possible!" & vbLf & "Please use an interim account to perform such transactions."
                strErrorMessage2 = "Currency - "
            Case "de", "de-DE"
                strErrorMessage1 = "Eine direkte Buchung zwischen zwei verschiedenen Fremdwährungskonten ist nicht möglich!" & vbLf & "Bitte verwenden Sie ein Zwischenkonto."
                strErrorMessage2 = "Währung - "
            Case Else
                strErrorMessage1 = "A direct transaction between two different foreign currency accounts is not possible!" & vbLf & "Please use an interim account to perform such transactions."
                strErrorMessage2 = "Currency - "
        End Select


        Dim DebitFCSymbol As String

        ' False (or 0) from IsForeignCurrencyAccount selects Case 0 and True selects Case bln. Any
        ' other result changes nothing.
        Select Case IsForeignCurrencyAccount(DebitAccountTextBox.Text)

            Case 0
                LabelDebitFCSymbol.Visible = False
                LabelDebitFCSymbol.Text = ""
                LabelDebitBalance.ForeColor = System.Drawing.SystemColors.ActiveCaption
                DebitLineOn = False
                Me.Refresh()
                ' FC mode is turned off only when the credit side is not foreign-currency either.
                If LabelDebitFCSymbol.Visible = False And LabelCreditFCSymbol.Visible = False Then

                    ForCurrOff()
                End If

            Case bln

                ForCurrOn()
                DebitLineOn = True
                Me.Refresh()

                ' Focus moves to the FC amount box, since a foreign amount is needed next.
                FCAmountTextBox.Select()

                DebitFCSymbol = GetFCCurrencySymbol(DebitAccountTextBox.Text)
                LabelFCSymbol.Text = DebitFCSymbol
                LabelDebitFCSymbol.Text = DebitFCSymbol
                LabelDebitFCSymbol.Visible = True
                LabelDebitBalance.ForeColor = System.Drawing.Color.DarkOrange

                ' The rate shown is taken from the debit currency for now. The branch below
                ' switches it back to the credit currency if the two differ.
                FCRateTextBox.Text = GetExchangeRate(DebitFCSymbol)

                ' Both sides being foreign is allowed only with the same symbol. For example, a
                ' debit in one currency and a credit in another resets the debit side.
                If LabelDebitFCSymbol.Visible = True And LabelCreditFCSymbol.Visible = True Then
                    If Not LabelDebitFCSymbol.Text = LabelCreditFCSymbol.Text Then
                        MessageBox.Show(strErrorMessage1, strErrorMessage2 & DebitFCSymbol, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        DebitAccountTextBox.Text = ""
                        LabelDebitFCSymbol.Text = ""
                        LabelDebitFCSymbol.Visible = False
                        LabelDebitBalance.Text = ""
                        LinkLabelDebitAcc.Text = ""
                        DebitLineOn = False
                        Me.Refresh()
                        ' The shared symbol label and rate are restored from the credit account,
                        ' which stays valid, before focus returns to the debit field.
                        LabelFCSymbol.Text = LabelCreditFCSymbol.Text
                        FCRateTextBox.Text = GetExchangeRate(LabelCreditFCSymbol.Text)
                        DebitAccountTextBox.Focus()
                    End If
                End If

        End Select
    End Sub

End Class
