Imports AccountPro3000
Imports System.Reflection

Public Class TransactionTests

    Private Shared Function Query(ByVal system As String, ByVal sql As String) As DataTable
        Return ChartTests.Query(system, sql)
    End Function

    ''' <summary>A mouse click on a control (raises its Click; a check box toggles).</summary>
    Private Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>A mouse click on a grid cell: the cell becomes current, then CellClick and Click.</summary>
    Private Shared Sub ClickCell(ByVal g As DataGridView, ByVal row As Integer, ByVal col As Integer)
        g.CurrentCell = g.Rows(row).Cells(col)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(col, row)})
        Click(g)
    End Sub

    Private Shared Function RowOf(ByVal g As DataGridView, ByVal col As Integer, ByVal text As String) As Integer
        Return g.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(col).Value.ToString = text).Index
    End Function

    ''' <summary>Opens a dialog from the main window and lets act work in it.</summary>
    Private Shared Sub InDialog(Of T As Form)(ByVal menu As ToolStripItem, ByVal act As Action(Of T))
        Dim previous = Ui.OnDialog
        Ui.OnDialog = Function(f As Form)
                          If TypeOf f Is T Then
                              act(CType(f, T))
                              If f.Visible Then f.Close()
                              Return True
                          End If
                          Return If(previous IsNot Nothing, previous(f), False)
                      End Function
        menu.PerformClick()
        Ui.OnDialog = previous
    End Sub

    ''' <summary>Cost center > Define: a new line with number, name and start of the year, open.</summary>
    Private Shared Sub DefineCostCenter(ByVal number As String, ByVal name As String)
        InDialog(Of DialogDefineCostCenters)(Forms.FORM_MAIN.DefineToolStripMenuItem,
            Sub(d)
                d.ButtonInsertLine.PerformClick()
                TypeInto(d.TextBoxCCNumber, number)
                TypeInto(d.TextBoxCCDescription, name)
                d.DateTimePickerStartDate.Value = New Date(Today.Year, 1, 1)
                d.RadioButtonOpen.Checked = True
                d.ButtonCCOK.Focus()
                d.ButtonCCOK.PerformClick()
                d.ButtonClose.PerformClick()
            End Sub)
    End Sub

    ''' <summary>Options > VAT payable: rate, VAT account and turnover account, linked.</summary>
    Private Shared Sub DefineVATPayable(ByVal rate As String, ByVal vatAccount As String, ByVal turnover As String)
        InDialog(Of DialogVATPayable)(Forms.FORM_MAIN.VATPayableToolStripMenuItem,
            Sub(d)
                d.ButtonInsertLine.PerformClick()
                TypeInto(d.TextBoxPercent, rate)
                TypeInto(d.TextBoxVATPayable, vatAccount)
                TypeInto(d.TextBoxSales, turnover)
                d.CheckBoxLinked.Checked = True
                d.ButtonOK.Focus()
                d.ButtonOK.PerformClick()
                d.ButtonClose.PerformClick()
            End Sub)
    End Sub

    ''' <summary>Transactions > Enter, act on the open form, then close it (answers OK).</summary>
    Private Shared Sub InTransactions(ByVal act As Action(Of FormTransactions))
        InDialog(Of FormTransactions)(Forms.FORM_MAIN.TransactionsToolStripMenuItem1,
            Sub(t)
                act(t)
                t.ButtonClose.PerformClick()
            End Sub)
    End Sub

    Private Shared Sub EnterLine(ByVal t As FormTransactions, ByVal debit As String, ByVal credit As String, ByVal amount As String, ByVal description As String)
        TypeInto(t.DescriptionTextBox, description)
        TypeInto(t.DebitAccountTextBox, debit)
        TypeInto(t.CreditAccountTextBox, credit)
        TypeInto(t.AmountTextBox, amount)
        t.ButtonEnter.Focus()
        t.ButtonEnter.PerformClick()
    End Sub

    ' J7: a transaction entered and posted in Transactions > Enter lands in the journal and on both
    ' account sheets; a line without credit account is refused with the form's message.
    <Fact>
    Public Sub TransactionIsEnteredAndPosted()
        Ui.Run(Sub()
                   Dim name As String = NewName("Trans")
                   StartWithSystem(name)
                   DefineChart()
                   Dim day As New Date(Today.Year, 3, 15)
                   Post("5100", "", "99", day, "No credit account")
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("Please enter Credit Account!"))
                   Post("5100", "1000", "1234.50", day, "Office rent")
                   Dim j = Query(name, "SELECT [Date], Description, DebitAccount, CreditAccount, Amount, Voucher, Tag FROM JournalTable")
                   Assert.Equal(1, j.Rows.Count)
                   Assert.Equal("Office rent|5100|1000|1234.5|1|3CD", String.Join("|", j.Rows(0).ItemArray.Skip(1)))
                   Assert.Equal(day, CDate(j.Rows(0)(0)))
                   Assert.Equal(1234.5, CDbl(Query(name, "SELECT Balance FROM AC5100").Rows(0)(0)))
                   Assert.Equal(-1234.5, CDbl(Query(name, "SELECT Balance FROM AC1000").Rows(0)(0)))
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
                   InDialog(Of DialogStdTransDefine)(Forms.FORM_MAIN.StandardTransactionsToolStripMenuItem,
                       Sub(d)
                           d.ButtonInsertLine.PerformClick()
                           TypeInto(d.TextBoxDescription, "Monthly rent")
                           TypeInto(d.AmountTextBox, "800")
                           TypeInto(d.TextBoxDebitAcc, "5100")
                           TypeInto(d.TextBoxCreditAcc, "1100")
                           TypeInto(d.ComboBoxCtrl, "R")
                           d.ButtonOK.Focus()
                           d.ButtonOK.PerformClick()
                           d.ButtonOK.PerformClick()
                           d.ButtonClose.PerformClick()
                       End Sub)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("To change this standard transaction delete"))
                   Assert.Equal("Monthly rent|800|5100|1100|R", String.Join("|", Query(name, "SELECT Description, Amount, DebitAccount, CreditAccount, Ctrl FROM StdTrans").Rows(0).ItemArray))
                   Assert.Equal("True", Query(name, "SELECT CharInUse FROM Ctrl WHERE KeyChar = 'R'").Rows(0)(0).ToString)
                   Dim picked As Boolean = False
                   Dim previous = Ui.OnDialog
                   Ui.OnDialog = Function(f As Form)
                                     If TypeOf f Is DialogSelectStdTrans Then
                                         ClickCell(CType(f, DialogSelectStdTrans).StdTransDataGridView, 0, 2)
                                         picked = True
                                         Return True
                                     End If
                                     Return If(previous IsNot Nothing, previous(f), False)
                                 End Function
                   InTransactions(Sub(t)
                                      t.DescriptionTextBox.Focus()
                                      GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(t, {New KeyEventArgs(Keys.Control Or Keys.R)})
                                      Assert.Equal("Rent", t.LinkLabelDebitAcc.Text)
                                      t.ButtonEnter.Focus()
                                      t.ButtonEnter.PerformClick()
                                      t.ButtonStandard.PerformClick()
                                      t.ButtonEnter.Focus()
                                      t.ButtonEnter.PerformClick()
                                      t.ButtonPostToJournal.PerformClick()
                                  End Sub)
                   Ui.OnDialog = previous
                   Assert.True(picked)
                   Dim j = Query(name, "SELECT Description, DebitAccount, CreditAccount, Amount FROM JournalTable")
                   Assert.Equal(2, j.Rows.Count)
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
                   Try
                       InDialog(Of DialogFormTransactionFormOptions)(Forms.FORM_MAIN.TransactionEntryFormToolStripMenuItem1,
                           Sub(d)
                               Click(d.RadioButtonVoucherNo)
                               Click(d.CheckBoxCostCenter)
                               Assert.False(d.RadioButtonIncrement.Enabled)
                               d.OK_Button.PerformClick()
                           End Sub)
                       InTransactions(Sub(t)
                                          Assert.False(t.VoucherTextBox.Enabled)
                                          Assert.False(t.CostCenterComboBox.Enabled)
                                          EnterLine(t, "5000", "1000", "25", "Stamps")
                                          t.ButtonPostToJournal.PerformClick()
                                      End Sub)
                       Assert.Equal("Stamps||", String.Join("|", Query(name, "SELECT Description, Voucher, CostCenter FROM JournalTable").Rows(0).ItemArray))
                   Finally
                       AccountPro3000.My.Settings.RadioButtonVoucherYes = True
                       AccountPro3000.My.Settings.ShowCostCenterField = True
                   End Try
               End Sub)
    End Sub

    ' J10: Transactions > Voucher system keeps a valid prefix and refuses one with a digit; the
    ' prefix is then chosen in the entry form and numbered from 1.
    <Fact>
    Public Sub VoucherTextsAreKeptAndUsed()
        Ui.Run(Sub()
                   Dim name As String = NewName("Vou")
                   StartWithSystem(name)
                   DefineChart()
                   InDialog(Of DialogVoucherText)(Forms.FORM_MAIN.VoucherSystemToolStripMenuItem,
                       Sub(d)
                           Dim g = d.VoucherDataGridView
                           g.CurrentCell = g.Rows(0).Cells(1)
                           g.Rows(0).Cells(1).Value = "AB"
                           g.Rows(0).Cells(2).Value = "Bank vouchers"
                           g.CurrentCell = g.Rows(1).Cells(1)
                           g.Rows(1).Cells(1).Value = "CA1"
                           g.Rows(1).Cells(2).Value = "Cash"
                           g.CurrentCell = g.Rows(2).Cells(1)
                           d.ButtonClose.PerformClick()
                       End Sub)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("Use only A-Z, a-z and '-'"))
                   Assert.Equal("AB|Bank vouchers", String.Join("|", Query(name, "SELECT Voucher, Description FROM Voucher WHERE Voucher <> ''").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & "|" & r(1).ToString)))
                   InTransactions(Sub(t)
                                      TypeInto(t.VoucherComboBox, "AB")
                                      t.VoucherTextBox.Focus()
                                      Assert.Equal("1", t.VoucherTextBox.Text)
                                      EnterLine(t, "1100", "4000", "70", "Bank sale")
                                      t.ButtonPostToJournal.PerformClick()
                                  End Sub)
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
                   Post("5100", "1100", "800", day, "Rent March")
                   Post("1100", "4000", "500", day.AddDays(1), "Sale")
                   Dim stornos As Integer = 0
                   Dim previous = Ui.OnDialog
                   Ui.OnDialog = Function(f As Form)
                                     If TypeOf f Is DialogStorno Then
                                         Dim d = CType(f, DialogStorno)
                                         If stornos = 0 Then d.OK_Button.PerformClick() Else d.ButtonDelete.PerformClick()
                                         stornos += 1
                                         Return True
                                     End If
                                     Return If(previous IsNot Nothing, previous(f), False)
                                 End Function
                   InDialog(Of FormJournal)(Forms.FORM_MAIN.ToolStripButtonJournal,
                       Sub(j)
                           Dim g = j.JournalTableDataGridView1
                           j.ButtonDGV.PerformClick()
                           ClickCell(g, RowOf(g, 2, "Rent March"), 2)
                           j.ButtonStorno.PerformClick()
                           ClickCell(g, RowOf(g, 2, "Rent March"), 2)
                           j.ButtonStorno.PerformClick()
                           ClickCell(g, RowOf(g, 2, "Sale"), 2)
                           j.ButtonStorno.PerformClick()
                       End Sub)
                   Ui.OnDialog = previous
                   Assert.Equal(2, stornos)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("It is not possible to reverse such a transaction a second time!"))
                   Dim t = Query(name, "SELECT JournalDataID, Description, [Memo], DebitAccount, CreditAccount, Amount FROM JournalTable ORDER BY JournalDataID")
                   Assert.Equal({"1|Rent March|X|5100|1100|800", "3|REVERSAL of No. 1|X|1100|5100|800"}, t.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
                   Assert.Equal(0.0, CDbl(Query(name, "SELECT Balance FROM AC5100 ORDER BY AutoID DESC").Rows(0)(0)))
                   Assert.Equal(0, Query(name, "SELECT * FROM AC4000").Rows.Count)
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
                   Dim file As String = Path.Combine(Path.GetTempPath(), name & ".png")
                   Dim previewed As Boolean = False
                   Dim size As Size
                   Dim previous = Ui.OnDialog
                   Ui.OnDialog = Function(f As Form)
                                     If TypeOf f Is PrintPreviewDialog Then
                                         previewed = True
                                         f.Close()
                                         Return True
                                     End If
                                     If f.GetType().Name = "DialogForm" Then
                                         f.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "Transactions").Text = file
                                         f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                                         Return True
                                     End If
                                     Return If(previous IsNot Nothing, previous(f), False)
                                 End Function
                   InTransactions(Sub(t)
                                      EnterLine(t, "5000", "1000", "10", "Screenshot line")
                                      Ui.Pump(300)
                                      size = t.ClientSize
                                      t.ButtonScreenShot.PerformClick()
                                      Dim s = Application.OpenForms.OfType(Of DialogTransScreenShot)().First()
                                      s.ButtonPreview.PerformClick()
                                      s.ButtonClipboard.PerformClick()
                                      Assert.True(Clipboard.ContainsImage())
                                      s.ToolStripButtonSave.PerformClick()
                                      s.Close()
                                      Ui.Answers.Enqueue(DialogResult.No)
                                  End Sub)
                   Ui.OnDialog = previous
                   Assert.True(previewed)
                   Using img As Image = Image.FromFile(file)
                       Assert.Equal(size, img.Size)
                   End Using
               End Sub)
    End Sub

End Class
