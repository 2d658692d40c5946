Imports AccountPro3000

Public Class ChartTests

    ''' <summary>Opens Structure > Chart of accounts (toolbar Chart), runs body in it and closes it with Close.</summary>
    Private Shared Sub InChart(ByVal body As Action(Of DialogChartDefinition))
        ' Holds an exception thrown by body inside the dialog handler, so the dialog can still be
        ' closed and the chart button's click can return before the test fails.
        Dim failure As Exception = Nothing
        ' The handler takes only the chart dialog. For any other form it returns False, the value
        ' the fixture's handlers give for forms they leave alone.
        Ui.OnDialog = Function(f As Form)
                          If Not TypeOf f Is DialogChartDefinition Then Return False
                          Try
                              body(CType(f, DialogChartDefinition))
                          Catch ex As Exception
                              failure = ex
                          End Try
                          ' Close is clicked even when body failed. Without it the chart dialog
                          ' would stay open and the PerformClick that opened it would not return.
                          CType(f, DialogChartDefinition).ButtonClose.PerformClick()
                          ' True marks the chart dialog as handled, as the fixture's handlers do
                          ' for the forms they serve.
                          Return True
                      End Function
        Forms.FORM_MAIN.ToolStripButtonChart.PerformClick()
        ' Resets the hook so that dialogs opened later in the test are not caught by this body.
        Ui.OnDialog = Nothing
        ' Rethrows after the dialog has closed. It keeps the message and passes the original
        ' exception as the inner one, so its stack trace is not lost.
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' Matches substrings across every message collected so far. Tests clear Ui.Messages first when
    ''' only the messages of one action may count.
    ''' </summary>
    Private Shared Function Said(ByVal text As String) As Boolean
        Return Ui.Messages.Any(Function(m) m.Contains(text))
    End Function

    ''' <summary>
    ''' Gives a snapshot of the chart in grid order as "number name" pairs joined by commas, for
    ''' example "1000 Cash". Group rows have an empty number, so they appear as " Assets". Blank
    ''' rows are skipped by the AccountName filter.
    ''' </summary>
    Private Shared Function Names(ByVal system As String) As String
        Return String.Join(",", Query(system, "SELECT AccountNumber, AccountName FROM TableChartAccounts WHERE AccountName <> '' ORDER BY RowIndex").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString & " " & r(1).ToString))
    End Function

    ' J5: the chart defined through the chart dialog is saved, each detail account gets its AC table,
    ' detail accounts carry their group names, and the complete chart leaves no chart error.
    <Fact>
    Public Sub ChartDefinedInTheDialogIsSaved()
        Ui.Run(Sub()
                   Dim name As String = NewName("Chart")
                   StartWithSystem(name)
                   DefineChart()
                   Dim t = Query(name, "SELECT AccountNumber, AccountLevel FROM TableChartAccounts WHERE AccountName <> '' ORDER BY RowIndex")
                   ' ChartAccounts has 24 rows, so exactly 24 named rows must have been saved, in
                   ' the same order as they were entered.
                   Assert.Equal(ChartAccounts.GetLength(0), t.Rows.Count)
                   For i As Integer = 0 To t.Rows.Count - 1
                       Assert.Equal(ChartAccounts(i, 0), t.Rows(i)(0).ToString)
                       Assert.Equal(ChartAccounts(i, 2), t.Rows(i)(1).ToString)
                       ' Each level-3 account gets its own table named AC plus the number, for
                       ' example AC1000. A missing table makes this query fail, and nothing has
                       ' been posted yet, so each table must be empty.
                       If ChartAccounts(i, 2) = "3" Then Assert.Equal(0, Query(name, "SELECT * FROM AC" & ChartAccounts(i, 0)).Rows.Count)
                   Next
                   ' 1000 Cash comes after the "Assets" and "Current assets" group rows in
                   ' ChartAccounts, so it carries both names as its level-2 and level-1 groups.
                   Assert.Equal("Current assets|Assets", String.Join("|", Query(name, "SELECT L2GroupName, L1GroupName FROM TableChartAccounts WHERE AccountNumber = '1000'").Rows(0).ItemArray))
                   ' The collected messages are joined as the failure text, so a failed assertion
                   ' shows why the chart was found wrong.
                   Assert.False(Forms.FORM_MAIN.ChartHasError(), String.Join(" / ", Ui.Messages))
               End Sub)
    End Sub

    ' Chart structure: the Check button reports each missing class of an empty chart, passes the
    ' complete one, and reports a level-2 group that is not on top of its class.
    <Fact>
    Public Sub StructureCheckReportsIncompleteChartAndPassesCompleteOne()
        Ui.Run(Sub()
                   StartWithSystem(NewName("Check"))
                   InChart(Sub(d)
                               ' Clears the messages so that Said sees only what this check
                               ' reports on the still-empty chart.
                               Ui.Messages.Clear()
                               d.ButtonCheckStructure.PerformClick()
                               ' An empty chart lacks all eight classes, and the check names each
                               ' one in its own message.
                               For Each missing In {"Asset", "Liability", "Equity", "Revenue", "Expense", "Opening Balance Sheet", "Profit-Loss", "Interim"}
                                   Assert.True(Said("No " & missing & " Account defined!"), missing)
                               Next
                               Assert.True(Forms.FORM_MAIN.ChartHasError())
                               ' Enters the full fixture chart through the open dialog, one line
                               ' at a time, before the second check.
                               For i As Integer = 0 To ChartAccounts.GetLength(0) - 1
                                   EnterChartLine(d, i, ChartAccounts(i, 0), ChartAccounts(i, 1), ChartAccounts(i, 2), ChartAccounts(i, 3))
                               Next
                               Ui.Messages.Clear()
                               d.ButtonCheckStructure.PerformClick()
                               Assert.Empty(Ui.Messages)
                               Assert.False(Forms.FORM_MAIN.ChartHasError())
                               ' Cash moved above "Current assets": the class no longer starts with its level-2 group
                               d.TableChartAccountsDataGridView.CurrentCell = d.TableChartAccountsDataGridView.Rows(2).Cells(3)
                               d.ButtonUp.PerformClick()
                               d.ButtonCheckStructure.PerformClick()
                               Assert.True(Said("Level 2 control account for 'Assets' must be on top of the account group!"))
                               Assert.True(Forms.FORM_MAIN.ChartHasError())
                               ' Moves the account back down so the chart is complete again. The
                               ' checks after the dialog closes depend on this.
                               d.ButtonDown.PerformClick()
                               ' Clears the messages so the assertion after the dialog sees only
                               ' what closing the dialog, which checks the chart, reports.
                               Ui.Messages.Clear()
                           End Sub)
                   Assert.Empty(Ui.Messages)
                   Assert.False(Forms.FORM_MAIN.ChartHasError())
               End Sub)
    End Sub

    ' Chart rules: a duplicate account number, a level-1 or level-2 group name used twice, a second
    ' profit-loss account, a special account as group, an account out of class order, a group turned
    ' into a detail account and a move into another class are all refused, and the chart stays as it was.
    <Fact>
    Public Sub ChartRulesRefuseWrongEntries()
        Ui.Run(Sub()
                   Dim name As String = NewName("Rules")
                   StartWithSystem(name)
                   DefineChart()
                   ' Snapshot of the saved chart, compared after the dialog to prove that none of
                   ' the refused entries were stored.
                   Dim before As String = Names(name)
                   InChart(Sub(d)
                               Dim g = d.TableChartAccountsDataGridView
                               ' A row index this high makes EnterChartLine insert a new line each
                               ' time instead of reusing a row.
                               Dim last As Integer = g.Rows.Count - 1
                               g.CurrentCell = g.Rows(last).Cells(3)
                               ' 1000 is already used by Cash. Moving the focus on runs the
                               ' dialog's check, which refuses the number and empties the box.
                               TypeInto(d.AccountNumberTextBox, "1000")
                               d.AccountNameTextBox.Focus()
                               Assert.True(Said("Account number exists already!"))
                               Assert.Equal("", d.AccountNumberTextBox.Text)
                               ' "Current assets" and "Assets" already exist as group names, so
                               ' each of these two lines adds one "exists already" message, which
                               ' is counted below.
                               EnterChartLine(d, last, "", "Current assets", "2", "LA")
                               EnterChartLine(d, last, "", "Assets", "1", "LA")
                               Assert.Equal(2, Ui.Messages.Where(Function(m) m.Contains("Group name exists already!")).Count)
                               ' 9100 is already the profit-loss account, so a second PL account
                               ' is refused.
                               EnterChartLine(d, last, "9300", "Second result", "3", "PL")
                               Assert.True(Said("'Profit-Loss Account' already exists!"))
                               ' A level-1 group in the interim class is refused: such a special
                               ' account stands alone and needs no control account.
                               EnterChartLine(d, last, "", "Interim group", "1", "IA")
                               Assert.True(Said("Therefore it is not necessary to create a Control Account!"))
                               ' 1900 is an asset account placed after class 90 at the bottom, so
                               ' it breaks the class order.
                               EnterChartLine(d, last, "1900", "Late asset", "3", "AA")
                               Assert.True(Said("Please follow proper account class order:"))
                               ' Row 0 is the level-1 group "Assets". The level query after the
                               ' dialog confirms it stays at level 1 after the refused change.
                               g.CurrentCell = g.Rows(0).Cells(3)
                               d.RadioButtonDA.PerformClick()
                               Assert.True(Said("Changing a 'Control Account' into a 'Detail Account' is not allowed!"))
                               ' Row 5 is 1500 VAT receivable, the last asset row. Moving it down
                               ' would put it under the Liabilities group on row 6.
                               g.CurrentCell = g.Rows(5).Cells(3)
                               d.ButtonDown.PerformClick()
                               Assert.True(Said("Account must stay in the same account class!"))
                           End Sub)
                   Assert.Equal(before, Names(name))
                   Assert.Equal("1", Query(name, "SELECT AccountLevel FROM TableChartAccounts WHERE AccountName = 'Assets'").Rows(0)(0).ToString)
                   Assert.False(Forms.FORM_MAIN.ChartHasError(), String.Join(" / ", Ui.Messages))
               End Sub)
    End Sub

    ' Erasing: an account with postings is refused with the dialog's message and keeps its table; an
    ' empty account is erased after the confirmation and its AC table dropped.
    <Fact>
    Public Sub AccountWithPostingsCannotBeErased()
        Ui.Run(Sub()
                   Dim name As String = NewName("Erase")
                   StartWithSystem(name)
                   DefineChart()
                   ' Posts 80 from 1000 Cash to 5000 Office expenses, so 5000 has a posting and
                   ' 5100 Rent has none.
                   Post("5000", "1000", "80", New Date(Today.Year, 2, 1), "Paper")
                   InChart(Sub(d)
                               Dim g = d.TableChartAccountsDataGridView
                               ' Row 19 is 5000 Office expenses, which now has a posting.
                               g.CurrentCell = g.Rows(19).Cells(3)
                               d.ButtonAccountErase.PerformClick()
                               Assert.True(Said("This account contains transactions!"))
                               ' Row 20 is 5100 Rent, which has no postings. The checks after the
                               ' dialog show that it was erased.
                               g.CurrentCell = g.Rows(20).Cells(3)
                               d.ButtonAccountErase.PerformClick()
                               Assert.True(Said("Delete account?"))
                           End Sub)
                   Dim left = Names(name)
                   Assert.Contains("5000 Office expenses", left)
                   Assert.DoesNotContain("5100 Rent", left)
                   ' The single row in AC5000 is the posting made above, which erasing must not
                   ' remove.
                   Assert.Equal(1, Query(name, "SELECT * FROM AC5000").Rows.Count)
                   ' Looks in sqlite_master instead of querying AC5100 directly, because a query
                   ' on a dropped table would throw.
                   Assert.Equal(0, Query(name, "SELECT name FROM sqlite_master WHERE name = 'AC5100'").Rows.Count)
               End Sub)
    End Sub

    ' Standard column widths: the other columns get their standard widths and the name column the
    ' rest of the grid, the same from the widths the dialog opens with and from a widened column.
    <Fact>
    Public Sub StandardColumnWidthsLeaveTheNameColumnReadable()
        Ui.Run(Sub()
                   StartWithSystem(NewName("Widths"))
                   Dim fromStart As Integer, fromWide As Integer, others As String = ""
                   InChart(Sub(d)
                               Dim link = d.LinkLabelColumnWidth
                               ' OnLinkClicked is protected, so it is called through reflection
                               ' with the label's first link. This raises LinkClicked as a real
                               ' click would.
                               Dim click = Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, New Object() {New LinkLabelLinkClickedEventArgs(link.Links(0))})
                               click()
                               ' Width of the name column after resetting from the widths the
                               ' dialog opens with.
                               fromStart = d.DataGridViewTextBoxColumn4.Width
                               ' Widens another column so the second reset must shrink it and give
                               ' the space back to the name column.
                               d.DataGridViewTextBoxColumn3.Width = 400
                               click()
                               fromWide = d.DataGridViewTextBoxColumn4.Width
                               ' Widths of the other five columns in grid order, checked against
                               ' their standard widths below.
                               others = String.Join(",", {d.DataGridViewTextBoxColumn2, d.DataGridViewTextBoxColumn3, d.Level, d.DataGridViewTextBoxColumn6, d.DataGridViewTextBoxColumn7}.Select(Function(c) c.Width))
                           End Sub)
                   Assert.Equal("45,90,45,80,110", others)
                   Assert.True(fromStart > 150, fromStart.ToString)
                   ' Equal widths show that the name column's share depends only on the grid and
                   ' the standard widths, not on the widths set before the reset.
                   Assert.Equal(fromStart, fromWide)
               End Sub)
    End Sub

    ' J6: Structure > Chart of accounts report shows the detail accounts with their classes and groups.
    <Fact>
    Public Sub ChartReportListsTheAccounts()
        Ui.Run(Sub()
                   StartWithSystem(NewName("Report"))
                   DefineChart()
                   Forms.FORM_MAIN.ChartOfAccountsReportToolStripMenuItem.PerformClick()
                   Ui.Pump(300)
                   Assert.True(Forms.FormRDLJournal.Visible)
                   Assert.Equal("Chart of Accounts", Forms.FormRDLJournal.Text)
                   Dim file As String = Path.Combine(Path.GetTempPath(), NewName("chart") & ".csv")
                   ' Exports the rendered report as CSV so its content can be checked as plain
                   ' text. The temporary file is deleted right after it is read.
                   Forms.FormRDLJournal.RdlViewerJournal.SaveAs(file, "csv")
                   Dim text As String = IO.File.ReadAllText(file)
                   IO.File.Delete(file)
                   ' Checks a mix of account numbers, account names, group names and the special
                   ' accounts.
                   For Each part In {"1000", "Cash", "Receivable", "Current liabilities", "P+L-Account", "9200"}
                       Assert.Contains(part, text)
                   Next
                   ' Only the first line of the CSV, split at line feeds, is checked: it must not
                   ' hold this group name followed by a comma.
                   Assert.DoesNotContain("Owner's equity,", text.Split(ChrW(10)).First())
               End Sub)
    End Sub

    ' J21: a cost centre defined in Cost center > Define gets its row and CC table (a second one with
    ' the same number is refused); a posting to it appears in View > Cost center (RDL and RDLC report,
    ' Details with the centre's info on clicking its cell); a later open-items search in the journal
    ' does not show the centre again.
    <Fact>
    Public Sub CostCenterIsDefinedAndViewed()
        Ui.Run(Sub()
                   Dim name As String = NewName("Cost")
                   StartWithSystem(name)
                   DefineChart()
                   DefineCostCenter("100", "Sales dept")
                   ' The same number 100 is refused, so only the first centre stays, as the query
                   ' below confirms.
                   DefineCostCenter("100", "Again")
                   Assert.True(Said("Cost Center number exists already!"))
                   Assert.Equal("100|Sales dept|Open", String.Join(",", Query(name, "SELECT CCNumber, Description, Status FROM CostCenters WHERE CCNumber <> ''").Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray))))
                   ' The posting carries cost centre 100, so it also writes the single row checked
                   ' in CC100.
                   Post("5000", "1000", "250", New Date(Today.Year, 4, 1), "Flyers", costCenter:="100")
                   Assert.Equal(1, Query(name, "SELECT * FROM CC100").Rows.Count)
                   Dim shown As String = "", parameters As String = "", rdlcTitle As String = "", info As String = ""
                   AccountPro3000.My.MySettings.Default.SearchTotal = False ' another test may have switched the total rows on
                   InDialog(Of DialogSelectCCToView)(Sub(d)
                                                         ' Typing the number and then moving the focus makes
                                                         ' the dialog look up the centre's name, which is
                                                         ' shown in LabelCCName.
                                                         TypeInto(d.TextBoxCCNumber, "100")
                                                         d.ButtonRDLReport.Focus()
                                                         Assert.Equal("Sales dept", d.LabelCCName.Text)
                                                         ' One handler serves the three forms opened by the
                                                         ' RDL, RDLC and Details buttons. Each form is closed
                                                         ' after its data is recorded, so every button click
                                                         ' returns.
                                                         Ui.OnDialog = Function(f As Form)
                                                                           If TypeOf f Is DialogSearch Then
                                                                               Dim g = CType(f, DialogSearch).JournalTableDataGridView
                                                                               g.CurrentCell = g.Rows(0).Cells(9)
                                                                               ' OnCellClick is protected, so the click on cell 9
                                                                               ' of the first row is raised through reflection. The
                                                                               ' info text records the row count and the labels of
                                                                               ' DialogShowCCInfo.
                                                                               GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, New Object() {New DataGridViewCellEventArgs(9, 0)})
                                                                               info = g.Rows.Count & " " & Forms.DialogShowCCInfo.LabelCCName.Text & " " & Forms.DialogShowCCInfo.LabelStatus.Text
                                                                           ElseIf TypeOf f Is FormRDLCostCenter Then
                                                                               Dim file As String = Path.Combine(Path.GetTempPath(), NewName("cc") & ".csv")
                                                                               CType(f, FormRDLCostCenter).RdlViewerCC.SaveAs(file, "csv")
                                                                               shown = IO.File.ReadAllText(file)
                                                                               ' The viewer's parameter text, which must name the
                                                                               ' centre and its status.
                                                                               parameters = CType(f, FormRDLCostCenter).RdlViewerCC.Parameters
                                                                           Else
                                                                               rdlcTitle = f.Text
                                                                           End If
                                                                           f.Close()
                                                                           Return True
                                                                       End Function
                                                         d.ButtonRDLReport.PerformClick()
                                                         d.ButtonRDLCReport.PerformClick()
                                                         d.ButtonDetails.PerformClick()
                                                         d.ButtonClose.PerformClick()
                                                     End Sub, Forms.FORM_MAIN.CostCenterToolStripMenuItem)
                   For Each part In {"5000", "Office expenses", "250"}
                       Assert.Contains(part, shown)
                   Next
                   Assert.Contains("Cost Center: 100 Sales dept", parameters)
                   Assert.Contains("Status: Open", parameters)
                   Assert.Equal("Cost Center Report", rdlcTitle)
                   Assert.Equal("1 Name:  Sales dept Status:  Open", info)
                   ' A journal search for open receivables afterwards lists those, not the cost centre.
                   Dim openItems As String = ""
                   ' Opens the journal, runs the open-receivables search and records the result
                   ' form's title and row count. Each form is closed so the menu click returns.
                   Ui.OnDialog = Function(f As Form)
                                     If TypeOf f Is FormJournal Then
                                         CType(f, FormJournal).ComboBoxSearch.Text = "Receivables - Open Items"
                                         CType(f, FormJournal).ButtonSearch.PerformClick()
                                     ElseIf TypeOf f Is DialogSearch Then
                                         openItems = f.Text & " " & CType(f, DialogSearch).JournalTableDataGridView.Rows.Count
                                     End If
                                     f.Close()
                                     Return True
                                 End Function
                   Forms.FORM_MAIN.JournalViewsToolStripMenuItem.PerformClick()
                   ' The search title with 0 rows: nothing is open in receivables, and the cost
                   ' centre's posting does not show again.
                   Assert.Equal("Open Items - Receivables 0", openItems)
               End Sub)
    End Sub

    ' J22: a currency with its rate and assigned account is saved; a symbol longer than three letters
    ' is refused, a currency with accounts cannot be deleted, and an unposted account can be removed.
    <Fact>
    Public Sub ForeignCurrencyIsDefinedWithAccount()
        Ui.Run(Sub()
                   Dim name As String = NewName("Cur")
                   StartWithSystem(name)
                   DefineChart()
                   ' USD is assigned to 1100 Bank, and CHF is assigned to 1000 Cash on the next
                   ' line.
                   DefineCurrency("USD", "US Dollar", "1.1", "1100")
                   DefineCurrency("CHF", "Swiss franc", "0.9", "1000")
                   ' "DOLLAR" has six letters, more than the three a symbol may have.
                   DefineCurrency("DOLLAR", "Too long", "2")
                   Assert.True(Said("Use not more than 3 characters."))
                   InDialog(Of DialogForeignCurrencies)(Sub(d)
                                                            Dim g = d.ForCurDefinitionDataGridView
                                                            g.CurrentCell = g.Rows(0).Cells(2)
                                                            ' Raises Click on the grid so the dialog handles the
                                                            ' selected currency as it does a mouse click.
                                                            ClickOn(g)
                                                            ' USD still has an assigned account, so deleting it
                                                            ' is refused with the message checked below.
                                                            d.ButtonDeleteFC.PerformClick()
                                                            g.CurrentCell = g.Rows(1).Cells(2)
                                                            ClickOn(g)
                                                            ' Selects CHF's only account, 1000 Cash. Removing it
                                                            ' is why only the USD account is left in
                                                            ' ForCurAccounts.
                                                            d.ForCurAccountsDataGridView.CurrentCell = d.ForCurAccountsDataGridView.Rows(0).Cells(2)
                                                            d.ButtonDeleteAccount.PerformClick()
                                                            d.ButtonClose.PerformClick()
                                                        End Sub, Forms.FORM_MAIN.DefineForeignCurrenciesToolStripMenuItem1)
                   Assert.True(Said("This currency has associated account(s) and cannot be deleted!"))
                   Assert.Equal("US Dollar|USD|1.1,Swiss franc|CHF|0.9", String.Join(",", Query(name, "SELECT FCName, FCSymbol, ExchangeRate FROM ForCurDefinition WHERE FCSymbol <> ''").Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray))))
                   Assert.Equal("USD|1100|Bank", String.Join(",", Query(name, "SELECT FCSymbol, AccountNumber, AccountName FROM ForCurAccounts").Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray))))
               End Sub)
    End Sub

    ' J23: input-tax and sales-tax lines are saved with their control letters taken and turnover
    ' accounts linked; a rate typed with a comma keeps its decimal; a revenue account as VAT
    ' account is refused.
    <Fact>
    Public Sub VATDefinitionsAreSaved()
        Ui.Run(Sub()
                   Dim name As String = NewName("Vat")
                   StartWithSystem(name)
                   DefineChart()
                   ' Input tax of 19 percent on account 1500, with control letter V and turnover
                   ' account 5000.
                   DefineVAT(True, "19", "1500", "V", "5000")
                   DefineVAT(False, "7,5", "2200", "U", "4000") ' a comma where the point is the decimal mark
                   InDialog(Of DialogVATPayable)(Sub(d)
                                                     ' 4000 is a revenue account. Moving the focus on
                                                     ' makes the dialog refuse it as a VAT account, and
                                                     ' the box is then emptied so nothing is saved.
                                                     TypeInto(d.TextBoxVATPayable, "4000")
                                                     d.TextBoxSales.Focus()
                                                     TypeInto(d.TextBoxVATPayable, "")
                                                     d.ButtonClose.PerformClick()
                                                 End Sub, Forms.FORM_MAIN.VATPayableToolStripMenuItem)
                   Assert.True(Said("This is no valid 'Asset', 'Receivable', 'Liability' or 'Payable' account!"))
                   ' Returns the saved rows of one VAT table, as "percent|VAT
                   ' account|letter|turnover account" joined by commas.
                   Dim line = Function(table As String) String.Join(",", Query(name, "SELECT VATPercent, VATAccNumber, Ctrl, TurnoverAccNumber FROM " & table & " WHERE VATAccNumber <> ''").Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
                   Assert.Equal("19|1500|V|5000", line("VATReceivable"))
                   ' The rate typed as "7,5" is stored as 7.5, keeping its decimal.
                   Assert.Equal("7.5|2200|U|4000", line("VATPayable"))
                   ' Both control letters, U and V, are now marked as in use.
                   Assert.Equal("U,V", String.Join(",", Query(name, "SELECT KeyChar FROM Ctrl WHERE CharInUse <> 0 ORDER BY KeyChar").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString)))
                   ' The two turnover accounts, 4000 and 5000, appear in LinkedAccounts.
                   Assert.Equal("4000,5000", String.Join(",", Query(name, "SELECT AccountNumber FROM LinkedAccounts ORDER BY AccountNumber").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString)))
               End Sub)
    End Sub

End Class
