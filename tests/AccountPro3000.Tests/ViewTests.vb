Imports AccountPro3000

''' <summary>
''' The views and reports (J11 journal, J13 search, J14 account sheet, J15-J20 reports), run from
''' the main window's menus on books made with the program: the fixture chart and five postings.
''' What is shown is read from the forms' grids and from the report stand-in's labels and grids.
''' </summary>
Public Class ViewTests

    ''' <summary>A new system with the fixture chart and five postings; returns its name.</summary>
    Private Shared Function Books(ByVal prefix As String) As String
        ' The prefix goes to NewName, and the resulting name is passed to StartWithSystem and
        ' returned, so tests can Query that system's tables afterwards.
        Dim name As String = NewName(prefix)
        StartWithSystem(name)
        DefineChart()
        ' Each Post reads debit account, credit account, amount, date, description. The tests
        ' below rely on the totals these make: 1000 Cash gets 1,000.00 debit and 300.00 credit for
        ' a balance of 700.00, and 1200 Receivables gets 450.50 against 200.00 for 250.50. Entries
        ' are numbered in this order, so "Payment invoice 17" is No. 4.
        Post("1000", "3000", "1000", #1/5/2026#, "Capital paid in")
        Post("5100", "1000", "300", #2/10/2026#, "Rent February")
        Post("1200", "4000", "450.50", #3/1/2026#, "Invoice 17")
        Post("1100", "1200", "200", #3/15/2026#, "Payment invoice 17")
        ' This posting is dated 2 April, after every other one. Tests that pick a date in February
        ' or March use it to show that later entries are left out: 2100 Payables is -80.00 on the
        ' full balance sheet but 0 on 10 March.
        Post("5000", "2100", "80", #4/2/2026#, "Paper supplier")
        Return name
    End Function

    ''' <summary>The texts and grid rows ("cell|cell|...") a form part or report stand-in shows, in order.</summary>
    Private Shared Function Shown(ByVal c As Control) As List(Of String)
        ' Walks the control tree depth first, with a parent's own lines before those of its
        ' children in Controls order, so the list reads top to bottom as the report does.
        Dim lines As New List(Of String)
        ' A label's text becomes one line per CRLF-separated piece. An empty label still adds one
        ' empty line, because Split never returns an empty array.
        If TypeOf c Is Label Then lines.AddRange(c.Text.Split(New String() {vbCrLf}, StringSplitOptions.None))
        If TypeOf c Is DataGridView Then
            For Each r As DataGridViewRow In CType(c, DataGridView).Rows
                ' FormattedValue is used, not Value, so amounts come out as the grid displays
                ' them, e.g. "1,000.00" rather than 1000. An empty cell gives an empty segment,
                ' which is why footer rows such as "|||1,150.50" begin with bars.
                lines.Add(String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(x) CStr(x.FormattedValue))))
            Next
        End If
        ' Every child is recursed into, so a label or grid nested inside the report viewer's
        ' panels is found wherever it sits.
        For Each k As Control In c.Controls
            lines.AddRange(Shown(k))
        Next
        Return lines
    End Function

    ''' <summary>Answers Mono's file dialog (types the path, Save) or print dialog (OK); False for other forms.</summary>
    Private Shared Function FileOrPrintDialog(ByVal f As Form, ByVal file As String) As Boolean
        ' Ui hands every modal form to OnDialog, so this helper sees all of them. Only Mono's own
        ' dialog class, recognized by its type name, is answered here.
        If f.GetType().Name <> "DialogForm" Then Return False
        Dim all As New List(Of Control)
        ' The lambda calls itself through the variable walk, which is already assigned when it
        ' first runs, so the dialog's whole control tree ends up flat in all.
        Dim walk As Action(Of Control) = Sub(c As Control)
                                             all.Add(c)
                                             For Each k As Control In c.Controls
                                                 walk(k)
                                             Next
                                         End Sub
        walk(f)
        ' A Save button marks a file dialog; without one the form is treated as the print dialog,
        ' where OK is pressed. First throws when neither button exists.
        Dim save = all.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Save")
        If save Is Nothing Then
            all.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
        Else
            ' The exact type check skips controls derived from ComboBox, and the DropDownList
            ' check skips fixed lists. The first editable plain combo left is taken as the file
            ' name field.
            all.OfType(Of ComboBox)().First(Function(b) b.GetType() Is GetType(ComboBox) AndAlso b.DropDownStyle <> ComboBoxStyle.DropDownList).Text = file
            save.PerformClick()
        End If
        ' True is returned for every DialogForm, whether it was a file dialog or a print dialog.
        Return True
    End Function

    ''' <summary>Raises a grid event (OnCellClick, OnCellDoubleClick) on a cell as the mouse does.</summary>
    Private Shared Sub GridEvent(ByVal g As DataGridView, ByVal name As String, ByVal col As Integer, ByVal row As Integer)
        ' Setting CurrentCell first mirrors a real click, which selects the cell before the event
        ' fires. Handlers that read CurrentCell instead of the event arguments then see the same
        ' cell.
        g.CurrentCell = g.Rows(row).Cells(col)
        ' The protected On... method is invoked by reflection, because DataGridView has no public
        ' way to raise CellClick or CellDoubleClick. The arguments are column first, then row, so
        ' GridEvent(g, "OnCellClick", 3, 1) hits the fourth cell of the second row. A misspelt
        ' name makes GetMethod return Nothing and Invoke fail.
        GetType(DataGridView).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, New Object() {New DataGridViewCellEventArgs(col, row)})
    End Sub

    Private Shared Function TempFile(ByVal name As String) As String
        ' The caller adds the extension, e.g. TempFile("journal") & ".csv". The file is only read
        ' back after the program's Save has written it.
        Return Path.Combine(Path.GetTempPath(), NewName(name))
    End Function

    ' J11: View > Journal lists the entries by date or by number, the search box counts the hits,
    ' a number that is no number empties the list, and the report shows and saves the range.
    <Fact>
    Public Sub JournalShowsEntriesByDateAndNumberAndSavesItsReport()
        ' Ui.Run runs this body on an STA thread with its ticker. The menu click at the end blocks
        ' in the journal's modal loop, and the ticker posts OnDialog into that loop, so every step
        ' of the handler finishes before the asserts run.
        Ui.Run(Sub()
                   Books("Jour")
                   Dim csv As String = TempFile("journal") & ".csv"
                   Dim rows As New List(Of Integer)
                   Dim hits As String = "", report As New List(Of String)
                   ' One handler serves every modal form: the journal itself, and the save dialog
                   ' opened by the report's CSV item, which falls through to FileOrPrintDialog
                   ' with csv. Ui's Handling set keeps the journal from being handed over again
                   ' while its handler is still running.
                   Ui.OnDialog = Function(f As Form)
                                     If TypeOf f Is FormJournal Then
                                         Dim j = CType(f, FormJournal)
                                         ' Five rows, one per posting, in the default date view.
                                         rows.Add(j.JournalTableDataGridView1.Rows.Count)
                                         ' Row 1, column 4 is made current before searching, so
                                         ' the search starts from a selected cell in a filled
                                         ' grid.
                                         j.JournalTableDataGridView1.CurrentCell = j.JournalTableDataGridView1.Rows(1).Cells(4)
                                         j.ComboBoxSearch.Text = "rent"
                                         j.ButtonSearch.PerformClick()
                                         hits = j.LabelSearchResults.Text
                                         j.RadioButtonTransNumber.Checked = True
                                         ' Numbers 2 and 3 are "Rent February" and "Invoice 17",
                                         ' so the list should shrink to 2 rows. Then "two" is not
                                         ' a number and the list empties to 0, which gives the {5,
                                         ' 2, 0} checked below.
                                         j.TextBoxTransFrom.Text = "2"
                                         j.TextBoxTransTo.Text = "3"
                                         j.ButtonDGV.PerformClick()
                                         rows.Add(j.JournalTableDataGridView1.Rows.Count)
                                         j.TextBoxTransFrom.Text = "two"
                                         j.ButtonDGV.PerformClick()
                                         rows.Add(j.JournalTableDataGridView1.Rows.Count)
                                         ' The valid range is restored before the report is built,
                                         ' so the report and its CSV cover entries 2 and 3.
                                         j.TextBoxTransFrom.Text = "2"
                                         j.ButtonRDLReport.PerformClick()
                                         ' FormRDLJournal is read through its default instance
                                         ' only after PerformClick has returned. Its CSV item then
                                         ' opens the Mono save dialog, which the fallback at the
                                         ' end of this handler answers.
                                         report = Shown(Forms.FormRDLJournal.RdlViewerJournal)
                                         Forms.FormRDLJournal.CSVToolStripMenuItem.PerformClick()
                                         Forms.FormRDLJournal.Close()
                                         ' Closing the journal ends its ShowDialog, which lets the
                                         ' menu click below return.
                                         j.Close()
                                         Return True
                                     End If
                                     Return FileOrPrintDialog(f, csv)
                                 End Function
                   Forms.FORM_MAIN.JournalViewsToolStripMenuItem.PerformClick()
                   ' The counts taken at the three points above: all postings, the 2-3 range, then
                   ' the unparsable range.
                   Assert.Equal({5, 2, 0}, rows.ToArray())
                   Assert.Equal("1 Search Result", hits)
                   Assert.Contains("    Transaction Number:  2 - 3", report)
                   ' Report grid rows start with the transaction number, so exactly one row
                   ' "2|..." and one row "3|..." are expected.
                   Assert.Equal(2, report.Where(Function(l) l.StartsWith("2|") OrElse l.StartsWith("3|")).Count())
                   Dim saved As String = File.ReadAllText(csv)
                   Assert.Contains("Rent February", saved)
                   Assert.Contains("Invoice 17", saved)
                   ' Entry 1 lies outside the range 2 - 3, so its description must be absent from
                   ' the saved file.
                   Assert.DoesNotContain("Capital paid in", saved)
               End Sub)
    End Sub

    ''' <summary>In the open journal: the memo of the entry with this description gets text and marker box.</summary>
    Private Shared Sub JournalMemo(ByVal j As FormJournal, ByVal description As String, ByVal text As String, ByVal box As String)
        ' RowOf finds the row by its description in column 2. The double click on column 3 of that
        ' row opens the memo dialog's default instance, which the next lines fill in.
        GridEvent(j.JournalTableDataGridView1, "OnCellDoubleClick", 3, RowOf(j.JournalTableDataGridView1, 2, description))
        Forms.DialogMemo.RichTextBoxMemoAccount.Text = text
        ' The box name is "CheckBox" plus the given word, e.g. "Receivable" gives
        ' CheckBoxReceivable. An empty word sets only the memo text with no marker; the search
        ' test later finds that entry as memo "M".
        If box <> "" Then ClickOn(Forms.DialogMemo.Controls.Find("CheckBox" & box, True)(0))
        Forms.DialogMemo.ButtonOK.PerformClick()
    End Sub

    ''' <summary>Marks three entries as open items and reverses "Payment invoice 17" in View > Journal.</summary>
    Private Shared Sub MarkAndReverse()
        ' This handler stays in Ui.OnDialog after the journal closes, until the next test step
        ' replaces it or Ui.Run clears it at the end.
        Ui.OnDialog = Function(f As Form)
                          If TypeOf f Is FormJournal Then
                              Dim j = CType(f, FormJournal)
                              ' Three entries get an open-item marker: Invoice 17 receivable,
                              ' Paper supplier payable, Rent February general. Capital paid in
                              ' gets a note only. The search tests expect "+|", "|-", "O" and "M"
                              ' for these four.
                              JournalMemo(j, "Invoice 17", "customer A", "Receivable")
                              JournalMemo(j, "Paper supplier", "", "Payable")
                              JournalMemo(j, "Rent February", "check", "General")
                              JournalMemo(j, "Capital paid in", "just a note", "")
                              ' The row is found by its description, not by a fixed index. ClickOn
                              ' on the grid follows, so the storno button acts on the selected
                              ' entry.
                              j.JournalTableDataGridView1.CurrentCell = j.JournalTableDataGridView1.Rows(RowOf(j.JournalTableDataGridView1, 2, "Payment invoice 17")).Cells(2)
                              ClickOn(j.JournalTableDataGridView1)
                              j.ButtonStorno.PerformClick()
                              j.Close()
                          ElseIf TypeOf f Is DialogStorno Then
                              CType(f, DialogStorno).OK_Button.PerformClick()
                              ' The dialog is closed only if it is still visible, because OK may
                              ' already have closed it.
                              If f.Visible Then f.Close()
                          End If
                          Return True
                      End Function
        Forms.FORM_MAIN.JournalViewsToolStripMenuItem.PerformClick()
    End Sub

    ' J13: View > Open items lists the entries marked receivable "+|", payable "|-" and other "O",
    ' View > Reversed entries the reversed pair "X"; the free search (toolbar Search) shows its
    ' report, which Save as writes, and its screenshot, which Save writes as an image.
    <Fact>
    Public Sub SearchListsOpenItemsReversalsAndFreeTextWithReportAndScreenshot()
        Ui.Run(Sub()
                   Books("Search")
                   ' Entries are marked and reversed first, so the open-item lists and the
                   ' reversed entries have content.
                   MarkAndReverse()
                   Dim csv As String = TempFile("search") & ".csv", png As String = TempFile("search") & ".png"
                   Dim found As New Dictionary(Of String, String)
                   Dim report As New List(Of String)
                   Dim image As Size
                   ' DialogSearch opens under several titles, one per menu item below. Each is
                   ' recorded under its title in found, and only the free search, titled "Search",
                   ' also runs the report and the screenshot.
                   Ui.OnDialog = Function(f As Form)
                                     If TypeOf f Is DialogSearch Then
                                         Dim d = CType(f, DialogSearch)
                                         If d.Text = "Search" Then
                                             d.ComboBoxSearch.Text = "invoice"
                                             d.ButtonSearch.PerformClick()
                                             d.ButtonReport.PerformClick()
                                             report = Shown(Forms.FormRDLJournal.RdlViewerJournal)
                                             report.Insert(0, Forms.FormRDLJournal.Text)
                                             Forms.FormRDLJournal.CSVToolStripMenuItem.PerformClick()
                                             Forms.FormRDLJournal.Close()
                                             ' Lets the message loop run for 200 ms after the
                                             ' report closes, so pending events are handled before
                                             ' the screenshot is taken.
                                             Ui.Pump(200)
                                             d.ButtonPrint.PerformClick()
                                             ' The dialog's client size is kept as the expected
                                             ' size of the saved image, which is checked against
                                             ' the PNG after the run.
                                             image = d.ClientSize
                                             Forms.DialogSearchScreenShot.ToolStripButtonSave.PerformClick()
                                             Forms.DialogSearchScreenShot.Close()
                                         End If
                                         ' Column 2 holds the description and column 3 the marker,
                                         ' joined by a space. Rows are separated by ";" in grid
                                         ' order.
                                         found(d.Text) = String.Join(";", d.JournalTableDataGridView.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(2).Value & " " & r.Cells(3).Value))
                                         d.Close()
                                         Return True
                                     End If
                                     ' While the screenshot window is visible, its save dialog
                                     ' gets the PNG path; otherwise the report's Save as gets the
                                     ' CSV path.
                                     Return FileOrPrintDialog(f, If(Forms.DialogSearchScreenShot.Visible, png, csv))
                                 End Function
                   With Forms.FORM_MAIN
                       .ReceivablesToolStripMenuItem.PerformClick()
                       .PayablesToolStripMenuItem.PerformClick()
                       .OtherOpenItemsToolStripMenuItem.PerformClick()
                       .ReversedEntriesToolStripMenuItem.PerformClick()
                       .ToolStripButtonSearch.PerformClick()
                   End With
                   ' Each open-item list shows only the entry marked for it in MarkAndReverse,
                   ' together with its marker.
                   Assert.Equal("Invoice 17 +|", found("Open Items - Receivables"))
                   Assert.Equal("Paper supplier |-", found("Open Items - Payables"))
                   Assert.Equal("Rent February O", found("Open Items - Other"))
                   ' Both the reversed entry and its reversal carry "X".
                   Assert.Equal("Payment invoice 17 X;REVERSAL of No. 4 X", found("Reversed Entries"))
                   ' "invoice" matches "Invoice 17" and "Payment invoice 17" in part, but not
                   ' "REVERSAL of No. 4".
                   Assert.Equal("Invoice 17 +|;Payment invoice 17 X", found("Search"))
                   ' The report form's title is inserted first, followed by the report's first two
                   ' lines. The search term is shown with a trailing space.
                   Assert.Equal({"Search Results", "Search", "Search for:  invoice "}, report.Take(3).ToArray())
                   Assert.Contains("Payment invoice 17", File.ReadAllText(csv))
                   ' Image.FromFile keeps the file open, so the Using block releases it.
                   Using img As Image = System.Drawing.Image.FromFile(png)
                       Assert.Equal(image, img.Size)
                   End Using
               End Sub)
    End Sub

    ' J14: View > Account sheet refuses an empty and an unknown account, takes an account name,
    ' shows the sheet with its search box; a memo set on an entry there marks the entry, a click on
    ' the counter account shows its info, and the report of the account is shown and saved.
    <Fact>
    Public Sub AccountSheetTakesMemoShowsInfoAndReport()
        Ui.Run(Sub()
                   Dim name As String = Books("Sheet")
                   Dim csv As String = TempFile("account") & ".csv"
                   Dim sheet As New List(Of String), title As String = "", info As String = "", searchWidth As Integer
                   Ui.OnDialog = Function(f As Form)
                                     If TypeOf f Is DialogSelectAccountToView Then
                                         Dim d = CType(f, DialogSelectAccountToView)
                                         ' Three refusals, then one success, in this order: empty
                                         ' field, unknown number 9999, then the name "Cash", which
                                         ' opens the sheet of 1000 as a nested modal handled by
                                         ' the next branch. Each refusal shows a message box that
                                         ' Ui answers and records.
                                         d.ButtonView.PerformClick()
                                         d.TextBoxAccountNumber.Text = "9999"
                                         d.ButtonView.PerformClick()
                                         d.TextBoxAccountNumber.Text = "Cash"
                                         d.ButtonView.PerformClick()
                                         ' After the sheet closes, 1200 is entered and its report
                                         ' requested. That form comes to OnDialog as a modal and
                                         ' is handled by the FormRDLAccount branch.
                                         d.TextBoxAccountNumber.Text = "1200"
                                         d.ButtonRDLReport.PerformClick()
                                         d.Close()
                                     ElseIf TypeOf f Is DialogAccountSheet Then
                                         Dim a = CType(f, DialogAccountSheet)
                                         title = a.Text
                                         searchWidth = a.TextBoxSearchString.Width
                                         ' Row 0 is the first entry of 1000, "Capital paid in". A
                                         ' double click on column 2 opens the memo dialog, where
                                         ' text and the General marker are set.
                                         GridEvent(a.AccountSheetTempDataGridView, "OnCellDoubleClick", 2, 0)
                                         Forms.DialogMemo.RichTextBoxMemoAccount.Text = "paid in cash"
                                         ClickOn(Forms.DialogMemo.CheckBoxGeneral)
                                         Forms.DialogMemo.ButtonOK.PerformClick()
                                         ' Column 3 of row 1 holds the counter account of the
                                         ' second Cash entry, 5100 for the rent, so the info form
                                         ' shows Rent.
                                         GridEvent(a.AccountSheetTempDataGridView, "OnCellClick", 3, 1)
                                         info = Forms.DialogShowAccountInfo.Text & " " & Forms.DialogShowAccountInfo.LabelAccountName.Text
                                         ' The sheet is read after the memo was set, so row 0
                                         ' already carries the "O" marker checked below.
                                         sheet = Shown(a.AccountSheetTempDataGridView)
                                         a.Close()
                                     ElseIf TypeOf f Is FormRDLAccount Then
                                         CType(f, FormRDLAccount).CSVToolStripMenuItem.PerformClick()
                                         f.Close()
                                     Else
                                         ' Any other modal, here the save dialog of the report's
                                         ' CSV item, gets the csv path.
                                         Return FileOrPrintDialog(f, csv)
                                     End If
                                     Return True
                                 End Function
                   Forms.FORM_MAIN.AccountSheetToolStripMenuItem.PerformClick()
                   Assert.Contains(": Please select an account!", Ui.Messages)
                   Assert.Contains(": This account doesn't exist!", Ui.Messages)
                   Assert.StartsWith("Account: 1000 Cash", title)
                   Assert.True(searchWidth > 0)
                   ' Row 0 reads: description, marker, counter account, debit, empty credit,
                   ' running balance, then further cells. The leading and trailing bars belong to
                   ' the cells before and after.
                   Assert.Contains("|Capital paid in|O|3000|1,000.00||1,000.00|1|", sheet(0))
                   Assert.Equal("Account: 5100 Name:  Rent", info)
                   ' Entry 1 is "Capital paid in". Its memo must reach both the journal row and
                   ' the row for the same entry in account 1000's own table AC1000.
                   Dim memo = Query(name, "SELECT j.Memo, j.MemoText, a.Memorandum FROM JournalTable j, AC1000 a WHERE j.JournalDataID = 1 AND a.JournalDataID = 1").Rows(0)
                   Assert.Equal({"O", "paid in cash", "O"}, memo.ItemArray.Select(Function(v) CStr(v)).ToArray())
                   Dim saved As String = File.ReadAllText(csv)
                   Assert.Contains("Account: 1200 Receivables", saved)
                   ' The totals of 1200: 450.50 debit, 200.00 credit, 250.50 difference.
                   Assert.Contains(",TOTAL:,,,450.50,200.00,250.50,,,", saved)
               End Sub)
    End Sub

    ''' <summary>Types into a text box and presses Enter in it.</summary>
    Private Shared Sub TypeEnter(ByVal t As TextBox, ByVal text As String)
        ' TypeInto enters the text; then OnKeyDown, the protected method behind KeyDown, is
        ' invoked by reflection with an Enter key. That reaches the box's KeyDown handlers as a
        ' real key press would.
        TypeInto(t, text)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(t, New Object() {New KeyEventArgs(Keys.Enter)})
    End Sub

    ' J15: View > Scroll accounts pages through the detail accounts in chart order with their
    ' entries and totals; a number typed with Enter jumps there, an unknown one is refused.
    <Fact>
    Public Sub ScrollAccountsPagesThroughTheLedgers()
        Ui.Run(Sub()
                   Books("Scroll")
                   Dim seen As New List(Of String)
                   ' InDialog gets the dialog type, the body and the menu item that opens the
                   ' dialog. look records account number, position "n / total", grid row count and
                   ' totals line after each step.
                   InDialog(Of DialogScrollAccounts)(Sub(d)
                                                         Dim look = Sub() seen.Add(d.TextBoxAccNumber.Text & " " & d.LabelPosition.Text & " " & d.DataGridView1.Rows.Count & " " & d.LabelTotals.Text)
                                                         look()
                                                         d.ButtonNext.PerformClick()
                                                         look()
                                                         ' 5100 is the 11th of 14 detail accounts. The
                                                         ' unknown 9999 then shows a message and leaves the
                                                         ' view on 5100, hence the repeated fourth line.
                                                         TypeEnter(d.TextBoxAccNumber, "5100")
                                                         look()
                                                         TypeEnter(d.TextBoxAccNumber, "9999")
                                                         look()
                                                         d.ButtonLast.PerformClick()
                                                         look()
                                                     End Sub, Forms.FORM_MAIN.ScrollAccountsToolStripMenuItem1)
                   ' For example, 1000 Cash shows 2 entries, 1,000.00 debit, 300.00 credit and
                   ' 700.00 balance. The last account, 9200 at 14 of 14, has no entries and shows
                   ' zeros.
                   Assert.Equal({"1000 1 / 14 2 Entries: 2     Debit: 1,000.00     Credit: 300.00     Balance: 700.00",
                                 "1100 2 / 14 1 Entries: 1     Debit: 200.00     Credit: 0.00     Balance: 200.00",
                                 "5100 11 / 14 1 Entries: 1     Debit: 300.00     Credit: 0.00     Balance: 300.00",
                                 "5100 11 / 14 1 Entries: 1     Debit: 300.00     Credit: 0.00     Balance: 300.00",
                                 "9200 14 / 14 0 Entries: 0     Debit: 0.00     Credit: 0.00     Balance: 0.00"}, seen.ToArray())
                   Assert.Contains(": This account doesn't exist!", Ui.Messages)
               End Sub)
    End Sub

    ''' <summary>Opens a form with a menu item or toolbar button, runs body on it and closes it; file dialogs get the file.</summary>
    Private Shared Sub InForm(Of T As Form)(ByVal menu As ToolStripItem, ByVal file As String, ByVal body As Action(Of T))
        ' The handler runs body only on a form of type T and then closes it, which ends its
        ' ShowDialog so menu.PerformClick returns. Every other modal goes to FileOrPrintDialog
        ' with file; an empty file is passed where no file dialog is expected.
        Ui.OnDialog = Function(f As Form)
                          If TypeOf f Is T Then
                              body(CType(f, T))
                              f.Close()
                              Return True
                          End If
                          Return FileOrPrintDialog(f, file)
                      End Function
        ' This click blocks until the form of type T is closed, so the variables body fills are
        ' ready when InForm returns.
        menu.PerformClick()
    End Sub

    ' J16: View > Sums and balances lists the booked detail accounts with debit sum, credit sum and
    ' balance ("Show 0" adds the others), and Save as writes the report.
    <Fact>
    Public Sub SumsAndBalancesAreShownAndSaved()
        Ui.Run(Sub()
                   Books("Sums")
                   Dim csv As String = TempFile("sums") & ".csv"
                   Dim booked As New List(Of String), all As New List(Of String)
                   InForm(Of FormRDLAccountSums)(Forms.FORM_MAIN.SumsAndBalancesToolStripMenuItem, csv,
                                                   Sub(r)
                                                       booked = Shown(r.RdlViewerSums)
                                                       r.CSVToolStripMenuItem.PerformClick()
                                                       ' "Show 0" is pressed after the CSV is saved, so the
                                                       ' file holds the booked view.
                                                       r.ButtonZeroValues.PerformClick()
                                                       all = Shown(r.RdlViewerSums)
                                                   End Sub)
                   ' Rows starting with a four-digit number are account rows. The 8 booked
                   ' accounts are 1000, 1100, 1200, 2100, 3000, 4000, 5000 and 5100. With "Show 0"
                   ' all 14 detail accounts appear, including unbooked 1500 with zeros.
                   Assert.Equal(8, booked.Where(Function(l) l Like "####|*").Count())
                   Assert.Contains("1200|Receivables|Receivable|450.50|200.00|250.50", booked)
                   Assert.Equal(14, all.Where(Function(l) l Like "####|*").Count())
                   Assert.Contains("1500|VAT receivable|Asset|0.00|0.00|0.00", all)
                   ' 3000 Capital has only a credit of 1,000.00, so its balance, debit minus
                   ' credit, is -1,000.00. The CSV quotes values that contain a comma.
                   Assert.Contains("3000,Capital,Equity,0.00,""1,000.00"",""-1,000.00""", File.ReadAllText(csv))
               End Sub)
    End Sub

    ' J17: View > Balance sheet (toolbar Balance) shows the asset accounts against the liability and
    ' equity accounts and the year's result on the chosen date, by detail account or control account,
    ' and saves it; both sides balance.
    <Fact>
    Public Sub BalanceSheetIsShownByLevelAndSaved()
        Ui.Run(Sub()
                   Dim name As String = Books("Bal")
                   Dim csv As String = TempFile("balance") & ".csv"
                   Dim detail As New List(Of String), level2 As New List(Of String)
                   InForm(Of FormRDLBalanceSheet)(Forms.FORM_MAIN.ToolStripButtonBalance, csv,
                                                    Sub(r)
                                                        detail = Shown(r.RdlViewerBalance)
                                                        ' Level switches from detail accounts to control
                                                        ' accounts, and the CSV is saved at that level, as
                                                        ' the assertion on "Current liabilities" shows.
                                                        r.ButtonLevel.PerformClick()
                                                        level2 = Shown(r.RdlViewerBalance)
                                                        r.CSVToolStripMenuItem.PerformClick()
                                                    End Sub)
                   ' Skip(4) passes over the title lines. Assets: 700.00 + 200.00 + 250.50 =
                   ' 1,150.50. The other side: -80.00 - 1,000.00 - 70.50 = -1,150.50, where -70.50
                   ' is the year's result, sales of 450.50 less expenses of 80.00 + 300.00.
                   Assert.Equal({"1000|Cash|Asset|700.00", "1100|Bank|Asset|200.00", "1200|Receivables|Receivable|250.50", "|||1,150.50",
                                 "Liabilities and Equity", "2100|Payables|Payable|-80.00", "3000|Capital|Equity|-1,000.00", "9100|Profit and loss|P+L-Account|-70.50", "|||-1,150.50"}, detail.Skip(4).ToArray())
                   Assert.Contains("Control Accounts (Level 2)", level2)
                   Assert.Contains("|Current assets|Asset|1,150.50", level2)
                   Assert.Contains("Current liabilities,Liability,-80.00", File.ReadAllText(csv))
                   ' ComputerUser supplies the suffix of the per-user balances table. The 14
                   ' level-3 rows that have an account number match the 14 detail accounts.
                   Assert.Equal(14, Query(name, "SELECT * FROM AccountBalances" & ComputerUser() & " WHERE AccountLevel = '3' AND AccountNumber <> ''").Rows.Count)
               End Sub)
    End Sub

    ' J18: View > Income statement (toolbar Income) shows expenses and revenues up to the chosen
    ' date; zero balances stay hidden until "Show 0"; Level goes to the control accounts.
    <Fact>
    Public Sub IncomeStatementHidesZeroValuesAndShowsLevels()
        Ui.Run(Sub()
                   Books("Inc")
                   Dim csv As String = TempFile("income") & ".csv"
                   Dim february As New List(Of String), withZero As New List(Of String), level1 As New List(Of String)
                   InForm(Of FormRDLIncomeStatement)(Forms.FORM_MAIN.ToolStripButtonIncome, csv,
                                                       Sub(r)
                                                           ' On 28 February the rent is the only expense and
                                                           ' there are no revenues, because the invoice is
                                                           ' dated 1 March.
                                                           r.DateTimePickerIncome.Value = #2/28/2026#
                                                           r.ToolStripButtonRefresh.PerformClick()
                                                           february = Shown(r.RdlViewerIncome)
                                                           r.ButtonZeroValues.PerformClick()
                                                           withZero = Shown(r.RdlViewerIncome)
                                                           ' Two Level presses go from detail accounts through
                                                           ' level 2 to level 1, which shows the "Control
                                                           ' Accounts (Level 1)" heading.
                                                           r.ButtonLevel.PerformClick()
                                                           r.ButtonLevel.PerformClick()
                                                           level1 = Shown(r.RdlViewerIncome)
                                                           r.CSVToolStripMenuItem.PerformClick()
                                                       End Sub)
                   ' Zero balances are hidden: 5000 and 4000 have no entries by 28 February and
                   ' appear only after "Show 0".
                   Assert.Equal({"Income Statement", "1/1/2026 - 2/28/2026", "Detail Accounts", "Expenses", "5100|Rent|300.00", "||300.00", "Revenues", "||0.00"}, february.ToArray())
                   Assert.Contains("5000|Office expenses|0.00", withZero)
                   Assert.Contains("4000|Sales|0.00", withZero)
                   Assert.Contains("Control Accounts (Level 1)", level1)
                   Assert.Contains("|Expenses|300.00", level1)
                   Assert.Contains("Expenses,300.00", File.ReadAllText(csv))
               End Sub)
    End Sub

    ' J19: File > Print > Print accounts prints each ticked account as its own job, one after the
    ' other (each job's end starts the next); with nothing ticked nothing is printed. (The viewer
    ' builds each account's report twice before printing it.)
    <Fact>
    Public Sub PrintAccountsPrintsOneJobPerTickedAccount()
        Ui.Run(Sub()
                   Books("Print")
                   Dim printed As New List(Of String)
                   Dim listed As String = "", left As String = Nothing
                   Ui.OnDialog = Function(f As Form)
                                     If TypeOf f Is DialogPrintAllRDLAcc Then
                                         Dim d = CType(f, DialogPrintAllRDLAcc)
                                         ' The report viewer's first child holds a
                                         ' TableLayoutPanel. The handler records the first line of
                                         ' each added control whose text starts with "Account:",
                                         ' one per printed job.
                                         Dim layout = d.RdlViewer1.Controls(0).Controls.OfType(Of TableLayoutPanel)().First()
                                         AddHandler layout.ControlAdded, Sub(s, e) If e.Control.Text.StartsWith("Account:") Then printed.Add(e.Control.Text.Split(ChrW(13))(0))
                                         listed = String.Join(",", d.CheckedListBox1.Items.Cast(Of Object)())
                                         d.ButtonPrint.PerformClick()
                                         ' With nothing ticked no report is added, so the count
                                         ' recorded here is "0".
                                         printed.Add(printed.Count.ToString)
                                         d.RadioButtonAll.Checked = True
                                         ' RadioButtonAll selects every listed account, so the
                                         ' second print makes one job for each of the nine.
                                         ' ButtonL chooses landscape, which ends up in the
                                         ' AccViewOrient setting.
                                         d.ButtonL.PerformClick()
                                         d.ButtonPrint.PerformClick()
                                         left = d.TextBoxAccNumber.Text
                                         d.Close()
                                         Return True
                                     End If
                                     ' Print dialogs get OK and need no file name, so an empty
                                     ' path is passed.
                                     Return FileOrPrintDialog(f, "")
                                 End Function
                   Forms.FORM_MAIN.PrintAccountsToolStripMenuItem.PerformClick()
                   ' Nine accounts are listed, with two spaces between number and name; 9100 is
                   ' listed even though it has no entries.
                   Assert.Equal("1000  Cash,1100  Bank,1200  Receivables,2100  Payables,3000  Capital,4000  Sales,5000  Office expenses,5100  Rent,9100  Profit and loss", listed)
                   ' Distinct folds the captions repeated because each report is built twice. "0"
                   ' comes first, proving the empty print added nothing; the rest follow list
                   ' order, one per job.
                   Assert.Equal({"0", "Account: 1000 Cash", "Account: 1100 Bank", "Account: 1200 Receivables", "Account: 2100 Payables", "Account: 3000 Capital",
                                 "Account: 4000 Sales", "Account: 5000 Office expenses", "Account: 5100 Rent", "Account: 9100 Profit and loss"}, printed.Distinct().ToArray())
                   ' The account number box is expected to be empty once the jobs are done.
                   Assert.Equal("", left)
                   Assert.Equal("L", AccountPro3000.My.MySettings.Default.AccViewOrient)
               End Sub)
    End Sub

    ''' <summary>The value of PageBreakAtEnd in a shipped RDLC report file.</summary>
    Private Shared Function PageBreakAtEnd(ByVal report As String) As String
        Dim doc As New Xml.XmlDocument
        ' The file is loaded from the Reports folder next to the test assembly.
        doc.Load(Path.Combine(Path.GetDirectoryName(GetType(ViewTests).Assembly.Location), "Reports", report))
        ' Returns the text of the first PageBreakAtEnd element, "true" or "false". If the file has
        ' no such element, the item is Nothing and the call fails.
        Return doc.GetElementsByTagName("PageBreakAtEnd")(0).InnerText
    End Function

    ' J20: File > Print > all accounts in one report, a new page per account (landscape) or
    ' continuous (portrait): the menu sets the report files' page break, Preview shows the entries
    ' of the ticked accounts in the report of that orientation; with none ticked it shows nothing.
    <Fact>
    Public Sub AllAccountsInOneReportFollowPageBreakAndOrientation()
        Ui.Run(Sub()
                   Books("AllIn")
                   Dim preview As New List(Of String), empty As New List(Of String), paths As New List(Of String), breaks As New List(Of String)
                   Ui.OnDialog = Function(f As Form)
                                     If TypeOf f Is DialogPrintAllAccInOne Then
                                         Dim d = CType(f, DialogPrintAllAccInOne)
                                         ' The break values are read when the dialog opens, so the
                                         ' menu item has already written them. Landscape sets both
                                         ' files to true, portrait sets both to false.
                                         breaks.Add(PageBreakAtEnd("AllAccountsLEN.rdlc") & " " & PageBreakAtEnd("AllAccountsPEN.rdlc"))
                                         d.ButtonPreview.PerformClick()
                                         empty = Shown(d.ReportViewer1)
                                         ' Items 0 and 2 are 1000 Cash and 1200 Receivables, with
                                         ' two entries each, which gives the four rows checked
                                         ' below.
                                         d.CheckedListBox1.SetItemChecked(0, True)
                                         d.CheckedListBox1.SetItemChecked(2, True)
                                         d.ButtonPreview.PerformClick()
                                         preview = Shown(d.ReportViewer1)
                                         ' ReportPath is changed to forward slashes before taking
                                         ' the file name, so the check does not depend on the path
                                         ' separator.
                                         paths.Add(Path.GetFileName(d.ReportViewer1.LocalReport.ReportPath.Replace("\", "/")))
                                         d.Close()
                                         Return True
                                     End If
                                     ' No other dialog is expected here.
                                     Return False
                                 End Function
                   ' Each click opens the dialog once, so breaks and paths get one entry per
                   ' orientation: landscape first, then portrait.
                   Forms.FORM_MAIN.LandscapeToolStripMenuItem1.PerformClick()
                   Forms.FORM_MAIN.PortraitToolStripMenuItem.PerformClick()
                   Assert.Equal({"true true", "false false"}, breaks.ToArray())
                   Assert.Equal({"AllAccountsLEN.rdlc", "AllAccountsPEN.rdlc"}, paths.ToArray())
                   Assert.Empty(empty)
                   Assert.Equal(4, preview.Where(Function(l) l.StartsWith("1000|Cash|") OrElse l.StartsWith("1200|Receivables|")).Count())
                   ' The "Payment invoice 17" row of 1200: counter account 1100, debit 0.00,
                   ' credit 200.00, running balance 250.50.
                   Assert.Contains(preview, Function(l) l Like "1200|Receivables|*|Payment invoice 17||1100|0.00|200.00|250.50|4|4|")
               End Sub)
    End Sub

    ' Rules of the search (DialogSearch): a description matches in part unless Exact is ticked,
    ' an amount only as a number, a transaction number, a memo text in part, the entries with a
    ' memo "M", the open-item keywords their markers, reversed entries "X", all within the period;
    ' Grand total adds the sum of the amounts without counting it as a result.
    <Fact>
    Public Sub SearchCriteriaSelectTheMatchingEntries()
        Ui.Run(Sub()
                   Books("Crit")
                   MarkAndReverse()
                   Dim found As New List(Of String)
                   ' Each search clicks the option (if one is given), sets the term and presses
                   ' Search, then records the results label and the rows as description plus
                   ' formatted amount from column 6. The option and Exact stay as set until
                   ' changed.
                   InForm(Of DialogSearch)(Forms.FORM_MAIN.ToolStripButtonSearch, "", Sub(d)
                                                 Dim search = Sub(opt As RadioButton, term As String)
                                                                  If opt IsNot Nothing Then opt.PerformClick()
                                                                  d.ComboBoxSearch.Text = term
                                                                  d.ButtonSearch.PerformClick()
                                                                  found.Add(d.LabelResults.Text & ": " & String.Join(";", d.JournalTableDataGridView.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(2).Value & " " & r.Cells(6).FormattedValue)))
                                                              End Sub
                                                 ' Case is ignored: "INVOICE" finds both invoice
                                                 ' entries.
                                                 search(d.RadioButtonDescription, "INVOICE")
                                                 ' With Exact ticked, "invoice" finds nothing and
                                                 ' "Invoice 17" finds only the entry with exactly
                                                 ' that description.
                                                 ClickOn(d.CheckBoxExact)
                                                 search(Nothing, "invoice")
                                                 search(Nothing, "Invoice 17")
                                                 search(d.RadioButtonAmount, "300")
                                                 ' "3OO" has the letter O in place of zeros; its
                                                 ' expected line is the same as the previous one, "1
                                                 ' Result: Rent February 300.00".
                                                 search(Nothing, "3OO")
                                                 ' ID 3 is the third posting, Invoice 17.
                                                 search(d.RadioButtonID, "3")
                                                 search(d.RadioButtonMemoText, "CUSTOMER")
                                                 ' "M" finds the entry that has a memo but no marker:
                                                 ' Capital paid in, noted "just a note".
                                                 search(d.RadioButtonMemo, "M")
                                                 search(d.RadioButtonDescription, "Payables - Open Items")
                                                 search(d.RadioButtonX, "X")
                                                 d.RadioButtonDescription.PerformClick()
                                                 ' The period from 1 February to 10 March keeps Rent
                                                 ' February (10 Feb) and Invoice 17 (1 Mar) among the
                                                 ' entries containing "e".
                                                 d.DateTimePickerFrom.Value = #2/1/2026#
                                                 d.DateTimePickerTo.Value = #3/10/2026#
                                                 search(Nothing, "e")
                                                 ' Grand total appends a separator and the total
                                                 ' 300.00 + 450.50 = 750.50, while the label still
                                                 ' reads 2 Results.
                                                 ClickOn(d.CheckBoxTotal)
                                                 search(Nothing, "e")
                                             End Sub)
                   Assert.Equal({"2 Results: Invoice 17 450.50;Payment invoice 17 200.00",
                                 "0 Results: ",
                                 "1 Result: Invoice 17 450.50",
                                 "1 Result: Rent February 300.00",
                                 "1 Result: Rent February 300.00",
                                 "1 Result: Invoice 17 450.50",
                                 "1 Result: Invoice 17 450.50",
                                 "1 Result: Capital paid in 1,000.00",
                                 "1 Result: Paper supplier 80.00",
                                 "2 Results: Payment invoice 17 200.00;REVERSAL of No. 4 200.00",
                                 "2 Results: Rent February 300.00;Invoice 17 450.50",
                                 "2 Results: Rent February 300.00;Invoice 17 450.50;_________________________ ;GRAND TOTAL: 750.50; "}, found.ToArray())
               End Sub)
    End Sub

    ' Rules of the account sheet (tempAcc<user>): the entries of the period in posting order with
    ' the ledger's running balance, zero amounts blank, a separator, the TOTAL row with the sums of
    ' the period and their difference, and a blank row.
    <Fact>
    Public Sub AccountSheetKeepsRunningBalanceAndTotalOfThePeriod()
        Ui.Run(Sub()
                   Dim name As String = Books("Run")
                   Dim sheets As New List(Of String)
                   ' The sheet table is read in AutoID order, with description, debit, credit and
                   ' balance joined by "|". Empty amounts give empty segments.
                   Dim table = Function() String.Join(";", Query(name, "SELECT Description, Debit, Credit, Balance FROM tempAcc" & ComputerUser() & " ORDER BY AutoID").Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
                   Ui.OnDialog = Function(f As Form)
                                     If TypeOf f Is DialogSelectAccountToView Then
                                         Dim d = CType(f, DialogSelectAccountToView)
                                         d.TextBoxAccountNumber.Text = "1200"
                                         d.ButtonView.PerformClick()
                                         sheets.Add(table())
                                         d.TextBoxAccountNumber.Text = "1000"
                                         ' For Cash in February only the rent falls in the period.
                                         ' Its balance of 700 is the ledger's running balance,
                                         ' which carries January's 1,000.00, while TOTAL shows the
                                         ' period's 0 debit, 300 credit and difference -300.
                                         d.DateTimePickerFrom.Value = #2/1/2026#
                                         d.DateTimePickerTo.Value = #2/28/2026#
                                         d.ButtonView.PerformClick()
                                         sheets.Add(table())
                                         ' Month index 2 replaces the dates. Cash has no entries
                                         ' there, so only the separator, a zero TOTAL and the
                                         ' blank row remain.
                                         d.ComboBoxMonth.SelectedIndex = 2
                                         d.ButtonView.PerformClick()
                                         sheets.Add(table())
                                         d.Close()
                                     Else
                                         ' Other modals, the sheets opened by each View press, are
                                         ' closed straight away.
                                         f.Close()
                                     End If
                                     Return True
                                 End Function
                   Forms.FORM_MAIN.ToolStripButtonAccounts.PerformClick()
                   Assert.Equal({"Invoice 17|450.5||450.5;Payment invoice 17||200|250.5;______________________________|||;TOTAL:|450.5|200|250.5;|||",
                                 "Rent February||300|700;______________________________|||;TOTAL:|0|300|-300;|||",
                                 "______________________________|||;TOTAL:|0|0|0;|||"}, sheets.ToArray())
               End Sub)
    End Sub

    ' Rules of the balances (AccountBalances<user>, built by the balance sheet and the income
    ' statement for their date): a detail account has its ledger balance on that date, a level-2
    ' control account the sum of its group's detail accounts, a level-1 one the sum of its groups;
    ' each report's footer is the sum of the rows shown, and the balance sheet's sides balance.
    <Fact>
    Public Sub ControlAccountsSumTheirGroupsOnTheChosenDate()
        Ui.Run(Sub()
                   Dim name As String = Books("Lev")
                   ' Only level 1 and level 2 rows are read, in RowIndex order, as
                   ' level|name|balance.
                   Dim balances = Function() String.Join(";", Query(name, "SELECT AccountLevel, AccountName, AccountBalance FROM AccountBalances" & ComputerUser() & " WHERE AccountLevel IN ('1', '2') ORDER BY RowIndex").Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
                   Dim sheet As String = "", income As String = "", footers As New List(Of String)
                   InForm(Of FormRDLBalanceSheet)(Forms.FORM_MAIN.ToolStripButtonBalance, "",
                                                    Sub(r)
                                                        ' The balance table is read while the balance sheet
                                                        ' is open, with its default date covering all
                                                        ' postings: liabilities -80, expenses 80 + 300 =
                                                        ' 380.
                                                        sheet = balances()
                                                        footers.AddRange(Shown(r.RdlViewerBalance).Where(Function(l) l.StartsWith("|||")))
                                                    End Sub)
                   InForm(Of FormRDLIncomeStatement)(Forms.FORM_MAIN.ToolStripButtonIncome, "",
                                                       Sub(r)
                                                           ' On 10 March the 2 April posting is excluded,
                                                           ' giving liabilities 0 and expenses 300. Sales stay
                                                           ' at -450.50, because the invoice is dated 1 March.
                                                           r.DateTimePickerIncome.Value = #3/10/2026#
                                                           r.ButtonLevel.PerformClick()
                                                           income = balances()
                                                           footers.AddRange(Shown(r.RdlViewerIncome).Where(Function(l) l.StartsWith("||")))
                                                       End Sub)
                   Assert.Equal("1|Assets|1150.5;2|Current assets|1150.5;1|Liabilities|-80;2|Current liabilities|-80;1|Equity|-1000;2|Owner's equity|-1000;" &
                                "1|Revenues|-450.5;2|Sales revenues|-450.5;1|Expenses|380;2|Operating expenses|380", sheet)
                   Assert.Equal("1|Assets|1150.5;2|Current assets|1150.5;1|Liabilities|0;2|Current liabilities|0;1|Equity|-1000;2|Owner's equity|-1000;" &
                                "1|Revenues|-450.5;2|Sales revenues|-450.5;1|Expenses|300;2|Operating expenses|300", income)
                   ' The footers are the balance sheet's two sides, 1,150.50 and -1,150.50, then
                   ' the income statement's expenses, 300.00, and revenues, -450.50.
                   Assert.Equal({"|||1,150.50", "|||-1,150.50", "||300.00", "||-450.50"}, footers.ToArray())
               End Sub)
    End Sub

    ' Rules of the sums and balances (AccountSums<user>): per detail account the debit and credit
    ' sums of its entries up to the chosen date and their difference; the debit total equals the
    ' credit total, also with a reversal, and later entries are left out.
    <Fact>
    Public Sub SumsAndBalancesTotalsAgree()
        Ui.Run(Sub()
                   Dim name As String = Books("Tot")
                   MarkAndReverse()
                   Dim footers As New List(Of String), bank As String = ""
                   InForm(Of FormRDLAccountSums)(Forms.FORM_MAIN.SumsAndBalancesToolStripMenuItem, "",
                                                   Sub(r)
                                                       ' The last line is the footer: total debit, total
                                                       ' credit and their difference.
                                                       footers.Add(Shown(r.RdlViewerSums).Last())
                                                       ' 1100 Bank received 200 from the payment and gave
                                                       ' it back in the reversal: 200|200|0.
                                                       bank = String.Join("|", Query(name, "SELECT Debit, Credit, Balance FROM AccountSums" & ComputerUser() & " WHERE AccountNumber = '1100'").Rows(0).ItemArray)
                                                       ' On 28 February each side holds the capital's
                                                       ' 1,000.00 and the rent's 300.00, a total of
                                                       ' 1,300.00.
                                                       r.DateTimePickerSums.Value = #2/28/2026#
                                                       r.ToolStripButtonRefresh.PerformClick()
                                                       footers.Add(Shown(r.RdlViewerSums).Last())
                                                   End Sub)
                   ' The full totals are 2,030.50 from the five postings plus 200.00 from the
                   ' reversal, 2,230.50 on both sides.
                   Assert.Equal({"|||2,230.50|2,230.50|0.00", "|||1,300.00|1,300.00|0.00"}, footers.ToArray())
                   Assert.Equal("200|200|0", bank)
               End Sub)
    End Sub

End Class
