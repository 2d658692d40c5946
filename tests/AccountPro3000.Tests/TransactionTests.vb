Imports AccountPro3000
Imports System.Reflection

''' <summary>
''' Each test opens a fresh system with StartWithSystem and DefineChart inside Ui.Run, then drives
''' the forms through menu items, button clicks and control events. It checks the outcome by
''' querying the system's tables with Query and by reading Ui.Messages. Tests that have to answer a
''' nested dialog save Ui.OnDialog, install a handler that deals with their dialog type and hands
''' every other form to the saved handler, then put the saved handler back. Settings changed through
''' My.Settings are reset in Finally blocks, because those values are shared by every test in the
''' process.
''' </summary>
Public Class TransactionTests

    ''' <summary>A mouse click on a grid cell: the cell becomes current, then CellClick and Click.</summary>
    Private Shared Sub ClickCell(ByVal g As DataGridView, ByVal row As Integer, ByVal col As Integer)
        ' CurrentCell is set first so that any CellClick handler reading the grid's current cell
        ' sees the clicked cell, as it would after a real mouse click.
        g.CurrentCell = g.Rows(row).Cells(col)
        ' OnCellClick is protected, so it is reached by reflection with NonPublic and Instance.
        ' DataGridViewCellEventArgs takes the column index first and the row second, which is why
        ' the arguments are swapped against this method's own parameters.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(col, row)})
        ClickOn(g)
    End Sub

    ''' <summary>Transactions > Enter, act on the open form, then close it (answers OK).</summary>
    Private Shared Sub InTransactions(ByVal act As Action(Of FormTransactions))
        ' The menu item passed as the last argument is what opens the form. ButtonClose runs after
        ' the action, so anything the action leaves unposted is still pending when the form
        ' closes.
        InDialog(Of FormTransactions)(Sub(t)
                                          act(t)
                                          t.ButtonClose.PerformClick()
                                      End Sub, Forms.FORM_MAIN.TransactionsToolStripMenuItem1)
    End Sub

    ''' <summary>
    ''' Fills the fields in the order a user would, description first and amount last.
    ''' </summary>
    Private Shared Sub EnterLine(ByVal t As FormTransactions, ByVal debit As String, ByVal credit As String, ByVal amount As String, ByVal description As String)
        TypeInto(t.DescriptionTextBox, description)
        TypeInto(t.DebitAccountTextBox, debit)
        TypeInto(t.CreditAccountTextBox, credit)
        TypeInto(t.AmountTextBox, amount)
        ' PerformClick does not move focus. Focusing ButtonEnter first makes the amount box lose
        ' focus, as it would on a real click, so the form's leave and validation handlers for that
        ' box run before the line is entered.
        t.ButtonEnter.Focus()
        t.ButtonEnter.PerformClick()
    End Sub

    ' J7: a transaction entered and posted in Transactions > Enter lands in the journal and on both
    ' account sheets; a line without credit account is refused with the form's message; an account
    ' picked from the account list shows its balance.
    <Fact>
    Public Sub TransactionIsEnteredAndPosted()
        Ui.Run(Sub()
                   Dim name As String = NewName("Trans")
                   StartWithSystem(name)
                   DefineChart()
                   Dim day As New Date(Today.Year, 3, 15)
                   ' The credit account is left empty on purpose. The only expected effect is the
                   ' refusal message, and the assertions at 177 show that nothing reaches the
                   ' journal.
                   Post("5100", "", "99", day, "No credit account")
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("Please enter Credit Account!"))
                   Post("5100", "1000", "1234.50", day, "Office rent")
                   Dim j = Query(name, "SELECT [Date], Description, DebitAccount, CreditAccount, Amount, Voucher, Tag FROM JournalTable")
                   Assert.Equal(1, j.Rows.Count)
                   ' Skip(1) drops the date, which is compared as a Date at 179 instead of as
                   ' text. The amount 1234.50 comes back as the Double 1234.5. The voucher is "1"
                   ' because the journal was empty.
                   Assert.Equal("Office rent|5100|1000|1234.5|1|3CD", String.Join("|", j.Rows(0).ItemArray.Skip(1)))
                   Assert.Equal(day, CDate(j.Rows(0)(0)))
                   ' Balances are Debit minus Credit. The debit account 5100 holds +1234.5 and the
                   ' credit account 1000 holds -1234.5.
                   Assert.Equal(1234.5, CDbl(Query(name, "SELECT Balance FROM AC5100").Rows(0)(0)))
                   Assert.Equal(-1234.5, CDbl(Query(name, "SELECT Balance FROM AC1000").Rows(0)(0)))
                   Dim picked As String = ""
                   InTransactions(Sub(t)
                                      t.ButtonChartDebit.PerformClick()
                                      ' The account picker is not caught through Ui.OnDialog. It
                                      ' is taken from Application.OpenForms while it is open.
                                      Dim s = Application.OpenForms.OfType(Of FormSelectAccountTrans)().First()
                                      s.ButtonExpenses.PerformClick()
                                      ' ButtonExpenses narrows the grid first. The row is then the
                                      ' one holding "5100" in column 2, and clicking its column 3
                                      ' fills the debit side of the entry form.
                                      ClickCell(s.TableChartAccountsDataGridView, RowOf(s.TableChartAccountsDataGridView, 2, "5100"), 3)
                                      picked = t.DebitAccountTextBox.Text & "|" & t.LinkLabelDebitAcc.Text & "|" & t.LabelDebitBalance.Text
                                  End Sub)
                   ' The picked balance is the 1234.5 posted at 175, shown with a thousands
                   ' separator and two decimals as "1,234.50".
                   Assert.Equal("5100|Rent|1,234.50", picked)
               End Sub)
    End Sub

    ' J8: a standard transaction defined in Transactions > Standard transactions with Ctrl+R fills the
    ' entry form on Ctrl+R and through the Standard button; changing a defined line is refused.
    <Fact>
    Public Sub StandardTransactionIsDefinedAndUsed()
        Ui.Run(Sub()
                   Dim name As String = NewName("Std")
                   StartWithSystem(name)
                   DefineChart()
                   InDialog(Of DialogStdTransDefine)(Sub(d)
                           ' ButtonInsertLine starts a new standard-transaction line before its
                           ' fields are typed in.
                           d.ButtonInsertLine.PerformClick()
                           TypeInto(d.TextBoxDescription, "Monthly rent")
                           TypeInto(d.AmountTextBox, "800")
                           TypeInto(d.TextBoxDebitAcc, "5100")
                           TypeInto(d.TextBoxCreditAcc, "1100")
                           TypeInto(d.ComboBoxCtrl, "R")
                           d.ButtonOK.Focus()
                           d.ButtonOK.PerformClick()
                           ' OK is clicked a second time on the line the first click saved. The
                           ' message asserted at 214 shows that an already defined line is not
                           ' changed this way.
                           d.ButtonOK.PerformClick()
                           d.ButtonClose.PerformClick()
                       End Sub, Forms.FORM_MAIN.StandardTransactionsToolStripMenuItem)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("To change this standard transaction delete"))
                   Assert.Equal("Monthly rent|800|5100|1100|R", String.Join("|", Query(name, "SELECT Description, Amount, DebitAccount, CreditAccount, Ctrl FROM StdTrans").Rows(0).ItemArray))
                   ' Assigning Ctrl+R to the standard transaction marks R as in use in the Ctrl
                   ' table. CharInUse comes back as a Boolean, so its text is "True".
                   Assert.Equal("True", Query(name, "SELECT CharInUse FROM Ctrl WHERE KeyChar = 'R'").Rows(0)(0).ToString)
                   Dim picked As Boolean = False
                   Dim ctrlR As String = ""
                   ' The current handler is saved so that dialogs other than DialogSelectStdTrans
                   ' still reach it, and it is restored at 239.
                   Dim previous = Ui.OnDialog
                   Ui.OnDialog = Function(f As Form)
                                     If TypeOf f Is DialogSelectStdTrans Then
                                         ' The select dialog lists the single standard transaction
                                         ' defined above, so clicking row 0 picks it.
                                         ClickCell(CType(f, DialogSelectStdTrans).StdTransDataGridView, 0, 2)
                                         picked = True
                                         Return True
                                     End If
                                     Return If(previous IsNot Nothing, previous(f), False)
                                 End Function
                   InTransactions(Sub(t)
                                      t.DescriptionTextBox.Focus()
                                      ' OnKeyDown is protected and is invoked by reflection on the
                                      ' form itself, with Ctrl+R as the key data, while the
                                      ' description box has focus.
                                      GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(t, {New KeyEventArgs(Keys.Control Or Keys.R)})
                                      ' The debit link label shows the debit account's name.
                                      ' "Rent" there proves that Ctrl+R filled in account 5100.
                                      ctrlR = t.LinkLabelDebitAcc.Text
                                      t.ButtonEnter.Focus()
                                      t.ButtonEnter.PerformClick()
                                      ' The Standard button opens DialogSelectStdTrans, which the
                                      ' handler above answers. The same line is filled a second
                                      ' time and entered at 236, so two identical lines are
                                      ' posted.
                                      t.ButtonStandard.PerformClick()
                                      t.ButtonEnter.Focus()
                                      t.ButtonEnter.PerformClick()
                                      t.ButtonPostToJournal.PerformClick()
                                  End Sub)
                   Ui.OnDialog = previous
                   Assert.True(picked)
                   Assert.Equal("Rent", ctrlR)
                   Dim j = Query(name, "SELECT Description, DebitAccount, CreditAccount, Amount FROM JournalTable")
                   Assert.Equal(2, j.Rows.Count)
                   ' Both journal rows must match the definition exactly. The amount 800 comes
                   ' back as "800", without decimals.
                   Assert.All(j.Rows.Cast(Of DataRow), Sub(r) Assert.Equal("Monthly rent|5100|1100|800", String.Join("|", r.ItemArray)))
               End Sub)
    End Sub

    ' J9: Transactions > Transaction entry form: without voucher numbers and cost-centre field the
    ' entry form disables both and posts without voucher.
    <Fact>
    Public Sub FormOptionsApplyToTheEntryForm()
        Ui.Run(Sub()
                   Dim name As String = NewName("Opt")
                   StartWithSystem(name)
                   DefineChart()
                   Dim enabled As New List(Of Boolean)
                   Try
                       InDialog(Of DialogFormTransactionFormOptions)(Sub(d)
                               ' Choosing the no-voucher radio button switches voucher numbering
                               ' off, and clicking the cost-centre check box clears it. The first
                               ' entry in "enabled" records that the increment option is disabled
                               ' once numbering is off.
                               ClickOn(d.RadioButtonVoucherNo)
                               ClickOn(d.CheckBoxCostCenter)
                               enabled.Add(d.RadioButtonIncrement.Enabled)
                               d.OK_Button.PerformClick()
                           End Sub, Forms.FORM_MAIN.TransactionEntryFormToolStripMenuItem1)
                       InTransactions(Sub(t)
                                          enabled.Add(t.VoucherTextBox.Enabled)
                                          enabled.Add(t.CostCenterComboBox.Enabled)
                                          EnterLine(t, "5000", "1000", "25", "Stamps")
                                          t.ButtonPostToJournal.PerformClick()
                                      End Sub)
                       ' The three values are the increment option, the voucher box and the
                       ' cost-centre box, in that order.
                       Assert.Equal({False, False, False}, enabled.ToArray())
                       ' Voucher and CostCenter are both empty, so joining the row gives
                       ' "Stamps||".
                       Assert.Equal("Stamps||", String.Join("|", Query(name, "SELECT Description, Voucher, CostCenter FROM JournalTable").Rows(0).ItemArray))
                   Finally
                       ' The dialog wrote these options to My.Settings. Restoring them here keeps
                       ' later tests on the default entry form even if an assertion failed.
                       AccountPro3000.My.Settings.RadioButtonVoucherYes = True
                       AccountPro3000.My.Settings.ShowCostCenterField = True
                   End Try
               End Sub)
    End Sub

    ' J10: Transactions > Voucher system keeps a valid prefix (typed from the second row on, where the
    ' dialog starts; the first row is the empty default) and refuses one with a digit; the prefix is
    ' then chosen in the entry form and numbered from 1.
    <Fact>
    Public Sub VoucherTextsAreKeptAndUsed()
        Ui.Run(Sub()
                   Dim name As String = NewName("Vou")
                   StartWithSystem(name)
                   DefineChart()
                   InDialog(Of DialogVoucherText)(Sub(d)
                           Dim g = d.VoucherDataGridView
                           ' Row 1 is the first editable row, because row 0 holds the empty
                           ' default prefix.
                           g.Rows(1).Cells(1).Value = "AB"
                           g.Rows(1).Cells(2).Value = "Bank vouchers"
                           ' The current cell is moved from row to row the way a user would move
                           ' through the grid. Row 2's "CA1" contains a digit, so it is refused
                           ' with the message checked at 298 when the current cell goes back to
                           ' row 1.
                           g.CurrentCell = g.Rows(2).Cells(1)
                           g.Rows(2).Cells(1).Value = "CA1"
                           g.Rows(2).Cells(2).Value = "Cash"
                           g.CurrentCell = g.Rows(1).Cells(1)
                           d.ButtonClose.PerformClick()
                       End Sub, Forms.FORM_MAIN.VoucherSystemToolStripMenuItem)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("Use only A-Z, a-z and '-'"))
                   ' The filter leaves out the empty default row. Only "AB" is stored, and "CA1"
                   ' is not.
                   Assert.Equal("AB|Bank vouchers", String.Join("|", Query(name, "SELECT Voucher, Description FROM Voucher WHERE Voucher <> ''").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & "|" & r(1).ToString)))
                   Dim proposed As String = ""
                   InTransactions(Sub(t)
                                      TypeInto(t.VoucherComboBox, "AB")
                                      ' Focusing the voucher box after choosing the prefix is what
                                      ' makes the form propose a number. With no AB voucher in the
                                      ' journal, it proposes "1".
                                      t.VoucherTextBox.Focus()
                                      proposed = t.VoucherTextBox.Text
                                      EnterLine(t, "1100", "4000", "70", "Bank sale")
                                      t.ButtonPostToJournal.PerformClick()
                                  End Sub)
                   Assert.Equal("1", proposed)
                   ' The journal stores the prefix, a space and the number, so the value is "AB
                   ' 1".
                   Assert.Equal("AB 1", Query(name, "SELECT Voucher FROM JournalTable").Rows(0)(0).ToString)
               End Sub)
    End Sub

    ' J12: View > Journal: an entry is reversed (a second reversal is refused), another is deleted;
    ' the account tables and the profit and loss account follow.
    <Fact>
    Public Sub EntryIsReversedAndDeleted()
        Ui.Run(Sub()
                   Dim name As String = NewName("Sto")
                   StartWithSystem(name)
                   DefineChart()
                   Dim day As New Date(Today.Year, 3, 15)
                   ' The two entries get JournalDataID 1 and 2, so the reversal written later
                   ' becomes No. 3.
                   Post("5100", "1100", "800", day, "Rent March")
                   Post("1100", "4000", "500", day.AddDays(1), "Sale")
                   Dim stornos As Integer = 0
                   Dim previous = Ui.OnDialog
                   Ui.OnDialog = Function(f As Form)
                                     If TypeOf f Is DialogStorno Then
                                         Dim d = CType(f, DialogStorno)
                                         ' Only two storno dialogs appear. The first click on Rent
                                         ' March confirms the reversal with OK. The second click
                                         ' on Rent March is refused with a message and shows no
                                         ' dialog. The click on Sale opens the dialog a second
                                         ' time, and it is deleted.
                                         If stornos = 0 Then d.OK_Button.PerformClick() Else d.ButtonDelete.PerformClick()
                                         stornos += 1
                                         Return True
                                     End If
                                     Return If(previous IsNot Nothing, previous(f), False)
                                 End Function
                   InDialog(Of FormJournal)(Sub(j)
                           Dim g = j.JournalTableDataGridView1
                           j.ButtonDGV.PerformClick()
                           ClickCell(g, RowOf(g, 2, "Rent March"), 2)
                           j.ButtonStorno.PerformClick()
                           ClickCell(g, RowOf(g, 2, "Rent March"), 2)
                           j.ButtonStorno.PerformClick()
                           ClickCell(g, RowOf(g, 2, "Sale"), 2)
                           j.ButtonStorno.PerformClick()
                       End Sub, Forms.FORM_MAIN.JournalViewsToolStripMenuItem)
                   Ui.OnDialog = previous
                   Assert.Equal(2, stornos)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("It is not possible to reverse such a transaction a second time!"))
                   Dim t = Query(name, "SELECT JournalDataID, Description, [Memo], DebitAccount, CreditAccount, Amount FROM JournalTable ORDER BY JournalDataID")
                   ' Entry 2 (Sale) is gone. Entry 1 and its reversal 3 are both marked "X" in
                   ' Memo, and the reversal swaps debit and credit for the same 800.
                   Assert.Equal({"1|Rent March|X|5100|1100|800", "3|REVERSAL of No. 1|X|1100|5100|800"}, t.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
                   ' The last row of AC5100 is 800 - 800 = 0 after the reversal.
                   Assert.Equal(0.0, CDbl(Query(name, "SELECT Balance FROM AC5100 ORDER BY AutoID DESC").Rows(0)(0)))
                   ' Deleting the sale removes its row from the account table entirely, rather
                   ' than adding an opposite row.
                   Assert.Equal(0, Query(name, "SELECT * FROM AC4000").Rows.Count)
                   ' With the rent reversed and the sale deleted, the profit and loss row comes to
                   ' 0.
                   Assert.Equal(0.0, CDbl(Query(name, "SELECT Balance FROM AC9100 WHERE Tag = '2PL'").Rows(0)(0)))
               End Sub)
    End Sub

    ' J32: the Screenshot button shows the entry form; it is previewed, copied and saved as a file.
    <Fact>
    Public Sub ScreenshotIsSavedAndCopied()
        Ui.Run(Sub()
                   Dim name As String = NewName("Shot")
                   StartWithSystem(name)
                   DefineChart()
                   ' The image file is named after the system so that parallel systems do not
                   ' share a file.
                   Dim file As String = Path.Combine(Path.GetTempPath(), name & ".png")
                   Dim previewed As Boolean = False
                   Dim size As Size
                   Dim copied As Boolean = False
                   Dim previous = Ui.OnDialog
                   Ui.OnDialog = Function(f As Form)
                                     ' The print preview is closed at once. Only the fact that it
                                     ' was shown is recorded.
                                     If TypeOf f Is PrintPreviewDialog Then
                                         previewed = True
                                         f.Close()
                                         Return True
                                     End If
                                     ' The save dialog is matched by its type name. Its combo box,
                                     ' which shows "Transactions" at first, receives the full
                                     ' target path before Save is clicked.
                                     If f.GetType().Name = "DialogForm" Then
                                         f.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "Transactions").Text = file
                                         f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                                         Return True
                                     End If
                                     Return If(previous IsNot Nothing, previous(f), False)
                                 End Function
                   InTransactions(Sub(t)
                                      EnterLine(t, "5000", "1000", "10", "Screenshot line")
                                      ' Ui.Pump lets the form process its pending messages, so the
                                      ' client size read next is the one the screenshot captures.
                                      Ui.Pump(300)
                                      size = t.ClientSize
                                      t.ButtonScreenShot.PerformClick()
                                      ' The screenshot dialog is taken from Application.OpenForms
                                      ' while it is still open.
                                      Dim s = Application.OpenForms.OfType(Of DialogTransScreenShot)().First()
                                      s.ButtonPreview.PerformClick()
                                      s.ButtonClipboard.PerformClick()
                                      ' ContainsImage is read right after the copy, before
                                      ' anything else can replace the clipboard contents.
                                      copied = Clipboard.ContainsImage()
                                      s.ToolStripButtonSave.PerformClick()
                                      s.Close()
                                      ' No is queued for the next message box. That box comes when
                                      ' InTransactions closes the form while the line entered at
                                      ' 382 is still unposted.
                                      Ui.Answers.Enqueue(DialogResult.No)
                                  End Sub)
                   Ui.OnDialog = previous
                   Assert.True(previewed)
                   Assert.True(copied)
                   ' Using disposes the image, which releases the lock on the file.
                   Using img As Image = Image.FromFile(file)
                       Assert.Equal(size, img.Size)
                   End Using
               End Sub)
    End Sub

    ' Rules: each posting writes one row into both account tables; Balance is the running sum of
    ' Debit - Credit in date order, also after a backdated posting; the profit and loss account holds
    ' one '2PL' row with the result (a loss on the debit side).
    <Fact>
    Public Sub PostingKeepsRunningBalancesInDateOrder()
        Ui.Run(Sub()
                   Dim name As String = NewName("Bal")
                   StartWithSystem(name)
                   DefineChart()
                   Dim y As Integer = Today.Year
                   Post("1100", "3000", "1000", New Date(y, 3, 10), "Capital paid in")
                   Post("5100", "1100", "300", New Date(y, 3, 20), "Rent")
                   ' The posting dated 3/5 is entered last. Ordered by AutoID, the AC1100 rows
                   ' still come out in date order, and the balances are summed in that order: 200,
                   ' then 200 + 1000 = 1200, then 1200 - 300 = 900.
                   Post("1100", "4000", "200", New Date(y, 3, 5), "Sale, entered late")
                   Dim bank = Query(name, "SELECT TransDate, Debit, Credit, Balance, CounterAcc FROM AC1100 ORDER BY AutoID")
                   Assert.Equal({"3/5|200|0|200|4000", "3/10|1000|0|1200|3000", "3/20|0|300|900|5100"},
                                bank.Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0)).Month & "/" & CDate(r(0)).Day & "|" & r(1) & "|" & r(2) & "|" & r(3) & "|" & r(4)).ToArray())
                   ' 4000 was only credited 200, so its balance is -200.
                   Assert.Equal(-200.0, CDbl(Query(name, "SELECT Balance FROM AC4000").Rows(0)(0)))
                   Dim pl = Query(name, "SELECT Debit, Credit, Balance FROM AC9100 WHERE Tag = '2PL'")
                   Assert.Equal(1, pl.Rows.Count)
                   ' Revenue 200 against rent 300 gives a loss of 100, shown as Debit 100 and
                   ' Balance 100 in the single '2PL' row.
                   Assert.Equal("100|0|100", String.Join("|", pl.Rows(0).ItemArray))
                   Post("1100", "4000", "250", New Date(y, 3, 25), "Sale")
                   ' With another 250 of sales, revenue is 450 and the rent is 300, a profit of
                   ' 150. The same single row now reads Credit 150 and Balance -150.
                   Assert.Equal("0|150|-150", String.Join("|", Query(name, "SELECT Debit, Credit, Balance FROM AC9100 WHERE Tag = '2PL'").Rows(0).ItemArray))
               End Sub)
    End Sub

    ' Rules: a linked VAT rate splits the gross amount of a line into VAT = gross * r / (100 + r),
    ' rounded to cents, on a line of its own: payable on the turnover account's credit (Dr turnover,
    ' Cr VAT) and debit (Dr VAT, Cr turnover), receivable on the expense account's debit (Dr VAT,
    ' Cr expense); also when the entry form was used before the rates were defined.
    <Fact>
    Public Sub VATIsSplitFromTheGrossAmount()
        Ui.Run(Sub()
                   Dim name As String = NewName("Vat")
                   StartWithSystem(name)
                   DefineChart()
                   Dim day As New Date(Today.Year, 4, 1)
                   ' This sale is posted before any VAT rate exists and gets no VAT line. The
                   ' journal query below starts after its ID 1.
                   Post("1000", "4000", "10", day, "Sale before VAT")
                   DefineVAT(False, "19", "2200", "", "4000", True)
                   ' As the journal lines show, the 19% rate is booked on 2200 as payable and the
                   ' 7% rate on 1500 as receivable.
                   DefineVAT(True, "7", "1500", "", "5000", True)
                   Post("1000", "4000", "119", day, "Sale")
                   Post("4000", "1000", "23.80", day, "Refund")
                   Post("5000", "1000", "100", day, "Paper")
                   Dim lines = Query(name, "SELECT Description, DebitAccount, CreditAccount, Amount FROM JournalTable WHERE JournalDataID > 1 ORDER BY JournalDataID")
                   ' VAT = gross * r / (100 + r), rounded to cents. 119 * 19 / 119 = 19. 23.80 *
                   ' 19 / 119 = 3.80. 100 * 7 / 107 = 6.542, which rounds to 6.54. Each VAT line
                   ' names the entry it belongs to.
                   Assert.Equal({"Sale|1000|4000|119", "19% Tax on No. 2|4000|2200|19",
                                 "Refund|4000|1000|23.8", "19% Tax on No. 4|2200|4000|3.8",
                                 "Paper|5000|1000|100", "7% Tax receivable on No. 6|1500|5000|6.54"},
                                lines.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
                   ' The running balance of 4000 is -10 - 119 + 19 + 23.80 - 3.80 = -90.
                   Assert.Equal(-90.0, CDbl(Query(name, "SELECT Balance FROM AC4000 ORDER BY AutoID DESC").Rows(0)(0)))
                   ' 100 - 6.54 = 93.46. It is compared to 2 decimals so that Double rounding does
                   ' not fail the check.
                   Assert.Equal(93.46, CDbl(Query(name, "SELECT Balance FROM AC5000 ORDER BY AutoID DESC").Rows(0)(0)), 2)
               End Sub)
    End Sub

    ' Rules: the voucher proposed is the highest number in the journal and the batch plus one ("1"
    ' in an empty journal), per prefix; with "keep last" it is the highest number itself.
    <Fact>
    Public Sub VoucherNumbersFollowJournalAndBatch()
        Ui.Run(Sub()
                   Dim name As String = NewName("Num")
                   StartWithSystem(name)
                   DefineChart()
                   InDialog(Of DialogVoucherText)(Sub(d)
                           d.VoucherDataGridView.Rows(1).Cells(1).Value = "AB"
                           d.ButtonClose.PerformClick()
                       End Sub, Forms.FORM_MAIN.VoucherSystemToolStripMenuItem)
                   Dim day As New Date(Today.Year, 5, 1)
                   ' The first posting gets the automatic "1". The optional sixth argument of Post
                   ' sets the voucher, so the second posting is "17" and the third "AB 7".
                   Post("5000", "1000", "5", day, "First")
                   Post("5000", "1000", "5", day, "Second", "17")
                   Post("5000", "1100", "5", day, "Bank", "AB 7")
                   Dim proposals As New List(Of String)
                   Try
                       InTransactions(Sub(t)
                                          ' The highest plain number in the journal is 17, so the
                                          ' form opens proposing "18".
                                          proposals.Add(t.VoucherTextBox.Text)
                                          EnterLine(t, "5000", "1000", "5", "Batch")
                                          ' The entered line took 18 in the batch, so the next
                                          ' proposal counts it: "19".
                                          proposals.Add(t.VoucherTextBox.Text)
                                          TypeInto(t.VoucherComboBox, "AB")
                                          t.VoucherTextBox.Focus()
                                          ' With prefix AB, only AB numbers count. The highest is
                                          ' 7, so the form proposes "8".
                                          proposals.Add(t.VoucherTextBox.Text)
                                          AccountPro3000.My.Settings.VoucherIncrementAuto = False
                                          ' With increment off and keep-last on, the proposal is
                                          ' the highest plain number in journal and batch, which
                                          ' is 18 from the batch, instead of 19.
                                          AccountPro3000.My.Settings.VoucherKeepLast = True
                                          TypeInto(t.VoucherComboBox, "")
                                          t.VoucherTextBox.Focus()
                                          proposals.Add(t.VoucherTextBox.Text)
                                          t.ButtonPostToJournal.PerformClick()
                                      End Sub)
                   Finally
                       AccountPro3000.My.Settings.VoucherIncrementAuto = True
                       AccountPro3000.My.Settings.VoucherKeepLast = False
                   End Try
                   ' The four proposals in order: at opening, after the batch line, for prefix AB,
                   ' and with keep-last on.
                   Assert.Equal({"18", "19", "8", "18"}, proposals.ToArray())
                   Assert.Equal({"1", "17", "AB 7", "18"}, Query(name, "SELECT Voucher FROM JournalTable ORDER BY JournalDataID").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray())
               End Sub)
    End Sub

    ' Rule: a memo's open-item marker goes to the line it was entered for only; a memo
    ' without marker gives "M"; the marker reaches the journal and both account tables.
    <Fact>
    Public Sub MemoMarkerAppliesToOneLineOnly()
        Ui.Run(Sub()
                   Dim name As String = NewName("Memo")
                   StartWithSystem(name)
                   DefineChart()
                   Dim memo As String = "Invoice 17 open"
                   Dim previous = Ui.OnDialog
                   ' The handler types the current memo text. It ticks the receivable box only
                   ' while the memo contains "open", so the second memo gets no marker.
                   Ui.OnDialog = Function(f As Form)
                                     If TypeOf f Is DialogMemoTransaction Then
                                         Dim m = CType(f, DialogMemoTransaction)
                                         m.RichTextBoxMemoTrans.Text = memo
                                         If memo.Contains("open") Then ClickOn(m.CheckBoxReceivable)
                                         m.OK_Button.PerformClick()
                                         Return True
                                     End If
                                     Return If(previous IsNot Nothing, previous(f), False)
                                 End Function
                   InTransactions(Sub(t)
                                      ' The memo is attached before the first line only. The cash
                                      ' sale that follows is entered without a memo.
                                      t.ButtonMemo.PerformClick()
                                      EnterLine(t, "1200", "4000", "119", "Invoice 17")
                                      EnterLine(t, "1000", "4000", "50", "Cash sale")
                                      ' Changing "memo" here changes what the handler types the
                                      ' next time the memo dialog opens.
                                      memo = "Paid in cash"
                                      t.ButtonMemo.PerformClick()
                                      EnterLine(t, "5000", "1000", "8", "Coffee")
                                      t.ButtonPostToJournal.PerformClick()
                                  End Sub)
                   Ui.OnDialog = previous
                   ' Invoice 17 stores "+|" in Memo with its text. The cash sale has neither. The
                   ' coffee line gets "M" because its memo has no marker.
                   Assert.Equal({"+||Invoice 17 open", "|", "M|Paid in cash"}, Query(name, "SELECT [Memo], MemoText FROM JournalTable ORDER BY JournalDataID").Rows.Cast(Of DataRow).Select(Function(r) r(0) & "|" & r(1)).ToArray())
                   Assert.Equal("+|", Query(name, "SELECT Memorandum FROM AC1200").Rows(0)(0).ToString)
                   ' 4000 holds the invoice row with "+|" and the cash-sale row empty. The coffee
                   ' posting does not touch 4000.
                   Assert.Equal({"+|", ""}, Query(name, "SELECT Memorandum FROM AC4000 ORDER BY AutoID").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray())
               End Sub)
    End Sub

    ' Rule: a cost centre is posted on the revenue or expense side only, and an account debited and
    ' credited on the same cost centre is written under one name, so the cost-centre view, grouped by
    ' number and name, lists it once.
    <Fact>
    Public Sub CostCentrePostingListsEachAccountOnce()
        Ui.Run(Sub()
                   Dim name As String = NewName("Cost")
                   StartWithSystem(name)
                   DefineChart()
                   DefineCostCenter("100", "Sales dept")
                   Dim day As New Date(Today.Year, 6, 1)
                   ' The fifth optional position, the voucher, is skipped. The seventh argument
                   ' puts both lines on cost centre 100.
                   Post("1000", "4000", "300", day, "Sale", , "100")
                   Post("4000", "1000", "40", day, "Refund", , "100")
                   Assert.Equal("100|100", String.Join("|", Query(name, "SELECT CostCenter FROM JournalTable").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString)))
                   Dim cc = Query(name, "SELECT AccountNumber, SUM(Debit), SUM(Credit) FROM CC100 GROUP BY AccountNumber, AccountName")
                   ' Grouped by number and name, CC100 yields the single row 4000 with debit 40
                   ' (refund) and credit 300 (sale). Cash account 1000 never appears, because the
                   ' cost centre is written on the revenue side only.
                   Assert.Equal("4000|40|300", String.Join("|", cc.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray))))
               End Sub)
    End Sub

    ' Rules: on an account assigned to a foreign currency the form takes the FC amount and computes
    ' Amount = FC amount * rate, rounded to cents; the FC amount goes to the FC column of the FC
    ' account's side in the journal, and the account table keeps a running FC balance; a rate or an
    ' FC amount that is not a number is refused.
    <Fact>
    Public Sub ForeignCurrencyAmountsAreConvertedAndKept()
        Ui.Run(Sub()
                   Dim name As String = NewName("Cur")
                   StartWithSystem(name)
                   DefineChart()
                   ' Rate 0.9 for USD, linked to account 1100, so every line touching 1100 is
                   ' entered through its FC amount.
                   DefineCurrency("USD", "US Dollar", "0.9", "1100")
                   Dim day As New Date(Today.Year, 7, 1)
                   ' The amount is left empty. The form computes it from the FC amount: 100 * 0.9
                   ' = 90.
                   Post("1100", "4000", "", day, "USD deposit", fcAmount:="100")
                   ' 10.01 * 0.9 = 9.009, which rounds to 9.01.
                   Post("5100", "1100", "", day, "USD fee", fcAmount:="10.01")
                   Dim j = Query(name, "SELECT Amount, FCDebitAmount, FCCreditAmount FROM JournalTable ORDER BY JournalDataID")
                   ' 1100 is debited in the first line and credited in the second, so the FC
                   ' amount lands in FCDebitAmount and then in FCCreditAmount.
                   Assert.Equal({"90|100|0", "9.01|0|10.01"}, j.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
                   Dim bank = Query(name, "SELECT Debit, Credit, Balance, FCDebit, FCCredit, FCBalance FROM AC1100 ORDER BY AutoID")
                   ' The running balances are 90, then 90 - 9.01 = 80.99. In foreign currency they
                   ' are 100, then 100 - 10.01 = 89.99.
                   Assert.Equal({"90|0|90|100|0|100", "0|9.01|80.99|0|10.01|89.99"}, bank.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
                   ' A rate or an FC amount that is not a number is refused, and the form's Validated
                   ' handlers do not take it on.
                   Dim rateTaken As Integer = 0, amountTaken As Integer = 0, refusedUntaken As Boolean = False
                   InTransactions(Sub(t)
                                      TypeInto(t.DebitAccountTextBox, "1100")
                                      TypeInto(t.CreditAccountTextBox, "4000")
                                      ' Focus moves on from the credit account box as Tab would,
                                      ' so the form handles the entered FC account before the FC
                                      ' fields are used.
                                      t.SelectNextControl(t.CreditAccountTextBox, True, True, True, True)
                                      TypeInto(t.FCRateTextBox, "1x5")
                                      ' The counter is attached after typing, so it sees only the
                                      ' validation that happens on leaving the box. In WinForms,
                                      ' Validated is not raised when Validating cancels.
                                      AddHandler t.FCRateTextBox.Validated, Sub() rateTaken += 1
                                      t.ButtonEnter.Focus()
                                      ' The rate counts as refused only if Validated did not fire
                                      ' when focus moved to ButtonEnter.
                                      Dim rateRefused As Boolean = rateTaken = 0
                                      ' The box is emptied so that leaving it again later does not
                                      ' raise the rate message a second time.
                                      t.FCRateTextBox.Text = ""
                                      TypeInto(t.FCAmountTextBox, "1.2.3")
                                      AddHandler t.FCAmountTextBox.Validated, Sub() amountTaken += 1
                                      t.ButtonEnter.Focus()
                                      refusedUntaken = rateRefused AndAlso amountTaken = 0
                                      ' The FC amount box is emptied too, so the form closes
                                      ' without the malformed amount still in place.
                                      t.FCAmountTextBox.Text = ""
                                  End Sub)
                   Assert.Contains("Please enter a valid exchange rate!", String.Join(" / ", Ui.Messages))
                   Assert.Contains("Please use proper amount format!", String.Join(" / ", Ui.Messages))
                   Assert.True(refusedUntaken)
               End Sub)
    End Sub

End Class
