' Handles the credit-account, amount and foreign-currency inputs of the transaction entry form,
' and loads a clicked journal row back into the entry controls. When the credit account is
' validated, the entry is converted to an account number and rejected if it equals the debit
' account or does not exist. The account is then looked up in dtForCurAccounts to show its
' currency symbol and rate, and the entry is refused if the debit side already shows a different
' currency. The amount validators accept only digits, commas, periods and apostrophes, then
' reformat the value to two decimals. Visibility of LabelDebitFCSymbol and LabelCreditFCSymbol,
' with DebitLineOn and CreditLineOn, is shared state that decides when ForCurrOff runs.
Partial Public Class FormTransactions
    Inherits System.Windows.Forms.Form


#Region "FC related Code"


    ''' <summary>
    ''' Runs from the credit Validating handler once the account is known to exist. On a currency
    ''' mismatch it signals failure only by emptying CreditAccountTextBox, which the caller then
    ''' detects and uses to cancel validation.
    ''' </summary>
    Public Sub CheckIfCreditAccountIsFCAccount()

        ' CheckTrue is always True, so the ElseIf branch below is taken exactly when IsFC is True.
        Dim CheckTrue As Boolean = True
        Dim MsgBoxTextForeignCurrencyError As String = String.Empty
        Dim MsgBoxTitleForeignCurrencyError As String = String.Empty
        Dim CurrentLanguageSettings As String = String.Empty

        ' Message texts follow FORM_MAIN.CurrentLanguage, and any language other than the English
        ' or German codes falls back to English.
        CurrentLanguageSettings = FORM_MAIN.CurrentLanguage

        Select Case CurrentLanguageSettings
            Case "en", "en-US"


                MsgBoxTextForeignCurrencyError = "A direct transaction between two different foreign currency accounts is not possible!" & Chr(10) & "Please use an interim account to perform such transactions."
                MsgBoxTitleForeignCurrencyError = "Currency - "

            Case "de", "de-DE"

                MsgBoxTextForeignCurrencyError = "Eine direkte Buchung zwischen zwei verschiedenen Fremdwährungskonten ist nicht möglich!" & Chr(10) & "Bitte verwenden Sie ein Zwischenkonto."
                MsgBoxTitleForeignCurrencyError = "Währung - "

            Case Else

                MsgBoxTextForeignCurrencyError = "A direct transaction between two different foreign currency accounts is not possible!" & Chr(10) & "Please use an interim account to perform such transactions."
                MsgBoxTitleForeignCurrencyError = "Currency - "

        End Select


        Dim IsFC As Boolean = IsForeignCurrencyAccount(CreditAccountTextBox.Text)


        If IsFC = False Then


            LabelCreditFCSymbol.Visible = False
            LabelCreditFCSymbol.Text = ""
            LabelCreditBalance.ForeColor = System.Drawing.SystemColors.ActiveCaption
            CreditLineOn = False
            Me.Refresh()

            ' ForCurrOff runs only when neither side shows a currency symbol, so a debit-side
            ' foreign currency keeps foreign-currency mode on.
            If LabelDebitFCSymbol.Visible = False And LabelCreditFCSymbol.Visible = False Then
                ForCurrOff()
            End If

        ElseIf IsFC = CheckTrue Then


            ForCurrOn()
            CreditLineOn = True
            Me.Refresh()

            ' Focus moves to the FC amount box so the foreign amount is entered next.
            FCAmountTextBox.Select()
            Dim CreditCurName As String = GetFCCurrencySymbol(CreditAccountTextBox.Text)
            LabelFCSymbol.Text = CreditCurName
            LabelCreditFCSymbol.Text = CreditCurName
            LabelCreditFCSymbol.Visible = True
            LabelCreditBalance.ForeColor = Color.DarkOrange

            ' GetExchangeRate returns 0 when the symbol has no row in dtForCurDefinition, so the
            ' rate box then shows 0.
            Dim CreditRate As Double = GetExchangeRate(CreditCurName)
            FCRateTextBox.Text = CreditRate

            ' Both sides foreign: with debit symbol X and credit symbol Y, the message is shown
            ' and the credit side is cleared; with X on both sides nothing changes.
            If LabelDebitFCSymbol.Visible = True And LabelCreditFCSymbol.Visible = True Then
                'Debit and Credit FCs must be the same

                If LabelDebitFCSymbol.Text <> LabelCreditFCSymbol.Text Then
                    MessageBox.Show(MsgBoxTextForeignCurrencyError, MsgBoxTitleForeignCurrencyError & CreditCurName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' Emptying the text box is the signal that CreditAccountTextBox_Validating
                    ' checks in order to cancel and keep focus here.
                    CreditAccountTextBox.Text = ""
                    LabelCreditFCSymbol.Text = ""
                    LabelCreditFCSymbol.Visible = False
                    LabelCreditBalance.Text = ""
                    LinkLabelCreditAcc.Text = ""
                    CreditLineOn = False
                    Me.Refresh()
                    ' The shared symbol label and the rate are restored to the debit side's
                    ' currency, because the credit branch above had overwritten them.
                    LabelFCSymbol.Text = LabelDebitFCSymbol.Text
                    FCRateTextBox.Text = GetExchangeRate(LabelDebitFCSymbol.Text)
                    CreditAccountTextBox.Focus()
                End If
            End If


        End If

    End Sub


    ''' <summary>
    ''' Linear scan of dtForCurAccounts comparing column 2 as a string with the exact account text;
    ''' returns False when no row matches.
    ''' </summary>
    Private Function IsForeignCurrencyAccount(AccountNumber As String) As Boolean

        Dim IsFC As Boolean = False

        For Each row As DataRow In dtForCurAccounts.Rows
            If row(2).ToString = AccountNumber Then
                IsFC = True
                Exit For
            End If
        Next

        Return IsFC

    End Function


    ''' <summary>
    ''' A double-click opens the account chart in the same way as the chart button.
    ''' </summary>
    Private Sub CreditAccountTextBox_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles CreditAccountTextBox.MouseDoubleClick
        ButtonChartCredit.PerformClick()
    End Sub

    ''' <summary>
    ''' Validated fires only when Validating was not cancelled, so the header is hidden only after
    ''' an accepted entry.
    ''' </summary>
    Private Sub CreditAccountTextBox_Validated(sender As Object, e As System.EventArgs) Handles CreditAccountTextBox.Validated
        LabelHeader.Visible = False
    End Sub

    Private Sub CreditAccountTextBox_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CreditAccountTextBox.Validating

        Dim MsgBoxTextAccountNotEqual As String = String.Empty
        Dim MsgBoxTextAccountDoesNotExist As String = String.Empty
        Dim MsgBoxTitleAccountDoesNotExist As String = String.Empty
        Dim CurrentLanguageSettings As String = String.Empty

        CurrentLanguageSettings = FORM_MAIN.CurrentLanguage

        Select Case CurrentLanguageSettings
            Case "en", "en-US"

                MsgBoxTextAccountNotEqual = "The accounts must not be equal!"
                MsgBoxTextAccountDoesNotExist = "This account does not exist!"
                MsgBoxTitleAccountDoesNotExist = "Account "


            Case "de", "de-DE"

                MsgBoxTextAccountNotEqual = "Die beiden Konten dürfen nicht gleich sein!"
                MsgBoxTextAccountDoesNotExist = "Dieses Konto existiert nicht!"
                MsgBoxTitleAccountDoesNotExist = "Konto "

            Case Else

                MsgBoxTextAccountNotEqual = "The accounts must not be equal!"
                MsgBoxTextAccountDoesNotExist = "This account does not exist!"
                MsgBoxTitleAccountDoesNotExist = "Account "

        End Select

        ' Runs first so that every check below works on the account number left in the text box
        ' rather than on a typed name.
        ConvertCreditAccNameToNumber()

        ' Empty credit account: if the debit account is not foreign, FC mode is switched off
        ' entirely; otherwise only the credit line flag is cleared and the debit currency stays
        ' active.
        If CreditAccountTextBox.Text = "" Then
            If IsForeignCurrencyAccount(DebitAccountTextBox.Text) = False Then

                ForCurrOff()

            Else

                CreditLineOn = False
                Me.Refresh()

            End If

            LabelCreditFCSymbol.Text = ""
            LabelCreditFCSymbol.Visible = False

        End If

        ' Equal accounts cancel validation so focus stays here; the fields are cleared before
        ' exiting.
        If AccountsEqual() = True Then

            e.Cancel = True
            MsgBox(MsgBoxTextAccountNotEqual, MsgBoxStyle.Exclamation)


            CreditAccountTextBox.Text = String.Empty
            LabelCreditBalance.Text = String.Empty
            LinkLabelCreditAcc.Text = String.Empty

            Exit Sub
        Else

            CreditAccNumber = CreditAccountTextBox.Text
            Debug.Print("credit line:" & CreditAccNumber)

            ' An empty credit account is accepted: the balance and name labels are cleared and
            ' validation passes.
            If CreditAccNumber = "" Then

                LabelCreditBalance.Text = ""
                LinkLabelCreditAcc.Text = ""
                Exit Sub

            End If

            ' Only an existing account goes on to the foreign-currency check and the balance
            ' display.
            If CreditAccountNumberExists(CreditAccNumber) = True Then

                CheckIfCreditAccountIsFCAccount()
                ' An empty box here means CheckIfCreditAccountIsFCAccount rejected a second,
                ' different currency.
                If CreditAccountTextBox.Text = "" Then
                    e.Cancel = True
                    Exit Sub
                End If

                ShowCreditAccountBalance()
                ' FC label balances are recalculated only when a foreign amount has already been
                ' entered.
                If FCAmountTextBox.Text <> String.Empty Then
                    AdjustFCLabelBalances()
                End If

            Else
                ' Unknown account: validation is cancelled, the number is shown in the title, and
                ' the box is emptied while focus stays on it.
                e.Cancel = True

                MessageBox.Show(MsgBoxTextAccountDoesNotExist, MsgBoxTitleAccountDoesNotExist & CreditAccNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                CreditAccountTextBox.Text = ""

            End If

        End If
    End Sub


    ''' <summary>
    ''' Returns column 1 of the first dtForCurAccounts row whose column 2 equals the account number,
    ''' or an empty string if none matches.
    ''' </summary>
    Private Function GetFCCurrencySymbol(AccountNumber As String) As String

        Dim Symbol As String = ""

        For Each row As DataRow In dtForCurAccounts.Rows
            If row(2).ToString = AccountNumber Then
                Symbol = row(1).ToString()
                Exit For
            End If
        Next

        Debug.Print("Sym: " & Symbol)
        Return Symbol

    End Function


    ''' <summary>
    ''' Returns column 4 of the first dtForCurDefinition row whose column 2 equals the symbol, or 0
    ''' when none matches; CDbl throws if that cell cannot be converted.
    ''' </summary>
    Private Function GetExchangeRate(FCSymbol As String) As Double

        Dim ExRate As Double
        For Each row As DataRow In dtForCurDefinition.Rows
            If row(2).ToString = FCSymbol Then

                ExRate = CDbl(row(4))

                Exit For
            End If
        Next

        Debug.Print(ExRate)

        Return ExRate

    End Function

#End Region

    ''' <summary>
    ''' Keystroke filter: backspace, comma, period and digits pass, and every other key is swallowed
    ''' by setting Handled.
    ''' </summary>
    Private Sub AmountTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles AmountTextBox.KeyPress

        Dim AsciiCode As Integer = Convert.ToInt32(e.KeyChar)

        Select Case AsciiCode

            Case 8  'BackSpace
                e.Handled = False


            Case 44  'Comma
                e.Handled = False

            Case 46  'Period
                e.Handled = False

            Case Asc("0") To Asc("9")
                e.Handled = False

            Case Else
                e.Handled = True

        End Select

        ' With ForceAmountSeparator on, a typed period or comma is rewritten to the culture's
        ' decimal separator; for example, under a "," culture, typing "." inserts ",".
        If My.Settings.ForceAmountSeparator = True Then

            Try
                ' Any exception while reading the culture is swallowed, so a keystroke never
                ' raises.
                Dim AmountSeparator As String = My.Application.Culture.NumberFormat.NumberDecimalSeparator.ToString

                If AmountSeparator = "," Then

                    If CStr(e.KeyChar) = "." Then
                        e.KeyChar = ","
                    End If

                ElseIf AmountSeparator = "." Then

                    If CStr(e.KeyChar) = "," Then
                        e.KeyChar = "."
                    End If

                End If

            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Refreshes the balance of each account that is filled in; when both are filled and a foreign
    ''' amount exists, AdjustFCLabelBalances runs twice.
    ''' </summary>
    Private Sub AmountTextBox_Validated(sender As System.Object, e As System.EventArgs) Handles AmountTextBox.Validated

        If DebitAccountTextBox.Text <> String.Empty Then

            ShowDebitAccountBalance()
            If FCAmountTextBox.Text <> String.Empty Then
                AdjustFCLabelBalances()
            End If

        End If

        If CreditAccountTextBox.Text <> String.Empty Then

            ShowCreditAccountBalance()
            If FCAmountTextBox.Text <> String.Empty Then
                AdjustFCLabelBalances()
            End If

        End If

    End Sub

    ''' <summary>
    ''' e is never cancelled here, so focus can leave after an error message;
    ''' AmountTextBoxValidating only calls Focus on the box.
    ''' </summary>
    Private Sub AmountTextBox_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles AmountTextBox.Validating

        AmountTextBoxValidating()

    End Sub

    ''' <summary>
    ''' Two stages: a character scan rejects anything other than digits, comma, period or
    ''' apostrophe, then a culture-based Decimal conversion reformats the text.
    ''' </summary>
    Private Sub AmountTextBoxValidating()

        Dim MsgBoxTextCorrectAmount As String = String.Empty
        Dim MsgBoxTextMsgCatch As String = String.Empty
        Dim CurrentLanguageSettings As String = String.Empty

        CurrentLanguageSettings = FORM_MAIN.CurrentLanguage

        Select Case CurrentLanguageSettings
            Case "en", "en-US"

                MsgBoxTextCorrectAmount = "Please enter a valid Amount!"
                MsgBoxTextMsgCatch = "Please use proper amount format!" & Chr(10) & "Consider language specific settings."

            Case "de", "de-DE"

                MsgBoxTextCorrectAmount = "Bitte geben Sie einen gültigen Betrag ein!"
                MsgBoxTextMsgCatch = "Bitte beachten Sie die landesspezifische Zahlenformatierung"

            Case Else

                MsgBoxTextCorrectAmount = "Please enter a valid Amount!"
                MsgBoxTextMsgCatch = "Please use proper amount format!" & Chr(10) & "Consider language specific settings."

        End Select


        ' An empty amount is accepted without any message.
        If AmountTextBox.Text = String.Empty Then
            Exit Sub
        End If

        Dim aString As String
        Dim iLoop As Integer
        Dim sCount As String
        Dim bItem As Boolean
        aString = AmountTextBox.Text

        ' Like "#" matches one digit. For "12a5" the scan stops at index 2, selects the "a", and
        ' leaves bItem False so the conversion is skipped.
        For iLoop = 0 To aString.Length - 1
            sCount = aString(iLoop)

            bItem = sCount Like "#" Or sCount Like "," Or sCount Like "." Or sCount Like "'"

            If bItem = False Then
                MsgBox(MsgBoxTextCorrectAmount, MsgBoxStyle.Exclamation)
                AmountTextBox.Focus()
                AmountTextBox.SelectionStart = iLoop
                AmountTextBox.SelectionLength = 1
                Exit For
            End If

        Next

        Try
            If bItem = True Then


                ' CDec parses with the current culture, and "N2" adds group separators and two
                ' decimals; for example, "1234.5" becomes "1,234.50" under an en-US culture.
                Dim TryAmount As Decimal = CDec(AmountTextBox.Text)

                AmountTextBox.Text = Format(TryAmount, "N2")

                ' The reformatted text is checked again with IsNumeric, and the box is cleared if
                ' the check fails.
                If IsNumeric(AmountTextBox.Text) = False Then
                    MsgBox(MsgBoxTextCorrectAmount, MsgBoxStyle.Exclamation)
                    AmountTextBox.Text = String.Empty
                    AmountTextBox.Focus()
                End If

            End If
        Catch ex As Exception

            ' A failed conversion leaves the typed text in place and only refocuses the box.
            MsgBox(MsgBoxTextMsgCatch, MsgBoxStyle.Information)
            AmountTextBox.Focus()
        End Try


    End Sub

    ''' <summary>
    ''' Same two-stage check as the amount box, but here a bad character or a failed conversion
    ''' cancels validation and keeps focus. The catch message is fixed English whatever the
    ''' language.
    ''' </summary>
    Private Sub FCAmountTextBox_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles FCAmountTextBox.Validating

        Dim MsgBoxTextCorrectAmount As String = String.Empty
        Dim MsgBoxTextMsgCatch As String = String.Empty
        Dim MsgBoxTitleMsgCatch As String = String.Empty
        Dim CurrentLanguageSettings As String = String.Empty

        CurrentLanguageSettings = FORM_MAIN.CurrentLanguage

        Select Case CurrentLanguageSettings
            Case "en", "en-US"

                MsgBoxTextCorrectAmount = "Please enter a valid Amount!"
                MsgBoxTextMsgCatch = ""
                MsgBoxTitleMsgCatch = ""

            Case "de", "de-DE"

                MsgBoxTextCorrectAmount = "Bitte geben Sie einen gültigen Betrag ein!"

            Case Else

                MsgBoxTextCorrectAmount = "Please enter a valid Amount!"

        End Select

        If FCAmountTextBox.Text = String.Empty Then
            Exit Sub
        End If

        Dim aString As String
        Dim iLoop As Integer
        Dim sCount As String
        Dim bItem As Boolean
        aString = FCAmountTextBox.Text

        For iLoop = 0 To aString.Length - 1
            sCount = aString(iLoop)

            bItem = sCount Like "#" Or sCount Like "," Or sCount Like "." Or sCount Like "'"

            If bItem = False Then
                MsgBox(MsgBoxTextCorrectAmount, MsgBoxStyle.Exclamation)
                FCAmountTextBox.Focus()
                FCAmountTextBox.SelectionStart = iLoop
                FCAmountTextBox.SelectionLength = 1
                ' Cancelling keeps focus on the box, with the offending character still selected.
                e.Cancel = True
                Exit For
            End If

        Next

        Try
            If bItem = True Then

                Dim TryAmount As Decimal = CDec(FCAmountTextBox.Text)

                FCAmountTextBox.Text = Format(TryAmount, "N2")

            End If
        Catch ex As Exception

            MsgBox("Please use proper amount format!" & Chr(10) & "Consider language specific settings.", MsgBoxStyle.Information)
            e.Cancel = True
            FCAmountTextBox.Focus()
        End Try


    End Sub

    ''' <summary>
    ''' A click on column 4 with a non-empty value opens the memo dialog showing the row's column 12
    ''' text. Exceptions such as a null cell value are swallowed.
    ''' </summary>
    Private Sub JournalTableDataGridView_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles JournalTableDataGridView.CellClick

        Try

            If JournalTableDataGridView.CurrentCell.ColumnIndex = 4 And JournalTableDataGridView.CurrentCell.Value.ToString <> "" Then

                DialogMemoTransaction.RichTextBoxMemoTrans.Text = JournalTableDataGridView.CurrentRow.Cells(12).Value.ToString
                DialogMemoTransaction.ShowDialog()

            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' When position + 1 equals RowCount (for example position 4 of 5 rows), the entry line is
    ''' reset instead of loaded.
    ''' </summary>
    Private Sub JournalTableDataGridView_Click(sender As Object, e As System.EventArgs) Handles JournalTableDataGridView.Click

        Dim CurrentPosition As Integer = ((JournalTableBindingSource.Position) + 1)

        If CurrentPosition = JournalTableDataGridView.RowCount Then

            CancelLineButton.PerformClick()
            FCAmountTextBox.Text = String.Empty

        Else

            ' Column 8 holds the voucher as prefix and number separated by a space; for example,
            ' "X 17" sets the combo to "X" and the text box to "17".
            Dim VouNum As String = JournalTableDataGridView.CurrentRow.Cells(8).Value.ToString

            ' Split replaces this two-element array. A voucher without a space yields one element,
            ' so index 1 throws, and the catch puts the whole value into VoucherTextBox.
            Dim VouNumArray(1) As String
            VouNumArray = VouNum.Split(" ")

            Try
                VoucherComboBox.Text = VouNumArray(0)
                VoucherTextBox.Text = VouNumArray(1)
            Catch ex As Exception

                VoucherComboBox.Text = ""
                VoucherTextBox.Text = VouNumArray(0)
            End Try


            DateDateTimePicker.Text = JournalTableDataGridView.CurrentRow.Cells(2).Value
            DescriptionTextBox.Text = JournalTableDataGridView.CurrentRow.Cells(3).Value
            DebitAccountTextBox.Text = JournalTableDataGridView.CurrentRow.Cells(5).Value.ToString
            CreditAccountTextBox.Text = JournalTableDataGridView.CurrentRow.Cells(6).Value.ToString
            CostCenterComboBox.Text = JournalTableDataGridView.CurrentRow.Cells(9).Value.ToString


            ' Columns 10 and 11 hold the debit and credit foreign amounts; an empty cell means
            ' that side is not foreign.
            Dim DebitFCAmount As String = JournalTableDataGridView.CurrentRow.Cells(10).Value.ToString
            Dim CreditFCAmount As String = JournalTableDataGridView.CurrentRow.Cells(11).Value.ToString


            ' Every non-empty string compares greater than String.Empty, so this case means "debit
            ' FC amount present".
            Select Case DebitFCAmount


                Case Is > String.Empty

                    ' DebitAccountIsFC shows the symbol but sets no rate; the rate is derived
                    ' further down from the local and foreign amounts.
                    FCAmountTextBox.Text = Format(CDbl(DebitFCAmount), "N2")
                    DebitAccountIsFC()

                Case Else

                    LabelDebitFCSymbol.Visible = False
                    LabelDebitFCSymbol.Text = ""
                    DebitLineOn = False
                    Me.Refresh()

                    If LabelDebitFCSymbol.Visible = False And LabelCreditFCSymbol.Visible = False Then
                        ForCurrOff()
                    End If


                    ' The header is cleared here and may be set again by the chart lookup below.
                    JournalTableDataGridView.Columns(10).HeaderText = String.Empty

            End Select


            ' Credit is processed after debit, so when both sides have foreign amounts,
            ' FCAmountTextBox and LabelFCSymbol end up holding the credit values.
            Select Case CreditFCAmount

                Case Is > String.Empty

                    FCAmountTextBox.Text = Format(CDbl(CreditFCAmount), "N2")
                    CreditAccountIsFC()

                Case Else

                    LabelCreditFCSymbol.Visible = False
                    LabelCreditFCSymbol.Text = ""
                    CreditLineOn = False
                    Me.Refresh()

                    If LabelDebitFCSymbol.Visible = False And LabelCreditFCSymbol.Visible = False Then
                        ForCurrOff()
                    End If
                    JournalTableDataGridView.Columns(11).HeaderText = String.Empty

            End Select


            ' Column 3 of the matching dtChartAccounts row supplies the account name, and the
            ' column header combines the debit symbol label with Debit.
            For Each row As DataRow In dtChartAccounts.Rows
                If row(2).ToString = DebitAccountTextBox.Text.ToString Then
                    LinkLabelDebitAcc.Text = row(3).ToString
                    JournalTableDataGridView.Columns(10).HeaderText = LabelDebitFCSymbol.Text & Debit
                    Exit For
                End If
            Next

            For Each row As DataRow In dtChartAccounts.Rows
                If row(2).ToString = CreditAccountTextBox.Text.ToString Then
                    LinkLabelCreditAcc.Text = row(3).ToString
                    JournalTableDataGridView.Columns(11).HeaderText = LabelCreditFCSymbol.Text & Credit
                    Exit For
                End If
            Next

            ' The amount is cleared before the balances are shown, then refilled from column 7
            ' below if that column is non-empty.
            AmountTextBox.Text = String.Empty


            ShowDebitAccountBalance()
            ShowCreditAccountBalance()


            ' Column 7 holds the local amount; the rate and scrollbar handling below run only when
            ' it is present.
            If JournalTableDataGridView.CurrentRow.Cells(7).Value.ToString > String.Empty Then

                AmountTextBox.Text = Format(CDbl(JournalTableDataGridView.CurrentRow.Cells(7).Value), "N2")

                If DebitFCAmount > "" Then
                    ' Rate = local amount / foreign amount; for example, 150.00 / 100 gives 1.5.
                    ' If both sides are foreign, the credit calculation overwrites this one.
                    FCRateTextBox.Text = CDbl(AmountTextBox.Text) / CDbl(DebitFCAmount)
                End If

                If CreditFCAmount > "" Then
                    FCRateTextBox.Text = CDbl(AmountTextBox.Text) / CDbl(CreditFCAmount)
                End If

                ' Horizontal scrolling is enabled only for rows with foreign amounts, where the FC
                ' columns carry headers.
                If DebitFCAmount > String.Empty Or CreditFCAmount > String.Empty Then
                    JournalTableDataGridView.ScrollBars = ScrollBars.Both
                Else : JournalTableDataGridView.ScrollBars = ScrollBars.Vertical
                End If

                VoucherComboBox.Focus()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Turns on FC mode for a debit account loaded from a journal row and shows its symbol; unlike
    ''' CheckIfCreditAccountIsFCAccount, it sets neither the rate nor the balance colour.
    ''' </summary>
    Private Sub DebitAccountIsFC()

        ForCurrOn()
        DebitLineOn = True
        Me.Refresh()

        Dim DeCurName As String = GetFCCurrencySymbol(DebitAccountTextBox.Text.ToString)

        LabelFCSymbol.Text = DeCurName
        LabelDebitFCSymbol.Text = DeCurName
        LabelDebitFCSymbol.Visible = True

    End Sub


    ''' <summary>
    ''' Credit counterpart of DebitAccountIsFC, used when loading a journal row with a credit
    ''' foreign amount.
    ''' </summary>
    Private Sub CreditAccountIsFC()


        ForCurrOn()
        CreditLineOn = True
        Me.Refresh()

        Dim CreditCurName As String = GetFCCurrencySymbol(CreditAccountTextBox.Text.ToString)

        LabelFCSymbol.Text = CreditCurName
        LabelCreditFCSymbol.Text = CreditCurName
        LabelCreditFCSymbol.Visible = True

    End Sub

    Private Sub ButtonMemo_Click(sender As Object, e As System.EventArgs) Handles ButtonMemo.Click

        Try
            ' Disposing the default instance makes the next access create a fresh dialog, so no
            ' text or checkbox state carries over.
            DialogMemoTransaction.Dispose()
        Catch ex As Exception

        End Try

        Dim CurrentPosition As Integer = ((JournalTableBindingSource.Position) + 1)

        ' On the entry line, the dialog is filled from MemoTextToPost and at most one checkbox, in
        ' priority General, then Receivable, then Payable.
        If CurrentPosition = JournalTableDataGridView.RowCount Then


            DialogMemoTransaction.RichTextBoxMemoTrans.Text = MemoTextToPost

            If CheckBoxGeneralChecked = True Then
                DialogMemoTransaction.CheckBoxGeneral.Checked = True

            ElseIf CheckBoxReceivableChecked = True Then
                DialogMemoTransaction.CheckBoxReceivable.Checked = True

            ElseIf CheckBoxPayableChecked = True Then
                DialogMemoTransaction.CheckBoxPayable.Checked = True

            End If

        ElseIf JournalTableDataGridView.CurrentRow.Cells(12).Value.ToString <> String.Empty Then

            MemoTextDGVDisplay = JournalTableDataGridView.CurrentRow.Cells(12).Value.ToString

            DialogMemoTransaction.RichTextBoxMemoTrans.Text = MemoTextDGVDisplay

        Else

            MemoTextDGVDisplay = String.Empty

            DialogMemoTransaction.RichTextBoxMemoTrans.Text = MemoTextDGVDisplay

        End If

        DialogMemoTransaction.ShowDialog()

        ' After the modal dialog closes, focus goes to the first empty required field in the order
        ' description, amount, debit, credit, or else to the date.
        If DescriptionTextBox.Text = "" Then
            DescriptionTextBox.Focus()
            Exit Sub
        ElseIf AmountTextBox.Text = "" Then
            AmountTextBox.Focus()
            Exit Sub
        ElseIf DebitAccountTextBox.Text = "" Then
            DebitAccountTextBox.Focus()
            Exit Sub
        ElseIf CreditAccountTextBox.Text = "" Then
            CreditAccountTextBox.Focus()
            Exit Sub
        Else

            DateDateTimePicker.Focus()

        End If


    End Sub

    Private Sub ButtonChartDebit_Click(sender As System.Object, e As System.EventArgs) Handles ButtonChartDebit.Click

        Dim fromDebitAcc As Boolean

        Try
            ' The selection form is disposed first so that Show opens a fresh instance; any
            ' exception from disposing is ignored.
            FormSelectAccountTrans.Dispose()
        Catch ex As Exception

        End Try

        fromDebitAcc = True

        ' DATBFocused is called before the form opens, and Show is non-modal, so this handler
        ' returns while the chart is still open.
        DATBFocused(fromDebitAcc)

        FormSelectAccountTrans.Show()

    End Sub

    Private Sub ButtonChartCredit_Click(sender As System.Object, e As System.EventArgs) Handles ButtonChartCredit.Click

        Dim fromDebitAcc As Boolean

        Try
            ' Same disposal of the selection form as the debit button, so each click opens a new
            ' instance.
            FormSelectAccountTrans.Dispose()
        Catch ex As Exception

        End Try

        fromDebitAcc = True

        ' CATBFocused runs before the non-modal selection form is shown, mirroring the debit
        ' button's call to DATBFocused.
        CATBFocused(fromDebitAcc)

        FormSelectAccountTrans.Show()

    End Sub

End Class
