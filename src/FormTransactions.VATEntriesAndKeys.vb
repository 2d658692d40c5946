' Generates automatic VAT journal lines for the transaction entry form, and handles keyboard
' navigation, autocomplete and lookup dialogs for its entry fields. The three VAT routines scan a
' VAT table for rows whose account matches the entered debit or credit account. From the amount
' box they work out the tax contained in the gross amount and append a row to the journal grid
' through its binding source, so they rely on the form's entry controls and on the grid's current
' row still holding the line just entered. Autocomplete lists built from the chart of accounts,
' cost center and voucher tables let the user type either a number or a name. The Convert routines
' then reduce that text back to a bare number. KeyDown handlers move focus on Enter only when the
' setting is on, act on arrow keys whatever the setting, and some keys open lookup dialogs.
Partial Public Class FormTransactions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Books the VAT share of the current entry line as an extra journal row when the entered debit
    ''' account appears in dsVATPayable. The loop does not stop at the first match, so each matching
    ''' table row appends its own VAT line. With no match nothing is added.
    ''' </summary>
    Private Sub VATPayableDebitAccEntry(ByVal DebitAccount As String)
        'auto entering vat payable lines

        'booking line DR expense account; CR bank account
        'search dsVATPayable for corresponding VAT payable account
        'book VAT tax to VAT payable account, calculate VAT amount first:
        'VAT amount = booking amount * VAT rate / (100 + VAT rate)
        'a. get entry line amount
        'b. calculate VAT amount

        Dim VATPayableAccountFound As Boolean = False
        Dim VATPayableAccount As String = ""
        Dim QuickEntry As String = ""
        Dim NewVoucher As String


        Dim VATRate As Double = 0
        Dim VatAmount As Double
        Dim VatAmountFC As Double
        Dim VoucherNo As String = ""
        Dim NewAmount As Double
        Dim VatDebitAccount As String
        Dim VatCreditAccount As String
        Dim ValutaAmount As Double

        QuickEntry = String.Empty
        VATPayableAccount = String.Empty

        'check if DebitAccountnumber is key in dsVATPayable

        For Each row As DataRow In dsVATPayable.Tables("Table1").Rows
            ' Only rows whose column 4 equals -1 take part. Column 3 holds the account compared
            ' with DebitAccount, column 0 holds the rate and column 1 holds the counter account.
            If row(4) = -1 Then
                VATPayableAccount = row(3).ToString
                If VATPayableAccount = DebitAccount Then
                    VATPayableAccountFound = True
                    ' The rate is rounded to one decimal by Format and converted back to Double
                    ' implicitly, so a stored 19 becomes 19.0.
                    VATRate = Format(CDbl(row(0)), "F1")
                    QuickEntry = row(1).ToString
                    VATPayableAccount = row(3).ToString

                    'a.
                    NewAmount = CDbl(Format(CDbl(Me.AmountTextBox.Text), "F2"))

                    'b.
                    VatAmount = NewAmount * VATRate / (100 + VATRate)

                    VatAmountFC = 0
                    ' Foreign-currency tax uses the same formula on FCAmountTextBox, and only
                    ' while the FC group box is shown. Otherwise it stays 0 and is never written
                    ' to the grid.
                    If GroupBoxFC.Visible Then
                        Dim FC As Double = 0
                        FC = CDbl(Format(CDbl(Me.FCAmountTextBox.Text), "F2"))
                        VatAmountFC = FC * VATRate / (100 + VATRate)
                    End If

                    'rename voucher
                    VoucherNo = String.Empty
                    ' With an empty prefix combo the voucher is the text box value alone.
                    ' Otherwise prefix and number are joined with one space, so "BK" and "17" give
                    ' "BK 17".
                    Select Case VoucherComboBox.Text
                        Case String.Empty
                            VoucherNo = VoucherTextBox.Text
                        Case Is <> String.Empty
                            VoucherNo = String.Concat(VoucherComboBox.Text, " ", VoucherTextBox.Text)
                    End Select

                    Dim l_intNewID As Integer
                    Dim l_dtmNewDateTime As DateTime

                    ' The entry line's ID goes into the new row's description, which ties the VAT
                    ' row to its source line. CInt throws on a blank or non-numeric ID box.
                    l_intNewID = CInt(JournalDataIDTextBox.Text.ToString)
                    l_dtmNewDateTime = DateDateTimePicker.Value


                    ' "N2" rounds to two decimals and inserts group separators, which CDbl parses
                    ' back under the current culture. For example, 1234.567 becomes "1,234.57" and
                    ' then 1234.57.
                    ValutaAmount = CDbl(Format(VatAmount, "N2"))

                    'DR VAt Payable ; CR bank accountbooking 1250 ; 1070; VAT amount  

                    VatCreditAccount = QuickEntry
                    ' The matched VAT account is debited and the counter account from column 1 is
                    ' credited, so the VAT row stands on the same debit side as the entry line's
                    ' account.
                    VatDebitAccount = VATPayableAccount

                    ' The description text follows the main form's language, with English as the
                    ' fallback. The rate is concatenated with default formatting, so rate 19 and
                    ' entry ID 42 read "19% Tax on No. 42".
                    Select Case My.Forms.FORM_MAIN.CurrentLanguage
                        Case "en", "en-US"
                            NewVoucher = VATRate & "% Tax on No. " & l_intNewID
                        Case "de", "de-DE"
                            NewVoucher = VATRate & "% USt zu Nr. " & l_intNewID
                        Case Else
                            NewVoucher = VATRate & "% Tax on No. " & l_intNewID
                    End Select

                    Dim l_strCostCenter As String

                    ' The cost center must be read before AddNew. Adding moves the binding source
                    ' position, and with it the grid's current row, to the new empty row.
                    l_strCostCenter = JournalTableDataGridView.CurrentRow.Cells(9).Value.ToString

                    'add new row
                    JournalTableBindingSource.AddNew()

                    'update bindingsource with current values from entry line
                    JournalTableDataGridView.ClearSelection()
                    ' From here CurrentRow is the added row. Cell 2 takes the date, 3 the
                    ' description, 5 the credit account, 6 the debit account, 7 the rounded VAT, 8
                    ' the voucher and 14 the "VAT" marker.
                    JournalTableDataGridView.CurrentRow.Cells(2).Value = l_dtmNewDateTime
                    JournalTableDataGridView.CurrentRow.Cells(3).Value = NewVoucher
                    JournalTableDataGridView.CurrentRow.Cells(5).Value = VatCreditAccount
                    JournalTableDataGridView.CurrentRow.Cells(6).Value = VatDebitAccount
                    JournalTableDataGridView.CurrentRow.Cells(7).Value = ValutaAmount
                    JournalTableDataGridView.CurrentRow.Cells(8).Value = VoucherNo

                    ' The cost center cell is filled only when the entry line carried one; it
                    ' receives the form's CostCenter value.
                    If Not l_strCostCenter = String.Empty Then
                        JournalTableDataGridView.CurrentRow.Cells(9).Value = CostCenter
                    End If

                    If GroupBoxFC.Visible Then
                        ' The unrounded foreign-currency tax goes to cell 11.
                        JournalTableDataGridView.CurrentRow.Cells(11).Value = VatAmountFC
                    End If

                    JournalTableDataGridView.CurrentRow.Cells(14).Value = "VAT"

                End If
            End If
        Next row

    End Sub

    ''' <summary>
    ''' Follows the same steps as VATPayableDebitAccEntry, but matches the debit account against
    ''' dsVATReceivable and labels the row as receivable tax. Each matching row appends one line,
    ''' and no match adds nothing.
    ''' </summary>
    Private Sub VATReceivableDebitAccEntry(ByVal DebitAccount As String)
        'auto entering vat receivable lines

        'booking line DR expense account; CR bank account
        'search dsVATReceivable for corresponding VAT receivable account
        'book VAT tax to VAT receivable account, calculate VAT amount first:
        'VAT amount = booking amount * VAT rate / (100 + VAT rate)
        'a. get entry line amount
        'b. calculate VAT amount

        Dim VATPayableAccountFound As Boolean = False
        Dim VATPayableAccount As String = ""
        Dim QuickEntry As String = ""
        Dim NewVoucher As String


        Dim VATRate As Double = 0
        Dim VatAmount As Double
        Dim VatAmountFC As Double
        Dim VoucherNo As String = ""
        Dim NewAmount As Double
        Dim VatDebitAccount As String
        Dim VatCreditAccount As String
        Dim ValutaAmount As Double

        QuickEntry = String.Empty
        VATPayableAccount = String.Empty

        'check if DebitAccountnumber is key in dsVATReceivable

        For Each row As DataRow In dsVATReceivable.Tables("Table1").Rows
            ' Column meanings match the payable table: 4 is the -1 filter, 3 the VAT account, 0
            ' the rate, 1 the counter account.
            If row(4) = -1 Then
                VATPayableAccount = row(3).ToString
                If VATPayableAccount = DebitAccount Then
                    VATPayableAccountFound = True
                    VATRate = Format(CDbl(row(0)), "F1")
                    QuickEntry = row(1).ToString
                    VATPayableAccount = row(3).ToString

                    'a.
                    NewAmount = CDbl(Format(CDbl(Me.AmountTextBox.Text), "F2"))

                    'b.
                    VatAmount = NewAmount * VATRate / (100 + VATRate)

                    ' The foreign amount is computed only while GroupBoxFC is visible; the FC box
                    ' must then parse as a number.
                    VatAmountFC = 0
                    If GroupBoxFC.Visible Then
                        Dim FC As Double = 0
                        FC = CDbl(Format(CDbl(Me.FCAmountTextBox.Text), "F2"))
                        VatAmountFC = FC * VATRate / (100 + VATRate)
                    End If

                    'rename voucher
                    VoucherNo = String.Empty
                    Select Case VoucherComboBox.Text
                        Case String.Empty
                            VoucherNo = VoucherTextBox.Text
                        Case Is <> String.Empty
                            VoucherNo = String.Concat(VoucherComboBox.Text, " ", VoucherTextBox.Text)
                    End Select

                    Dim l_intNewID As Integer
                    Dim l_dtmNewDateTime As DateTime

                    l_intNewID = CInt(JournalDataIDTextBox.Text.ToString)
                    l_dtmNewDateTime = DateDateTimePicker.Value

                    ' As in the payable routine, the booked amount is rounded to cents through
                    ' "N2", while the foreign value stays unrounded.
                    ValutaAmount = CDbl(Format(VatAmount, "N2"))

                    'DR VAt Payable ; CR bank accountbooking 1250 ; 1070; VAT amount  

                    VatCreditAccount = QuickEntry
                    ' The receivable VAT account is debited and the column 1 account credited.
                    VatDebitAccount = VATPayableAccount


                    ' The German text uses "VSt" here, while the payable routine uses "USt", so
                    ' the two row types can be told apart in the description.
                    Select Case My.Forms.FORM_MAIN.CurrentLanguage
                        Case "en", "en-US"
                            NewVoucher = VATRate & "% Tax receivable on No. " & l_intNewID
                        Case "de", "de-DE"
                            NewVoucher = VATRate & "% VSt zu Nr. " & l_intNewID
                        Case Else
                            NewVoucher = VATRate & "% Tax receivable on No. " & l_intNewID
                    End Select

                    Dim l_strCostCenter As String

                    ' Read before AddNew, for the same reason as in the payable routine.
                    l_strCostCenter = JournalTableDataGridView.CurrentRow.Cells(9).Value.ToString

                    'add new row
                    JournalTableBindingSource.AddNew()

                    'update bindingsource with current values from entry line
                    JournalTableDataGridView.ClearSelection()
                    JournalTableDataGridView.CurrentRow.Cells(2).Value = l_dtmNewDateTime
                    JournalTableDataGridView.CurrentRow.Cells(3).Value = NewVoucher
                    JournalTableDataGridView.CurrentRow.Cells(5).Value = VatCreditAccount
                    JournalTableDataGridView.CurrentRow.Cells(6).Value = VatDebitAccount

                    JournalTableDataGridView.CurrentRow.Cells(7).Value = ValutaAmount
                    JournalTableDataGridView.CurrentRow.Cells(8).Value = VoucherNo

                    If Not l_strCostCenter = String.Empty Then
                        JournalTableDataGridView.CurrentRow.Cells(9).Value = CostCenter
                    End If

                    ' Foreign-currency tax is written to cell 11, as in the payable routine.
                    If GroupBoxFC.Visible Then
                        JournalTableDataGridView.CurrentRow.Cells(11).Value = VatAmountFC
                    End If

                    JournalTableDataGridView.CurrentRow.Cells(14).Value = "VAT"

                End If
            End If
        Next row

    End Sub

    ''' <summary>
    ''' Handles a receivable VAT account entered on the credit side. Debit and credit are swapped
    ''' compared with the other two routines: the matched VAT account is credited and the column 1
    ''' account debited.
    ''' </summary>
    Private Sub VATReceivableCreditAccEntry(ByVal CreditAccount As String)
        'auto entering vat receivable lines

        'search dsVATReceivable for corresponding VAT receivable account
        'book VAT tax to VAT receivable account, calculate VAT amount first:
        'VAT amount = booking amount * VAT rate / (100 + VAT rate)
        'a. get entry line amount
        'b. calculate VAT amount

        Dim VATPayableAccountFound As Boolean = False
        Dim VATPayableAccount As String = ""
        Dim QuickEntry As String = ""
        Dim NewVoucher As String


        Dim VATRate As Double = 0
        Dim VatAmount As Double
        Dim VatAmountFC As Double
        Dim VoucherNo As String = ""
        Dim NewAmount As Double
        Dim VatDebitAccount As String
        Dim VatCreditAccount As String
        Dim ValutaAmount As Double

        QuickEntry = String.Empty
        VATPayableAccount = String.Empty

        'check if CreditAccountnumber is key in dsVATReceivable

        For Each row As DataRow In dsVATReceivable.Tables("Table1").Rows
            If row(4) = -1 Then
                VATPayableAccount = row(3).ToString
                ' The match is against CreditAccount, so this routine reacts to the credit box of
                ' the entry line.
                If VATPayableAccount = CreditAccount Then
                    VATPayableAccountFound = True
                    VATRate = Format(CDbl(row(0)), "F1")
                    QuickEntry = row(1).ToString
                    VATPayableAccount = row(3).ToString

                    'a.
                    NewAmount = CDbl(Format(CDbl(Me.AmountTextBox.Text), "F2"))

                    'b.
                    VatAmount = NewAmount * VATRate / (100 + VATRate)

                    VatAmountFC = 0
                    If GroupBoxFC.Visible Then
                        Dim FC As Double = 0
                        FC = CDbl(Format(CDbl(Me.FCAmountTextBox.Text), "F2"))
                        VatAmountFC = FC * VATRate / (100 + VATRate)
                    End If

                    'rename voucher
                    VoucherNo = String.Empty
                    Select Case VoucherComboBox.Text
                        Case String.Empty
                            VoucherNo = VoucherTextBox.Text
                        Case Is <> String.Empty
                            VoucherNo = String.Concat(VoucherComboBox.Text, " ", VoucherTextBox.Text)
                    End Select

                    Dim l_intNewID As Integer
                    Dim l_dtmNewDateTime As DateTime

                    l_intNewID = CInt(JournalDataIDTextBox.Text.ToString)
                    l_dtmNewDateTime = DateDateTimePicker.Value

                    ' Booked amount is rounded to two decimals; a gross 107 at 7% yields 7.00.
                    ValutaAmount = CDbl(Format(VatAmount, "N2"))

                    'DR VAt Payable ; CR bank accountbooking 1250 ; 1070; VAT amount  


                    VatCreditAccount = VATPayableAccount
                    ' Swapped sides: cell 5 receives the VAT account and cell 6 the counter
                    ' account.
                    VatDebitAccount = QuickEntry


                    Select Case My.Forms.FORM_MAIN.CurrentLanguage
                        Case "en", "en-US"
                            NewVoucher = VATRate & "% Tax receivable on No. " & l_intNewID
                        Case "de", "de-DE"
                            NewVoucher = VATRate & "% VSt zu Nr. " & l_intNewID
                        Case Else
                            NewVoucher = VATRate & "% Tax receivable on No. " & l_intNewID
                    End Select


                    Dim l_strCostCenter As String

                    ' Captured from the entry line before AddNew changes the current row.
                    l_strCostCenter = JournalTableDataGridView.CurrentRow.Cells(9).Value.ToString


                    'add new row
                    JournalTableBindingSource.AddNew()

                    'update bindingsource with current values from entry line
                    JournalTableDataGridView.ClearSelection()
                    JournalTableDataGridView.CurrentRow.Cells(2).Value = l_dtmNewDateTime
                    JournalTableDataGridView.CurrentRow.Cells(3).Value = NewVoucher
                    JournalTableDataGridView.CurrentRow.Cells(5).Value = VatCreditAccount
                    JournalTableDataGridView.CurrentRow.Cells(6).Value = VatDebitAccount

                    JournalTableDataGridView.CurrentRow.Cells(7).Value = ValutaAmount
                    JournalTableDataGridView.CurrentRow.Cells(8).Value = VoucherNo

                    If Not l_strCostCenter = String.Empty Then
                        JournalTableDataGridView.CurrentRow.Cells(9).Value = CostCenter
                    End If


                    If GroupBoxFC.Visible Then
                        ' This routine writes the foreign-currency VAT to cell 10.
                        JournalTableDataGridView.CurrentRow.Cells(10).Value = VatAmountFC
                    End If

                    JournalTableDataGridView.CurrentRow.Cells(14).Value = "VAT"

                End If
            End If
        Next row

    End Sub

    ''' <summary>
    ''' Returns True only when amount, both accounts and description all hold text. The Or operator
    ''' evaluates every check, and whitespace-only text counts as filled.
    ''' </summary>
    Private Function EntryLineComplete() As Boolean
        If AmountTextBox.Text = "" Or _
        DebitAccountTextBox.Text = "" Or _
        CreditAccountTextBox.Text = "" Or _
        DescriptionTextBox.Text = "" _
        Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Enter moves on only when the RadioButtonEnterKey setting is on; every other key is left to
    ''' the box.
    ''' </summary>
    Private Sub AmountTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AmountTextBox.KeyDown
        'move to debit account box after enter key
        If My.Settings.RadioButtonEnterKey = True Then
            If e.KeyCode = Keys.Enter Then
                DebitAccountTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the rate box, again only under the RadioButtonEnterKey setting.
    ''' </summary>
    Private Sub FCAmountTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FCAmountTextBox.KeyDown
        'move to foreign currency rate box after enter key
        If My.Settings.RadioButtonEnterKey = True Then
            If e.KeyCode = Keys.Enter Then
                FCRateTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The checks run in sequence, so when both account boxes are empty the later Focus wins and
    ''' the credit box gets focus. With both filled, focus goes to the cost center combo. The arrow
    ''' keys below act whether or not the setting is on.
    ''' </summary>
    Private Sub FCRateTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FCRateTextBox.KeyDown
        'move to next empty field after enter key
        If My.Settings.RadioButtonEnterKey = True Then
            If e.KeyCode = Keys.Enter Then
                If DebitAccountTextBox.Text = "" Then
                    DebitAccountTextBox.Focus()
                End If
                If CreditAccountTextBox.Text = "" Then
                    CreditAccountTextBox.Focus()
                End If
                If Not DebitAccountTextBox.Text = "" And Not CreditAccountTextBox.Text = "" Then
                    CostCenterComboBox.Focus()
                End If
            End If
        End If
        'handle arrow keys in maskedtextboxes
        If e.KeyCode = Keys.Left Then
            Me.FCAmountTextBox.Focus()
        ElseIf e.KeyCode = Keys.Right Then
            Me.DebitAccountTextBox.Focus()
        End If
    End Sub

    Private Sub DescriptionTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DescriptionTextBox.KeyDown
        'move to amount box after enter key
        If My.Settings.RadioButtonEnterKey = True Then
            If e.KeyCode = Keys.Enter Then
                AmountTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focusing the description box and then the date picker leaves focus on the picker. The arrow
    ''' handling below ignores the setting.
    ''' </summary>
    Private Sub VoucherTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VoucherTextBox.KeyDown
        'move to date picker after enter key
        If My.Settings.RadioButtonEnterKey = True Then
            If e.KeyCode = Keys.Enter Then
                DescriptionTextBox.Focus()
                DateDateTimePicker.Focus()
            End If
        End If
        'handle arrow keys in maskedtextboxes
        If e.KeyCode = Keys.Left Then
            VoucherComboBox.Focus()
        ElseIf e.KeyCode = Keys.Right Then
            DateDateTimePicker.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opening the combo's list is replaced by the cost center selection dialog.
    ''' </summary>
    Private Sub CostCenterComboBox_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles CostCenterComboBox.DropDown
        'combobox has been selected so bring up list of codes here for selection
        ShowDialogSelectCostCenter()
    End Sub

    ''' <summary>
    ''' Disposing the default instance makes My.Forms build a fresh dialog on next access; any error
    ''' from disposing is ignored. The dialog's cost centers are reloaded on every call, then shown
    ''' modally.
    ''' </summary>
    Private Sub ShowDialogSelectCostCenter()
        Try
            My.Forms.DialogSelectCostCenter.Dispose()
        Catch ex As Exception

        End Try

        JournalDataIDTextBox.Select(0, 0)
        CostCenterComboBox.Focus()
        ' The combo's own list is closed so it does not stay open behind the modal dialog.
        CostCenterComboBox.DroppedDown = False

        ' The connection string has to be set before FillByStatus, because the fill uses the
        ' adapter's connection.
        My.Forms.DialogSelectCostCenter.CostCentersTableAdapter.Connection.ConnectionString = strConnPW
        My.Forms.DialogSelectCostCenter.CostCentersTableAdapter.FillByStatus(My.Forms.DialogSelectCostCenter.DataSetCostCenters.CostCenters)

        My.Forms.DialogSelectCostCenter.ShowDialog()
        ' Repaints the form after the modal dialog closes, so any value it left in the form's
        ' controls is shown.
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Down opens the same cost center dialog as the drop-down; Left and Right step between
    ''' neighbouring fields regardless of the setting.
    ''' </summary>
    Private Sub CostCenterComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CostCenterComboBox.KeyDown
        'move to enter button after enter key
        If My.Settings.RadioButtonEnterKey = True Then
            If e.KeyCode = Keys.Enter Then
                ButtonEnter.Focus()
            End If
        End If
        'handle arrow keys in maskedtextboxes with drop down list
        Select Case e.KeyCode
            Case Keys.Left
                Me.CreditAccountTextBox.Focus()
            Case Keys.Right
                ButtonEnter.Focus()
            Case Keys.Down
                ShowDialogSelectCostCenter()
        End Select
    End Sub

    ''' <summary>
    ''' Left returns to the rate box only while it is visible, otherwise to the amount box. Down
    ''' triggers the debit chart button.
    ''' </summary>
    Private Sub DebitAccountTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DebitAccountTextBox.KeyDown
        'move to credit account box after enter key
        If My.Settings.RadioButtonEnterKey = True Then
            If e.KeyCode = Keys.Enter Then
                CreditAccountTextBox.Focus()
            End If
        End If
        'handle arrow keys in maskedtextboxes
        Select Case e.KeyCode
            Case Keys.Left
                If FCRateTextBox.Visible Then
                    FCRateTextBox.Focus()
                    FCRateTextBox.Focus()
                Else
                    AmountTextBox.Focus()
                End If
            Case Keys.Right
                CreditAccountTextBox.Focus()
                CreditAccountTextBox.Focus()
            Case Keys.Down
                ButtonChartDebit.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' Enter skips a disabled cost center combo and goes straight to the enter button. Down
    ''' triggers the credit chart button.
    ''' </summary>
    Private Sub CreditAccountTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CreditAccountTextBox.KeyDown
        'move to cost center or enter button after enter key
        If My.Settings.RadioButtonEnterKey = True Then
            If e.KeyCode = Keys.Enter Then
                If CostCenterComboBox.Enabled Then
                    CostCenterComboBox.Focus()
                Else
                    ButtonEnter.Focus()
                End If
            End If
        End If
        'handle arrow keys in maskedtextboxes
        Select Case e.KeyCode
            Case Keys.Left
                Me.DebitAccountTextBox.Focus()
                Me.DebitAccountTextBox.Focus()
            Case Keys.Right
                Me.CostCenterComboBox.Focus()
                Me.CostCenterComboBox.Focus()
            Case Keys.Down
                ButtonChartCredit.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' Each posting account yields two suggestions: "number  name" with two spaces, and the name
    ''' alone. AccountType is text compared with 3 through implicit numeric conversion, so a
    ''' non-numeric type value throws.
    ''' </summary>
    Private Sub CreateChartKeyList()
        'create autocomplete list with column 2 and column 3 values from chartofaccount details array
        'only posting accounts (3) are added to the list

        Dim ChartAutoCompleteList As New AutoCompleteStringCollection()
        ChartAutoCompleteList.Clear()

        Dim AccountType As String = String.Empty

        For Each oRow As DataRow In dtChartAccounts.Rows
            AccountType = oRow(4).ToString
            If AccountType = 3 Then
                ChartAutoCompleteList.Add(oRow(2).ToString + "  " + oRow(3).ToString)
                ChartAutoCompleteList.Add(oRow(3).ToString)
            End If
        Next oRow

        ' Both account boxes share one collection, so they offer identical suggestions.
        DebitAccountTextBox.AutoCompleteCustomSource = ChartAutoCompleteList
        CreditAccountTextBox.AutoCompleteCustomSource = ChartAutoCompleteList

    End Sub

    ''' <summary>
    ''' Turns the debit box text back into an account number. An exact name match is replaced by the
    ''' column 2 number. Otherwise the first space-separated word is kept, so "1200  Bank" and
    ''' "1200" both become "1200". Empty text is left unchanged.
    ''' </summary>
    Private Sub ConvertDebitAccNameToNumber()
        Dim AccountName As String = DebitAccountTextBox.Text.ToString
        Dim AccountNumber As String

        If AccountName = String.Empty Then
            Exit Sub
        End If

        For Each oRow As DataRow In dtChartAccounts.Rows
            If oRow(3).ToString = AccountName Then
                DebitAccountTextBox.Text = oRow(2).ToString
                Exit Sub
            End If
        Next oRow

        ' Split replaces the pre-sized array. Text beginning with a space produces an empty first
        ' word, which then becomes the box value.
        Dim words As String() = New String(1) {}
        words = AccountName.Split(New Char() {" "c})
        AccountNumber = words(0)
        DebitAccountTextBox.Text = AccountNumber

    End Sub

    ''' <summary>
    ''' Same conversion as ConvertDebitAccNameToNumber, applied to the credit box.
    ''' </summary>
    Private Sub ConvertCreditAccNameToNumber()
        Dim AccountName As String = CreditAccountTextBox.Text.ToString
        Dim AccountNumber As String

        If AccountName = String.Empty Then
            Exit Sub
        End If

        For Each oRow As DataRow In dtChartAccounts.Rows
            If oRow(3).ToString = AccountName Then
                CreditAccountTextBox.Text = oRow(2).ToString
                Exit Sub
            End If
        Next oRow

        Dim words As String() = New String(1) {}
        words = AccountName.Split(New Char() {" "c})
        AccountNumber = words(0)
        CreditAccountTextBox.Text = AccountNumber

    End Sub

    ''' <summary>
    ''' Unlike the chart list, every cost center is included with no type filter, and number and
    ''' name are joined by a single space.
    ''' </summary>
    Private Sub CreateCCKeyList()
        'create autocomplete list with column 2 and column 3 values from cost center details array
        'cost center numbers and names must be added to list

        Dim CCAutoCompleteList As New AutoCompleteStringCollection()
        CCAutoCompleteList.Clear()

        For Each oRow As DataRow In dtCostCenters.Rows
            CCAutoCompleteList.Add(oRow(2).ToString + " " + oRow(3).ToString)
            CCAutoCompleteList.Add(oRow(3).ToString)
        Next oRow
        CostCenterComboBox.AutoCompleteCustomSource = CCAutoCompleteList

    End Sub

    ''' <summary>
    ''' Same name-to-number rule as the account boxes. A name match takes column 2; otherwise the
    ''' first word is kept, so "10 Sales" gives "10".
    ''' </summary>
    Private Sub ConvertCCNameToNumber()
        Dim CCName As String = CostCenterComboBox.Text.ToString

        If CCName = "" Then
            Exit Sub
        End If

        For Each oRow As DataRow In dtCostCenters.Rows
            If oRow(3).ToString = CCName Then
                CostCenterComboBox.Text = oRow(2).ToString
                Exit Sub
            End If
        Next oRow

        Dim words As String() = New String(1) {}
        words = CCName.Split(New Char() {" "c})
        CCName = words(0)
        CostCenterComboBox.Text = CCName

    End Sub

    ''' <summary>
    ''' Only the column 1 text of each voucher row is offered, with no number to strip off
    ''' afterwards.
    ''' </summary>
    Private Sub CreateVoucherKeyList()
        'there are no key numbers in the voucher combobox, get them from the text
        'keylist created is string only, no need for words array

        Dim VoucherAutoCompleteList As New AutoCompleteStringCollection()
        VoucherAutoCompleteList.Clear()

        For Each oRow As DataRow In Me.DataSetVoucher.Voucher.Rows
            VoucherAutoCompleteList.Add(oRow(1).ToString)
        Next oRow

        VoucherComboBox.AutoCompleteCustomSource = VoucherAutoCompleteList

    End Sub

    ''' <summary>
    ''' Numbers grid rows consecutively above the larger of the database's maximum journal ID and
    ''' the saved MaxJournalDataID setting. With 120 in the table and 150 saved, the rows get 151,
    ''' 152 and so on.
    ''' </summary>
    Private Sub UpdateRowID()
        Dim JournalMaxID As Integer = CInt(JournalTableTableAdapter.JournalMaxID)

        ' If reading or comparing the setting fails, the database maximum is kept.
        Try
            If JournalMaxID < My.Settings.MaxJournalDataID Then
                JournalMaxID = My.Settings.MaxJournalDataID
            End If

        Catch ex As Exception

        End Try

        Dim Row As DataGridViewRow

        ' Every row in the grid's Rows collection is renumbered in display order, overwriting any
        ' ID already in cell 0.
        For Each Row In Me.JournalTableDataGridView.Rows

            JournalMaxID = JournalMaxID + 1
            Row.Cells(0).Value = JournalMaxID

        Next

    End Sub

    ''' <summary>
    ''' Disposes any earlier account sheet so the next access starts fresh. It then presets the view
    ''' dialog with the debit account number and the link label's text, checks RadioButtonEntire,
    ''' and passes the account to ShowDebitAccountSheet.
    ''' </summary>
    Private Sub LinkLabelDebitAcc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabelDebitAcc.Click

        Try
            My.Forms.DialogAccountSheet.Dispose()
        Catch ex As Exception

        End Try

        Dim l_strSelectedAccount As String = Me.DebitAccountTextBox.Text

        My.Forms.DialogSelectAccountToView.TextBoxAccountNumber.Text = l_strSelectedAccount
        My.Forms.DialogSelectAccountToView.LabelAccountName.Text = LinkLabelDebitAcc.Text
        My.Forms.DialogSelectAccountToView.RadioButtonEntire.Checked = True

        ShowDebitAccountSheet(l_strSelectedAccount)

    End Sub

    ''' <summary>
    ''' Mirrors the debit link handler, using the credit account box and link label and passing the
    ''' account to ShowCreditAccountSheet.
    ''' </summary>
    Private Sub LinkLabelCreditAcc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabelCreditAcc.Click

        Try
            My.Forms.DialogAccountSheet.Dispose()
        Catch ex As Exception

        End Try

        Dim l_strSelectedAccount As String = Me.CreditAccountTextBox.Text

        My.Forms.DialogSelectAccountToView.TextBoxAccountNumber.Text = l_strSelectedAccount
        My.Forms.DialogSelectAccountToView.LabelAccountName.Text = LinkLabelCreditAcc.Text
        My.Forms.DialogSelectAccountToView.RadioButtonEntire.Checked = True

        ShowCreditAccountSheet(l_strSelectedAccount)

    End Sub


End Class
