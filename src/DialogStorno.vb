' Reverses or deletes one posted ledger transaction in an OLE DB database whose SQL uses date
' literals in # signs and AUTOINCREMENT columns. On load, the dialog copies the row selected in
' FormJournal's grid or in DialogAccountSheet's grid into its text boxes, choosing the source by
' FormJournal.StornoSender. The OK path inserts a new journal row and one row in each of the two
' account tables, rebuilds and rebalances those tables, marks the original as reversed and
' recomputes the profit and loss account. The Delete path removes the journal row and both account
' rows, then rebalances. Every database step shares OleDbConnection1 and OleDbCommand1, so each
' step's CommandText and Parameters must be set before it runs, and class fields carry the
' selected transaction and the row-balance state between methods.
Imports System.Data.OleDb
Public Class DialogStorno

    ''' <summary>
    ''' Set once when the form is constructed and again on Load. The same string is also given to
    ''' FormTransactions' connection before cost-centre postings, so both forms write to one
    ''' database.
    ''' </summary>
    Dim strConnPW As String = (Module1_DBInfo.strConnPW())
    ''' <summary>
    ''' Taken from the date cell of the selected grid row. It fills the memo text and sets the
    ''' default of the date picker, which never starts earlier than this date.
    ''' </summary>
    Dim TransDate As Date  'Datum der ursprünglichen Transaktion
    ''' <summary>
    ''' The JournalDataID of the original row. It is concatenated straight into WHERE clauses; as an
    ''' Integer it can only contribute digits to the SQL text.
    ''' </summary>
    Dim TransNoToReverse As Integer
    ''' <summary>
    ''' Holds the same grid value as TransDate. It is read only when the memo box is empty and
    ''' PostStornoToJournal has to build a fallback memo.
    ''' </summary>
    Dim dateStornoTransDate As Date
    'Class variables for sqlstring1: "AccountTableCleanUp()"
    Dim SQLCreateAccTemp As String = String.Empty
    ''' <summary>
    ''' These statement strings are fields and are reassigned on every call of AccountTableCleanUp.
    ''' They keep no meaning from one call to the next.
    ''' </summary>
    Dim SQLInsertDataTemp As String = String.Empty
    Dim SQLDropTable As String = String.Empty
    Dim SQLCreateAccClear As String = String.Empty
    Dim SQLDropAccTemp As String = String.Empty
    'Class variables for sqlstring2: "SetAccountBalance()"
    Dim SQLMinID As String
    Dim SQLMaxID As String
    ''' <summary>
    ''' RowIDMin, RowIDMax and RowIDCurrent are shared by SetAccountBalance, SetAccBalDeleteTrans
    ''' and UpdateProfitLossAccount. Each method overwrites them before use, so no value is meant to
    ''' survive from one call into another.
    ''' </summary>
    Dim RowIDMin As Integer = 0
    Dim RowIDMax As Integer = 0
    Dim RowIDCurrent As Integer = 0
    'Class Variables for SQLAccBal:
    Dim SQLAccBal As String
    ''' <summary>
    ''' Receives SUM(...) from ExecuteScalar. If the SUM comes back as DBNull, the conversion to
    ''' Double throws, and the enclosing Try of the balance routine catches it.
    ''' </summary>
    Dim dblCurrRowBalance As Double
    Dim strCurrRowBalance As String
    Dim SQLUpdateBal As String
    'Class Variables for SQLFCAccBal:
    Dim SQLFCAccBal As String
    Dim dblCurrFCRowBalance As Double
    Dim strCurrFCRowBalance As String
    Dim SQLUpdateFCBal As String
    'class variable for deletetransaction
    Dim DeleteTransDate As Date

    ''' <summary>
    ''' Confirms the reversal, takes the Posting flag, posts through PostStornoToJournal and always
    ''' releases the flag in the Finally block. Declining the prompt leaves the dialog open with
    ''' nothing changed.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Repaints the dialog before the modal message box appears over it.
        Me.Refresh()
        'Is posting allowed at the moment?
        Dim Msg As String = String.Empty
        Dim Msg2 As String = String.Empty
        Dim Msg3 As String = String.Empty
        ' Only the German codes get German text. Every other value, including an empty one, falls
        ' through to English.
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Msg = "Do you want to reverse this transaction?"
                Msg2 = "Another user is currently posting to the general ledger!" + vbLf + vbLf + "Please wait a moment and try again."
                Msg3 = "Please wait..."
            Case "de", "de-DE"
                Msg = "Möchten Sie diese Buchung stornieren?"
                Msg2 = "Ein anderer Benutzer führt momentan Buchungen durch!" + vbLf + vbLf + "Bitte warten Sie einen Moment und versuchen Sie es dann nochmals."
                Msg3 = "Bitte warten..."
            Case Else
                Msg = "Do you want to reverse this transaction?"
                Msg2 = "Another user is currently posting to the general ledger!" + vbLf + vbLf + "Please wait a moment and try again."
                Msg3 = "Please wait..."
        End Select
        'Antwort: Ja oder Nein 
        Dim GenMsgBoxAnswer = MessageBox.Show(Msg, "AccountServer", MessageBoxButtons.OKCancel, _
                                        MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If GenMsgBoxAnswer = Windows.Forms.DialogResult.OK Then
            ' A failed update also returns False, so a connection error is reported as another user
            ' posting.
            If ClaimPosting() = False Then
                ' The dialog stays open after this notice, so the user can simply press OK again
                ' later.
                MessageBox.Show(Msg2, Msg3, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                ' ClaimPosting has set the flag before any write, so other instances reading
                ' SystemInfo are refused until PostingInProgress(0) runs.
                Me.Cursor = Cursors.WaitCursor
                ' When CDec of the amount text gives 0, nothing is posted, but the Finally block
                ' still writes Posting back to 0.
                Try
                'A) Post transactions directly to the journal                       
                If CDec(AmountTextBox.Text) <> 0 Then
                    'Determine rowindex in the datagridview
                    Dim intGridRowIndex As Integer
                    Try
                        ' Remembers the journal grid's scroll position, because
                        ' PostStornoToJournal reloads that grid. If the read throws, the index
                        ' stays 0 and the restore below scrolls to the top.
                        intGridRowIndex = FormJournal.JournalTableDataGridView1.FirstDisplayedScrollingRowIndex
                    Catch ex As Exception
                    End Try
                    ' PostStornoToJournal closes this dialog and calls PostingInProgress(0)
                    ' itself. On success the flag is therefore written to 0 twice, which leaves it
                    ' in the same state.
                    PostStornoToJournal()
                    'Set Datagrid back to the original row index
                    Try
                        ' A failed restore, for example when the reloaded grid has fewer rows, is
                        ' ignored, and the grid keeps whatever position the reload gave it.
                        FormJournal.JournalTableDataGridView1.FirstDisplayedScrollingRowIndex = intGridRowIndex
                    Catch ex As Exception
                    End Try
                End If
                Finally
                    ' Reset Posting, also when the reversal failed part way.
                    PostingInProgress(0)
                End Try
            End If
        ElseIf GenMsgBoxAnswer = Windows.Forms.DialogResult.Cancel Then
            ' Cancel on the prompt returns without touching the database or the flag.
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Closes without any database work. The caller sees DialogResult.Cancel.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#Region "PostingAllowed()"
    ''' <summary>
    ''' Reads Posting from the SystemInfo row with ID 1 and returns True only for 0. If no such row
    ''' exists, ExecuteScalar gives Nothing and VB converts that to 0, so posting counts as allowed.
    ''' A query error leaves the function at its default of False.
    ''' </summary>
    Private Function PostingAllowed() As Boolean
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If

            Dim SQLPosting As String = "SELECT Posting FROM SystemInfo WHERE ID = 1 "
            OleDbCommand1.CommandText = SQLPosting
            Dim Posting As Byte = OleDbCommand1.ExecuteScalar

            Select Case Posting
                Case 0
                    PostingAllowed = True
                Case Else
                    PostingAllowed = False
            End Select

        Catch ex As Exception
        Finally
            ' The connection is always closed here, so any later caller must reopen it.
            OleDbConnection1.Close()
        End Try
    End Function
#End Region

#Region "Posting gestarted oder gestoppt - PostingStarted(byte)"
    ''' <summary>
    ''' Writes the given value into Posting. Because the Finally block closes OleDbConnection1,
    ''' every call in this class comes after the posting or delete routine has finished with that
    ''' connection.
    ''' </summary>
    Private Sub PostingInProgress(ByVal EinsOderO As Byte)
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If

            ' There is no WHERE clause, so every SystemInfo row gets the value, while
            ' PostingAllowed reads only ID 1. Callers pass only 0 or 1. A failure is reported,
            ' and the flag keeps its old value.
            Dim SzenePosting As String = "UPDATE SystemInfo SET Posting = " & EinsOderO
            OleDbCommand1.CommandText = SzenePosting
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message & vbLf & "PostingInProgress")
        Finally
            OleDbConnection1.Close()
        End Try


    End Sub
#End Region


    ''' <summary>
    ''' The wait cursor set by the OK and Delete handlers is cleared here too. This covers paths
    ''' that close the form without reaching their own reset.
    ''' </summary>
    Private Sub DialogStorno_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Reset cursor if for any reason it is set to the wait type.
        Try
            Me.Cursor = Cursors.Default
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' F1 opens the language's help file twice: first at the table of contents, then at the keyword
    ''' index entry for reversing entries. e.Handled stops the key from being processed further.
    ''' </summary>
    Private Sub DialogStorno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US" 'English
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Reversing Entries")
                Case "de", "de-DE" 'German
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Stornobuchungen")
                Case Else 'English
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Reversing Entries")
            End Select
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Load order matters: clear the fields, fill them from the sender's row, limit the date
    ''' picker, load the foreign-currency account list, set the reversal method and show or hide the
    ''' delete button.
    ''' </summary>
    Private Sub DialogStorno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set the connection to the database
        strConnPW = Module1_DBInfo.strConnPW()
        OleDbConnection1.ConnectionString = strConnPW
        ' Empties every box first. A sender other than the two handled ones therefore leaves an
        ' empty dialog.
        ClearStornoEntries()
        'Check if the form was opened to reverse or to delete a transaction
        Select Case FormJournal.StornoSender
            Case "FormJournal"
                'Display data from the selected transaction
                DisplayJournalStornoTransaction()
                'Allow to change the date only within the accounting period of the selected transaction
                Try
                    ' Takes the journal's date bounds and defaults the picker to the later of
                    ' today and the original date.
                    SetJournalDateTimePickerMinMaxDate()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Case "DialogAccountSheet"
                'Display data from the selected transaction in the DialogAccountSheet
                DisplayAccountStornoTransaction()
                'Allow to change the date only within the accounting period of the selected transaction
                Try
                    ' Takes the date bounds from the period stored in SystemInfo instead of from
                    ' the journal form.
                    SetAccountDateTimePickerMinMaxDate()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Case Else
                Exit Sub
        End Select
        ' The connection is opened here for LoadDataSetForCurAccounts and closed in Finally,
        ' whether or not the load fails.
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            LoadDataSetForCurAccounts()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbConnection1.Close()
        End Try


        ' If the negative method is already selected, the amount is negated and the accounts are
        ' swapped at once. The displayed entry then matches that method. Otherwise the reverse
        ' method is selected and the values stay as loaded.
        Select Case RadioButtonNegative.Checked
            Case False
                RadioButtonReverse.Checked = True
            Case True
                RadioButtonReverse.Checked = False
                SwitchReversingMethod()
        End Select

        'Define Delete TransactionAccount Button
        Select Case LicensedVersion
            Case "SE"
                ButtonDelete.Visible = True
                LabelDelete.Visible = True
                ButtonDelete.Image = SystemIcons.Error.ToBitmap
            Case "PRO"
                ButtonDelete.Visible = False
                LabelDelete.Visible = False
            Case Else
                ButtonDelete.Visible = True
                LabelDelete.Visible = True
                ButtonDelete.Image = SystemIcons.Error.ToBitmap
        End Select


    End Sub

    Private Sub DisplayJournalStornoTransaction()
        ' Reads fixed column positions of the journal grid's current row: cell 7 is stored as the
        ' transaction number, cell 1 as the date and cell 6 as the amount.
        TransNoToReverse = FormJournal.JournalTableDataGridView1.CurrentRow.Cells(7).Value
        dateStornoTransDate = FormJournal.JournalTableDataGridView1.CurrentRow.Cells(1).Value
        'Transaktionsdatum
        TransDate = FormJournal.JournalTableDataGridView1.CurrentRow.Cells(1).Value
        'Amount
        Dim AmountToTransfer As Decimal = FormJournal.JournalTableDataGridView1.CurrentRow.Cells(6).Value.ToString
        ' "N2" uses the current culture, and the later CDec and Double conversions parse with the
        ' same culture, so the text round-trips. In en-US, 1234.5 is shown as "1,234.50" and
        ' parsed back to 1234.5.
        AmountTextBox.Text = Format(AmountToTransfer, "N2")

        'Remaining standard transaction data
        DebitAccountTextBox.Text = FormJournal.JournalTableDataGridView1.CurrentRow.Cells(5).Value.ToString
        CreditAccountTextBox.Text = FormJournal.JournalTableDataGridView1.CurrentRow.Cells(4).Value.ToString
        VoucherTextBox.Text = FormJournal.JournalTableDataGridView1.CurrentRow.Cells(8).Value.ToString
        CCTextBox.Text = FormJournal.JournalTableDataGridView1.CurrentRow.Cells(9).Value.ToString
        ' An empty cost centre hides the box and its label. The Case Is <> branch covers every
        ' other value.
        Select Case CCTextBox.Text
            Case String.Empty
                CCTextBox.Visible = False
                Label7.Visible = False
            Case Is <> String.Empty
                CCTextBox.Visible = True
                Label7.Visible = True
        End Select

        ' strTitle becomes the Description of the new journal row. The memo text records the
        ' original number and date, and PostStornoToJournal stores it in MemoText.
        Dim strTitle As String = String.Empty
        Select Case FORM_MAIN.CurrentLanguage
            ' The English case lists "en-EN", but the Case Else produces the same English text, so
            ' en-US ends up with the same result.
            Case "en", "en-EN"
                strTitle = "REVERSAL of No. " & TransNoToReverse
                Me.Text = "Reverse Transaction No. " & TransNoToReverse & " ..."
                RichTextBoxMemo.Text = "REVERSAL of transaction " & TransNoToReverse & " posted on " & TransDate
            Case "de", "de-DE"
                strTitle = "STORNOBUCHUNG zu Nr. " & TransNoToReverse
                Me.Text = "Buchung Nr. " & TransNoToReverse & " stornieren..."
                RichTextBoxMemo.Text = "STORNOBUCHUNG zu Buchung Nr. " & TransNoToReverse & " gebucht am " & TransDate
            Case Else
                strTitle = "REVERSAL of No. " & TransNoToReverse
                Me.Text = "Reverse Transaction No. " & TransNoToReverse & " ..."
                RichTextBoxMemo.Text = "REVERSAL of transaction " & TransNoToReverse & " posted on " & TransDate
        End Select
        DescriptionTextBox.Text = strTitle
    End Sub

    ''' <summary>
    ''' Fills the dialog from the account sheet row. That sheet shows one account, so which box
    ''' receives the viewed account depends on whether the row's cell 4 or cell 5 holds an amount.
    ''' </summary>
    Private Sub DisplayAccountStornoTransaction()
        'The AutoID (JournalTable primary key ID) of the transaction to reverse
        'Refer to transaction ID (Heading: No.) as selected in the Account Sheet (and not to the AutoID of the temporary table)
        TransNoToReverse = DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(7).Value
        'Transaktionsdatum
        dateStornoTransDate = DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(0).Value
        ' Cell 7 of the sheet holds the journal number, not the sheet's own row ID. That number is
        ' the key used later for all journal and account-table updates.
        TransDate = DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(0).Value
        'Transfer Amount from DialogSelectAccount
        'Check if Foreign-Currency-Account is checked
        Dim TransferAmount As Double = 0
        ' For a foreign-currency view, the amount is read from the original JournalTable row,
        ' because the sheet columns are not used for it here.
        If DialogSelectAccountToView.CheckBoxFC.Checked = True Then
            Try
                If OleDbConnection1.State = ConnectionState.Closed Then
                    OleDbConnection1.Open()
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Try
                ' The number is appended as digits. A missing row makes ExecuteScalar return
                ' Nothing, which converts to 0.
                Dim SQLGetAmount As String = "SELECT Amount FROM JournalTable WHERE JournalDataID = " & TransNoToReverse
                OleDbCommand1.CommandText = SQLGetAmount
                ' A DBNull Amount fails the conversion to Double and is handled by the catch below
                ' as 0.
                TransferAmount = OleDbCommand1.ExecuteScalar
            Catch ex As Exception
                ' The connection is closed right after the read. Later steps in the posting
                ' routine open it again.
                TransferAmount = 0
            Finally
                OleDbConnection1.Close()
            End Try
        End If

        'Display the amount in the AmountTextBox
        Dim TransferAmountCredit As Double = 0
        ' Each cell is read in its own Try, so an empty (DBNull) cell counts as 0 and does not
        ' affect the other cell.
        Dim TransferAmountDebit As Double = 0
        ' Cell 4 is checked first. Cell 5 is used only when cell 4 is zero or unreadable. If both
        ' are zero, the amount and account boxes stay empty from ClearStornoEntries.
        Try
            TransferAmountCredit = DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(4).Value
        Catch ex As Exception
            TransferAmountCredit = 0
        End Try
        Try
            TransferAmountDebit = DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(5).Value
        Catch ex As Exception
            TransferAmountDebit = 0
        End Try
        
        ' Example: if cell 4 holds 150 for viewed account 1000 with counter account 2000 in cell
        ' 3, the credit box gets 1000, the debit box gets 2000 and the amount is "150.00".
        If TransferAmountCredit <> 0 Then
            If DialogSelectAccountToView.CheckBoxFC.Checked = False Then
                AmountTextBox.Text = Format(TransferAmountCredit, "N2")
            Else
                'Amount in foreign currency
                AmountTextBox.Text = Format(TransferAmount, "N2")
            End If
            ' The viewed account number comes from DialogSelectAccountToView, because the sheet
            ' rows only carry the counter account in cell 3.
            CreditAccountTextBox.Text = DialogSelectAccountToView.TextBoxAccountNumber.Text
            DebitAccountTextBox.Text = DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(3).Value.ToString
        ElseIf TransferAmountDebit <> 0 Then
            If DialogSelectAccountToView.CheckBoxFC.Checked = False Then
                AmountTextBox.Text = Format(TransferAmountDebit, "N2")
            Else
                'Amount in foreign currency
                AmountTextBox.Text = Format(TransferAmount, "N2")
            End If
            ' This is the mirror case: a nonzero cell 5 puts the viewed account in the debit box
            ' and the counter account in the credit box.
            DebitAccountTextBox.Text = DialogSelectAccountToView.TextBoxAccountNumber.Text
            CreditAccountTextBox.Text = DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(3).Value.ToString
        End If
        'Remaining standard transaction data
        VoucherTextBox.Text = DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(8).Value.ToString
        ' Voucher and cost centre come from cells 8 and 9 of the sheet row, the same positions the
        ' journal grid uses.
        CCTextBox.Text = DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(9).Value.ToString

        'Set the visibility of CostCenterTextBox
        Select Case CCTextBox.Text
            Case String.Empty
                CCTextBox.Visible = False
                Label7.Visible = False
            Case Is <> String.Empty
                CCTextBox.Visible = True
                Label7.Visible = True
        End Select

        ' The English and German memo texts embed TransDate through its default string conversion,
        ' so the date format follows the current culture.
        Dim strTitle As String = String.Empty
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                strTitle = "REVERSAL of No. " & TransNoToReverse
                ' This title differs slightly from the journal path: no trailing dots, and in
                ' German it matches the description.
                Me.Text = "Reverse Transaction No. " & TransNoToReverse
                RichTextBoxMemo.Text = "REVERSAL of Transaction No. " & TransNoToReverse & " posted on " & TransDate
            Case "de", "de-DE"
                strTitle = "STORNOBUCHUNG zu Nr. " & TransNoToReverse
                Me.Text = "STORNOBUCHUNG zu Nr. " & TransNoToReverse
                RichTextBoxMemo.Text = "STORNOBUCHUNG zu Buchung Nr. " & TransNoToReverse & " gebucht am " & TransDate
            Case Else
                strTitle = "REVERSAL of No. " & TransNoToReverse
                Me.Text = "Reverse Transaction No. " & TransNoToReverse
                RichTextBoxMemo.Text = "REVERSAL of Transaction No. " & TransNoToReverse & " posted on " & TransDate
        End Select
        DescriptionTextBox.Text = strTitle
    End Sub


    ''' <summary>
    ''' Negates the amount text and swaps the debit and credit boxes. Example: "150.00", debit 1000,
    ''' credit 2000 becomes "-150.00", debit 2000, credit 1000. Calling it twice restores the
    ''' original values. An empty amount box makes CDec throw.
    ''' </summary>
    Private Sub SwitchReversingMethod()
        'Switch Amount
        AmountTextBox.Text = Format(-CDec(AmountTextBox.Text), "N2")
        'Switch Accounts
        Dim HelpString As String = DebitAccountTextBox.Text
        ' Both boxes are read before either is written, so the swap does not lose a value.
        Dim HelpString2 As String = CreditAccountTextBox.Text
        DebitAccountTextBox.Text = HelpString2.ToString
        CreditAccountTextBox.Text = HelpString.ToString
    End Sub

    ''' <summary>
    ''' Posts the reversal in this order: the journal row, then one row in each account table linked
    ''' by the new JournalDataID, then the table rebuild, running balances, reversed marks, cost
    ''' centre and profit and loss. Finally it releases the Posting flag and refreshes the caller.
    ''' Each failure is reported or swallowed, and the following steps still run, except that a
    ''' failed journal insert ends the posting.
    ''' </summary>
    Private Sub PostStornoToJournal()
        'Open the Connection
        Try
            ' The connection stays open through every later step. If Open fails, the FC reads
            ' below fall back to 0 and the journal insert fails, which ends the routine.
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' These hold the original row's FC debit and FC credit amounts. Either becomes 0 when the
        ' read fails or returns DBNull.
        Dim dblFCAmtOriginalAcc As Double = 0
        Dim dblFCAmtOriginalCounterAcc As Double = 0
        'A3: Vorbereiten und ausführen des SQL-Strings: "PostToJournal"
        Dim strDate As String = getDatStr(Convert.ToDateTime(DateTimePicker.Value))
        Dim strDescription As String = DescriptionTextBox.Text
        ' "X" marks the new row's Memo column. The original row receives the same mark further
        ' down, so both rows of the pair carry it.
        Dim strMemo As String = "X"
        Dim strDebitAccount As String = DebitAccountTextBox.Text.ToString
        Dim strCreditAccount As String = CreditAccountTextBox.Text.ToString
        ' The text is converted with the current culture. In en-US, "-1,234.50" becomes -1234.5,
        ' and getBetragStr then yields "-1234.50" with a dot and no grouping, which can be placed
        ' directly in SQL.
        Dim decToTransfer As Double = AmountTextBox.Text
        Dim strAmount As String = getBetragStr(decToTransfer)
        Dim strVoucher As String = VoucherTextBox.Text.ToString
        Dim strCostCenter As String = CCTextBox.Text.ToString
        'Fetch the amount in FC DEBIT column Original Transaction
        Dim SQLGetFC1 As String = "SELECT FCDebitAmount FROM JournalTable WHERE JournalDataID = " & TransNoToReverse
        OleDbCommand1.CommandText = SQLGetFC1
        Try
            dblFCAmtOriginalAcc = OleDbCommand1.ExecuteScalar
        Catch ex As Exception
            dblFCAmtOriginalAcc = 0
        End Try

        'Fetch the amount in FC CREDIT column Original Transaction
        Dim SQLGetFC2 As String = "SELECT FCCreditAmount FROM JournalTable WHERE JournalDataID = " & TransNoToReverse
        ' The same command object is reused. Only CommandText changes between the two scalar
        ' reads, since no parameters are attached yet.
        OleDbCommand1.CommandText = SQLGetFC2
        Try
            dblFCAmtOriginalCounterAcc = OleDbCommand1.ExecuteScalar
        Catch ex As Exception
            dblFCAmtOriginalCounterAcc = 0
        End Try

        'Declare fcAcc and fcCounterAcc
        Dim strFCAccountDebit As String = ""
        Dim strFCAccountCredit As String = ""
        'Reverse Method or Negative Method
        If RadioButtonReverse.Checked Then
            ' Reverse swaps the FC columns, while Negative keeps them and puts a "-" before each
            ' value in the SQL. Example: original FCDebit 100, FCCredit 0 gives Reverse "0.00" and
            ' "100.00", and Negative "-100.00" and "-0.00".
            strFCAccountDebit = getBetragStr(dblFCAmtOriginalCounterAcc)
            strFCAccountCredit = getBetragStr(dblFCAmtOriginalAcc)
        ElseIf RadioButtonNegative.Checked Then
            strFCAccountDebit = getBetragStr(dblFCAmtOriginalAcc)
            strFCAccountCredit = getBetragStr(dblFCAmtOriginalCounterAcc)
        End If

        ' The user's memo text is used. The language-specific fallback applies only when the box
        ' was left empty.
        Dim strJournalMemo As String = RichTextBoxMemo.Text
        ' The fallback uses dateStornoTransDate, which holds the same value as the TransDate used
        ' when the memo box was filled.
        If strJournalMemo = String.Empty Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-EN"
                    strJournalMemo = "REVERSAL of transaction " & TransNoToReverse & " posted on " & dateStornoTransDate
                Case "de", "de-DE"
                    strJournalMemo = "STORNOBUCHUNG zu Nr. " & TransNoToReverse & " gebucht am " & dateStornoTransDate
                Case Else
                    strJournalMemo = "REVERSAL of transaction " & TransNoToReverse & " posted on " & dateStornoTransDate
            End Select
        End If

        'Set the posting user
        Dim strPostedBy As String = My.User.Name.ToUpper
        ' My.User.Name in a Windows Forms application is the Windows account name. It is stored in
        ' upper case as PostedBy.
        Dim SQLPostToJournalStorno As String
        Try
            ' Date, amount, FC values, the memo mark and the tag '3CD' are written into the SQL
            ' text. The text fields go through ? placeholders.
            If RadioButtonReverse.Checked Then
                SQLPostToJournalStorno = "INSERT INTO JournalTable ([Date], Description, [Memo], DebitAccount, CreditAccount, Amount, CostCenter, Voucher, FCDebitAmount, FCCreditAmount, MemoText, PostedBy, Tag)" & _
                    " VALUES (" & strDate & ", ?, '" & strMemo & "', ?, ?, " & strAmount & ", ?, ?, " & strFCAccountDebit & ", " & strFCAccountCredit & ", ?, ?, '3CD')"
                ' Only one branch sets CommandText. The statement always carries tag '3CD' and
                ' differs between the methods only in the "-" before the FC values.
                OleDbCommand1.CommandText = SQLPostToJournalStorno
            ElseIf RadioButtonNegative.Checked Then
                SQLPostToJournalStorno = "INSERT INTO JournalTable ([Date], Description, [Memo], DebitAccount, CreditAccount, Amount, CostCenter, Voucher, FCDebitAmount, FCCreditAmount, MemoText, PostedBy, Tag)" & _
                    " VALUES (" & strDate & ", ?, '" & strMemo & "', ?, ?, " & strAmount & ", ?, ?, " & "-" & strFCAccountDebit & ", " & "-" & strFCAccountCredit & ", ?, ?, '3CD')"
                OleDbCommand1.CommandText = SQLPostToJournalStorno
            End If
            ' OLE DB binds ? placeholders by position, not by name. The seven AddWithValue calls
            ' must therefore stay in the order Description, DebitAccount, CreditAccount,
            ' CostCenter, Voucher, MemoText, PostedBy.
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("@Description", strDescription)
            OleDbCommand1.Parameters.AddWithValue("@DebitAccount", strDebitAccount)
            OleDbCommand1.Parameters.AddWithValue("@CreditAccount", strCreditAccount)
            OleDbCommand1.Parameters.AddWithValue("@CostCenter", strCostCenter)
            OleDbCommand1.Parameters.AddWithValue("@Voucher", strVoucher)
            OleDbCommand1.Parameters.AddWithValue("@MemoText", strJournalMemo)
            OleDbCommand1.Parameters.AddWithValue("@PostedBy", strPostedBy)
            ' This is the only step whose failure stops the routine. All later inserts depend on a
            ' journal row existing.
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            ' The dialog stays open and the cursor is restored. The Finally block of the calling
            ' handler still resets the Posting flag.
            MsgBox("1 'SQLPostToJournalStorno' failed!" & vbLf & ex.Message)
            OleDbConnection1.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        Finally
            ' Clearing the parameters keeps the following parameterless statements from carrying
            ' stale values.
            OleDbCommand1.Parameters.Clear()
        End Try

        '******************************************
        'Get the AutoId of the posted transaction
        'Set the AutoID of the stored record
        'Search the maxID(auto) in the JournalTable
        Dim intJournalDataID As Integer
        ' The highest JournalDataID after the insert is taken as the new row's AutoNumber. This
        ' holds only if no other JournalTable insert lands between the two statements.
        Dim SQLGetID As String = "SELECT MAX(JournalDataID) FROM JournalTable"
        OleDbCommand1.CommandText = SQLGetID
        ' intJournalDataID links both new account rows to the new journal row and appears in the
        ' memo written onto the original.
        intJournalDataID = OleDbCommand1.ExecuteScalar

        Dim SQLPostToDebitAcc As String
        Dim SQLDebitStornoEntry2 As String
        '*******************************************

        'A5: Vorbereiten und ausführen des SQL-Strings: "PostToDebitAccount"
        Try
            ' The debit-side account row gets Debit = amount, Credit = 0 and the credit account as
            ' CounterAcc. Its Balance is left to the column default of 0 until the rebalance.
            If RadioButtonReverse.Checked Then
                ' TableName brackets the account number, for example "[AC1000]". A number
                ' containing a bracket throws here, and the catch below reports it.
                SQLPostToDebitAcc = "INSERT INTO " & TableName("AC", strDebitAccount) & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, FCDebit, FCCredit, JournalDataID, CCenter, Voucher, Tag)" & " VALUES (" & strDate & ", ?, '" & strMemo & "', ?, " & strAmount & ", 0, " & strFCAccountDebit & ", 0, " & intJournalDataID & ", ?, ?, '3CD')"
                OleDbCommand1.CommandText = SQLPostToDebitAcc
            ElseIf RadioButtonNegative.Checked Then
                SQLPostToDebitAcc = "INSERT INTO " & TableName("AC", strDebitAccount) & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, FCDebit, FCCredit, JournalDataID, CCenter, Voucher, Tag)" & " VALUES (" & strDate & ", ?, '" & strMemo & "', ?, " & strAmount & ", 0, " & "-" & strFCAccountDebit & ", 0, " & intJournalDataID & ", ?, ?, '3CD')"
                OleDbCommand1.CommandText = SQLPostToDebitAcc
            End If
            ' Placeholder order here is Description, CounterAcc, CCenter, Voucher.
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("@Description", strDescription)
            OleDbCommand1.Parameters.AddWithValue("@CounterAcc", strCreditAccount)
            OleDbCommand1.Parameters.AddWithValue("@CCenter", strCostCenter)
            OleDbCommand1.Parameters.AddWithValue("@Voucher", strVoucher)
            ' A failure is shown, and the credit-side insert still runs.
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("2 'SQLDebitStornoEntry' failed!" & vbLf & ex.Message)
        Finally
            OleDbCommand1.Parameters.Clear()
        End Try

        'A6: Vorbereiten und ausführen des SQL-Strings: "PostToCreditAccount"       
        Try
            ' The credit-side row mirrors the debit side: Debit 0, Credit = amount, the FC credit
            ' value and the debit account as CounterAcc.
            If RadioButtonReverse.Checked Then
                SQLDebitStornoEntry2 = "INSERT INTO " & TableName("AC", strCreditAccount) & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, FCDebit, FCCredit, JournalDataID, CCenter, Voucher, Tag)" & " VALUES (" & strDate & ", ?, '" & strMemo & "', ?, 0, " & strAmount & ", 0, " & strFCAccountCredit & ", " & intJournalDataID & ", ?, ?, '3CD')"
                OleDbCommand1.CommandText = SQLDebitStornoEntry2
            ElseIf RadioButtonNegative.Checked Then
                SQLDebitStornoEntry2 = "INSERT INTO " & TableName("AC", strCreditAccount) & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, FCDebit, FCCredit, JournalDataID, CCenter, Voucher, Tag)" & " VALUES (" & strDate & ", ?, '" & strMemo & "', ?, 0, " & strAmount & ", 0, " & "-" & strFCAccountCredit & ", " & intJournalDataID & ", ?, ?, '3CD')"
                OleDbCommand1.CommandText = SQLDebitStornoEntry2
            End If
            ' Same positional order as the debit-side insert, with the debit account as
            ' CounterAcc.
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("@Description", strDescription)
            OleDbCommand1.Parameters.AddWithValue("@CounterAcc", strDebitAccount)
            OleDbCommand1.Parameters.AddWithValue("@CCenter", strCostCenter)
            OleDbCommand1.Parameters.AddWithValue("@Voucher", strVoucher)
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("3 'SQLCreditStornoEntry' failed!" & vbLf & ex.Message)
        Finally
            OleDbCommand1.Parameters.Clear()
        End Try

        'Recalculate Debit Account
        Try
            ' Renumbering must come before SetAccountBalance. The balance loop treats AutoID 1..n
            ' as the running order of the rows.
            AccountTableCleanUp(strDebitAccount)
        Catch ex As Exception
        End Try
        'Recalculate credit account
        Try
            ' Cleanup is done separately for each account, so a failure on one table does not stop
            ' the other.
            AccountTableCleanUp(strCreditAccount)
        Catch ex As Exception
        End Try

        'A7: Vorbereiten und ausführen des SQL-Strings: "SetAccountBalance"
        'Set Minimum Rowindex and Maximum Rowindex
        SetAccountBalance(strDebitAccount, strDate)
        ' Each account is rebalanced from the first row dated on or after the reversal whose
        ' Balance is still 0. The new row normally is that row, since it was inserted with Balance
        ' defaulted to 0.
        SetAccountBalance(strCreditAccount, strDate)

        'Update memorandum in the JournalTable
        Dim SQLMemoText As String
        ' The text stored on the original row names the picker date and the new transaction
        ' number. Example: "This transaction was reversed on … with transaction 57".
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                SQLMemoText = "This transaction was reversed on " & DateTimePicker.Value & " with transaction " & intJournalDataID
            Case "de", "de-DE"
                SQLMemoText = "Diese Buchung wurde am " & DateTimePicker.Value & " durch Buchung Nr. " & intJournalDataID & " storniert."
            Case Else
                SQLMemoText = "This transaction was reversed on " & DateTimePicker.Value & " with transaction " & intJournalDataID
        End Select

        ' The original row gets Memo 'X' and its MemoText is replaced by the text above, placed
        ' inside single quotes in the SQL.
        Dim SQLMemoJournal As String = "UPDATE JournalTable SET [Memo] = 'X', MemoText = '" & SQLMemoText & "' WHERE JournalDataID = " & TransNoToReverse
        ' Nothing catches an error in these three updates here. An exception leaves this routine,
        ' and the Finally block of the OK handler still resets the flag.
        OleDbCommand1.CommandText = SQLMemoJournal
        OleDbCommand1.ExecuteNonQuery()
        'Update memo in the debit Account Table
        Dim SQLMemoDebit As String = "UPDATE " & TableName("AC", strDebitAccount) & " SET Memorandum = 'X' WHERE JournalDataID = " & TransNoToReverse
        ' Rows of the original transaction in both account tables are found by the original
        ' JournalDataID and marked 'X' as well.
        OleDbCommand1.CommandText = SQLMemoDebit
        OleDbCommand1.ExecuteNonQuery()
        'Update memo in the credit Account Table
        Dim SQLMemoCredit As String = "UPDATE " & TableName("AC", strCreditAccount) & " SET Memorandum = 'X' WHERE JournalDataID = " & TransNoToReverse
        ' The credit account table is treated like the debit one. The reversal uses the same two
        ' accounts as the original, so these are the tables that hold its rows.
        OleDbCommand1.CommandText = SQLMemoCredit
        OleDbCommand1.ExecuteNonQuery()

        'Second, post the amount into the respective Cost Center
        If CCTextBox.Text.ToString <> String.Empty Then
            'Load the dataset in the Transaction Form (DDL)
            FormTransactions.LoadDataSetChart()
            ' Cost-centre posting runs only for a nonempty cost centre. It uses FormTransactions'
            ' own connection, pointed at the same database.
            Try
                FormTransactions.OleDbConnection1.ConnectionString = strConnPW
                FormTransactions.OleDbCommand1.Connection.ConnectionString = strConnPW
                If FormTransactions.OleDbConnection1.State = ConnectionState.Closed Then
                    FormTransactions.OleDbConnection1.Open()
                End If
            Catch ex As Exception
            End Try
            Try
                ' Both methods end up calling with the same values. Under Reverse with boxes debit
                ' B, credit A and amount 150.00, the call is ("-150.00", A, B). Under Negative
                ' with debit A, credit B and amount -150.00, the call is also ("-150.00", A, B).
                If RadioButtonReverse.Checked = True Then
                    FormTransactions.PostToCostCenter(strDate, "-" & strAmount, strCreditAccount, strDebitAccount, CCTextBox.Text.ToString)
                ElseIf RadioButtonNegative.Checked = True Then
                    FormTransactions.PostToCostCenter(strDate, strAmount, strDebitAccount, strCreditAccount, CCTextBox.Text.ToString)
                End If
            Catch ex As Exception
                MsgBox(ex.Message & "  'PostStornoToJournal2' failed")
            Finally
                ' The other form's connection is closed whether or not the cost-centre posting
                ' succeeded.
                FormTransactions.OleDbConnection1.Close()
            End Try
        End If
        'Set the balance of the profit and loss account (Accounts 3040 and 3041)
        UpdateProfitLossAccount()
        ' UpdateProfitLossAccount runs on the still-open connection. The connection is closed only
        ' after it returns.
        OleDbConnection1.Close()

        'Reset Posting
        PostingInProgress(0)

        'Restore mouse cursor to default
        Me.Cursor = Cursors.Default
        ' Code after Close still runs, refreshing whichever form opened the dialog.
        Me.Close()
        'Refresh the JournalTable
        'Show last posted ID in Journal
        Select Case FormJournal.StornoSender
            ' After a journal-initiated reversal, the grid is reloaded, not patched.
            Case "FormJournal"
                FormJournal.LabelNumber.Text = String.Empty
                ' The journal's To date is pushed out when needed, so the new reversal row falls
                ' inside the reloaded range.
                If DateTimePicker.Value > FormJournal.DateTimePickerTo.Value Then FormJournal.DateTimePickerTo.Value = DateTimePicker.Value
                FormJournal.ButtonDGV.PerformClick()
            ' The journal reload is optional here, so its failure is ignored. The account sheet is
            ' patched in place below.
            Case "DialogAccountSheet"
                Try
                    FormJournal.LabelNumber.Text = String.Empty
                    If DateTimePicker.Value > FormJournal.DateTimePickerTo.Value Then FormJournal.DateTimePickerTo.Value = DateTimePicker.Value
                    FormJournal.ButtonDGV.PerformClick()
                Catch ex As Exception
                End Try
                ' The sheet row is marked "X" directly, because the sheet itself is not requeried.
                DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(2).Value = "X"

                ' The hint about reopening the sheet is shown only if the user ticked CheckBoxMsg.
                If CheckBoxMsg.Checked = True Then
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-EN"
                            MessageBox.Show("Close and reopen this window to update the account sheet view.", "Transaction reversed...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case "de", "de-DE"
                            MessageBox.Show("Schließen und öffnen Sie die Kontoansicht, um die Anzeige zu aktualisieren.", "Buchung storniert...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case Else
                            MessageBox.Show("Close and reopen this window to update the account sheet view.", "Transaction reversed...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Select
                End If
        End Select


    End Sub
    ''' <summary>
    ''' Recomputes the year's result and keeps it in the account found by AccountClassID '80',
    ''' AccountLevel '3', as rows tagged '2PL'. It then renumbers that table and recalculates every
    ''' balance.
    ''' </summary>
    Private Sub UpdateProfitLossAccount()
        'Post entry to unterkonto 30400000 Erfolgsktn.
        Dim strCounterAccount As String = String.Empty
        ' The descriptions change with the sign of the result. Zero counts as profit.
        Dim strIncome As String = String.Empty
        Dim strLoss As String = String.Empty
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN" 'English
                strCounterAccount = "Income Acc." 'buchen auf "3040 Erfolgskonto"
                strIncome = "Income (Profit)" 'd.h. ein Income
                strLoss = "Income (Loss)" 'bedeutet einen Verlust
            Case "de", "de-DE" 'German
                strCounterAccount = "Erfolgsktn." 'buchen auf "3040 Erfolgskonto"
                strIncome = "Jahresergebnis (Gewinn)" 'd.h. ein Jahresergebnis
                strLoss = "Jahresergebnis (Verlust)" 'bedeutet einen Verlust
            Case Else 'English
                strCounterAccount = "Income Acc." 'buchen auf "3040 Erfolgskonto"
                strIncome = "Income (Profit)" 'd.h. ein Income
                strLoss = "Income (Loss)" 'bedeutet einen Verlust
        End Select
        'Determine the Amount in the form of a string
        Dim decIncomeProfit As Double
        ' Formatting to "F2" and converting back rounds the result to two decimals. Example:
        ' 1234.567 becomes "1234.57" and then 1234.57. Both conversions use the current culture.
        decIncomeProfit = Format(IncomeProfit(), "F2")

        'Ermitteln der Kontonummer des Kontos, auf dem alle profit/loss transactions gebucht sind
        Dim strProfitLossAcc As String = String.Empty
        ' intCounter is never read after this assignment.
        Dim intCounter As Integer = 0
        'Open the Connection
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
        Catch ex As Exception
        End Try
        Dim SQLProfitLossAcc As String
        ' ExecuteScalar returns the AccountNumber of the first matching chart row.
        SQLProfitLossAcc = "SELECT AccountNumber FROM TableChartAccounts WHERE AccountClassID = '80' AND AccountLevel = '3'"
        OleDbCommand1.CommandText = SQLProfitLossAcc
        ' This query is outside any Try. If it throws, the exception leaves this method, and the
        ' caller's handler deals with it.
        strProfitLossAcc = OleDbCommand1.ExecuteScalar
        '*************************************************************
        'Check if there are profit/loss transactions in the account sheet
        Dim iCounter As Integer = 0
        ' blIsThereEntry chooses between updating the existing '2PL' rows and inserting the first
        ' one.
        Dim blIsThereEntry As Boolean = False
        Try
            ' MAX(AutoID) is DBNull when no '2PL' row exists. The Integer conversion then throws,
            ' and the catch turns that into 0.
            Dim SQLCheckProfitLossEntry As String = "SELECT MAX(AutoID) FROM " & TableName("AC", strProfitLossAcc) & " WHERE Tag = '2PL' "
            OleDbCommand1.CommandText = SQLCheckProfitLossEntry
            iCounter = OleDbCommand1.ExecuteScalar()
        Catch ex As Exception
            iCounter = 0
        End Try
        ' Any AutoID of 1 or more means a '2PL' row exists.
        If iCounter >= 1 Then
            blIsThereEntry = True
        ElseIf iCounter = 0 Then
            blIsThereEntry = False
        End If
        '(2) Insert only a new entry if no profit/loss transaction is in the account table yet.
        'Prepare Strings
        Dim sDebit As String = String.Empty
        ' sDebit carries the sign of the result. Example: a loss of -250 becomes "-250.00".
        sDebit = getBetragStr(decIncomeProfit)

        ' A positive or zero result is written as Credit. A negative result is written to Debit
        ' with a "-" put before sDebit.
        Select Case decIncomeProfit
            Case Is >= 0 'positiv, 0, oder leer
                ' The UPDATE has no key other than the tag, so every row tagged '2PL' receives the
                ' new values.
                If blIsThereEntry = True Then
                    Dim SQLRecordExists As String = "UPDATE " & TableName("AC", strProfitLossAcc) & " SET Description = '" & strIncome & "', CounterAcc = '" & strCounterAccount & "', Debit = 0 , Credit = " & sDebit & " WHERE Tag = '2PL' "
                    OleDbCommand1.CommandText = SQLRecordExists
                    OleDbCommand1.ExecuteNonQuery()
                ElseIf blIsThereEntry = False Then
                    'A) Post first round
                    Dim SQLInsertProfitAcc As String = "INSERT INTO " & TableName("AC", strProfitLossAcc) & " (Description, CounterAcc, Debit, Credit, Tag) VALUES ('" & strIncome & "','" & strCounterAccount & "' , 0, " & sDebit & ", '2PL')"
                    ' The first '2PL' row is inserted without TransDate, JournalDataID or Balance.
                    ' Those columns take their defaults until the recompute below sets Balance.
                    OleDbCommand1.CommandText = SQLInsertProfitAcc
                    OleDbCommand1.ExecuteNonQuery()
                End If
            ' The loss case mirrors the profit case with Debit and Credit exchanged.
            Case Is < 0  'negativ
                If blIsThereEntry = True Then
                    ' The existing '2PL' rows are rewritten with the loss description and the
                    ' Debit value.
                    Dim SQLRecordExists As String = "UPDATE " & TableName("AC", strProfitLossAcc) & " SET Description = '" & strLoss & "', CounterAcc = '" & strCounterAccount & "', Debit = -" & sDebit & ", Credit = 0 WHERE Tag = '2PL' "
                    OleDbCommand1.CommandText = SQLRecordExists
                    OleDbCommand1.ExecuteNonQuery()
                ElseIf blIsThereEntry = False Then
                    'A) Post first round
                    Dim SQLInsertProfitAcc As String = "INSERT INTO " & TableName("AC", strProfitLossAcc) & " (Description, CounterAcc, Debit, Credit, Tag) VALUES ('" & strLoss & "','" & strCounterAccount & "' , -" & sDebit & ", 0, '2PL')"
                    ' The first loss row is inserted in the same shape as the first profit row.
                    OleDbCommand1.CommandText = SQLInsertProfitAcc
                    OleDbCommand1.ExecuteNonQuery()
                End If
        End Select

        'Clean up the account table
        Try
            ' Renumbering is required before the balance loop below, which assumes AutoID runs
            ' 1..n without gaps.
            AccountTableCleanUp(strProfitLossAcc)
        Catch ex As Exception
        End Try
        'Recalculate balance for the profit and loss account
        'Set Minimum Rowindex and Maximum Rowindex
        Try
            'Total Rows in the ACCOUNT TABLE
            SQLMaxID = "SELECT MAX(AutoID) FROM " & TableName("AC", strProfitLossAcc)
            ' This recompute walks every row from AutoID 1, whereas SetAccountBalance starts at
            ' the first zero-balance row.
            OleDbCommand1.CommandText = SQLMaxID
            RowIDMax = OleDbCommand1.ExecuteScalar

            ' An empty table makes MAX(AutoID) DBNull. The conversion then throws, and the message
            ' below appears.
            For RowIDCurrent = 1 To RowIDMax
                ' Each row's Balance is the SUM of Debit - Credit over AutoID 1..n. Example: (0,
                ' 100) then (50, 0) gives -100 then -50. With n rows this issues n SUM queries.
                SQLAccBal = "SELECT SUM(Debit - Credit) FROM " & TableName("AC", strProfitLossAcc) & " WHERE AutoID BETWEEN 1 AND " & RowIDCurrent
                OleDbCommand1.CommandText = SQLAccBal
                'Variable dblCurrRowBalance has to be declared in the Class
                dblCurrRowBalance = OleDbCommand1.ExecuteScalar()
                'Code the Balance in a string
                'Variable strCurrRowBalance has to be declared in the Class
                strCurrRowBalance = getBetragStr(dblCurrRowBalance)
                'Variable SQLUpdateBal has to be declared in the Class
                SQLUpdateBal = "UPDATE " & TableName("AC", strProfitLossAcc) & " SET Balance = " & strCurrRowBalance & " WHERE AutoID = " & RowIDCurrent
                ' Only the row with AutoID n is updated per pass, so each row receives the running
                ' total up to itself.
                OleDbCommand1.CommandText = SQLUpdateBal
                OleDbCommand1.ExecuteNonQuery()
            Next RowIDCurrent
        Catch ex As Exception
            ' An error stops the loop. Rows already updated keep their new balances, and later
            ' rows keep their old ones.
            MsgBox("Balance setzen " & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Sums SUM(Credit - Debit) over every chart account whose column 4 is 3 and whose column 9 is
    ''' 4 or 5. The result is returned as an Object holding a Double.
    ''' </summary>
    Private Function IncomeProfit()
        Dim TotalAount As Double = 0
        Dim CurAcc As String
        Dim CurPrimClass As String
        Dim CurSecondClass As String

        Dim CurrYearDebit As Double = 0

        'Open Connection to old year
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
        Catch ex As Exception
            MsgBox(ex.Message & vbLf & vbLf & "Open connection to old year failed!")
        End Try
        'Statement to open the dataset
        Dim oleString1 As New Data.OleDb.OleDbDataAdapter("SELECT * FROM TableChartAccounts WHERE AccountNumber <>''", OleDbConnection1)
        ' The DataSet starts empty. Fill creates the table "Table1" in it.
        Dim OleData1 As New DataSet
        ' oleDt1 is read before Fill creates "Table1", so it holds Nothing and is never used
        ' afterwards.
        Dim oleDt1 As DataTable = OleData1.Tables("Table1")

        ' Clear runs on an empty DataSet, so it has nothing to remove.
        OleData1.Clear()
        ' The adapter opens and closes the connection itself only when it is closed. Here it was
        ' opened above and stays open.
        oleString1.Fill(OleData1, "Table1")

        'Set first CurSecondClass to null
        CurSecondClass = String.Empty

        'Loop through Expense and Revenue accounts
        Dim DataRow1 As DataRow
        ' Columns are read by position: 4 and 9 for the class tests and 2 for the account number.
        For Each DataRow1 In OleData1.Tables("Table1").Rows
            ' Reading through ToString turns a DBNull cell into an empty string.
            CurPrimClass = DataRow1(4).ToString
            CurSecondClass = DataRow1(9).ToString
            ' The text values are converted to numbers for the comparison, so "3" and "03" both
            ' match.
            If CurPrimClass = 3 And (CurSecondClass = 4 Or CurSecondClass = 5) Then
                ' Column 2 is the account number, which TableName turns into the table name, for
                ' example "[AC4000]".
                CurAcc = DataRow1(2).ToString
                '(1b) Calculate the balance of the account
                Try
                    ' Credit minus debit makes revenue positive and expenses negative. Example:
                    ' credits of 500 on one account and debits of 200 on another give +500 and
                    ' -200, a total of 300.
                    Dim SQLBalance As String = "SELECT SUM(Credit - Debit) FROM " & TableName("AC", CurAcc)
                    OleDbCommand1.CommandText = SQLBalance
                    ' An account table with no rows gives a DBNull SUM. The conversion throws and
                    ' the catch counts that account as 0.
                    CurrYearDebit = OleDbCommand1.ExecuteScalar
                Catch ex As Exception
                    CurrYearDebit = 0.0
                End Try 'Current Debit
                ' The running total includes every matching account. Accounts whose table is
                ' missing add 0.
                TotalAount += CurrYearDebit
            End If 'result = 4 Or result = 5
        Next DataRow1 'End of dataset loop
        ' The total is rounded to two decimals by the caller, UpdateProfitLossAccount, not here.
        Return TotalAount
    End Function

    ''' <summary>
    ''' Rebuilds the account table through tempACSort so that AutoID restarts at 1, has no gaps and
    ''' follows TransDate, then JournalDataID. It relies on INSERT ... SELECT ... ORDER BY assigning
    ''' the AUTOINCREMENT values in the selected order. The balance routines depend on this
    ''' numbering. Any failure ends the sequence at that step and shows a message.
    ''' </summary>
    Private Sub AccountTableCleanUp(ByVal AccountNumber As String)
        'B1: Sort the account table by date, primary key
        'Create a table even if a table sorted by date, id already exists
        Try
            ' The temporary table has the same columns as the account table. If a tempACSort table
            ' for this account already exists, CREATE fails and the sequence stops before the
            ' account table is touched.
            SQLCreateAccTemp = "CREATE TABLE " & TableName("tempACSort", AccountNumber) & " (AutoID AUTOINCREMENT, PRIMARY KEY (AutoID), TransDate DATE, Description VARCHAR(50), Memorandum VARCHAR(3), CounterAcc VARCHAR(20), Debit DOUBLE DEFAULT 0, Credit DOUBLE DEFAULT 0, Balance DOUBLE DEFAULT 0, FCDebit DOUBLE DEFAULT 0, FCCredit DOUBLE DEFAULT 0, FCBalance DOUBLE DEFAULT 0, JournalDataID LONG, CCenter VARCHAR(30), Voucher VARCHAR(20), Tag VARCHAR(15), TagA VARCHAR(15), TagB VARCHAR(15), TagDate DATE)"
            OleDbCommand1.CommandText = SQLCreateAccTemp
            ' Like every step here, this runs on OleDbConnection1, which the caller must have
            ' opened.
            OleDbCommand1.ExecuteNonQuery()

            'SQLInsertTempID: Insert Data Into the temporary table
            SQLInsertDataTemp = "INSERT INTO " & TableName("tempACSort", AccountNumber) & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, FCDebit, FCCredit, FCBalance, JournalDataID, CCenter, Voucher, Tag, TagA, TagB, TagDate)" & _
                " SELECT TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, FCDebit, FCCredit, FCBalance, JournalDataID, CCenter, Voucher, Tag, TagA, TagB, TagDate FROM " & TableName("AC", AccountNumber) & _
                " ORDER BY TransDate, JournalDataID"
            ' Copies all rows sorted by date and then journal number, so the temporary AutoIDs
            ' already follow that order.
            OleDbCommand1.CommandText = SQLInsertDataTemp
            OleDbCommand1.ExecuteNonQuery()

            'SQLDropTable: Drop the old table
            SQLDropTable = "DROP TABLE " & TableName("AC", AccountNumber)
            ' From this drop until the copy back, the account's rows exist only in the temporary
            ' table.
            OleDbCommand1.CommandText = SQLDropTable
            OleDbCommand1.ExecuteNonQuery()

            'SQLCreateAccClear: Create a new clear table       
            Dim SQLCreateAccClear As String
            ' Recreating the table with the identical definition restarts AUTOINCREMENT, so the
            ' first copied row gets AutoID 1.
            SQLCreateAccClear = "CREATE TABLE " & TableName("AC", AccountNumber) & " (AutoID AUTOINCREMENT, PRIMARY KEY (AutoID), TransDate DATE, Description VARCHAR(50), Memorandum VARCHAR(3), CounterAcc VARCHAR(20), Debit DOUBLE DEFAULT 0, Credit DOUBLE DEFAULT 0, Balance DOUBLE DEFAULT 0, FCDebit DOUBLE DEFAULT 0, FCCredit DOUBLE DEFAULT 0, FCBalance DOUBLE DEFAULT 0, JournalDataID LONG, CCenter VARCHAR(30), Voucher VARCHAR(20), Tag VARCHAR(15), TagA VARCHAR(15), TagB VARCHAR(15), TagDate DATE)"
            ' This local string is built and executed here. The class field of the same name is
            ' not assigned by this method.
            OleDbCommand1.CommandText = SQLCreateAccClear
            OleDbCommand1.ExecuteNonQuery()

            'SQLInsertDataAcc: Insert Data Into the table
            Dim SQLInsertDataAcc As String = "INSERT INTO " & TableName("AC", AccountNumber) & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, FCDebit, FCCredit, FCBalance, JournalDataID, CCenter, Voucher, Tag, TagA, TagB, TagDate)" & _
                " SELECT TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, FCDebit, FCCredit, FCBalance, JournalDataID, CCenter, Voucher, Tag, TagA, TagB, TagDate FROM " & TableName("tempACSort", AccountNumber) & _
                " ORDER BY TransDate, JournalDataID"
            ' Rows with equal dates are ordered by JournalDataID. Example: rows with journal
            ' numbers 12 and 9 on one day get consecutive AutoIDs with 9 first.
            OleDbCommand1.CommandText = SQLInsertDataAcc
            OleDbCommand1.ExecuteNonQuery()

            'SQLDropAccTemp: Drop the temporary table
            SQLDropAccTemp = "DROP TABLE " & TableName("tempACSort", AccountNumber)
            OleDbCommand1.CommandText = SQLDropAccTemp
            ' Dropping the temporary table lets the next call create it again.
            OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception
            ' The message names the account, so it shows which table stopped at which state.
            MsgBox("'AccountTableCleanUp' failed! " & AccountNumber & vbLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes Balance from the smallest AutoID dated on or after strTransDate whose Balance is
    ''' 0, up to the last row. Example: with rows 1..10 and the new row renumbered to 7, rows 7..10
    ''' are recomputed and rows 1..6 keep their stored balances.
    ''' </summary>
    Private Sub SetAccountBalance(ByVal AccountTable As String, ByVal strTransDate As String)
        'Set Minimum Rowindex and Maximum Rowindex
        Try
            ' If no row qualifies, MIN is DBNull and the conversion throws. The catch then shows a
            ' message and no balance is changed.
            SQLMinID = "SELECT MIN(AutoID) FROM " & TableName("AC", AccountTable) & " WHERE (TransDate >= " & strTransDate & " AND Balance = 0)"
            OleDbCommand1.CommandText = SQLMinID
            RowIDMin = OleDbCommand1.ExecuteScalar

            ' Rows after the new one also change, because every running total from RowIDMin onward
            ' includes the new amount.
            SQLMaxID = "SELECT MAX(AutoID) FROM " & TableName("AC", AccountTable)
            OleDbCommand1.CommandText = SQLMaxID
            ' RowIDMax comes from the renumbered table, so AutoIDs RowIDMin..RowIDMax all exist.
            RowIDMax = OleDbCommand1.ExecuteScalar

            ' Each SUM starts at AutoID 1, so the result is correct wherever the loop starts. The
            ' start point only limits how many rows are rewritten.
            For RowIDCurrent = RowIDMin To RowIDMax
                ' The SQL contains only bracketed table names and numbers, so it needs no
                ' parameters.
                SQLAccBal = "SELECT SUM(Debit - Credit) FROM " & TableName("AC", AccountTable) & " WHERE AutoID BETWEEN 1 AND " & RowIDCurrent
                OleDbCommand1.CommandText = SQLAccBal
                'Variable dblCurrRowBalance has to be declared in the Class
                dblCurrRowBalance = OleDbCommand1.ExecuteScalar()
                'Code the Balance in a string
                'Variable strCurrRowBalance has to be declared in the Class
                strCurrRowBalance = getBetragStr(dblCurrRowBalance)
                'Variable SQLUpdateBal has to be declared in the Class
                SQLUpdateBal = "UPDATE " & TableName("AC", AccountTable) & " SET Balance = " & strCurrRowBalance & " WHERE AutoID = " & RowIDCurrent
                OleDbCommand1.CommandText = SQLUpdateBal
                OleDbCommand1.ExecuteNonQuery()
            Next RowIDCurrent


            ' (3) Bei FC-Konten die FC-Beträge zu den Balance-Beträgen, um FCBalance zu erstellen.
            If IsForeignCurrencyAccount(AccountTable) Then
                ' FC running totals are built the same way, but only for accounts listed in the
                ' foreign-currency dataset.
                For RowIDCurrent = RowIDMin To RowIDMax
                    ' FC amounts of non-FC accounts are never summed, so their FCBalance stays as
                    ' stored.
                    SQLFCAccBal = "SELECT SUM(FCDebit - FCCredit) FROM " & TableName("AC", AccountTable) & " WHERE AutoID BETWEEN 1 AND " & RowIDCurrent
                    OleDbCommand1.CommandText = SQLFCAccBal
                    dblCurrFCRowBalance = OleDbCommand1.ExecuteScalar()

                    'Code the Balance in a string
                    strCurrFCRowBalance = getBetragStr(dblCurrFCRowBalance)
                    SQLUpdateFCBal = "UPDATE " & TableName("AC", AccountTable) & " SET FCBalance = " & strCurrFCRowBalance & " WHERE AutoID = " & RowIDCurrent
                    OleDbCommand1.CommandText = SQLUpdateFCBal
                    OleDbCommand1.ExecuteNonQuery()
                Next RowIDCurrent
            End If

        Catch ex As Exception
            ' One Try covers both loops, so an error in the base loop also skips the FC loop.
            MsgBox(ex.Message & vbLf & "SetAccountBalance")
        End Try

    End Sub

#Region "Rev.4.2 SetDateTimePickerMinMaxDate"
    ''' <summary>
    ''' Copies the bounds of the journal's From picker onto this picker. Setting Value outside those
    ''' bounds throws, which the empty catch below absorbs.
    ''' </summary>
    Private Sub SetJournalDateTimePickerMinMaxDate()
        ' MinDate is set before MaxDate.
        DateTimePicker.MinDate = FormJournal.DateTimePickerFrom.MinDate
        DateTimePicker.MaxDate = FormJournal.DateTimePickerFrom.MaxDate
        ' The picker value is set inside a Try because it may fall outside the new bounds.
        Try
            Dim dtToday As Date = Today 'Today
            ' A transaction dated after today makes the picker start at its own date, so the
            ' default reversal date is never earlier than the original.
            If dtToday < TransDate Then
                DateTimePicker.Value = TransDate
            ElseIf dtToday >= TransDate Then
                DateTimePicker.Value = Today
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads the period start and end from SystemInfo. Without a WHERE clause, ExecuteScalar takes
    ''' the first row returned.
    ''' </summary>
    Private Sub SetAccountDateTimePickerMinMaxDate()
        '(1) SET MINDATE AND MAXDATE
        Dim CurPeriodEndDate As Date
        Dim CurPeriodStartDate As Date
        ' A failed read leaves the picker bounds as they were. The default date below is still
        ' applied.
        Try
            ' The connection string is set again here because this method can run before any other
            ' database call of the form.
            OleDbConnection1.ConnectionString = strConnPW
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            Dim dtpMax As String
            Dim dtpMin As String

            ' The start and end dates are read with two separate scalar queries on the same open
            ' connection.
            dtpMin = "SELECT PeriodStartDate FROM SystemInfo"
            OleDbCommand1.CommandText = dtpMin
            CurPeriodStartDate = OleDbCommand1.ExecuteScalar

            dtpMax = "SELECT PeriodEndDate FROM SystemInfo"
            OleDbCommand1.CommandText = dtpMax
            ' A DBNull date fails the conversion, which ends the Try and leaves both bounds
            ' unchanged.
            CurPeriodEndDate = OleDbCommand1.ExecuteScalar

            OleDbConnection1.Close()
            ' The bounds are applied only after both dates have been read.
            DateTimePicker.MinDate = CurPeriodStartDate
            DateTimePicker.MaxDate = CurPeriodEndDate
        Catch ex As Exception
        Finally
            OleDbConnection1.Close()
        End Try

        '(2) SET DEFAULT VALUE
        Try
            Dim dtToday As Date = Today 'Today
            If dtToday < TransDate Then
                DateTimePicker.Value = TransDate
            ElseIf dtToday >= TransDate Then
                DateTimePicker.Value = Today
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Resets every input box and the title. The Display methods then fill them from the sender's
    ''' row.
    ''' </summary>
    Private Sub ClearStornoEntries()
        VoucherTextBox.Text = String.Empty
        'Set Transaction Date to today
        Try
            ' Setting today may lie outside bounds left from an earlier showing of the form. The
            ' Try keeps that from stopping the reset.
            DateTimePicker.Value = Today
        Catch ex As Exception
        End Try
        DescriptionTextBox.Text = String.Empty
        RichTextBoxMemo.Text = String.Empty
        ' An empty amount text makes the later CDec calls throw until a Display method fills it.
        AmountTextBox.Text = String.Empty
        DebitAccountTextBox.Text = String.Empty
        CreditAccountTextBox.Text = String.Empty
        CCTextBox.Text = String.Empty
        ' The title is rebuilt by whichever Display method runs next.
        Me.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Linear scan of the "ForCurAccounts" table, matching column 2 exactly as text. No trimming is
    ''' done, and the first match ends the loop.
    ''' </summary>
    Private Function IsForeignCurrencyAccount(ByVal AccountNumber As String) As Boolean
        IsForeignCurrencyAccount = False
        ' Each call scans the whole table until it finds a match, so the cost grows with the
        ' number of FC accounts.
        For Each dr As DataRow In dsForCurAccounts.Tables("ForCurAccounts").Rows 'Datensätze in DataSet durchlaufen
            ' "1000" and " 1000" do not match, because the comparison is an exact string test.
            If dr(2).ToString = AccountNumber Then
                IsForeignCurrencyAccount = True
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Builds a bracketed table name from a prefix and an account number. Example: ("AC", "1000")
    ''' gives "[AC1000]" and ("tempACSort", "1000") gives "[tempACSort1000]".
    ''' </summary>
    Private Function TableName(ByVal Prefix As String, ByVal AccountNumber As String) As String
        ' A bracket in the number would end the quoted name early, so it is refused with an
        ' ArgumentException.
        If AccountNumber IsNot Nothing AndAlso AccountNumber.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException("Invalid account number: " & AccountNumber)
        End If
        ' Nothing is allowed through and produces just the prefix, for example "[AC]".
        Return "[" & Prefix & AccountNumber & "]"
    End Function

    ''' <summary>
    ''' en-US short date format "d" gives M/d/yyyy. Wrapped in # signs it becomes a date literal
    ''' whatever the user's culture.
    ''' </summary>
    Private Function getDatStr(ByVal dat As Date) As String
        ' A fixed culture is used so the SQL text never depends on the user's regional settings.
        Dim d As New Globalization.CultureInfo("en-US")
        getDatStr = "#" & _
            dat.ToString("d", d) & "#"
    End Function

    ''' <summary>
    ''' Double arguments are converted to Decimal. "F2" with en-US then gives two decimals, a dot
    ''' and no grouping. Example: 1234.567 gives "1234.57" and -150 gives "-150.00".
    ''' </summary>
    Private Function getBetragStr(ByVal Betrag As Decimal) As String
        Dim d As New Globalization.CultureInfo("en-US")
        ' The output contains only digits, a dot and an optional minus sign, so it can be
        ' concatenated into SQL.
        getBetragStr = (Betrag.ToString("F2", d))
    End Function

    ''' <summary>
    ''' The form's controls exist only after InitializeComponent, so Load and the handlers depend on
    ''' this call.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' The reverse method expects a positive amount. If the box shows a negative amount, for
    ''' example "-150.00", the amount is flipped to "150.00" and the accounts are swapped back.
    ''' </summary>
    Private Sub RadioButtonReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonReverse.Click
        'Check if the Amount is negative, if yes switch it for the transaction
        If CDec(AmountTextBox.Text) < 0 Then
            ' Click can fire when the button is already checked, and the sign test keeps a second
            ' click from flipping the values again.
            SwitchReversingMethod()
        End If
    End Sub

    ''' <summary>
    ''' The negative method expects a negative amount, so a positive amount is flipped to negative
    ''' and the accounts are swapped.
    ''' </summary>
    Private Sub RadioButtonNegative_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonNegative.Click
        ' A zero or negative amount is left as it is.
        If CDec(AmountTextBox.Text) > 0 Then
            SwitchReversingMethod()
        End If
    End Sub

    ''' <summary>
    ''' Confirms the deletion, takes the Posting flag, runs DeleteTransaction and releases the flag
    ''' in Finally.
    ''' </summary>
    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        ' Repaints the dialog before any message box covers it.
        Me.Refresh()
        '####################################################################################################################################################
        'SE vs PRO code
        '####################################################################################################################################################
        Select Case LicensedVersion
            Case "SE"
            Case "PRO"
            Case Else
                Dim Msg5 = String.Empty
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-EN" 'English
                        Msg5 = "Only 'AccountServer SE' allows to delete transactions. 'AccountServer PRO' does not allow to delete transactions!"
                    Case "de", "de-DE" 'German
                        Msg5 = "Diese Funktion steht nur in 'AccountServer SE' zur Verfügung. 'AccountServer PRO' erlaubt kein Löschen von Buchungen!"
                    Case Else 'English 
                        Msg5 = "Only 'AccountServer SE' allows to delete transactions. 'AccountServer PRO' does not allow to delete transactions!"
                End Select
                MsgBox(Msg5, MsgBoxStyle.Exclamation, Nothing)
        End Select


        'Is posting allowed at the moment?
        Dim Msg As String = String.Empty
        Dim Msg2 As String = String.Empty
        Dim Msg3 As String = String.Empty
        Dim Msg4 As String = String.Empty
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Msg = "Do you really want to delete this transaction?"
                Msg2 = "Another user is currently posting to the general ledger!" + vbLf + vbLf + "Please wait a moment and try again."
                Msg3 = "Please wait..."
                Msg4 = "Please close this account sheet..."
            Case "de", "de-DE"
                Msg = "Möchten Sie diese Buchung wirklich vollständig löschen?"
                Msg2 = "Ein anderer Benutzer führt momentan Buchungen durch!" + vbLf + vbLf + "Bitte warten Sie einen Moment und versuchen Sie es dann nochmals."
                Msg3 = "Bitte warten..."
                Msg4 = "Bitte schließen Sie dieses Kontoblatt..."
            Case Else
                Msg = "Do you really want to delete this transaction?"
                Msg2 = "Another user is currently posting to the general ledger!" + vbLf + vbLf + "Please wait a moment and try again."
                Msg3 = "Please wait..."
                Msg4 = "Please close this account sheet..."
        End Select

        'Antwort: Ja oder Nein 
        Dim GenMsgBoxAnswer = MessageBox.Show(Msg, "AccountServer", MessageBoxButtons.OKCancel, _
                                        MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        ' Mirrors the OK handler: a failed claim only shows a notice, and Cancel returns without
        ' changes.
        If GenMsgBoxAnswer = Windows.Forms.DialogResult.OK Then
            ' The dialog stays open after the notice, so the user can try again later.
            If ClaimPosting() = False Then
                MessageBox.Show(Msg2, Msg3, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                ' The wait cursor is cleared by DeleteTransaction on its normal path and by
                ' FormClosed otherwise.
                Me.Cursor = Cursors.WaitCursor
                ' The Finally block belongs to this Try, so the flag is released even if
                ' DeleteTransaction throws.
                Try

                Dim intGridRowIndex As Integer
                Try
                    intGridRowIndex = FormJournal.JournalTableDataGridView1.FirstDisplayedScrollingRowIndex
                Catch ex As Exception
                End Try

                ' DeleteTransaction closes the dialog and resets the flag itself. The Finally
                ' block below writes 0 once more.
                DeleteTransaction()

                Try
                    FormJournal.JournalTableDataGridView1.FirstDisplayedScrollingRowIndex = intGridRowIndex
                Catch ex As Exception
                End Try
                Finally
                    ' Reset Posting, also when the delete failed part way.
                    PostingInProgress(0)
                End Try
            End If
        ElseIf GenMsgBoxAnswer = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Deletes the journal row and both account rows with the selected JournalDataID, rebalances
    ''' both accounts from the original date, posts the cost-centre amount and recomputes profit and
    ''' loss.
    ''' </summary>
    Private Sub DeleteTransaction()
        ' The Integer number becomes digits-only text for the WHERE clauses.
        Dim strJournalDataID As String = TransNoToReverse
        Dim strAccount1ToSet As String = DebitAccountTextBox.Text.ToString
        Dim strAccount2ToSet As String = CreditAccountTextBox.Text.ToString
        ' The original date comes from the sender's grid. Any other sender exits before the
        ' database is touched.
        Select Case FormJournal.StornoSender
            Case "FormJournal"
                'A) Delete transaction directly in the journal
                DeleteTransDate = FormJournal.JournalTableDataGridView1.CurrentRow.Cells(1).Value 'Datum der ursprünglichen Transaktion
            Case "DialogAccountSheet"
                'B1) Delete Transaction in the AccountSheetTable
                DeleteTransDate = DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(0).Value 'Datum der ursprünglichen Transaktion
            ' On this exit, the caller's Finally still writes Posting back to 0.
            Case Else
                Exit Sub
        End Select
        ' The same date literal is used both as the rebalancing start and as the cost-centre
        ' posting date.
        Dim strDeleteTransDate As String = getDatStr(Convert.ToDateTime(DeleteTransDate))
        'Open the Connection
        Try
            ' The outer Try covers the opening of the connection and all deletion steps.
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            'Datensatz mit der TransactionID(Primary Key) löschen. Sub Table stehen für ganzes Jahr zur Verfügung
            'SQLDeleteJournalTrans
            Try
                ' Each DELETE has its own Try, so a failure on one table does not stop the others.
                Dim SQLDeleteJournalTrans As String = "DELETE FROM JournalTable WHERE JournalDataID = " & strJournalDataID
                OleDbCommand1.CommandText = SQLDeleteJournalTrans
                OleDbCommand1.ExecuteNonQuery()
            Catch exc As Exception
                MsgBox(exc.Message & vbLf & "SQLDeleteJournalTrans")
            End Try

            'SQLDeleteAccountATrans
            Try
                ' SwitchReversingMethod only changes which box holds which account. The two
                ' deletes therefore always cover the same pair of account tables.
                Dim SQLDeleteAccountATrans As String = "DELETE FROM " & TableName("AC", strAccount1ToSet) & " WHERE JournalDataID = " & strJournalDataID
                OleDbCommand1.CommandText = SQLDeleteAccountATrans
                OleDbCommand1.ExecuteNonQuery()
            Catch exc As Exception
                MsgBox(exc.Message & vbLf & "SQLDeleteAccountATrans")
            End Try

            'SQLDeleteAccountBTrans
            Try
                ' The second account table is cleared by the same JournalDataID.
                Dim SQLDeleteAccountBTrans As String = "DELETE FROM " & TableName("AC", strAccount2ToSet) & " WHERE JournalDataID = " & strJournalDataID
                OleDbCommand1.CommandText = SQLDeleteAccountBTrans
                OleDbCommand1.ExecuteNonQuery()
            Catch exc As Exception
                MsgBox(exc.Message & vbLf & "SQLDeleteAccountBTrans")
            End Try

            ' No renumbering precedes this. Deleted rows leave AutoID gaps, yet the totals stay
            ' correct, because SUM over AutoID 1..n sees only existing rows and an UPDATE for a
            ' missing AutoID changes nothing.
            SetAccBalDeleteTrans(strAccount1ToSet, strDeleteTransDate)
            SetAccBalDeleteTrans(strAccount2ToSet, strDeleteTransDate)

            'Second, post the amount into the respective Cost Center
            Dim dblToTransfer As String = String.Empty
            ' The amount text is converted with the current culture and then formatted for SQL by
            ' getBetragStr.
            Dim decToTransfer As Double = AmountTextBox.Text
            dblToTransfer = getBetragStr(decToTransfer)

            ' The cost-centre posting uses the same argument pattern as PostStornoToJournal, so
            ' the cost centre receives the negated amount under the original date.
            If CCTextBox.Text.ToString <> String.Empty Then
                'Load the dataset in the Transaction Form (DDL)
                FormTransactions.LoadDataSetChart()
                Try
                    FormTransactions.OleDbConnection1.ConnectionString = strConnPW
                    FormTransactions.OleDbCommand1.Connection.ConnectionString = strConnPW
                    If FormTransactions.OleDbConnection1.State = ConnectionState.Closed Then
                        FormTransactions.OleDbConnection1.Open()
                    End If
                Catch ex As Exception
                End Try
                Try
                    If RadioButtonReverse.Checked = True Then
                        FormTransactions.PostToCostCenter(strDeleteTransDate, "-" & dblToTransfer, strAccount2ToSet, strAccount1ToSet, CCTextBox.Text.ToString)
                    ElseIf RadioButtonNegative.Checked = True Then
                        FormTransactions.PostToCostCenter(strDeleteTransDate, dblToTransfer, strAccount1ToSet, strAccount2ToSet, CCTextBox.Text.ToString)
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message & vbLf & "If RadioButtonReverse.Checked = True Then...")
                Finally
                    FormTransactions.OleDbConnection1.Close()
                End Try
            End If
            ' UpdateProfitLossAccount runs inside the outer Try, so its exceptions are reported
            ' with "DeleteTransaction()".
            UpdateProfitLossAccount()
        Catch ex As Exception
            MsgBox(ex.Message & vbLf & "DeleteTransaction()")
        Finally
            ' The connection is closed before PostingInProgress, which opens it again for its own
            ' update.
            OleDbConnection1.Close()
        End Try

        'Reset Posting
        PostingInProgress(0)

        'Restore mouse cursor to default
        Me.Cursor = Cursors.Default
        ' Code after Close still runs and patches the form that opened the dialog.
        Me.Close()
        'Set the color to orange-red
        Select Case FormJournal.StornoSender
            ' After a journal-initiated delete, the grid is reloaded, and a failed reload is
            ' ignored.
            Case "FormJournal"
                FormJournal.LabelNumber.Text = String.Empty
                Try
                    FormJournal.ButtonDGV.PerformClick()
                Catch ex As Exception
                End Try
            Case "DialogAccountSheet"
                ' The sheet is not requeried, so the deleted row is marked "-" and drawn
                ' struck-through in white on orange-red.
                DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(2).Value = "-"
                DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.DefaultCellStyle.BackColor = Color.OrangeRed
                DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.841584!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.DefaultCellStyle.ForeColor = Color.White
                DialogAccountSheet.AccountSheetTempDataGridView.ClearSelection()

                Try
                    FormJournal.ButtonDGV.PerformClick()
                Catch ex As Exception
                End Try
                ' The hint about reopening the sheet appears only if CheckBoxMsg is ticked.
                If CheckBoxMsg.Checked = True Then
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-EN"
                            MessageBox.Show("Close and reopen this window to update the account sheet view.", "Transaction deleted...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case "de", "de-DE"
                            MessageBox.Show("Schließen und öffnen Sie die Kontoansicht, um die Anzeige zu aktualisieren.", "Buchung gelöscht...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case Else
                            MessageBox.Show("Close and reopen this window to update the account sheet view.", "Transaction deleted...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Select
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Recomputes Balance, and FCBalance for FC accounts, from the first row dated on or after the
    ''' deleted transaction. Unlike SetAccountBalance, it does not filter on Balance = 0.
    ''' </summary>
    Private Sub SetAccBalDeleteTrans(ByVal strAccount As String, ByVal strTransDate As String)
        'Set Minimum Rowindex and Maximum Rowindex
        Try
            'Set Minimum Rowindex
            Try
                ' The smallest AutoID on or after the date marks the first row whose running total
                ' can change.
                SQLMinID = "SELECT MIN(AutoID) FROM " & TableName("AC", strAccount) & " WHERE TransDate >= " & strTransDate
                OleDbCommand1.CommandText = SQLMinID
                RowIDMin = OleDbCommand1.ExecuteScalar
            Catch ex As Exception
                ' If no row is dated on or after the deleted one, MIN is DBNull and the conversion
                ' throws. This exit then leaves the table as it is, since only rows on or after
                ' that date would need new balances.
                Exit Sub
            End Try

            'Set Maximum Rowindex
            Try
                ' The maximum is read fresh after the deletes, so rows added meanwhile are
                ' included.
                SQLMaxID = "SELECT MAX(AutoID) FROM " & TableName("AC", strAccount)
                OleDbCommand1.CommandText = SQLMaxID
                RowIDMax = OleDbCommand1.ExecuteScalar
            Catch ex As Exception
                MsgBox(ex.Message & vbLf & "SQLMaxID = ...")
            End Try
            '(2) Bei allen Konten Soll-Habenbetrag (minus) zum Balance Betrag machen
            Try
                ' Each SUM runs from AutoID 1. Example: after deleting AutoID 4 from rows 1..6
                ' dated from that point on, rows 5 and 6 get totals without the deleted amounts.
                For RowIDCurrent = RowIDMin To RowIDMax
                    SQLAccBal = "SELECT SUM(Debit - Credit) FROM " & TableName("AC", strAccount) & " WHERE AutoID BETWEEN 1 AND " & RowIDCurrent
                    OleDbCommand1.CommandText = SQLAccBal
                    dblCurrRowBalance = OleDbCommand1.ExecuteScalar()
                    'Code the Balance in a string
                    strCurrRowBalance = getBetragStr(dblCurrRowBalance)
                    SQLUpdateBal = "UPDATE " & TableName("AC", strAccount) & " SET Balance = " & strCurrRowBalance & " WHERE AutoID = " & RowIDCurrent
                    OleDbCommand1.CommandText = SQLUpdateBal
                    OleDbCommand1.ExecuteNonQuery()
                Next RowIDCurrent
            Catch ex As Exception
                MsgBox(ex.Message & vbLf & "For RowIDCurrent = RowIDMin To RowIDMax")
            End Try

            '(4) Bei FC-Konten die FC-Beträge zu den Balance-Beträgen, um FCBalance zu erstellen.
            Try
                ' The FC pass uses the same RowIDMin..RowIDMax range as the base pass.
                If IsForeignCurrencyAccount(strAccount) Then
                    For RowIDCurrent = RowIDMin To RowIDMax
                        SQLFCAccBal = "SELECT SUM(FCDebit - FCCredit) FROM " & TableName("AC", strAccount) & " WHERE AutoID BETWEEN 1 AND " & RowIDCurrent
                        OleDbCommand1.CommandText = SQLFCAccBal
                        dblCurrFCRowBalance = OleDbCommand1.ExecuteScalar()

                        'Code the Balance in a string
                        strCurrFCRowBalance = getBetragStr(dblCurrFCRowBalance)
                        SQLUpdateFCBal = "UPDATE " & TableName("AC", strAccount) & " SET FCBalance = " & strCurrFCRowBalance & " WHERE AutoID = " & RowIDCurrent
                        OleDbCommand1.CommandText = SQLUpdateFCBal
                        OleDbCommand1.ExecuteNonQuery()
                    Next RowIDCurrent
                End If
            Catch ex As Exception
                MsgBox(ex.Message & vbLf & "If IsForeignCurrencyAccount(strAccount)...")
            End Try

        Catch ex As Exception
            MsgBox(ex.Message & vbLf & "SetAccBalDeleteTrans")
        End Try
    End Sub
End Class
