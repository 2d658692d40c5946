Imports AccountPro3000

''' <summary>
''' Brings the program to a state a user reaches by hand: started, a system created with
''' File > New and opened. Runs on the test's UI thread (inside Ui.Run).
''' </summary>
Friend Module Fixture

    Public ReadOnly Property Forms As AccountPro3000.My.MyProject.MyForms
        Get
            Return AccountPro3000.My.MyProject.Forms
        End Get
    End Property

    Private Counter As Integer

    ''' <summary>A new system name (letters only, as DialogNewSystem accepts).</summary>
    Public Function NewName(ByVal prefix As String) As String
        Counter += 1
        Dim tag As String = ""
        Dim n As Long = (DateTime.Now.Ticks \ 10000) Mod 100000000 + Counter
        Do
            tag &= ChrW(AscW("a"c) + CInt(n Mod 26))
            n \= 26
        Loop While n > 0
        Return prefix & tag
    End Function

    ''' <summary>
    ''' Starts the main window; in the system dialog it opens the named system, creating it first
    ''' with File > New (empty system) when it is not in the list.
    ''' </summary>
    Public Sub StartWithSystem(ByVal name As String)
        Dim previous = Ui.OnDialog
        Ui.OnDialog = Function(f As Form)
                          If TypeOf f Is DialogNewSystem Then
                              Dim d = CType(f, DialogNewSystem)
                              d.TextBoxSystemName.Text = name
                              d.ButtonCreate.PerformClick()
                              Return True
                          End If
                          If TypeOf f Is DialogSelectAccSystem Then
                              Dim s = CType(f, DialogSelectAccSystem)
                              Dim item = s.ListView1.Items.Cast(Of ListViewItem)().FirstOrDefault(Function(i) i.Text.Trim() = name)
                              If item Is Nothing Then
                                  s.ButtonNewSystem.PerformClick()
                              Else
                                  item.Selected = True
                                  s.ButtonOpen.PerformClick()
                              End If
                              Return True
                          End If
                          Return If(previous IsNot Nothing, previous(f), False)
                      End Function
        Forms.FORM_MAIN.Show()
        Ui.Pump(300)
        Ui.OnDialog = previous
    End Sub

    ''' <summary>Path of the open system's database file.</summary>
    Public Function SystemFile(ByVal name As String) As String
        Return Path.Combine(Ui.DataFolder, name & ".mdb")
    End Function

    ''' <summary>Rows of a query on a system's database file.</summary>
    Public Function Query(ByVal system As String, ByVal sql As String) As DataTable
        Dim t As New DataTable
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & SystemFile(system) & ";Version=3")
            cn.Open()
            Using da As New Mono.Data.Sqlite.SqliteDataAdapter(sql, cn)
                da.Fill(t)
            End Using
        End Using
        Return t
    End Function

    ''' <summary>Index of the first grid row whose cell in column col shows text.</summary>
    Public Function RowOf(ByVal g As DataGridView, ByVal col As Integer, ByVal text As String) As Integer
        Return g.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(col).Value) = text).Index
    End Function

    ''' <summary>
    ''' The chart DefineChart makes (number, name, level 1/2/3, class button), top to bottom:
    ''' level-1 and level-2 groups on top of each class 1-5 and the detail accounts
    ''' 1000 Cash, 1100 Bank, 1200 Receivables (receivable), 1500 VAT receivable (asset),
    ''' 2000 Loans, 2100 Payables (payable), 2200 VAT payable (liability), 3000 Capital,
    ''' 4000 Sales, 5000 Office expenses, 5100 Rent, 9000 Opening balance (class 70, opening
    ''' balance sheet account), 9100 Profit and loss (class 80), 9200 Interim (class 90).
    ''' </summary>
    Public ReadOnly ChartAccounts As String(,) = {
        {"", "Assets", "1", "AA"}, {"", "Current assets", "2", "AA"}, {"1000", "Cash", "3", "AA"},
        {"1100", "Bank", "3", "AA"}, {"1200", "Receivables", "3", "AR"}, {"1500", "VAT receivable", "3", "AA"},
        {"", "Liabilities", "1", "LA"}, {"", "Current liabilities", "2", "LA"}, {"2000", "Loans", "3", "LA"},
        {"2100", "Payables", "3", "AP"}, {"2200", "VAT payable", "3", "LA"},
        {"", "Equity", "1", "EQA"}, {"", "Owner's equity", "2", "EQA"}, {"3000", "Capital", "3", "EQA"},
        {"", "Revenues", "1", "RA"}, {"", "Sales revenues", "2", "RA"}, {"4000", "Sales", "3", "RA"},
        {"", "Expenses", "1", "EA"}, {"", "Operating expenses", "2", "EA"}, {"5000", "Office expenses", "3", "EA"},
        {"5100", "Rent", "3", "EA"},
        {"9000", "Opening balance", "3", "CA"}, {"9100", "Profit and loss", "3", "PL"}, {"9200", "Interim", "3", "IA"}}

    ''' <summary>
    ''' On the open system, defines ChartAccounts through Structure > Chart of accounts (toolbar
    ''' Chart) as a user does, and closes the dialog, which checks and saves the chart.
    ''' </summary>
    Public Sub DefineChart()
        Dim previous = Ui.OnDialog
        Ui.OnDialog = Function(f As Form)
                          If TypeOf f Is DialogChartDefinition Then
                              Dim d = CType(f, DialogChartDefinition)
                              For i As Integer = 0 To ChartAccounts.GetLength(0) - 1
                                  EnterChartLine(d, i, ChartAccounts(i, 0), ChartAccounts(i, 1), ChartAccounts(i, 2), ChartAccounts(i, 3))
                              Next
                              d.ButtonClose.PerformClick()
                              Return True
                          End If
                          Return If(previous IsNot Nothing, previous(f), False)
                      End Function
        Forms.FORM_MAIN.ToolStripButtonChart.PerformClick()
        Ui.OnDialog = previous
    End Sub

    ''' <summary>
    ''' In the open chart dialog, selects grid row "row" (inserting a line above the last blank one
    ''' when no blank row is left there), types number and name, clicks the level (1, 2, 3) and
    ''' class button (AA, AR, LA, AP, EQA, RA, EA, CA, PL, IA) and clicks OK.
    ''' </summary>
    Public Sub EnterChartLine(ByVal d As DialogChartDefinition, ByVal row As Integer, ByVal number As String, ByVal name As String, ByVal level As String, ByVal cls As String)
        Dim g As DataGridView = d.TableChartAccountsDataGridView
        If row >= g.Rows.Count - 1 Then
            g.CurrentCell = g.Rows(g.Rows.Count - 1).Cells(3)
            d.ButtonInsertLine.PerformClick()
        Else
            g.CurrentCell = g.Rows(row).Cells(3)
        End If
        d.AccountNumberTextBox.Text = number
        d.AccountNameTextBox.Text = name
        Dim levelButton As RadioButton = If(level = "1", d.RadioButtonSA1, If(level = "2", d.RadioButtonSA2, d.RadioButtonDA))
        levelButton.PerformClick()
        CType(d.Controls.Find("RadioButton" & cls, True)(0), RadioButton).PerformClick()
        d.ButtonAccountOK.PerformClick()
    End Sub

    ''' <summary>
    ''' Enters one transaction in Transactions > Enter (FormTransactions) as a user does and posts
    ''' it: voucher (when given; "AB 7" puts the prefix in the voucher box), date, description,
    ''' debit and credit account, amount (or, on a foreign-currency account, the FC amount), cost
    ''' centre, then Enter and Post to journal (the program's questions answered OK), and closes
    ''' the form. Each field is left by moving the focus on, so the form's own checks run. A field
    ''' the form has disabled is not typed into (InstallTimeOut disables the description).
    ''' </summary>
    Public Sub Post(ByVal debit As String, ByVal credit As String, ByVal amount As String, ByVal day As Date,
                    ByVal description As String, Optional ByVal voucher As String = "",
                    Optional ByVal costCenter As String = "", Optional ByVal fcAmount As String = "")
        Dim previous = Ui.OnDialog
        Dim entered As Boolean = False
        Ui.OnDialog = Function(f As Form)
                          If TypeOf f Is FormTransactions Then
                              Dim t = CType(f, FormTransactions)
                              If Not entered Then
                                  entered = True
                                  If voucher <> "" Then
                                      Dim parts = voucher.Split(" "c)
                                      If parts.Length > 1 Then TypeInto(t.VoucherComboBox, parts(0))
                                      TypeInto(t.VoucherTextBox, parts(parts.Length - 1))
                                  End If
                                  t.DateDateTimePicker.Focus()
                                  t.DateDateTimePicker.Value = day
                                  TypeInto(t.DescriptionTextBox, description)
                                  TypeInto(t.DebitAccountTextBox, debit)
                                  TypeInto(t.CreditAccountTextBox, credit)
                                  t.SelectNextControl(t.CreditAccountTextBox, True, True, True, True)
                                  If t.FCAmountTextBox.Visible AndAlso fcAmount <> "" Then TypeInto(t.FCAmountTextBox, fcAmount) Else TypeInto(t.AmountTextBox, amount)
                                  If costCenter <> "" Then TypeInto(t.CostCenterComboBox, costCenter)
                                  t.ButtonEnter.Focus()
                                  t.ButtonEnter.PerformClick()
                                  If t.ButtonPostToJournal.Enabled Then t.ButtonPostToJournal.PerformClick()
                              End If
                              t.ButtonClose.PerformClick()
                              Return True
                          End If
                          Return If(previous IsNot Nothing, previous(f), False)
                      End Function
        Forms.FORM_MAIN.TransactionsToolStripMenuItem1.PerformClick()
        Ui.OnDialog = previous
    End Sub

    ''' <summary>Focuses an enabled control and types the text into it, as a user does.</summary>
    Public Sub TypeInto(ByVal c As Control, ByVal text As String)
        If Not c.Enabled Then Return
        c.Focus()
        c.Text = text
    End Sub

    ''' <summary>Raises a control's Click as a mouse click on it does (e.g. a grid row the user clicks).</summary>
    Public Sub ClickOn(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Cost center > Define (DialogDefineCostCenters): clicks a blank line (Insert when none is left),
    ''' types number and description, Save, Close. The centre is open from today.
    ''' </summary>
    Public Sub DefineCostCenter(ByVal number As String, ByVal description As String)
        InDialog(Of DialogDefineCostCenters)(Sub(d)
                                                 ClickBlankRow(d.CostCentersDataGridView, 2, d.ButtonInsertLine)
                                                 TypeInto(d.TextBoxCCNumber, number)
                                                 TypeInto(d.TextBoxCCDescription, description)
                                                 d.ButtonCCOK.PerformClick()
                                                 d.ButtonClose.PerformClick()
                                             End Sub, Forms.FORM_MAIN.DefineToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' Options > VAT settings > input tax (receivable True) or sales tax (receivable False): a blank
    ''' line (Insert when none is left) gets rate, VAT account, control letter (may be ""), turnover
    ''' account and the Linked box; OK, Close. Fixture chart: 1500 VAT receivable, 2200 VAT payable.
    ''' </summary>
    Public Sub DefineVAT(ByVal receivable As Boolean, ByVal percent As String, ByVal vatAccount As String, ByVal ctrl As String, ByVal turnoverAccount As String, Optional ByVal linked As Boolean = False)
        Dim fill = Sub(f As Form)
                       Dim c = Function(n As String) f.Controls.Find(n, True)(0)
                       ClickBlankRow(CType(c(If(receivable, "VATReceivableDataGridView", "VATPayableDataGridView")), DataGridView), 1, CType(c("ButtonInsertLine"), Button))
                       TypeInto(c("TextBoxPercent"), percent)
                       TypeInto(c("TextBoxVATPayable"), vatAccount)
                       TypeInto(c("ComboBoxCtrl"), ctrl)
                       TypeInto(c("TextBoxSales"), turnoverAccount)
                       CType(c("CheckBoxLinked"), CheckBox).Focus()
                       CType(c("CheckBoxLinked"), CheckBox).Checked = linked
                       CType(c("ButtonOK"), Button).PerformClick()
                       CType(c("ButtonClose"), Button).PerformClick()
                   End Sub
        If receivable Then
            InDialog(Of DialogVATReceivable)(Sub(d) fill(d), Forms.FORM_MAIN.VATReceivableToolStripMenuItem)
        Else
            InDialog(Of DialogVATPayable)(Sub(d) fill(d), Forms.FORM_MAIN.VATPayableToolStripMenuItem)
        End If
    End Sub

    ''' <summary>
    ''' Options > Foreign currencies > Define: a blank line (Add when none is left) gets name, symbol
    ''' (A-Z, up to 3) and rate (home currency per unit), Save; then, when account is given, Assign
    ''' picks that (empty) account in FormSelectAccountForCur. Close.
    ''' </summary>
    Public Sub DefineCurrency(ByVal symbol As String, ByVal name As String, ByVal rate As String, Optional ByVal account As String = "")
        Dim previous = Ui.OnDialog
        Ui.OnDialog = Function(f As Form)
                          If TypeOf f Is FormSelectAccountForCur Then
                              Dim s = CType(f, FormSelectAccountForCur)
                              For Each b In {s.ButtonAssets, s.ButtonAR, s.ButtonLiabilities, s.ButtonAP, s.ButtonRevenues, s.ButtonExpenses}
                                  b.PerformClick()
                                  Dim row = s.TableChartAccountsDataGridView.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) r.Cells(2).Value.ToString = account)
                                  If row IsNot Nothing Then
                                      s.TableChartAccountsDataGridView.CurrentCell = row.Cells(3)
                                      ClickOn(s.TableChartAccountsDataGridView)
                                      Exit For
                                  End If
                              Next
                              If s.Visible Then s.Close()
                              Return True
                          End If
                          Return If(previous IsNot Nothing, previous(f), False)
                      End Function
        InDialog(Of DialogForeignCurrencies)(Sub(d)
                                                 ClickBlankRow(d.ForCurDefinitionDataGridView, 2, d.ButtonAdd)
                                                 TypeInto(d.FCNameTextBox, name)
                                                 TypeInto(d.FCSymbolTextBox, symbol)
                                                 TypeInto(d.ExchangeRateTextBox, rate)
                                                 d.ButtonOK.PerformClick()
                                                 If account <> "" Then d.ButtonAddAccount.PerformClick()
                                                 d.ButtonClose.PerformClick()
                                             End Sub, Forms.FORM_MAIN.DefineForeignCurrenciesToolStripMenuItem1)
        Ui.OnDialog = previous
    End Sub

    ''' <summary>Clicks the first row whose cell "column" is empty, adding one with "add" when there is none.</summary>
    Private Sub ClickBlankRow(ByVal g As DataGridView, ByVal column As Integer, ByVal add As Button)
        Dim blank = Function() g.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) r.Cells(column).Value.ToString = "")
        If blank() Is Nothing Then add.PerformClick()
        g.CurrentCell = blank().Cells(column)
        ClickOn(g)
    End Sub

    ''' <summary>Opens a modal dialog with a menu item and runs body on it (body closes it).</summary>
    Public Sub InDialog(Of T As Form)(ByVal body As Action(Of T), ByVal menu As ToolStripMenuItem)
        Dim previous = Ui.OnDialog
        Ui.OnDialog = Function(f As Form)
                          If TypeOf f Is T Then
                              Try
                                  body(CType(f, T))
                              Finally
                                  If f.Visible Then f.Close()
                              End Try
                              Return True
                          End If
                          Return If(previous IsNot Nothing, previous(f), False)
                      End Function
        menu.PerformClick()
        Ui.OnDialog = previous
    End Sub

End Module
