' Creates a VAT booking from a main journal entry: the grid row at CurrentDGVRowIndex - 1 is the
' main entry, and the grid's current row is filled with the VAT booking derived from it.
' VATPayableCtrlEntry and VATReceivableCtrlEntry first read column 14 of the main row, then
' compare the VAT turnover account with the main row's debit (5) and credit (6) accounts to choose
' one of four writer methods. Each writer takes the tax share out of the gross amount, sets the
' debit and credit accounts, builds a localized booking text, and copies date, voucher and cost
' center. It then tags the row "VAT" and starts a new row through JournalTableBindingSource. All
' methods share JournalTableDataGridView, JournalDataIDTextBox and FORM_MAIN.CurrentLanguage.
Option Explicit On
Option Strict On
Imports ADOX
Imports System.Data.OleDb
Imports JRO
Imports Microsoft.Office.Interop
Imports System.IO.Directory
Imports Microsoft.Office.Interop.Access

Partial Public Class FormTransactions
    Inherits System.Windows.Forms.Form

#Region "Transactions Main - VAT Entries"
    ''' <summary>
    ''' Checks the main entry and routes a payable VAT booking. CurrentDGVRowIndex must be at least
    ''' 1, because row CurrentDGVRowIndex - 1 is read directly, outside the Try.
    ''' </summary>
    Private Sub VATPayableCtrlEntry(ByVal CurrentDGVRowIndex As Integer, ByVal VATPercent As Single, ByVal VATAccNumber As String, ByVal VATTurnoverAccNumber As String)
        Dim MainBookDebitAccNo As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(5).Value.ToString
        Dim MainBookCreditAccNo As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(6).Value.ToString
        ' If One of selected Transactions was Entered Manually(NOT via F6 or F7 Key finction) then the Last
        ' mainEntry is NOT a VAT entry =>Cell(14) is Empty =>Program will crash
        Dim JournalTableLastRowEntryPerType As String = String.Empty
        Try
            ' If this read of column 14 succeeds, whatever the text, the warning below is shown
            ' and the method returns without booking. Only an exception here, such as a cell whose
            ' Value is Nothing, reaches the Catch and lets the routing continue.
            JournalTableLastRowEntryPerType = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(14).Value.ToString
            ' Any language code other than the listed English and German ones gets the English
            ' message.
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MsgBox("The last transaction was not a main transaction!", vbExclamation)
                    Exit Sub
                Case "de", "de-DE"
                    MsgBox("Keine Hauptbuchung als Grundlage für die USt-Buchung vorhanden!", vbExclamation)
                    Exit Sub
                Case Else
                    MsgBox("The last transaction was not a main transaction!", vbExclamation)
                    Exit Sub
            End Select
        Catch ex As Exception
            JournalTableLastRowEntryPerType = "X"
        End Try

        ' Check for Credit or Debit-Entry =>If Both Vat turnover-account and vat-Account are placed on Debitside
        ' we write the Tax Account on the Debit side
        ' If Both Vat turnover-account and vat-Account are placed on Creditside 
        ' we write the Tax Account on the Credit side
        If VATTurnoverAccNumber = MainBookCreditAccNo Then
            ' The two If blocks are independent. If the main entry used the turnover account on
            ' both sides, two VAT rows are written. If it matches neither side, nothing is booked
            ' and no message appears.
            VATPayableCreditAccCtrlEntry(CurrentDGVRowIndex, VATPercent, VATAccNumber, VATTurnoverAccNumber)
        End If
        If VATTurnoverAccNumber = MainBookDebitAccNo Then
            ' Turnover account on the debit side: the writer debits the VAT account and credits
            ' the turnover account.
            VATPayableDebitAccCtrlEntry(CurrentDGVRowIndex, VATPercent, VATAccNumber, VATTurnoverAccNumber)
        End If
    End Sub

    ''' <summary>
    ''' Same check and routing as VATPayableCtrlEntry, with receivable texts. The pairing is
    ''' mirrored: a debit-side turnover account goes to VATReceivableCreditAccCtrlEntry, and a
    ''' credit-side one goes to VATReceivableDebitAccCtrlEntry.
    ''' </summary>
    Private Sub VATReceivableCtrlEntry(ByVal CurrentDGVRowIndex As Integer, ByVal VATPercent As Single, ByVal VATAccNumber As String, ByVal VATTurnoverAccNumber As String)
        Dim MainBookDebitAccNo As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(5).Value.ToString
        Dim MainBookCreditAccNo As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(6).Value.ToString
        ' If One of selected Transactions was Entered Manually(NOT via F6 or F7 Key finction) then the Last
        ' mainEntry is NOT a VAT entry =>Cell(14) is Empty =>Program will crash
        Dim JournalTableLastRowEntryPerType As String = String.Empty
        Try
            ' As in the payable method, a readable column 14 ends the method with a warning, and
            ' only a failed read proceeds to the routing.
            JournalTableLastRowEntryPerType = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(14).Value.ToString
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MsgBox("The last transaction was not a main transaction!", vbExclamation)
                    Exit Sub
                Case "de", "de-DE"
                    MsgBox("Keine Hauptbuchung als Grundlage für die Vorsteuerbuchung vorhanden!", vbExclamation)
                    Exit Sub
                Case Else
                    MsgBox("The last transaction was not a main transaction!", vbExclamation)
                    Exit Sub
            End Select
        Catch ex As Exception
            JournalTableLastRowEntryPerType = "X"
        End Try

        ' Check for Credit or Debit-Entry =>If Both Vat turnover-account and vat-Account are placed on Debitside
        ' we write the Tax Account on the Debit side
        ' If Both Vat turnover-account and vat-Account are placed on Creditside 
        ' we write the Tax Account on the Credit side
        If VATTurnoverAccNumber = MainBookDebitAccNo Then
            ' Turnover account debited in the main entry: the writer debits the VAT account and
            ' credits the turnover account.
            VATReceivableCreditAccCtrlEntry(CurrentDGVRowIndex, VATPercent, VATAccNumber, VATTurnoverAccNumber)
        End If
        If VATTurnoverAccNumber = MainBookCreditAccNo Then
            ' Turnover account credited in the main entry: the writer debits the turnover account
            ' and credits the VAT account. As with payables, both branches or neither can run.
            VATReceivableDebitAccCtrlEntry(CurrentDGVRowIndex, VATPercent, VATAccNumber, VATTurnoverAccNumber)
        End If
    End Sub

    ''' <summary>
    ''' Writes a payable VAT row into CurrentRow, debiting the turnover account and crediting the
    ''' VAT account, and then appends a fresh row.
    ''' </summary>
    Private Sub VATPayableCreditAccCtrlEntry(ByVal CurrentDGVRowIndex As Integer, ByVal VATPercent As Single, _
                                            ByVal VATAccNumber As String, ByVal VATTurnoverAccNumber As String)
        ' USt Payable
        Dim EntryDate As Date
        ' Date (2), amount (7) and voucher (8) are read from the main row without guards. A value
        ' of Nothing, or a non-date or non-numeric value, makes ToString, CDate or CDbl throw.
        EntryDate = CDate(JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(2).Value)
        Dim BookedAmount As Double
        Dim TaxAmount As Double
        Dim TaxAmountNative As Double
        Dim MainBookDebitAccNo As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(5).Value.ToString
        Dim MainBookCreditAccNo As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(6).Value.ToString
        Dim BookedAmountStrNative As String
        BookedAmount = CDbl(Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(7).Value)
        Dim MainBookEntryNumber As Integer
        Dim BookingAmountStrFormated As Double
        Dim VatAmount2Decimal As Double
        Dim DebitAccountNumber As String
        Dim CreditAccountNumber As String
        Dim BookingTextVat As String
        Dim MainBookVoucher As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(8).Value.ToString
        ' The native amount is read from column 11, and its tax goes to column 10. The other
        ' writers read and write these two columns according to the side they book.
        BookedAmountStrNative = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(11).Value.ToString
        ' ----------------------------------------------------------------------------------------------------------------
        BookingAmountStrFormated = CDbl(Format(BookedAmount, "F2"))
        ' Extracts the tax already contained in a gross amount: gross * p / (100 + p). For
        ' example, 119.00 at 19% gives 119 * 19 / 119 = 19.00, and 100.00 at 7% gives 700 / 107 =
        ' 6.5420…, which the next step rounds to 6.54.
        TaxAmount = BookingAmountStrFormated * VATPercent / (100 + VATPercent)
        TaxAmountNative = 0.0
        ' An empty native cell skips the native tax entirely, so the native column of the new row
        ' is left untouched.
        If BookedAmountStrNative <> String.Empty Then
            Dim TempNative As Double = 0
            ' The native amount is rounded to two decimals before the split, but the native tax
            ' itself is written unrounded, unlike the main tax.
            TempNative = CDbl(Format(CDbl(BookedAmountStrNative), "F2"))
            TaxAmountNative = TempNative * VATPercent / (100 + VATPercent)
        End If
        ' The entry number shown in the text is the ID text box value minus one; for example, "42"
        ' gives 41. The text box must hold a whole number here, or CInt throws.
        MainBookEntryNumber = CInt(JournalDataIDTextBox.Text.ToString) - 1
        ' ----------------------------------------------------------------------------------------------------------------
        VatAmount2Decimal = CDbl(Format(TaxAmount, "N2"))

        ' Payable with the turnover account on the credit side: the tax is taken back out of the
        ' turnover account by debiting it and is credited to the VAT account.
        DebitAccountNumber = VATTurnoverAccNumber
        CreditAccountNumber = VATAccNumber
        ' ----------------------------------------------------------------------------------------------------------------
        ' Prepare New VAT-Entry-Text
        BookingTextVat = String.Empty
        ' For example, VATPercent 19 and entry number 41 give "19% Tax-Payable on No. 41" or "19%
        ' USt zu Nr. 41".
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                BookingTextVat = VATPercent & "% Tax-Payable on No. " & MainBookEntryNumber
            Case "de", "de-DE"
                BookingTextVat = VATPercent & "% USt zu Nr. " & MainBookEntryNumber
            Case Else
                BookingTextVat = VATPercent & "% Tax-Payable on No. " & MainBookEntryNumber
        End Select

        Dim MainBookCostCenter As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(9).Value.ToString
        ' All writes go to CurrentRow, not to row CurrentDGVRowIndex, so the row that should
        ' receive the VAT entry must be the current one when this runs.
        JournalTableDataGridView.CurrentRow.Cells(2).Value = EntryDate
        JournalTableDataGridView.CurrentRow.Cells(3).Value = BookingTextVat ' Buchungstext
        JournalTableDataGridView.CurrentRow.Cells(5).Value = DebitAccountNumber
        JournalTableDataGridView.CurrentRow.Cells(6).Value = CreditAccountNumber
        JournalTableDataGridView.CurrentRow.Cells(7).Value = VatAmount2Decimal
        JournalTableDataGridView.CurrentRow.Cells(8).Value = MainBookVoucher
        ' An empty cost center leaves the new row's own value in cell 9.
        If MainBookCostCenter <> String.Empty Then
            JournalTableDataGridView.CurrentRow.Cells(9).Value = MainBookCostCenter
        End If
        If BookedAmountStrNative <> String.Empty Then
            ' Same native column rule as above: the write happens only when the main row had a
            ' native amount.
            JournalTableDataGridView.CurrentRow.Cells(10).Value = TaxAmountNative
        End If
        ' Because VAT rows carry a value in column 14, a VAT row later used as the main row makes
        ' the routing methods stop with their warning.
        JournalTableDataGridView.CurrentRow.Cells(14).Value = "VAT"
        ' AddNew comes after all cell writes so that they land in the VAT row rather than in the
        ' new item. UpdateRowID runs next, and only then does the text box take cell 0 of the
        ' now-current row; the next VAT call derives its entry number from that ID.
        JournalTableBindingSource.AddNew()
        JournalTableDataGridView.ClearSelection()
        UpdateRowID()
        JournalDataIDTextBox.Text = CStr(JournalTableDataGridView.CurrentRow.Cells(0).Value)
    End Sub

    ''' <summary>
    ''' Debit-side counterpart of VATPayableCreditAccCtrlEntry: it debits the VAT account and
    ''' credits the turnover account. It reads the native amount from column 10 and writes the
    ''' native tax to column 11.
    ''' </summary>
    Private Sub VATPayableDebitAccCtrlEntry(ByVal CurrentDGVRowIndex As Integer, ByVal VATPercent As Single, _
                                            ByVal VATAccNumber As String, ByVal VATTurnoverAccNumber As String)
        ' USt Payable
        Dim EntryDate As Date
        EntryDate = CDate(JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(2).Value)
        Dim BookedAmount As Double
        Dim TaxAmount As Double
        Dim TaxAmountNative As Double
        Dim MainBookDebitAccNo As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(5).Value.ToString
        Dim MainBookCreditAccNo As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(6).Value.ToString
        Dim BookedAmountStrNative As String
        ' CDbl throws if the main row's amount cell holds no number, and no Try protects this
        ' writer.
        BookedAmount = CDbl(Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(7).Value)
        Dim MainBookEntryNumber As Integer
        Dim BookingAmountStrFormated As Double
        Dim VatAmount2Decimal As Double
        Dim DebitAccountNumber As String
        Dim CreditAccountNumber As String
        Dim BookingTextVat As String
        Dim MainBookVoucher As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(8).Value.ToString
        BookedAmountStrNative = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(10).Value.ToString
        ' ----------------------------------------------------------------------------------------------------------------
        BookingAmountStrFormated = CDbl(Format(BookedAmount, "F2"))
        ' Same tax extraction as the other writers; for example, 1,070.00 at 7% gives 7,490 / 107
        ' = 70.00.
        TaxAmount = BookingAmountStrFormated * VATPercent / (100 + VATPercent)
        TaxAmountNative = 0.0
        If BookedAmountStrNative <> String.Empty Then
            Dim TempNative As Double = 0
            TempNative = CDbl(Format(CDbl(BookedAmountStrNative), "F2"))
            TaxAmountNative = TempNative * VATPercent / (100 + VATPercent)
        End If
        ' For example, an ID text box value of "15" makes the text refer to entry 14.
        MainBookEntryNumber = CInt(JournalDataIDTextBox.Text.ToString) - 1
        ' ----------------------------------------------------------------------------------------------------------------
        VatAmount2Decimal = CDbl(Format(TaxAmount, "N2"))

        ' The account pairing is the reverse of the credit-side payable writer.
        DebitAccountNumber = VATAccNumber
        CreditAccountNumber = VATTurnoverAccNumber
        ' ----------------------------------------------------------------------------------------------------------------
        ' Prepare New VAT-Entry-Text
        BookingTextVat = String.Empty
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                ' The English text here omits "Payable", for example "7% Tax on No. 14"; the
                ' German text is the same as in the credit-side writer.
                BookingTextVat = VATPercent & "% Tax on No. " & MainBookEntryNumber
            Case "de", "de-DE"
                BookingTextVat = VATPercent & "% USt zu Nr. " & MainBookEntryNumber
            Case Else
                BookingTextVat = VATPercent & "% Tax on No. " & MainBookEntryNumber
        End Select

        Dim MainBookCostCenter As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(9).Value.ToString
        JournalTableDataGridView.CurrentRow.Cells(2).Value = EntryDate
        JournalTableDataGridView.CurrentRow.Cells(3).Value = BookingTextVat ' Buchungstext
        JournalTableDataGridView.CurrentRow.Cells(5).Value = DebitAccountNumber
        JournalTableDataGridView.CurrentRow.Cells(6).Value = CreditAccountNumber
        JournalTableDataGridView.CurrentRow.Cells(7).Value = VatAmount2Decimal
        JournalTableDataGridView.CurrentRow.Cells(8).Value = MainBookVoucher
        ' An empty cost center on the main row leaves column 9 of the VAT row as it is.
        If MainBookCostCenter <> String.Empty Then
            JournalTableDataGridView.CurrentRow.Cells(9).Value = MainBookCostCenter
        End If

        If BookedAmountStrNative <> String.Empty Then
            ' The native tax goes to column 11, the opposite of the column it was read from.
            JournalTableDataGridView.CurrentRow.Cells(11).Value = TaxAmountNative
        End If
        JournalTableDataGridView.CurrentRow.Cells(14).Value = "VAT"
        ' Same closing sequence as the other writers; the text box must be refreshed after
        ' UpdateRowID so that it shows the ID the next call will use.
        JournalTableBindingSource.AddNew()
        JournalTableDataGridView.ClearSelection()
        UpdateRowID()
        JournalDataIDTextBox.Text = CStr(JournalTableDataGridView.CurrentRow.Cells(0).Value)
    End Sub

    ''' <summary>
    ''' Receivable VAT row for a main entry with the turnover account on the debit side: it debits
    ''' the VAT account and credits the turnover account. It reads native column 10 and writes
    ''' native column 11, which is the same layout as VATPayableDebitAccCtrlEntry; only the booking
    ''' texts differ.
    ''' </summary>
    Private Sub VATReceivableCreditAccCtrlEntry(ByVal CurrentDGVRowIndex As Integer, ByVal VATPercent As Single, _
                                            ByVal VATAccNumber As String, ByVal VATTurnoverAccNumber As String)
        ' USt Receivable
        Dim EntryDate As Date
        EntryDate = CDate(JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(2).Value)
        Dim BookedAmount As Double
        Dim TaxAmount As Double
        Dim TaxAmountNative As Double
        Dim MainBookDebitAccNo As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(5).Value.ToString
        Dim MainBookCreditAccNo As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(6).Value.ToString
        Dim BookedAmountStrNative As String
        BookedAmount = CDbl(Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(7).Value)
        Dim MainBookEntryNumber As Integer
        Dim BookingAmountStrFormated As Double
        Dim VatAmount2Decimal As Double
        Dim DebitAccountNumber As String
        Dim CreditAccountNumber As String
        Dim BookingTextVat As String
        Dim MainBookVoucher As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(8).Value.ToString
        ' A native cell whose Value is Nothing throws on ToString here, before the empty-string
        ' check below can apply.
        BookedAmountStrNative = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(10).Value.ToString
        ' ----------------------------------------------------------------------------------------------------------------
        BookingAmountStrFormated = CDbl(Format(BookedAmount, "F2"))
        ' For example, 58.00 at 16% gives 928 / 116 = 8.00. At 0% the tax is 0, and a zero-amount
        ' VAT row is still written.
        TaxAmount = BookingAmountStrFormated * VATPercent / (100 + VATPercent)
        TaxAmountNative = 0.0
        If BookedAmountStrNative <> String.Empty Then
            Dim TempNative As Double = 0
            TempNative = CDbl(Format(CDbl(BookedAmountStrNative), "F2"))
            TaxAmountNative = TempNative * VATPercent / (100 + VATPercent)
        End If
        ' Entry number for the text: the ID text box value minus one, as in the other writers.
        MainBookEntryNumber = CInt(JournalDataIDTextBox.Text.ToString) - 1
        ' ----------------------------------------------------------------------------------------------------------------
        VatAmount2Decimal = CDbl(Format(TaxAmount, "N2"))

        ' Same debit/credit pairing as VATPayableDebitAccCtrlEntry.
        DebitAccountNumber = VATAccNumber
        CreditAccountNumber = VATTurnoverAccNumber
        ' ----------------------------------------------------------------------------------------------------------------
        ' Prepare New VAT-Entry-Text
        BookingTextVat = String.Empty
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                ' For example, "19% Tax-Receivable on No. 41" in English or "19% Vorsteuer zu Nr.
                ' 41" in German.
                BookingTextVat = VATPercent & "% Tax-Receivable on No. " & MainBookEntryNumber
            Case "de", "de-DE"
                BookingTextVat = VATPercent & "% Vorsteuer zu Nr. " & MainBookEntryNumber
            Case Else
                BookingTextVat = VATPercent & "% Tax-Receivable on No. " & MainBookEntryNumber
        End Select

        Dim MainBookCostCenter As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(9).Value.ToString
        JournalTableDataGridView.CurrentRow.Cells(2).Value = EntryDate
        JournalTableDataGridView.CurrentRow.Cells(3).Value = BookingTextVat ' Buchungstext
        JournalTableDataGridView.CurrentRow.Cells(5).Value = DebitAccountNumber
        JournalTableDataGridView.CurrentRow.Cells(6).Value = CreditAccountNumber
        JournalTableDataGridView.CurrentRow.Cells(7).Value = VatAmount2Decimal
        JournalTableDataGridView.CurrentRow.Cells(8).Value = MainBookVoucher

        If MainBookCostCenter <> String.Empty Then
            JournalTableDataGridView.CurrentRow.Cells(9).Value = MainBookCostCenter
        End If
        If BookedAmountStrNative <> String.Empty Then
            ' The native tax is written only when the main row's native column 10 was non-empty.
            JournalTableDataGridView.CurrentRow.Cells(11).Value = TaxAmountNative
        End If
        ' Marks the row as a VAT entry; the routing methods refuse such a row as the main entry.
        JournalTableDataGridView.CurrentRow.Cells(14).Value = "VAT"
        ' A new item is added only after the VAT row is complete, and the ID text box then follows
        ' the row made current by it.
        JournalTableBindingSource.AddNew()
        JournalTableDataGridView.ClearSelection()
        UpdateRowID()
        JournalDataIDTextBox.Text = CStr(JournalTableDataGridView.CurrentRow.Cells(0).Value)
    End Sub

    ''' <summary>
    ''' Receivable VAT row for a main entry with the turnover account on the credit side: it debits
    ''' the turnover account and credits the VAT account. It reads native column 11 and writes
    ''' native column 10, which is the layout of VATPayableCreditAccCtrlEntry with receivable texts.
    ''' </summary>
    Private Sub VATReceivableDebitAccCtrlEntry(ByVal CurrentDGVRowIndex As Integer, ByVal VATPercent As Single, _
                                            ByVal VATAccNumber As String, ByVal VATTurnoverAccNumber As String)
        ' USt Receivable
        Dim EntryDate As Date
        EntryDate = CDate(JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(2).Value)
        Dim BookedAmount As Double
        Dim TaxAmount As Double
        Dim TaxAmountNative As Double
        Dim MainBookDebitAccNo As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(5).Value.ToString
        Dim MainBookCreditAccNo As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(6).Value.ToString
        Dim BookedAmountStrNative As String
        ' The gross amount comes from column 7 of the main row; the tax below is derived from it
        ' only after rounding to two decimals.
        BookedAmount = CDbl(Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(7).Value)
        Dim MainBookEntryNumber As Integer
        Dim BookingAmountStrFormated As Double
        Dim VatAmount2Decimal As Double
        Dim DebitAccountNumber As String
        Dim CreditAccountNumber As String
        Dim BookingTextVat As String
        Dim MainBookVoucher As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(8).Value.ToString
        BookedAmountStrNative = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(11).Value.ToString
        ' ----------------------------------------------------------------------------------------------------------------
        BookingAmountStrFormated = CDbl(Format(BookedAmount, "F2"))
        ' For example, 238.00 at 19% gives 4,522 / 119 = 38.00.
        TaxAmount = BookingAmountStrFormated * VATPercent / (100 + VATPercent)
        TaxAmountNative = 0.0
        If BookedAmountStrNative <> String.Empty Then
            Dim TempNative As Double = 0
            TempNative = CDbl(Format(CDbl(BookedAmountStrNative), "F2"))
            TaxAmountNative = TempNative * VATPercent / (100 + VATPercent)
        End If
        ' The text box must still hold the ID it had before this call, because the entry number is
        ' taken from it before the new row is added.
        MainBookEntryNumber = CInt(JournalDataIDTextBox.Text.ToString) - 1
        ' ----------------------------------------------------------------------------------------------------------------
        VatAmount2Decimal = CDbl(Format(TaxAmount, "N2"))

        ' Turnover account debited and VAT account credited, the reverse of the credit-side
        ' receivable writer.
        DebitAccountNumber = VATTurnoverAccNumber
        CreditAccountNumber = VATAccNumber
        ' ----------------------------------------------------------------------------------------------------------------
        BookingTextVat = String.Empty
        ' Prepare New VAT-Entry-Text
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                ' The English text here says only "Tax on No.", while the German text says
                ' "Vorsteuer zu Nr.".
                BookingTextVat = VATPercent & "% Tax on No. " & MainBookEntryNumber
            Case "de", "de-DE"
                BookingTextVat = VATPercent & "% Vorsteuer zu Nr. " & MainBookEntryNumber
            Case Else
                BookingTextVat = VATPercent & "% Tax on No. " & MainBookEntryNumber
        End Select


        ' The cost center is copied only when it is non-empty.
        Dim MainBookCostCenter As String = Me.JournalTableDataGridView.Rows(CurrentDGVRowIndex - 1).Cells(9).Value.ToString
        JournalTableDataGridView.CurrentRow.Cells(2).Value = EntryDate
        JournalTableDataGridView.CurrentRow.Cells(3).Value = BookingTextVat ' Buchungstext
        JournalTableDataGridView.CurrentRow.Cells(5).Value = DebitAccountNumber
        JournalTableDataGridView.CurrentRow.Cells(6).Value = CreditAccountNumber
        JournalTableDataGridView.CurrentRow.Cells(7).Value = VatAmount2Decimal
        JournalTableDataGridView.CurrentRow.Cells(8).Value = MainBookVoucher

        If MainBookCostCenter <> String.Empty Then
            JournalTableDataGridView.CurrentRow.Cells(9).Value = MainBookCostCenter
        End If
        If BookedAmountStrNative <> String.Empty Then
            ' The native tax goes to column 10, because the native amount was read from column 11.
            JournalTableDataGridView.CurrentRow.Cells(10).Value = TaxAmountNative
        End If
        JournalTableDataGridView.CurrentRow.Cells(14).Value = "VAT"
        ' Adding the new item last keeps every cell write above on the VAT row. UpdateRowID and
        ' the text box refresh then run against the new current row.
        JournalTableBindingSource.AddNew()
        JournalTableDataGridView.ClearSelection()
        UpdateRowID()
        JournalDataIDTextBox.Text = CStr(JournalTableDataGridView.CurrentRow.Cells(0).Value)
    End Sub
#End Region

End Class
