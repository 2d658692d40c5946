Imports System.Data.OleDb
Imports System.Globalization

''' <summary>
''' Selects one account and a period, builds the per-user table tempAcc plus ComputerUser() from the
''' account's ledger AC plus number, and shows it in DialogAccountSheet or in the FormRDLAccount report.
''' DialogAccountSheet, DialogMemo and DialogStorno read the selection from this form while the sheet is
''' open, so the form stays open behind the sheet.
''' </summary>
Public Class DialogSelectAccountToView

    ''' <summary>
    ''' Evaluated once when the form instance is created; tempAccount appends it, so every query in
    ''' this instance works on the same table name.
    ''' </summary>
    Dim UniqueUser As String = ComputerUser()
    ''' <summary>
    ''' One table per computer user, the same name FormTransactions and DialogPrintAllRDLAcc use.
    ''' </summary>
    Dim tempAccount As String = "tempAcc" & UniqueUser
    ''' <summary>
    ''' Load reads the connection string again and hands it to OleDbConnection1. ShowRDLAccountSheet
    ''' passes this string to the report as strConn.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW()
    ''' <summary>
    ''' Currency symbol of the selected account when it is a foreign-currency account, else empty.
    ''' DialogAccountSheet shows it in its headline when CheckBoxFC is checked.
    ''' </summary>
    Public CurrencySymbol As String = String.Empty
    ''' <summary>
    ''' First day of each month in ComboBoxMonth, in the same order as the items.
    ''' </summary>
    Dim MonthStartDates As New List(Of Date)
    ''' <summary>
    ''' These are the financial year bounds. GetPeriodDates sets them, and they fill the pickers and
    ''' bound the month list built by SetMonthNames.
    ''' </summary>
    Dim PeriodStartDate As Date
    Dim PeriodEndDate As Date
    ''' <summary>
    ''' Each CreateTempAccountSheet run overwrites these sums. TotalBalance is debit minus credit,
    ''' rounded to two places.
    ''' </summary>
    Dim TotalDebit As Double
    Dim TotalCredit As Double
    Dim TotalBalance As Double
    ''' <summary>
    ''' Callers fill TextBoxAccountNumber on a form that is never shown; lookups run only after Load.
    ''' </summary>
    Dim FormLoaded As Boolean = False

    ''' <summary>
    ''' Only "de" and "de-DE" open the German help file, and any other language opens the English
    ''' one. A failure to open help is swallowed, so F1 then does nothing.
    ''' </summary>
    Private Sub DialogSelectAccountToView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Try
                Select Case FORM_MAIN.CurrentLanguage
                    Case "de", "de-DE"
                        Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Kontoblatt")
                    Case Else
                        Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Account Sheet")
                End Select
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The order matters. The chart data must be filled before the autocomplete list and the name
    ''' lookups read dsChart3, and the period dates must be read before the month list and pickers
    ''' are set.
    ''' </summary>
    Private Sub DialogSelectAccountToView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        strConnPW = Module1_DBInfo.strConnPW()
        OleDbConnection1.ConnectionString = strConnPW

        ' German texts go out only for "de" or "de-DE". SetAccountName later replaces the
        ' CheckBoxFC text with one that carries the currency symbol.
        SetFormTexts()

        Try
            ' A failure here is shown as a message and Load carries on. The later loops over
            ' ChartTable3 sit in Try blocks, so they then find no account.
            FilldsChartAllAcc()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This list is built from dsChart3, so it must come after the chart fill above.
        CreateAccountsKeyList()

        ' GetPeriodDates must run before SetMonthNames, because the month list spans
        ' PeriodStartDate to PeriodEndDate.
        GetPeriodDates()
        SetMonthNames()
        ' These assignments raise ValueChanged. FormLoaded is still False at this point, so the
        ' handler does not switch to period mode.
        DateTimePickerFrom.Value = PeriodStartDate
        DateTimePickerTo.Value = PeriodEndDate
        ' The label uses the pickers' Text, so it shows the dates in the pickers' display format.
        LabelEntirePeriod.Text = DateTimePickerFrom.Text & " - " & DateTimePickerTo.Text

        ' The account info dialogs of the journal and the search set the requestor before they open
        ' this dialog; the account comes from the form that asked.
        Select Case FORM_MAIN.AccountReportRequestor
            ' FormLoaded is still False here, so setting the text starts no lookup yet.
            ' SetAccountName below resolves it once.
            Case "Journal"
                TextBoxAccountNumber.Text = DialogShowAccountInfoJournal.AccNumberJournal
                LabelAccountName.Text = DialogShowAccountInfoJournal.AccNameJournal
            Case "Search"
                TextBoxAccountNumber.Text = DialogSearch.AccountNumber
                LabelAccountName.Text = DialogSearch.AccountName
        End Select
        ' Clearing the requestor means a later opening from a menu starts with an empty account
        ' instead of reusing this one.
        FORM_MAIN.AccountReportRequestor = String.Empty

        ' This falls back to the whole financial year only when neither of the other two modes is
        ' already checked.
        If RadioButtonMonth.Checked = False And RadioButtonPeriod.Checked = False Then
            RadioButtonEntire.Checked = True
        End If

        ' From here on every TextChanged runs a lookup. The explicit call replaces the name a
        ' requestor set with the name from the chart, or clears it if the number is unknown.
        FormLoaded = True
        SetAccountName()
        TextBoxAccountNumber.Select()

    End Sub

    Private Sub SetFormTexts()
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                Me.Text = "Kontoblatt anzeigen"
                GroupBox1.Text = "Konto"
                Label1.Text = "Kontonummer:"
                GroupBox2.Text = "Zeitraum"
                RadioButtonEntire.Text = "Geschäftsjahr"
                RadioButtonMonth.Text = "Monat"
                RadioButtonPeriod.Text = "Periode"
                Label2.Text = "von"
                Label3.Text = "bis"
                CheckBoxFC.Text = "Beträge in Fremdwährung"
                ButtonView.Text = "Kontoblatt"
                ButtonRDLReport.Text = "Bericht"
                ButtonClose.Text = "Schließen"
            Case Else
                Me.Text = "View Account Sheet"
                GroupBox1.Text = "Account"
                Label1.Text = "Account number:"
                GroupBox2.Text = "Period"
                RadioButtonEntire.Text = "Financial year"
                RadioButtonMonth.Text = "Month"
                RadioButtonPeriod.Text = "Period"
                Label2.Text = "from"
                Label3.Text = "to"
                CheckBoxFC.Text = "Amounts in foreign currency"
                ButtonView.Text = "Account Sheet"
                ButtonRDLReport.Text = "Report"
                ButtonClose.Text = "Close"
        End Select
    End Sub

    ''' <summary>
    ''' Reads the financial year from SystemInfo; without a system it falls back to the dates
    ''' FORM_MAIN holds, then to the calendar year.
    ''' </summary>
    Private Sub GetPeriodDates()
        ' The FORM_MAIN dates are the defaults. If the start query succeeds and the end query
        ' throws, the start comes from SystemInfo and the end stays FORM_MAIN's.
        PeriodStartDate = FORM_MAIN.PeriodStartDate
        PeriodEndDate = FORM_MAIN.PeriodEndDate
        Try
            ' A null result or a failed query ends in the empty Catch. Finally closes the
            ' connection on both paths.
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.CommandText = "SELECT PeriodStartDate FROM SystemInfo"
            PeriodStartDate = OleDbCommand1.ExecuteScalar
            OleDbCommand1.CommandText = "SELECT PeriodEndDate FROM SystemInfo"
            PeriodEndDate = OleDbCommand1.ExecuteScalar
        Catch ex As Exception
        Finally
            OleDbConnection1.Close()
        End Try
        ' A Date that was never set is year 1, so it fails the 1900 test. Example: with no dates
        ' anywhere, the period becomes 1 January to 31 December of the current year. An end date
        ' before the start date also triggers the fallback.
        If PeriodStartDate.Year < 1900 Or PeriodEndDate < PeriodStartDate Then
            PeriodStartDate = New Date(Today.Year, 1, 1)
            PeriodEndDate = New Date(Today.Year, 12, 31)
        End If
    End Sub

    ''' <summary>
    ''' One item per month of the financial year, e.g. "March 2024". The item text is also the period
    ''' DialogAccountSheet puts into its headline.
    ''' </summary>
    Private Sub SetMonthNames()
        ' Both lists are rebuilt together, so ComboBoxMonth index i always matches
        ' MonthStartDates(i). CreateTempAccountSheet relies on that pairing.
        ComboBoxMonth.Items.Clear()
        MonthStartDates.Clear()
        ' Counting starts on the first of the start month. Example: a year from 15 Apr 2024 to 14
        ' Apr 2025 gives 13 items, April 2024 to April 2025, because 1 Apr 2025 is not after the
        ' end date. No more than 36 items are ever added.
        Dim dateMonth As New Date(PeriodStartDate.Year, PeriodStartDate.Month, 1)
        Do While dateMonth <= PeriodEndDate And MonthStartDates.Count < 36
            MonthStartDates.Add(dateMonth)
            ComboBoxMonth.Items.Add(MonthName(dateMonth.Month) & " " & dateMonth.Year.ToString)
            dateMonth = dateMonth.AddMonths(1)
        Loop
    End Sub

    ''' <summary>
    ''' If the chart table is missing, the Catch leaves the list empty and typing then offers no
    ''' suggestions.
    ''' </summary>
    Private Sub CreateAccountsKeyList()
        Dim AutoList As New AutoCompleteStringCollection()
        Try
            ' Two suggestions per account: "number  name" (two spaces) and the name alone.
            ' ConvertAccNameToNumber maps both back to the number.
            For Each row As DataRow In dsChart3.Tables("ChartTable3").Rows
                ' Column 0 holds the account number and column 1 the name, the same layout
                ' SetAccountName reads.
                AutoList.Add(row.Item(0).ToString & "  " & row.Item(1).ToString)
                AutoList.Add(row.Item(1).ToString)
            Next
        Catch ex As Exception
        End Try
        TextBoxAccountNumber.AutoCompleteCustomSource = AutoList
    End Sub

    Private Sub ConvertAccNameToNumber()
        ' Empty text is left as it is, so leaving an empty box does not write anything back.
        If TextBoxAccountNumber.Text.Trim = String.Empty Then Exit Sub
        ' Writing the resolved number back raises TextChanged, which refreshes the name and the
        ' currency option once the form is loaded.
        TextBoxAccountNumber.Text = AccountNumberOf(TextBoxAccountNumber.Text)
    End Sub

    ''' <summary>
    ''' The account number an entry stands for: an account name gives its number, "1000  Cash"
    ''' gives "1000", and a number typed alone passes through.
    ''' </summary>
    Private Function AccountNumberOf(ByVal strText As String) As String
        ' Names are checked before anything else, so text that equals an account's name always
        ' yields that account's number.
        Dim strKey As String = strText.Trim
        If strKey = String.Empty Then Return String.Empty
        Try
            For Each row As DataRow In dsChart3.Tables("ChartTable3").Rows
                If row.Item(1).ToString = strKey Then Return row.Item(0).ToString
            Next
        Catch ex As Exception
        End Try
        ' Splitting on a single space puts the number in the first element even with the two-space
        ' separator. Example: "1000  Cash" gives "1000". Text that is neither a name nor starts
        ' with a number gives its first word, which SetAccountName then rejects.
        Return strKey.Split(New Char() {" "c})(0)
    End Function

    ''' <summary>
    ''' Looks the number up among the level-3 accounts. Sets the name, the currency symbol and the
    ''' foreign-currency option; returns False for an unknown number.
    ''' </summary>
    Private Function SetAccountName() As Boolean
        ' Resolving the text first lets a typed name or an autocomplete suggestion find the
        ' account while the user is still typing.
        Dim strAccount As String = AccountNumberOf(TextBoxAccountNumber.Text)
        Dim blnFound As Boolean = False
        If strAccount <> String.Empty Then
            Try
                For Each row As DataRow In dsChart3.Tables("ChartTable3").Rows
                    ' The comparison is on strings, so "01000" does not match "1000".
                    If row.Item(0).ToString = strAccount Then
                        LabelAccountName.Text = row.Item(1).ToString
                        blnFound = True
                        Exit For
                    End If
                Next
            Catch ex As Exception
            End Try
        End If
        ' An unknown account also clears the symbol, which disables the foreign-currency option
        ' below.
        If blnFound = False Then
            LabelAccountName.Text = String.Empty
            CurrencySymbol = String.Empty
        Else
            ' GetFCSymbol opens and closes the connection each time, and it runs on every
            ' TextChanged for a known account.
            CurrencySymbol = GetFCSymbol(strAccount)
        End If
        ' Only foreign-currency accounts can be shown in their currency.
        Dim strFCText As String
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                strFCText = "Beträge in Fremdwährung"
            Case Else
                strFCText = "Amounts in foreign currency"
        End Select
        ' The checkbox is unchecked as well as disabled, so CreateTempAccountSheet never reads the
        ' FC columns for an account without a symbol. For an FC account, the checked state is
        ' kept.
        If CurrencySymbol = String.Empty Then
            CheckBoxFC.Checked = False
            CheckBoxFC.Enabled = False
            CheckBoxFC.Text = strFCText
        Else
            CheckBoxFC.Enabled = True
            CheckBoxFC.Text = strFCText & " (" & CurrencySymbol & ")"
        End If
        Return blnFound
    End Function

    ''' <summary>
    ''' This returns an empty string when the account has no row in ForCurAccounts, when the symbol
    ''' is null, or when the query throws.
    ''' </summary>
    Private Function GetFCSymbol(ByVal strAccount As String) As String
        Dim strSymbol As String = String.Empty
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.CommandText = "SELECT FCSymbol FROM ForCurAccounts WHERE AccountNumber = ?"
            ' OleDb binds "?" by position; the parameter name only labels the value.
            OleDbCommand1.Parameters.AddWithValue("@AccountNumber", strAccount)
            Dim objSymbol As Object = OleDbCommand1.ExecuteScalar
            If Not objSymbol Is Nothing AndAlso Not IsDBNull(objSymbol) Then
                strSymbol = objSymbol.ToString
            End If
        Catch ex As Exception
        Finally
            ' OleDbCommand1 is shared by every query of the form, so its parameters are cleared
            ' here for the next user.
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
        End Try
        Return strSymbol
    End Function

    Private Sub TextBoxAccountNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxAccountNumber.TextChanged
        ' This skips the lookups that would otherwise fire while the designer or a caller fills
        ' the box before Load.
        If FormLoaded = False Then Exit Sub
        SetAccountName()
    End Sub

    Private Sub TextBoxAccountNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxAccountNumber.Leave
        ' The number replaces a name or a "number  name" suggestion as soon as focus moves on.
        ConvertAccNameToNumber()
    End Sub

    Private Sub ButtonCancelText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancelText.Click
        TextBoxAccountNumber.Text = String.Empty
        LabelAccountName.Text = String.Empty
        TextBoxAccountNumber.Focus()
    End Sub

    Private Sub ComboBoxMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxMonth.SelectedIndexChanged
        ' Picking a month switches to month mode, so the choice counts without a second click.
        RadioButtonMonth.Checked = True
    End Sub

    Private Sub RadioButtonMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonMonth.Click
        ' With month mode chosen but no month picked, the list opens so that SelectionValid's
        ' month check can be met.
        If ComboBoxMonth.SelectedIndex < 0 Then ComboBoxMonth.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Both pickers share this handler. Only user changes after Load switch the mode to period.
    ''' </summary>
    Private Sub DateTimePickerFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePickerFrom.ValueChanged, DateTimePickerTo.ValueChanged
        If FormLoaded = True Then RadioButtonPeriod.Checked = True
    End Sub

    Private Sub DateTimePickerFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePickerFrom.GotFocus, DateTimePickerTo.GotFocus
        RadioButtonPeriod.Checked = True
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' SelectionValid also turns a name into a number, so CreateTempAccountSheet always sees the
    ''' bare number.
    ''' </summary>
    Private Sub ButtonView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonView.Click
        If SelectionValid() = False Then Exit Sub
        CreateTempAccountSheet()
        Try
            ' A new sheet each time, so Load reads this selection again.
            DialogAccountSheet.Dispose()
        Catch ex As Exception
        End Try
        Try
            ' ShowDialog is modal, so this form stays open behind the sheet, where the sheet and
            ' its dialogs read the selection. Errors while showing are swallowed.
            DialogAccountSheet.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This takes the same steps as the sheet button, but the report reads the freshly built table
    ''' instead of a dialog.
    ''' </summary>
    Private Sub ButtonRDLReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRDLReport.Click
        If SelectionValid() = False Then Exit Sub
        CreateTempAccountSheet()
        ShowRDLAccountSheet()
    End Sub

    ''' <summary>
    ''' An existing account and a complete period are needed; the message says what is missing.
    ''' </summary>
    Private Function SelectionValid() As Boolean
        ' The checks run in order: empty account, unknown account, missing month, reversed period.
        ' The first one that fails shows its message, moves focus and returns False.
        ConvertAccNameToNumber()
        Dim strMessage As String = String.Empty
        If TextBoxAccountNumber.Text.Trim = String.Empty Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "de", "de-DE"
                    strMessage = "Bitte wählen Sie ein Konto!"
                Case Else
                    strMessage = "Please select an account!"
            End Select
        ElseIf SetAccountName() = False Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "de", "de-DE"
                    strMessage = "Dieses Konto existiert nicht!"
                Case Else
                    strMessage = "This account doesn't exist!"
            End Select
        End If
        If strMessage <> String.Empty Then
            MessageBox.Show(strMessage, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TextBoxAccountNumber.Focus()
            Return False
        End If

        ' In month mode a month index is needed, because CreateTempAccountSheet reads
        ' MonthStartDates at that index.
        If RadioButtonMonth.Checked = True And ComboBoxMonth.SelectedIndex < 0 Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "de", "de-DE"
                    strMessage = "Bitte Monat auswählen!"
                Case Else
                    strMessage = "Please select a month!"
            End Select
            MessageBox.Show(strMessage, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ComboBoxMonth.Focus()
            Return False
        End If
        ' Only the date parts are compared, so a one-day period with equal dates is accepted.
        If RadioButtonPeriod.Checked = True And DateTimePickerFrom.Value.Date > DateTimePickerTo.Value.Date Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "de", "de-DE"
                    strMessage = "Das Anfangsdatum darf nicht nach dem Enddatum liegen!"
                Case Else
                    strMessage = "The start date must not be after the end date!"
            End Select
            MessageBox.Show(strMessage, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            DateTimePickerFrom.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Same table and rows as FormTransactions.ShowDebitAccountSheet: the entries of the period, a
    ''' separator, the TOTAL row and a blank row. With CheckBoxFC the foreign-currency columns fill
    ''' Debit, Credit and Balance.
    ''' </summary>
    Private Sub CreateTempAccountSheet()

        ' Each "]" is doubled so the name stays one bracketed identifier. Example: a user part
        ' containing "]" still yields a single table name.
        Dim strTableName As String = "[" & Replace(tempAccount, "]", "]]") & "]"
        Dim strAccount As String = TextBoxAccountNumber.Text.Trim
        ' Every account has its own ledger table. Example: account 1000 reads from [AC1000].
        Dim strAccTable As String = "[AC" & Replace(strAccount, "]", "]]") & "]"

        Try
            ' If opening fails, the message is shown and no table is built or changed.
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Parameters left over from earlier queries on the shared command would otherwise bind to
        ' the statements below.
        OleDbCommand1.Parameters.Clear()

        'delete tempAcc**** table if exists
        Try
            ' The error on a first run, when no table exists yet, is ignored.
            OleDbCommand1.CommandText = "DROP TABLE " & strTableName
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        Try
            ' AutoID numbers the rows in insertion order: the entries, then the separator, TOTAL
            ' and the blank row.
            OleDbCommand1.CommandText = "CREATE TABLE " & strTableName & " (AutoID AUTOINCREMENT, TransDate DATE, Description VARCHAR(50), Memorandum VARCHAR(3), CounterAcc VARCHAR(15), Debit DOUBLE, Credit DOUBLE, Balance DOUBLE, JournalDataID LONG, Voucher VARCHAR(20), CCenter VARCHAR(50))"
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        'entries of the period
        Try
            ' INSERT ... SELECT maps columns by position, so the FC columns land in Debit, Credit
            ' and Balance.
            Dim strAmounts As String
            If CheckBoxFC.Checked = True Then
                strAmounts = "FCDebit, FCCredit, FCBalance"
            Else
                strAmounts = "Debit, Credit, Balance"
            End If
            Dim strAddDataFromAcc As String = "INSERT INTO " & strTableName & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter) SELECT TransDate, Description, Memorandum, CounterAcc, " & strAmounts & ", JournalDataID, Voucher, CCenter FROM " & strAccTable

            Dim dateFrom As Date
            Dim dateTo As Date
            ' Month mode runs from the first to the last day of the month. Example: March 2024
            ' gives 1 Mar to 31 Mar, and the limit passed below is 1 Apr.
            If RadioButtonMonth.Checked = True Then
                dateFrom = MonthStartDates(ComboBoxMonth.SelectedIndex)
                dateTo = dateFrom.AddMonths(1).AddDays(-1)
            ElseIf RadioButtonPeriod.Checked = True Then
                dateFrom = DateTimePickerFrom.Value.Date
                dateTo = DateTimePickerTo.Value.Date
            End If
            ' The whole financial year adds no WHERE clause, so every row of the ledger table is
            ' copied.
            If RadioButtonEntire.Checked = False Then
                ' The day after the end date is the limit, so entries of the last day count whatever
                ' their time part.
                strAddDataFromAcc = strAddDataFromAcc & " WHERE TransDate >= ? AND TransDate < ?"
                ' The order of the two AddWithValue calls must match the order of the two "?"
                ' marks.
                OleDbCommand1.Parameters.AddWithValue("@DateFrom", dateFrom)
                OleDbCommand1.Parameters.AddWithValue("@DateTo", dateTo.AddDays(1))
            End If
            ' AutoID here is the ledger's own column, so the entries keep their ledger order.
            OleDbCommand1.CommandText = strAddDataFromAcc & " ORDER BY AutoID"
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            ' The parameters are cleared even when the insert fails, so the later statements,
            ' which use no "?" before the UPDATE, run without them.
            OleDbCommand1.Parameters.Clear()
        End Try

        'separator, total row and empty line
        Try
            ' The added rows have a NULL TransDate, which keeps them out of the zero-blanking
            ' updates at the end.
            OleDbCommand1.CommandText = "INSERT INTO " & strTableName & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter) VALUES(NULL, '______________________________', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL)"
            OleDbCommand1.ExecuteNonQuery()

            ' The zeros let the TOTAL row take part in the sums without changing them. The UPDATE
            ' below finds the row by its description.
            OleDbCommand1.CommandText = "INSERT INTO " & strTableName & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter) VALUES(NULL, 'TOTAL:', NULL, NULL, 0, 0, NULL, NULL, NULL, NULL)"
            OleDbCommand1.ExecuteNonQuery()

            OleDbCommand1.CommandText = "INSERT INTO " & strTableName & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter) VALUES(NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL)"
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        'update total row with values
        Try
            ' SUM skips NULLs, and the TOTAL row contributes 0. With no entries the sums are 0
            ' rather than null. Example: debits 120.5 and credits 20.25 give a balance of 100.25.
            OleDbCommand1.CommandText = "SELECT SUM(Debit) FROM " & strTableName
            TotalDebit = OleDbCommand1.ExecuteScalar()
            OleDbCommand1.CommandText = "SELECT SUM(Credit) FROM " & strTableName
            TotalCredit = OleDbCommand1.ExecuteScalar()
            ' The balance is taken from the unrounded totals and then rounded to two places.
            TotalBalance = Math.Round(TotalDebit - TotalCredit, 2)

            OleDbCommand1.CommandText = "UPDATE " & strTableName & " SET Debit = ?, Credit = ?, Balance = ? WHERE Description = 'TOTAL:'"
            OleDbCommand1.Parameters.AddWithValue("@Debit", Math.Round(TotalDebit, 2))
            OleDbCommand1.Parameters.AddWithValue("@Credit", Math.Round(TotalCredit, 2))
            OleDbCommand1.Parameters.AddWithValue("@Balance", TotalBalance)
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            OleDbCommand1.Parameters.Clear()
        End Try

        'replace 0 with null values for debit and credit of the entries
        Try
            ' Only entry rows, which have a date, get zero amounts blanked; TOTAL keeps its 0.
            ' This runs after the sums, which skip NULLs anyway.
            OleDbCommand1.CommandText = "UPDATE " & strTableName & " SET Debit = NULL WHERE TransDate IS NOT NULL AND Debit = 0"
            OleDbCommand1.ExecuteNonQuery()
            OleDbCommand1.CommandText = "UPDATE " & strTableName & " SET Credit = NULL WHERE TransDate IS NOT NULL AND Credit = 0"
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            ' The connection opened at the start is closed here, whether or not the last updates
            ' succeed.
            OleDbConnection1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Report files and parameters as DialogPrintAllRDLAcc.ShowRDLAccountSheet uses them; the report
    ''' reads the table CreateTempAccountSheet has just filled.
    ''' </summary>
    Private Sub ShowRDLAccountSheet()
        ' Disposing the default instance makes the next access build a new report form.
        Try
            FormRDLAccount.Dispose()
        Catch ex As Exception
        End Try

        Dim strAC As String = TextBoxAccountNumber.Text.Trim
        Dim strAccName As String = LabelAccountName.Text
        Dim strAccount As String
        Dim strPeriod As String
        Dim strCurrency As String = String.Empty
        Dim AccSystem As String = DialogSelectAccSystem.GetAccountingSystemName
        Dim strPeriodText As String = String.Empty
        ' Whole-year mode leaves the text empty, and the language block below then fills in the
        ' financial-year label.
        If RadioButtonMonth.Checked = True Then
            strPeriodText = ComboBoxMonth.Text
        ElseIf RadioButtonPeriod.Checked = True Then
            strPeriodText = DateTimePickerFrom.Text & " - " & DateTimePickerTo.Text
        End If
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                strAccount = "Konto: " & strAC & " " & strAccName
                If strPeriodText = String.Empty Then strPeriodText = "Geschäftsjahr"
                strPeriod = "Periode: " & strPeriodText
                ' The currency line is filled only in FC mode. Otherwise the report gets an empty
                ' strCurrency.
                If CheckBoxFC.Checked = True Then strCurrency = "Alle Beträge in: " & CurrencySymbol
            Case Else
                strAccount = "Account: " & strAC & " " & strAccName
                If strPeriodText = String.Empty Then strPeriodText = "Financial Year"
                strPeriod = "Period: " & strPeriodText
                If CheckBoxFC.Checked = True Then strCurrency = "All amounts in: " & CurrencySymbol
        End Select

        Dim strLanguage As String
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                strLanguage = "DE"
            Case Else
                strLanguage = "EN"
        End Select
        Dim rdlFileName As String
        ' "L" with English gives RDLAccountEN.rdl, and any other value gives RDLAccountPEN.rdl,
        ' inside RdlFolder.
        Select Case My.Settings.AccViewOrient
            Case "L"
                rdlFileName = My.Settings.RdlFolder & "\" & "RDLAccount" & strLanguage & ".rdl"
            Case Else
                rdlFileName = My.Settings.RdlFolder & "\" & "RDLAccountP" & strLanguage & ".rdl"
        End Select

        ' The query names the table unbracketed and leaves out AutoID, so the report receives the
        ' ten display columns.
        Dim MyQuery As String = "SELECT " & _
        "TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter" & _
        " FROM " & tempAccount

        Try
            FormRDLAccount.RdlViewerAccount.SourceFile = rdlFileName
            ' The values are joined as name=value pairs separated by "&", in the order the report
            ' receives them.
            FormRDLAccount.RdlViewerAccount.Parameters = "strConn=" & strConnPW & "&strSQL=" & MyQuery & "&strAccount=" & strAccount & "&strPeriod=" & strPeriod & "&AccSystem=" & AccSystem & "&strCurrency=" & strCurrency
            FormRDLAccount.RdlViewerAccount.ShowParameterPanel = False
            FormRDLAccount.RdlViewerAccount.Refresh()
            FormRDLAccount.RdlViewerAccount.Rebuild()
            FormRDLAccount.ShowDialog()
        Catch ex As Exception
            ' If anything fails while loading or showing, the report form is disposed and the
            ' message names the .rdl file and the error.
            Try
                FormRDLAccount.Dispose()
            Catch exx As Exception
            End Try
            Select Case FORM_MAIN.CurrentLanguage
                Case "de", "de-DE"
                    MessageBox.Show("Der Bericht '" & rdlFileName & "' kann nicht angezeigt werden!" & vbLf & vbLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case Else
                    MessageBox.Show("The report '" & rdlFileName & "' cannot be shown!" & vbLf & vbLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Select
        End Try
    End Sub

End Class
