' Handles the Enter button of the transactions form by checking the typed entry line and writing
' it into the current row of the journal grid. When the current row is the grid's last row it is a
' new line: memo markers, cost center and FC amounts are filled in, the four VAT helpers add any
' tax lines, a blank row is added and the inputs are cleared. Any other row is overwritten only
' after the user confirms. VATPayableCreditAccEntry reads the amount, voucher, date and ID boxes
' and the cost center cell of the current row. So the VAT calls must run before
' DeleteTextBoxEntries and before the row moves on. Form-level state shared with other parts of
' the class includes MemoTextToPost, the three CheckBox flags, CostCenter,
' DebitLineOn/CreditLineOn and AllowMoveToStartEntry.
Partial Public Class FormTransactions
    Inherits System.Windows.Forms.Form

    Private Sub ButtonEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnter.Click
        ' The language code picks the message texts. "en"/"en-US" and "de"/"de-DE" are matched
        ' exactly, and any other value, including an empty one, falls through to the English texts
        ' in the Else branch.
        Dim LanguageEntryPrompt = FORM_MAIN.CurrentLanguage
        Dim AccountsEqualMessage As String
        Dim ConfirmPromptText As String
        Dim EnterAmountText As String
        Dim EnterDebitAccountText As String
        Dim EnterCreditAccountText As String
        Dim EnterDescriptionText As String

        AccountsEqualMessage = String.Empty
        ConfirmPromptText = String.Empty
        EnterAmountText = String.Empty
        EnterDebitAccountText = String.Empty
        EnterCreditAccountText = String.Empty
        EnterDescriptionText = String.Empty

        If LanguageEntryPrompt = "en" Or LanguageEntryPrompt = "en-US" Then
            AccountsEqualMessage = "The accounts must not be equal!"
            ConfirmPromptText = "Confirm entry?"
            EnterAmountText = "Please enter Amount!"
            EnterDebitAccountText = "Please enter Debit Account!"
            EnterCreditAccountText = "Please enter Credit Account!"
            EnterDescriptionText = "Please enter Description!"
        ElseIf LanguageEntryPrompt = "de" Or LanguageEntryPrompt = "de-DE" Then
            AccountsEqualMessage = "Die beiden Konten dürfen nicht ident sein!"
            ConfirmPromptText = "Eingabe bestätigen?"
            EnterAmountText = "Bitte Betrag eingeben!"
            EnterDebitAccountText = "Bitte Konto für die Sollbuchung eingeben!"
            EnterCreditAccountText = "Bitte Konto für die Habenbuchung eingeben!"
            EnterDescriptionText = "Bitte Buchungstext eingeben!"
        Else
            ' English
            AccountsEqualMessage = "The accounts must not be equal!"
            ConfirmPromptText = "Confirm entry?"
            EnterAmountText = "Please enter Amount!"
            EnterDebitAccountText = "Please enter Debit Account!"
            EnterCreditAccountText = "Please enter Credit Account!"
            EnterDescriptionText = "Please enter Description!"
        End If


        Dim Dat As Date
        Dim Amount As Double
        Dim CreditAccount As String
        Dim DebitAccount As String
        Dim Description As String
        Dim VoucherText As String
        Dim VATAccount As String
        Dim FCAmount As Double

        VoucherText = String.Empty

        ' FCAmount stays 0 unless the FC group box is visible when the line is read, so a non-FC
        ' line writes 0 only if an FC symbol label is still visible.
        FCAmount = 0

        ' The debit account may not the same as the credit account
        If AccountsEqual() = True Then
            ' When the accounts are equal nothing is written. Both account boxes and their labels
            ' are cleared and FC mode is switched off, so the user has to type both accounts
            ' again.
            MsgBox(AccountsEqualMessage, MsgBoxStyle.Exclamation, "AccountServer")
            DebitAccountTextBox.Text = String.Empty
            CreditAccountTextBox.Text = String.Empty
            LinkLabelDebitAcc.Text = String.Empty
            LinkLabelCreditAcc.Text = String.Empty
            LabelDebitBalance.Text = String.Empty
            LabelCreditBalance.Text = String.Empty
            ForCurrOff()
            Exit Sub
        End If

        ' BindingSource.Position is zero-based and RowCount is a count. With 5 rows, position 4
        ' gives 5 = RowCount, which selects the new-line path. Any earlier position means an
        ' existing row is being edited, and the Else branch further down asks for confirmation.
        Dim CurrentPosition = JournalTableBindingSource.Position + 1
        'checks position to see if current position is equivalent top dataGridView Row count the new edit button apears
        If CurrentPosition = JournalTableDataGridView.RowCount Then
            JournalTableBindingSource.MoveLast()

            ' EntryLineComplete decides between writing the row and the field-by-field checks in
            ' the Else branch below.
            If EntryLineComplete() Then

                Dat = DateDateTimePicker.Value
                ' Format rounds to two decimals as text, and assigning it to the Double converts
                ' it back. For example, 12.345 becomes "12.35" and then 12.35. Non-numeric text
                ' makes CDbl throw here.
                Amount = Format(CDbl(AmountTextBox.Text), "F2")
                If GroupBoxFC.Visible = True Then
                    FCAmount = Format(CDbl(FCAmountTextBox.Text), "F2")
                End If

                DebitAccount = DebitAccountTextBox.Text
                CreditAccount = CreditAccountTextBox.Text
                Description = DescriptionTextBox.Text
                CostCenter = CostCenterComboBox.Text

                ' Transaction IDs will be generated from the Database, no need for a line here.

                Select Case VoucherComboBox.Text
                    ' The voucher prefix from the combo box and the voucher number are joined with
                    ' one space, so "INV" and "123" give "INV 123". An empty combo box keeps just
                    ' the number.
                    Case ""
                        VoucherText = VoucherTextBox.Text
                    Case <> ""
                        VoucherText = VoucherComboBox.Text & " " & VoucherTextBox.Text
                End Select

                ' Grid columns used here are 2 date, 3 description, 4 marker, 5 debit account, 6
                ' credit account, 7 amount, 8 voucher, 9 cost center, 10/11 debit/credit FC amount
                ' and 12 memo text. Column 0 holds the row ID.
                JournalTableDataGridView.CurrentRow.Cells(2).Value = Dat
                JournalTableDataGridView.CurrentRow.Cells(3).Value = Description
                ' Column 4 first gets "M" when memo text is pending. The three flag checks below
                ' then overwrite it in order, so the last flag that is set wins: general and
                ' payable together give "|-".
                Select Case MemoTextToPost
                    Case <> ""
                        JournalTableDataGridView.CurrentRow.Cells(4).Value = "M"
                    Case ""
                        JournalTableDataGridView.CurrentRow.Cells(4).Value = ""
                End Select


                If CheckBoxGeneralChecked = True Then
                    JournalTableDataGridView.CurrentRow.Cells(4).Value = "O"
                End If
                If CheckBoxReceivableChecked = True Then
                    JournalTableDataGridView.CurrentRow.Cells(4).Value = "+|"
                End If
                If CheckBoxPayableChecked = True Then
                    JournalTableDataGridView.CurrentRow.Cells(4).Value = "|-"
                End If
                ' The markers above come from the flags DialogMemoTransaction set; they are reset
                ' here so that a marker applies to this line only.
                CheckBoxGeneralChecked = False
                CheckBoxReceivableChecked = False
                CheckBoxPayableChecked = False

                JournalTableDataGridView.CurrentRow.Cells(5).Value = DebitAccount
                JournalTableDataGridView.CurrentRow.Cells(6).Value = CreditAccount
                JournalTableDataGridView.CurrentRow.Cells(7).Value = Amount
                JournalTableDataGridView.CurrentRow.Cells(8).Value = VoucherText


                ' Each chart-of-accounts row whose column 2 matches either account is checked. The
                ' cost center is written if any matching account has class "4" or "5". Here column
                ' 9 is not blanked first, so with no qualifying account it keeps whatever the new
                ' row already held.
                For Each dr As DataRow In dtChartAccounts.Rows
                    If DebitAccount = dr(2).ToString Or CreditAccount = dr(2).ToString Then

                        ' If one of the two accounts is an expense or sales account then add cost center
                        VATAccount = dr("AccountClassID").ToString ' Get the account class
                        If VATAccount = "4" Or VATAccount = "5" Then
                            JournalTableDataGridView.CurrentRow.Cells(9).Value = CostCenter
                        End If
                    End If
                Next

                ' The FC amount goes to column 10 or 11 depending on which side's FC symbol is
                ' showing. If both symbols are visible, it is written to both columns.
                If LabelDebitFCSymbol.Visible Then
                    JournalTableDataGridView.CurrentRow.Cells(10).Value = FCAmount
                End If
                If LabelCreditFCSymbol.Visible Then
                    JournalTableDataGridView.CurrentRow.Cells(11).Value = FCAmount
                End If
                JournalTableDataGridView.CurrentRow.Cells(12).Value = MemoTextToPost

                ' Clearing the pending memo after copying it into column 12 keeps it from
                ' attaching to the next line.
                MemoTextToPost = String.Empty
                ' VAT Payable Credit Account
                Try
                    ' Each of the four VAT helpers is wrapped in its own Try, so a failure in one
                    ' shows its message and the remaining ones still run. VATPayableCreditAccEntry
                    ' adds a row with AddNew, so a later helper sees that VAT row, not the main
                    ' line, as the current row.
                    VATPayableCreditAccEntry(CreditAccount)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "AccountServer")
                End Try
                ' VAT Payable Debit Account
                Try
                    VATPayableDebitAccEntry(DebitAccount)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "AccountServer")
                End Try

                ' VAT Receivable Debit Account
                Try
                    VATReceivableDebitAccEntry(DebitAccount)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "AccountServer")
                End Try
                ' VAT Receivable Credit Account
                Try
                    VATReceivableCreditAccEntry(CreditAccount)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "AccountServer")
                End Try

                ' AddNew opens the blank row for the next entry. It has to come after the VAT
                ' helpers, which still read the input boxes that DeleteTextBoxEntries clears next.
                JournalTableBindingSource.AddNew()
                JournalTableDataGridView.ClearSelection()

                DeleteTextBoxEntries()
                LinkLabelDebitAcc.Text = ""
                LinkLabelCreditAcc.Text = ""
                LabelDebitBalance.Text = ""
                LabelCreditBalance.Text = ""
                LabelVoucherDefault.Text = ""

                ' Leaving FC mode resets the FC boxes, labels and side flags, so the next line
                ' starts without FC columns unless FC mode is entered again.
                If GroupBoxFC.Visible = True Then
                    GroupBoxFC.Visible = False
                    DebitLineOn = False : CreditLineOn = False
                    Refresh()
                    FCAmountTextBox.Text = "" ' If no FC entry then delete content already typed so that on ENTER event after a FC
                    ' entry and the display of the GroupBoxFC the new ForCurrOn procedure will not be run through.
                    FCRateTextBox.Text = ""
                    LabelFCSymbol.Text = ""
                    LabelDebitFCSymbol.Text = ""
                    LabelCreditFCSymbol.Text = ""
                    LabelDebitFCSymbol.Visible = False
                    LabelCreditFCSymbol.Visible = False
                End If

                ' The start field for the next entry depends on the voucher setting: the voucher
                ' combo box when it is on, otherwise the date picker.
                If My.Settings.RadioButtonVoucherYes = True Then
                    VoucherComboBox.Focus()
                Else
                    DateDateTimePicker.Focus()
                End If

                ' After UpdateRowID the current row's column 0 is copied into the ID box.
                ' VATPayableCreditAccEntry parses that box with CInt for its tax description.
                UpdateRowID()
                JournalDataIDTextBox.Text = JournalTableDataGridView.CurrentRow.Cells(0).Value

                AllowMoveToStartEntry = True 'To return after post to StartEntry

                ButtonEnter.BackColor = Nothing
                ' Posting is only offered after at least one complete line has been entered. The
                ' SkipPostYes setting leaves focus on the start field instead of the post button.
                ButtonPostToJournal.Enabled = True 'Then after a complete entry this button shall be enabled
                ButtonPostToJournal.BackColor = System.Drawing.Color.GreenYellow
                If My.Settings.SkipPostYes = False Then
                    ButtonPostToJournal.Focus()
                End If
                Exit Sub

            Else

                ' A press with amount, both accounts and description all empty is treated as
                ' "nothing typed": focus just goes back to the start field and no message is
                ' shown.
                If AmountTextBox.Text = "" And DebitAccountTextBox.Text = "" And CreditAccountTextBox.Text = "" And DescriptionTextBox.Text = "" Then

                    If My.Settings.RadioButtonVoucherYes = True Then
                        VoucherComboBox.Focus()
                    Else
                        DateDateTimePicker.Focus()
                    End If
                Else
                    ' The checks run in a fixed order (FC amount when its box is visible, then
                    ' amount, debit account, credit account, description). Only the first missing
                    ' field is reported per press. The FC case reuses the amount message, and
                    ' AllowMoveToStartEntry is cleared so focus stays on that field.
                    If FCAmountTextBox.Visible = True And FCAmountTextBox.Text = "" Then
                        AllowMoveToStartEntry = False
                        FCAmountTextBox.Focus()
                        MsgBox(EnterAmountText, MsgBoxStyle.Information)
                        Exit Sub
                    ElseIf AmountTextBox.Text = "" Then
                        AllowMoveToStartEntry = False
                        AmountTextBox.Focus()
                        MsgBox(EnterAmountText, MsgBoxStyle.Information)
                        Exit Sub
                    ElseIf DebitAccountTextBox.Text = "" Then
                        AllowMoveToStartEntry = False
                        MsgBox(EnterDebitAccountText, MsgBoxStyle.Information)
                        DebitAccountTextBox.Focus()
                        Exit Sub
                    ElseIf CreditAccountTextBox.Text = "" Then
                        AllowMoveToStartEntry = False
                        MsgBox(EnterCreditAccountText, MsgBoxStyle.Information)
                        CreditAccountTextBox.Focus()
                        Exit Sub
                    ElseIf DescriptionTextBox.Text = "" Then
                        AllowMoveToStartEntry = False
                        MsgBox(EnterDescriptionText, MsgBoxStyle.Information)
                        DescriptionTextBox.Focus()
                        Exit Sub
                    End If
                End If

                ButtonEnter.BackColor = Nothing


            End If

        Else
            ' Editing an existing row needs confirmation. OK overwrites the row's fields in place,
            ' while Cancel leaves the row as it was and just moves to the last row.
            Select Case MessageBox.Show(ConfirmPromptText, "AccountServer",
            MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.OK

                    ' This edit path writes no memo marker, no memo text in column 12 and calls no
                    ' VAT helper, so tax rows already created for this line are not changed when
                    ' it is edited.
                    If EntryLineComplete() Then

                        Dat = DateDateTimePicker.Value
                        Amount = Format(CDbl(AmountTextBox.Text), "F2")
                        If GroupBoxFC.Visible = True Then
                            FCAmount = Format(CDbl(FCAmountTextBox.Text), "F2")
                        End If
                        DebitAccount = DebitAccountTextBox.Text
                        CreditAccount = CreditAccountTextBox.Text
                        Description = DescriptionTextBox.Text
                        CostCenter = CostCenterComboBox.Text
                        'Voucher Text Entry
                        Select Case VoucherComboBox.Text
                            Case ""
                                VoucherText = VoucherTextBox.Text
                            Case <> ""
                                VoucherText = VoucherComboBox.Text & " " & VoucherTextBox.Text
                        End Select
                        JournalTableDataGridView.CurrentRow.Cells(2).Value = Dat
                        JournalTableDataGridView.CurrentRow.Cells(3).Value = Description
                        JournalTableDataGridView.CurrentRow.Cells(5).Value = DebitAccount
                        JournalTableDataGridView.CurrentRow.Cells(6).Value = CreditAccount
                        JournalTableDataGridView.CurrentRow.Cells(7).Value = Amount
                        JournalTableDataGridView.CurrentRow.Cells(8).Value = VoucherText
                        ' Column 9 is blanked first so an edited row loses its old cost center
                        ' unless one of its accounts has class "4" or "5" in the loop below.
                        JournalTableDataGridView.CurrentRow.Cells(9).Value = String.Empty

                        For Each dr As DataRow In dtChartAccounts.Rows
                            If DebitAccount = dr(2).ToString Or CreditAccount = dr(2).ToString Then

                                ' If one of the two accounts is an expense or sales account then add cost center
                                VATAccount = dr("AccountClassID").ToString ' Get the account class
                                If VATAccount = "4" Or VATAccount = "5" Then
                                    JournalTableDataGridView.CurrentRow.Cells(9).Value = CostCenter
                                End If
                            End If
                        Next

                        If LabelDebitFCSymbol.Visible Then
                            JournalTableDataGridView.CurrentRow.Cells(10).Value = FCAmount
                        End If
                        If LabelCreditFCSymbol.Visible Then
                            JournalTableDataGridView.CurrentRow.Cells(11).Value = FCAmount
                        End If
                        DeleteTextBoxEntries()

                        LinkLabelDebitAcc.Text = ""
                        LinkLabelCreditAcc.Text = ""
                        LabelDebitBalance.Text = ""
                        LabelCreditBalance.Text = ""
                        GroupBoxFC.Visible = False
                        LabelDebitFCSymbol.Text = ""
                        LabelCreditFCSymbol.Text = ""
                        FCAmountTextBox.Text = "" ' If no FC entry then delete content already typed so that on ENTER event after a FC
                        ' entry and the display of the GroupBoxFC the new ForCurrOn procedure will not be run through.
                        FCRateTextBox.Text = ""
                        LabelFCSymbol.Text = ""
                        LabelDebitFCSymbol.Text = ""
                        LabelCreditFCSymbol.Text = ""
                        GroupBoxFC.Visible = False
                        DebitLineOn = False : CreditLineOn = False
                        Refresh()

                        ' After the edit, the grid moves back to the last row so the next Enter
                        ' press takes the new-line path again.
                        JournalTableBindingSource.MoveLast()

                        JournalTableDataGridView.ClearSelection()

                        If My.Settings.RadioButtonVoucherYes = True Then
                            VoucherComboBox.Focus()
                        Else
                            DateDateTimePicker.Focus()
                        End If

                        UpdateRowID()
                        JournalDataIDTextBox.Text = JournalTableDataGridView.CurrentRow.Cells(0).Value
                        ButtonEnter.BackColor = Nothing
                        ButtonPostToJournal.Enabled = True 'Then after a complete entry this button shall be enabled
                        ButtonPostToJournal.BackColor = System.Drawing.Color.GreenYellow
                        If My.Settings.SkipPostYes = False Then
                            ButtonPostToJournal.Focus()
                        End If

                        ' Resetting the date to today is optional. Any exception from setting the
                        ' picker value is ignored so the rest of the entry is not affected.
                        Try
                            DateDateTimePicker.Value = Date.Today
                        Catch ex As Exception

                        End Try

                        Exit Sub

                    Else

                        ' With all four main fields empty, OK only returns to the last row and
                        ' resets the date. Nothing is written to the row being edited.
                        If AmountTextBox.Text = "" And DebitAccountTextBox.Text = "" And CreditAccountTextBox.Text = "" And DescriptionTextBox.Text = "" Then
                            JournalTableBindingSource.MoveLast()
                            JournalTableDataGridView.ClearSelection()

                            If My.Settings.RadioButtonVoucherYes = True Then
                                VoucherComboBox.Focus()
                            Else
                                DateDateTimePicker.Focus()
                            End If

                            Try
                                DateDateTimePicker.Value = Date.Today
                            Catch ex As Exception

                            End Try
                        Else

                            If FCAmountTextBox.Visible = True And FCAmountTextBox.Text = "" Then
                                AllowMoveToStartEntry = False
                                FCAmountTextBox.Focus()
                                MsgBox(EnterAmountText, MsgBoxStyle.Exclamation)
                                Exit Sub
                            ElseIf AmountTextBox.Text = "" Then
                                AllowMoveToStartEntry = False
                                AmountTextBox.Focus()
                                MsgBox(EnterAmountText, MsgBoxStyle.Exclamation)
                                Exit Sub
                            ElseIf DebitAccountTextBox.Text = "" Then
                                AllowMoveToStartEntry = False
                                DebitAccountTextBox.Focus()
                                MsgBox(EnterDebitAccountText, MsgBoxStyle.Information)
                                Exit Sub
                            ElseIf CreditAccountTextBox.Text = "" Then
                                AllowMoveToStartEntry = False
                                CreditAccountTextBox.Focus()
                                MsgBox(EnterCreditAccountText, MsgBoxStyle.Information)
                                Exit Sub
                            ElseIf DescriptionTextBox.Text = "" Then
                                AllowMoveToStartEntry = False
                                DescriptionTextBox.Focus()
                                MsgBox(EnterDescriptionText, MsgBoxStyle.Information)
                                Exit Sub
                            End If
                        End If

                        ButtonEnter.BackColor = Nothing

                    End If

                ' Cancel discards the typed values and the FC state without touching the selected
                ' row. The next press then starts from the last row.
                Case Windows.Forms.DialogResult.Cancel
                    JournalTableBindingSource.MoveLast()

                    JournalTableDataGridView.ClearSelection()
                    If My.Settings.RadioButtonVoucherYes = True Then
                        VoucherComboBox.Focus()
                    Else
                        DateDateTimePicker.Focus()
                    End If

                    DeleteTextBoxEntries()

                    FCAmountTextBox.Text = "" ' If no FC entry then delete content already typed so that on ENTER event after a FC
                    ' entry and the display of the GroupBoxFC the new ForCurrOn procedure will not be run through.
                    FCRateTextBox.Text = ""
                    LabelFCSymbol.Text = ""
                    LabelDebitFCSymbol.Text = ""
                    LabelCreditFCSymbol.Text = ""
                    GroupBoxFC.Visible = False
                    DebitLineOn = False : CreditLineOn = False
                    Refresh()

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Adds one VAT line for each payable-VAT row in Table1 whose column 4 is -1 and whose account
    ''' in column 3 equals the given credit account. The amount typed in the form is treated as
    ''' gross: 119 at rate 19 gives 119 * 19 / 119 = 19 of tax. The new row debits that account and
    ''' credits the account taken from column 1.
    ''' </summary>
    Private Sub VATPayableCreditAccEntry(ByVal CreditAccount As String)

        Dim VATPayable As Boolean = False
        Dim AccNo, Rate, AccNoVAT, Text1 As String
        Dim Rate0, Amount, AmountVAT, FCAmount As Double
        Dim VoucherText, VATNo As String
        Dim No As Integer
        Dim Dat As Date
        Dim CostCenterText As String

        Rate0 = 0
        Rate = String.Empty
        AccNo = String.Empty

        ' Every matching row adds its own VAT line, so two qualifying rows for the same account
        ' produce two tax lines.
        For Each drVAT As DataRow In dsVATPayable.Tables("Table1").Rows
            If drVAT(4) = -1 Then
                AccNo = drVAT(3).ToString
                If AccNo = CreditAccount Then ' AccountNo
                    VATPayable = True
                    ' The rate is rounded to one decimal through Format, so 19 stays 19 and shows
                    ' as "19%" in the description.
                    Rate0 = Format(CDbl(drVAT(0)), "F1") ' rate0 VAT
                    Rate = drVAT(1).ToString
                    AccNo = drVAT(3).ToString
                    Amount = Format(CDbl(AmountTextBox.Text), "F2") ' Convert amount in Amount Text Box to double
                    AmountVAT = Amount * Rate0 / (100 + Rate0) ' Ermittlung MwSt. E+/A-
                    FCAmount = 0
                    If GroupBoxFC.Visible = True Then
                        Dim FCAmount0 As Double = 0
                        FCAmount0 = Format(CDbl(FCAmountTextBox.Text), "F2") ' Convert amount in FCAmount Text Box to double
                        ' The FC tax share uses the same gross-to-tax formula on the FC amount,
                        ' and only while the FC group box is visible. Otherwise the FC value stays
                        ' 0 and column 10 is left unset.
                        FCAmount = FCAmount0 * Rate0 / (100 + Rate0)
                    End If
                    VoucherText = String.Empty
                    Select Case VoucherComboBox.Text
                        Case String.Empty
                            VoucherText = VoucherTextBox.Text
                        Case <> String.Empty
                            VoucherText = VoucherComboBox.Text & " " & VoucherTextBox.Text
                    End Select
                    ' The line number comes from the ID box, which must hold an integer. With rate
                    ' 19 and ID 57 the English text reads "19% Tax on No. 57".
                    No = CInt(JournalDataIDTextBox.Text.ToString)
                    Dat = DateDateTimePicker.Value
                    ' N2 rounds the tax to two decimals before it is stored back in the Double, so
                    ' 18.996 becomes 19.00.
                    AmountVAT = Format(AmountVAT, "N2")
                    AccNoVAT = AccNo
                    VATNo = Rate
                    Dim LanguagePromptEntry = FORM_MAIN.CurrentLanguage
                    If LanguagePromptEntry = "en" Or LanguagePromptEntry = "en-US" Then
                        Text1 = Rate0 & "% Tax on No. " & No
                    ElseIf LanguagePromptEntry = "de" Or LanguagePromptEntry = "de-DE" Then
                        Text1 = Rate0 & "% USt zu Nr. " & No
                    Else ' English
                        Text1 = Rate0 & "% Tax on No. " & No
                    End If
                    ' The cost center cell is read from the current row before AddNew moves to the
                    ' new row. The VAT line inherits the form's cost center only if that row
                    ' already had one.
                    CostCenterText = JournalTableDataGridView.CurrentRow.Cells(9).Value.ToString
                    JournalTableBindingSource.AddNew() 'VAT
                    JournalTableDataGridView.ClearSelection()

                    JournalTableDataGridView.CurrentRow.Cells(2).Value = Dat
                    JournalTableDataGridView.CurrentRow.Cells(3).Value = Text1
                    JournalTableDataGridView.CurrentRow.Cells(5).Value = AccNoVAT
                    JournalTableDataGridView.CurrentRow.Cells(6).Value = VATNo
                    JournalTableDataGridView.CurrentRow.Cells(7).Value = AmountVAT
                    JournalTableDataGridView.CurrentRow.Cells(8).Value = VoucherText
                    If CostCenterText <> String.Empty Then
                        JournalTableDataGridView.CurrentRow.Cells(9).Value = CostCenter
                    End If
                    If GroupBoxFC.Visible = True Then
                        JournalTableDataGridView.CurrentRow.Cells(10).Value = FCAmount
                    End If
                    ' Column 14 holds "VAT" to tag the row as a generated tax line. Its column 4
                    ' marker and column 12 memo are left unset.
                    JournalTableDataGridView.CurrentRow.Cells(14).Value = "VAT"
                End If
            End If
        Next

    End Sub

End Class
