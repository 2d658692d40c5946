' Shows the ledger entries of one account in a grid, read from a temporary table whose name is
' "tempAcc" followed by the value of ComputerUser, and builds the window title from the choices
' still held on DialogSelectAccountToView and the currency labels on FormTransactions. Clicks on
' grid cells open small side dialogs: memo text read from JournalTable, counter-account details
' read from ModuleDataSets.dsChart3, and cost-center details read from
' ModuleDataSets.dsCostCenter. A toolbar search selects every matching cell and scrolls near the
' first hit, and the search button's caption records whether the next click searches or cancels.
' The reversal button checks the selected row, the row number stored in LabelNumber and the
' journal Tag before it opens DialogStorno. Column widths are restored from My.Settings during
' Load and written back while the form is closing.
Imports System
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Globalization
Imports System.Threading

''' <summary>
''' The form reads and drives other forms through their VB default instances (FORM_MAIN,
''' DialogSelectAccountToView, FormTransactions, DialogMemo, DialogStorno), so those must already
''' hold the relevant state when this form loads or acts.
''' </summary>
Public Class DialogAccountSheet

    ''' <summary>
    ''' The value is read once when the form object is built and again at the top of Load, so Load
    ''' uses whatever Module1_DBInfo returns at that moment.
    ''' </summary>
    Private strConnPW As String = Module1_DBInfo.strConnPW()
    ''' <summary>
    ''' Runs on every activation, not only the first, so auditor mode is applied again each time the
    ''' form gains focus. The False branch does nothing, so a reversal button that was disabled
    ''' stays disabled for the life of this instance.
    ''' </summary>
    Private Sub DialogAccountSheet_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim Auditor As Boolean = FORM_MAIN.AuditorMode
        Select Case Auditor
            Case False
            Case True
                Call SetAuditorMode()
        End Select
    End Sub
    ''' <summary>
    ''' Each info dialog is disposed in its own Try, so a failure on one still lets the other two be
    ''' disposed. With VB default instances, the next access after Dispose builds a new form.
    ''' </summary>
    Private Sub DialogAccountSheet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            DialogShowAccountInfo.Dispose()
        Catch ex As Exception
        End Try
        Try
            DialogShowAccountInfoJournal.Dispose()
        Catch ex As Exception
        End Try
        Try
            DialogShowAccountInfoSearch.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Saving here, while the grid still exists, lets the next Load restore the widths through
    ''' SetAccountSheetTempDataGridViewColumnWidth. Escape and the close button both pass through
    ''' this handler.
    ''' </summary>
    Private Sub DialogAccountSheet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            Call SaveAccountSheetTempDataGridViewColumnWidth()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Steps run in this order: connection strings, grid fill, helper dataset loads, window title,
    ''' column widths, then clearing the selection. The title step reads controls on
    ''' DialogSelectAccountToView, so that dialog must not be disposed before this form loads.
    ''' </summary>
    Private Sub DialogAccountSheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '---set Form location if first use
        Dim pt As New Point(0, 0)
        ' A location of (0,0) is taken to mean first use and the form is centred on screen. Any
        ' other location is kept as it is.
        If Me.Location = pt Then Me.CenterToScreen()

        ' Same setting that ToolStripButtonColor_Click changes, so a colour picked earlier comes
        ' back on the next open.
        AccountSheetTempDataGridView.AlternatingRowsDefaultCellStyle.BackColor = My.Settings.DGVAccColor
        '------------------------------------------------------------------------------------------------
        '-----set access path and fill dataset with table AccountSheetTemp
        strConnPW = Module1_DBInfo.strConnPW()
        ' The hand-made connection and the table adapter's connection get the same string, so both
        ' reach the same database.
        OleDbConnection1.ConnectionString = strConnPW
        AccountSheetTempTableAdapter.Connection.ConnectionString = strConnPW

        ' LabelNumber starting empty matters later, because ButtonStorno_Click refuses to reverse
        ' while it is empty.
        LabelSearchResults.Text = String.Empty      '  - reset result label
        LabelNumber.Text = String.Empty             ' - reset number label

        ' The table name depends on the current user. For example, if ComputerUser returned "PC1",
        ' the query would read table tempAccPC1.
        Dim selserver As String = ComputerUser()
        Dim strSQL As String = "tempAcc" & selserver
        Dim da As New OleDbDataAdapter
        ' OLE DB parameters cannot stand for a table name, so the per-user name is joined into the
        ' SQL text. The selected column list fixes the fields that the bound grid columns show.
        Dim cb As New OleDbCommand("SELECT AutoID, TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter FROM " & strSQL, OleDbConnection1)
        Dim ds As New DataSet
        da.SelectCommand = cb

        ' If opening fails, only the message box appears and Fill still runs. DataAdapter.Fill
        ' opens a closed connection by itself and returns it to its earlier state afterwards.
        Try
            '--- open connection if not open
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

        da.Fill(ds)
        ' Binding to the DefaultView of the first filled table lets the grid sort on that view
        ' without touching the DataTable rows.
        AccountSheetTempDataGridView.DataSource = ds.Tables(0).DefaultView
        ' These two loads run while OleDbConnection1 is still open, and the connection is closed
        ' only after both have returned.
        FilldsChartAllAcc()
        LoadModuleDataSetCostCenters()
        OleDbConnection1.Close()

        '------------------------------------------------------------------------------------------------
        '------define the Form's headlines --------------------------------------------------------------

        Dim strAccount As String = DialogSelectAccountToView.TextBoxAccountNumber.Text
        ' The account number and name come straight from DialogSelectAccountToView, so the title
        ' shows whatever that dialog holds at this moment.
        Dim strName As String = DialogSelectAccountToView.LabelAccountName.Text
        ' Both parts start empty, so if no radio button or currency rule applies, the title simply
        ' has blank sections.
        Dim PeriodInfo As String = String.Empty
        Dim FCInfo As String = String.Empty
        Dim strHeadlin As String
        ' Only "en", "en-EN" and "en-US" get English text; any other code falls to the German
        ' Case Else.
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN", "en-US"

                strHeadlin = "Account: " & strAccount & " " & strName

                ' The three radio tests are separate If blocks. If more than one were checked, the
                ' last matching assignment would decide PeriodInfo.
                If DialogSelectAccountToView.RadioButtonEntire.Checked = True Then
                    PeriodInfo = "Period: Entire Year"
                End If

                If DialogSelectAccountToView.RadioButtonMonth.Checked = True Then
                    PeriodInfo = "Period: " & DialogSelectAccountToView.ComboBoxMonth.SelectedItem
                End If

                If DialogSelectAccountToView.RadioButtonPeriod.Checked = True Then
                    PeriodInfo = "Period: " & DialogSelectAccountToView.DateTimePickerFrom.Text & " - " _
                                            & DialogSelectAccountToView.DateTimePickerTo.Text
                End If

                ' A cleared checkbox resets FCInfo to empty. The two FormTransactions tests after
                ' this can still set it.
                If DialogSelectAccountToView.CheckBoxFC.Checked = True Then
                    FCInfo = "All amounts in: " & DialogSelectAccountToView.CurrencySymbol
                Else
                    FCInfo = String.Empty
                End If
                '---- special conditions which allow the function Month and Entire for FC accounts
                '---- DialogSelectAccountToView return "no FC ccounts" if Checkbox FC is unchecked
                If FormTransactions.FCDebitLabel > "" And strAccount = FormTransactions.DebitAccountTextBox.Text Then
                    FCInfo = "All amounts in: " & FormTransactions.FCDebitLabel
                End If
                If FormTransactions.FCCreditLabel > "" And strAccount = FormTransactions.CreditAccountTextBox.Text Then
                    FCInfo = "All amounts in: " & FormTransactions.FCCreditLabel
                End If
            ' The German branch builds the same parts as the English one, using German captions.
            Case "de", "de-DE"

                strHeadlin = "Konto: " & strAccount & " " & strName

                If DialogSelectAccountToView.RadioButtonEntire.Checked = True Then
                    PeriodInfo = "Periode: Geschäftsjahr"
                End If

                If DialogSelectAccountToView.RadioButtonMonth.Checked = True Then
                    PeriodInfo = "Periode: " & DialogSelectAccountToView.ComboBoxMonth.SelectedItem
                End If

                If DialogSelectAccountToView.RadioButtonPeriod.Checked = True Then
                    PeriodInfo = "Periode: " & DialogSelectAccountToView.DateTimePickerFrom.Text & " - " _
                                             & DialogSelectAccountToView.DateTimePickerTo.Text
                End If

                If DialogSelectAccountToView.CheckBoxFC.Checked = True Then
                    FCInfo = "Alle Beträge in: " & DialogSelectAccountToView.CurrencySymbol
                Else
                    FCInfo = String.Empty
                End If
                '---- special conditions which allow the function Month and Entire for FC accounts
                '---- DialogSelectAccountToView return "no FC ccounts" if Checkbox FC is unchecked
                If FormTransactions.FCDebitLabel > "" And strAccount = FormTransactions.DebitAccountTextBox.Text Then
                    FCInfo = "Alle Beträge in: " & FormTransactions.FCDebitLabel
                End If
                If FormTransactions.FCCreditLabel > "" And strAccount = FormTransactions.CreditAccountTextBox.Text Then
                    FCInfo = "Alle Beträge in: " & FormTransactions.FCCreditLabel
                End If
            ' Any language code not listed above, for example "fr" or "en-GB", lands here and gets
            ' the German captions.
            Case Else

                strHeadlin = "Konto: " & strAccount & " " & strName

                If DialogSelectAccountToView.RadioButtonEntire.Checked = True Then
                    PeriodInfo = "Periode: Geschäftsjahr"
                End If

                If DialogSelectAccountToView.RadioButtonMonth.Checked = True Then
                    PeriodInfo = "Periode: " & DialogSelectAccountToView.ComboBoxMonth.SelectedItem
                End If

                If DialogSelectAccountToView.RadioButtonPeriod.Checked = True Then
                    PeriodInfo = "Periode: " & DialogSelectAccountToView.DateTimePickerFrom.Text & " - " _
                                             & DialogSelectAccountToView.DateTimePickerTo.Text
                End If

                If DialogSelectAccountToView.CheckBoxFC.Checked = True Then
                    FCInfo = "Alle Beträge in: " & DialogSelectAccountToView.CurrencySymbol
                Else
                    FCInfo = String.Empty
                End If
                '---- special conditions which allow the function Month for FC accounts
                '---- DialogSelectAccountToView returns "no FC ccounts" if Checkbox FC is unchecked
                If FormTransactions.FCDebitLabel > "" And strAccount = FormTransactions.DebitAccountTextBox.Text Then
                    FCInfo = "Alle Beträge in: " & FormTransactions.FCDebitLabel
                End If
                If FormTransactions.FCCreditLabel > "" And strAccount = FormTransactions.CreditAccountTextBox.Text Then
                    FCInfo = "Alle Beträge in: " & FormTransactions.FCCreditLabel
                End If

        End Select

        ' Parts are joined with fixed runs of spaces. For example, "Account: 1000 Cash", "Period:
        ' Entire Year" and an empty FCInfo give "Account: 1000 Cash      Period: Entire Year
        ' ".
        Me.Text = strHeadlin & "      " & PeriodInfo & "       " & FCInfo

        '------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------
        Try
            ' Widths are applied after the grid is bound, so they land on the bound columns as
            ' they will be shown.
            Call SetAccountSheetTempDataGridViewColumnWidth()
        Catch ex As Exception
        End Try

        ' After this no row is selected and LabelNumber stays empty until the user clicks a row.
        ' That keeps the reversal button from acting on a row that was never picked.
        AccountSheetTempDataGridView.ClearSelection()

    End Sub
    ''' <summary>
    ''' All ten assignments share one Try. If one of them throws, the columns after it keep their
    ''' designer widths.
    ''' </summary>
    Private Sub SetAccountSheetTempDataGridViewColumnWidth()
        Try
            Me.TransDateDataGridViewTextBoxColumn.Width = My.Settings.AccountDateWidth
            Me.DescriptionDataGridViewTextBoxColumn.Width = My.Settings.AccountDescrWidth
            Me.MemorandumDataGridViewTextBoxColumn.Width = My.Settings.AccountMemoWidth
            Me.CounterAccDataGridViewTextBoxColumn.Width = My.Settings.AccountCAccWidth
            Me.DebitDataGridViewTextBoxColumn.Width = My.Settings.AccountDebitWith
            Me.CreditDataGridViewTextBoxColumn.Width = My.Settings.AccountCreditWidth
            Me.BalanceDataGridViewTextBoxColumn.Width = My.Settings.AccountBalanceWidth
            Me.JournalDataIDDataGridViewTextBoxColumn.Width = My.Settings.AccountNoWidth
            Me.VoucherDataGridViewTextBoxColumn.Width = My.Settings.AccountVoucherWidth
            Me.CCenterDataGridViewTextBoxColumn.Width = My.Settings.AccountCCWidth
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors SetAccountSheetTempDataGridViewColumnWidth property for property, so each width
    ''' returns to the same column on the next Load.
    ''' </summary>
    Private Sub SaveAccountSheetTempDataGridViewColumnWidth()
        Try
            My.Settings.AccountDateWidth = Me.TransDateDataGridViewTextBoxColumn.Width
            My.Settings.AccountDescrWidth = Me.DescriptionDataGridViewTextBoxColumn.Width
            My.Settings.AccountMemoWidth = Me.MemorandumDataGridViewTextBoxColumn.Width
            My.Settings.AccountCAccWidth = Me.CounterAccDataGridViewTextBoxColumn.Width
            My.Settings.AccountDebitWith = Me.DebitDataGridViewTextBoxColumn.Width
            My.Settings.AccountCreditWidth = Me.CreditDataGridViewTextBoxColumn.Width
            My.Settings.AccountBalanceWidth = Me.BalanceDataGridViewTextBoxColumn.Width
            My.Settings.AccountNoWidth = Me.JournalDataIDDataGridViewTextBoxColumn.Width
            My.Settings.AccountVoucherWidth = Me.VoucherDataGridViewTextBoxColumn.Width
            My.Settings.AccountCCWidth = Me.CCenterDataGridViewTextBoxColumn.Width
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Three independent checks on the current cell. Index 2 opens the memo, index 3 the
    ''' counter-account info, and index 9 the cost-center info, each only when the cell text is not
    ''' empty. And does not short-circuit, so Value.ToString runs for any clicked column. If a cell
    ''' value is Nothing, each block throws, the Catch swallows it, and nothing opens.
    ''' </summary>
    Private Sub AccountSheetTempDataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles AccountSheetTempDataGridView.CellClick

        '-------------------------------------------------------------------------------------------------
        '--- select cells
        '-------------------------------------------------------------------------------------------------
        '--- if column memo is clicked check for memo by datagridview cell value
        Try
            If AccountSheetTempDataGridView.CurrentCell.ColumnIndex = 2 And _
                AccountSheetTempDataGridView.CurrentCell.Value.ToString <> "" Then
                ' The requestor value is set on FORM_MAIN before the memo opens. CellDoubleClick
                ' sets the same value.
                FORM_MAIN.MemoRequestor = "AccountSheet"
                Call ShowMemoText()
            End If
        Catch ex As Exception
        End Try

        Try
            If AccountSheetTempDataGridView.CurrentCell.ColumnIndex = 3 And AccountSheetTempDataGridView.CurrentCell.Value.ToString <> "" Then
                Call ShowAccountInfo()
            End If
        Catch ex As Exception
        End Try
        Try
            If AccountSheetTempDataGridView.CurrentCell.ColumnIndex = 9 And AccountSheetTempDataGridView.CurrentCell.Value.ToString <> "" Then
                Call ShowCCInfo()
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Acts only on the marker values listed in the first Case. It reads the journal number from
    ''' column 7 of the current row, fetches MemoText from JournalTable, then shows DialogMemo with
    ''' a title and checkbox state that depend on the marker. Any other value, including the empty
    ''' string, does nothing.
    ''' </summary>
    Private Sub ShowMemoText()

        Dim IDjrNo As Integer
        Dim strText As String
        Select Case AccountSheetTempDataGridView.CurrentCell.Value.ToString
            Case "M", "X", "O", "+|", "|-"
                ' Closing and disposing the old memo dialog makes the next reference build a fresh
                ' default instance, so no checkbox state carries over from the previous memo.
                Try
                    DialogMemo.Close()
                    DialogMemo.Dispose()
                Catch ex As Exception
                End Try

                Try
                    If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
                Catch ex As Exception
                End Try
                Try
                    '----------------------------------------------------------------
                    '--- this is the journal number to look for the memo text
                    '----------------------------------------------------------------
                    IDjrNo = AccountSheetTempDataGridView.CurrentRow.Cells(7).Value

                    Dim str3 As Object = "SELECT MemoText FROM JournalTable WHERE JournalDataID = " & IDjrNo
                    '-----------------------------------------------------------------------
                    '----- look for memo text in table Journal
                    '-----------------------------------------------------------------------
                    OleDbCommand1.CommandText = str3
                    ' ExecuteScalar returns the first column of the first row. If no journal row
                    ' matches, the memo box gets no text.
                    strText = OleDbCommand1.ExecuteScalar
                    '------------------------------------------------------------------------
                    '--- if there is a text show it in the dialog box by new form
                    '------------------------------------------------------------------------
                    Select Case FORM_MAIN.CurrentLanguage

                        Case "en"
                            DialogMemo.Text = "Memo attached to transaction " & IDjrNo
                        Case "de", "de-DE"
                            DialogMemo.Text = "Memo zu Buchung Nr. " & IDjrNo
                        Case Else
                            DialogMemo.Text = "Memo attached to transaction " & IDjrNo
                    End Select
                    DialogMemo.RichTextBoxMemoAccount.Text = strText
                    ' The connection is closed before the dialog is shown. The Close in Finally
                    ' then runs on a closed connection, which does nothing.
                    OleDbConnection1.Close()
                    DialogMemo.Show()
                    '-----------------------------------------------------------------------------------------------
                    '----- set wether the Memo is general text, text to show if account an amount is receivable
                    '----- or text to be assigned to an account as an amount pay able
                    '-----------------------------------------------------------------------------------------------
                    Dim ShowMemotype As String = AccountSheetTempDataGridView.CurrentRow.Cells(2).Value.ToString
                    ' The marker is read again from column 2 of the current row. That is the same
                    ' cell that was clicked, because ShowMemoText is only called for column 2. The
                    ' checkboxes are set after Show, so the user sees them change. "M" matches no
                    ' Case here and leaves the new dialog's defaults.
                    Select Case ShowMemotype
                        Case "O"
                            DialogMemo.CheckBoxGeneral.Checked = True
                        Case "+|"
                            DialogMemo.CheckBoxReceivable.Checked = True
                        Case "|-"
                            DialogMemo.CheckBoxPayable.Checked = True
                        ' For "X" all three boxes are cleared and disabled, so the memo type
                        ' cannot be changed from this dialog.
                        Case "X"
                            DialogMemo.CheckBoxGeneral.Checked = False
                            DialogMemo.CheckBoxReceivable.Checked = False
                            DialogMemo.CheckBoxPayable.Checked = False

                            DialogMemo.CheckBoxGeneral.Enabled = False
                            DialogMemo.CheckBoxReceivable.Enabled = False
                            DialogMemo.CheckBoxPayable.Enabled = False
                    End Select

                Catch ex As Exception
                Finally
                    OleDbConnection1.Close()
                End Try

            Case String.Empty
        End Select
    End Sub
    ''' <summary>
    ''' Looks up the counter account in column 3 of the current row in ModuleDataSets.dsChart3 table
    ''' "ChartTable3". That table's field 0 is compared as the number, and fields 1 and 2 are shown
    ''' as the name and class. If no row matches, the dialog still opens with an empty name and
    ''' class.
    ''' </summary>
    Private Sub ShowAccountInfo()
        Try
            DialogShowAccountInfo.Close()
            DialogShowAccountInfo.Dispose()
        Catch ex As Exception
        End Try

        Dim strAccountNo As String = String.Empty
        Dim strName As String = String.Empty
        Dim strClassNo As String = String.Empty
        Dim j As Integer

        ' The column is checked again here, so the method does nothing unless the current cell is
        ' column 3, whoever calls it.
        j = AccountSheetTempDataGridView.CurrentCell.ColumnIndex
        Select Case j
            Case 3
                strAccountNo = AccountSheetTempDataGridView.CurrentRow.Cells(3).Value.ToString
                '------------------------------------------------------------------------------------------------
                '----- get the name and class of the counter account
                '----- Show Account Info if the CounterAccount value is different from Empty
                '------------------------------------------------------------------------------------------------
                If strAccountNo = String.Empty Then Exit Sub
                Dim tbl3 As DataTable = ModuleDataSets.dsChart3.Tables("ChartTable3")
                Dim dr3 As DataRow
                Dim tempAccountNo As String = String.Empty
                Dim tempName As String = String.Empty
                Dim tempClass As String = String.Empty
                ' A linear scan that stops at the first exact string match. For example, "1000"
                ' does not match "1000 ", because no trimming happens.
                For Each dr3 In tbl3.Rows
                    tempAccountNo = dr3(0).ToString
                    If tempAccountNo = strAccountNo Then
                        tempName = dr3(1).ToString
                        tempClass = dr3(2).ToString
                        Exit For
                    End If

                Next dr3

                ' The English captions apply to "en", "en-US" and any unlisted code. Only "de" and
                ' "de-DE" get German labels.
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        DialogShowAccountInfo.LabelAccountName.Text = "Name:  " & tempName
                        DialogShowAccountInfo.LabelAccountClass.Text = "Class:  " & tempClass
                        DialogShowAccountInfo.Text = "Account: " & strAccountNo
                    Case "de", "de-DE"
                        DialogShowAccountInfo.LabelAccountName.Text = "Name:  " & tempName
                        DialogShowAccountInfo.LabelAccountClass.Text = "Kontoklasse:  " & tempClass
                        DialogShowAccountInfo.Text = "Konto: " & strAccountNo
                    Case Else
                        DialogShowAccountInfo.LabelAccountName.Text = "Name:  " & tempName
                        DialogShowAccountInfo.LabelAccountClass.Text = "Class:  " & tempClass
                        DialogShowAccountInfo.Text = "Account: " & strAccountNo
                End Select
                DialogShowAccountInfo.Show()

        End Select
    End Sub
    ''' <summary>
    ''' Same pattern as ShowAccountInfo, but for column 9. It compares field 1 of dsCostCenter table
    ''' "Table1" and shows field 2 as the name and field 5 as the status.
    ''' </summary>
    Private Sub ShowCCInfo()

        Try
            DialogShowCCInfo.Close()
            DialogShowCCInfo.Dispose()
        Catch ex As Exception
        End Try

        Dim strCCNo As String = String.Empty
        Dim strName As String = String.Empty
        Dim strStatus As String = String.Empty
        Dim j As Integer

        j = AccountSheetTempDataGridView.CurrentCell.ColumnIndex
        ' Only a current cell in column 9 leads to a lookup. An empty cost-center value exits
        ' before the dialog is touched.
        Select Case j
            Case 9
                strCCNo = AccountSheetTempDataGridView.CurrentRow.Cells(9).Value.ToString
                '------------------------------------------------------------------------------------------------
                '----- get the name and status of the cost center
                '----- Show cost center info if the cost center value is different from Empty
                '------------------------------------------------------------------------------------------------
                If strCCNo = String.Empty Then Exit Sub
                Dim tblCC As DataTable = ModuleDataSets.dsCostCenter.Tables("Table1")
                Dim drCC As DataRow
                Dim tempAccountNo As String = String.Empty
                Dim tempName As String = String.Empty
                Dim tempStatus As String = String.Empty
                For Each drCC In tblCC.Rows
                    tempAccountNo = drCC(1).ToString
                    If tempAccountNo = strCCNo Then
                        tempName = drCC(2).ToString
                        tempStatus = drCC(5).ToString
                        Exit For
                    End If

                Next drCC

                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        DialogShowCCInfo.LabelCCName.Text = "Name:  " & tempName
                        DialogShowCCInfo.LabelStatus.Text = "Status:  " & tempStatus
                        DialogShowCCInfo.Text = "Cost Center: " & strCCNo
                    Case "de", "de-DE"
                        DialogShowCCInfo.LabelCCName.Text = "Name:  " & tempName
                        DialogShowCCInfo.LabelStatus.Text = "Status:  " & tempStatus
                        DialogShowCCInfo.Text = "Kostenstelle: " & strCCNo
                    Case Else
                        DialogShowCCInfo.LabelCCName.Text = "Name:  " & tempName
                        DialogShowCCInfo.LabelStatus.Text = "Status:  " & tempStatus
                        DialogShowCCInfo.Text = "Cost Center: " & strCCNo
                End Select
                DialogShowCCInfo.Show()

        End Select
    End Sub
    ''' <summary>
    ''' Closes and disposes this form, then triggers the report button on DialogSelectAccountToView.
    ''' It then brings FormRDLAccount forward, focuses its viewer and makes it TopMost. The
    ''' statements after Dispose still run, because the method keeps going.
    ''' </summary>
    Private Sub ReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Close()
        Me.Dispose()
        DialogSelectAccountToView.ButtonRDLReport.PerformClick()
        FORM_MAIN.SendToBack()
        FormRDLAccount.Show()
        FormRDLAccount.Select()
        FormRDLAccount.RdlViewerAccount.Focus()
        FormRDLAccount.TopMost = True

    End Sub
    '--------------------------------------------------------------------------------------------
    ' this part inculds the code for search-function
    '--------------------------------------------------------------------------------------------
    Private Sub ToolStripButtonSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSearch.Click
        '-----------------------------------------------------------------------------------------
        '-----set default value for SearchValue if string is not found
        '-----------------------------------------------------------------------------------------
        Dim SearchValue As Integer = -1
        AccountSheetTempDataGridView.ClearSelection() ' .NET clears the row selection when SelectionMode changes below; Mono keeps it

        ' All three branches run the same logic and differ only in captions. The button caption is
        ' the state: the search caption means the next click searches, and any other caption means
        ' it cancels. "en-US" falls to Case Else, which uses the English captions.
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"

                '-------------------------------------------------------------------------------------------------
                '--- the upper code is to decide if we will open (cancel) or close (search) the datagridview
                '-------------------------------------------------------------------------------------------------

                If ButtonSearch.Text = "Search" Then
                    '-----------------------------------------------------
                    '--- code for search =BEGIN
                    '-----------------------------------------------------
                    If TextBoxSearchString.Text.ToString <> "" Then
                        '-------------------------------------------------------------------------------------------------
                        ' set the datagridview for search
                        '-------------------------------------------------------------------------------------------------
                        AccountSheetTempDataGridView.SelectionMode = DataGridViewSelectionMode.CellSelect
                        ' Cell selection with multi-select lets every matching cell be highlighted
                        ' on its own, rather than whole rows.
                        AccountSheetTempDataGridView.MultiSelect = True
                        '-------------------------------------------------------------------------------------------------
                        '-------------------------------------------------------------------------------------------------
                        '-----  now do a loop to check the content of all SearchColumns(i) if this likes the textbox text
                        '-------------------------------------------------------------------------------------------------
                        '-------------------------------------------------------------------------------------------------
                        For Each drv As DataGridViewRow In Me.AccountSheetTempDataGridView.Rows

                            For Each dgv As DataGridViewCell In drv.Cells

                                Try
                                    ' Both sides are lowercased and wrapped in * for a Like match.
                                    ' For example, "rent" matches "Office Rent". Like treats ?, #
                                    ' and [ in the typed text as pattern characters, so "1#"
                                    ' matches "15". A Nothing value throws and is skipped by the
                                    ' Catch. Every cell in each row is tested, whether or not its
                                    ' column is visible.
                                    If dgv.Value.ToString.ToLower Like "*" _
                                        & Me.TextBoxSearchString.Text.ToString.ToLower _
                                        & "*" Then
                                        dgv.Selected = True
                                        ' SearchValue keeps the index of the first row with any
                                        ' match. Later matches do not change it.
                                        If SearchValue = -1 Then SearchValue = drv.Index
                                    End If
                                Catch ex As Exception
                                End Try

                            Next
                        Next
                        '------- Count the number of cells selected and print to LabelSearchResults.Text-
                        Dim SelectedCellCount As Integer = Me.AccountSheetTempDataGridView.SelectedCells.Count
                        ' One match gives the singular label, for example "1 Result". Zero or more
                        ' than one gives the plural, for example "0 Results" or "7 Results".
                        If SelectedCellCount = 1 Then
                            LabelSearchResults.Text = SelectedCellCount & " Result"
                        ElseIf SelectedCellCount > 1 Or SelectedCellCount = 0 Then
                            LabelSearchResults.Text = SelectedCellCount & " Results"
                        End If
                    End If
                    ' The caption switches to Cancel even when the search text was empty, so the
                    ' next click resets instead of searching.
                    ButtonSearch.Text = "Cancel"
                Else
                    '------------------------------------------------------------------------------------------------------------------
                    '-----code for Cancel (close Search) = BEGIN
                    '------------------------------------------------------------------------------------------------------------------
                    '-----reset the datagridview to fullrowselect and multiselect is false (default) again
                    '------------------------------------------------------------------------------------------------------------------

                    ButtonSearch.Text = "Search"
                    ' Clearing the text raises TextChanged, which sets the same caption again.
                    TextBoxSearchString.Text = ""
                    LabelSearchResults.Text = ""
                    TextBoxSearchString.Focus()

                    ' Restores row selection, the mode ButtonStorno and the row-click handlers
                    ' use.
                    AccountSheetTempDataGridView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    AccountSheetTempDataGridView.MultiSelect = False
                    '------------------------------------------------------------------------------------------------------------------
                    '------------------------------------------------------------------------------------------------------------------
                    '-----code for Cancel (close Search) = END
                    '------------------------------------------------------------------------------------------------------------------
                    '------------------------------------------------------------------------------------------------------------------

                End If
            ' The German branch uses "Suchen" as the search caption and "Löschen" as the cancel
            ' caption.
            Case "de", "de-DE"

                '-------------------------------------------------------------------------------------------------
                '--- the upper code is to decide if we will open (cancel) or close (search) the datagridview
                '-------------------------------------------------------------------------------------------------


                If ButtonSearch.Text = "Suchen" Then
                    '-----------------------------------------------------
                    '--- code for search =BEGIN
                    '-----------------------------------------------------
                    If TextBoxSearchString.Text.ToString <> "" Then
                        '-------------------------------------------------------------------------------------------------
                        ' set the datagridview for search
                        '-------------------------------------------------------------------------------------------------
                        AccountSheetTempDataGridView.SelectionMode = DataGridViewSelectionMode.CellSelect
                        AccountSheetTempDataGridView.MultiSelect = True
                        '-------------------------------------------------------------------------------------------------
                        '-------------------------------------------------------------------------------------------------
                        '-----  now do a loop to check the content of all SearchColumns(i) if this likes the textbox text
                        '-------------------------------------------------------------------------------------------------
                        '-------------------------------------------------------------------------------------------------
                        For Each drv As DataGridViewRow In Me.AccountSheetTempDataGridView.Rows

                            For Each dgv As DataGridViewCell In drv.Cells

                                Try

                                    '-------------------------------------------------------------------------------------------------
                                    '--- script that tests the datagridview cells of each row for existent searchstring -
                                    '-------------------------------------------------------------------------------------------------
                                    If dgv.Value.ToString.ToLower Like "*" _
                                        & Me.TextBoxSearchString.Text.ToString.ToLower _
                                        & "*" Then
                                        dgv.Selected = True
                                        '-------------------------------------------------------------------------------------------------
                                        '--- adds the index of the first row containig the searchstring to the adsearchvalue
                                        '--- The scrollcursor will goto this row
                                        '-------------------------------------------------------------------------------------------------
                                        If SearchValue = -1 Then SearchValue = drv.Index

                                    End If
                                Catch ex As Exception
                                End Try

                            Next
                        Next
                        '------- Count the number of cells selected and print to LabelSearchResults.Text-
                        Dim SelectedCellCount As Integer = Me.AccountSheetTempDataGridView.SelectedCells.Count
                        If SelectedCellCount = 1 Then
                            LabelSearchResults.Text = SelectedCellCount & " Ergebnis"
                        ElseIf SelectedCellCount > 1 Or SelectedCellCount = 0 Then
                            LabelSearchResults.Text = SelectedCellCount & " Ergebnisse"
                        End If
                    End If
                    ' "Löschen" is the German cancel state. Any caption other than "Suchen" makes
                    ' the next click reset.
                    ButtonSearch.Text = "Löschen"
                Else
                    '------------------------------------------------------------------------------------------------------------------
                    '-----code for Cancel (close Search) = BEGIN
                    '------------------------------------------------------------------------------------------------------------------
                    '-----reset the datagridview to fullrowselect and multiselect is false (default) again
                    '------------------------------------------------------------------------------------------------------------------

                    ButtonSearch.Text = "Suchen"
                    TextBoxSearchString.Text = ""
                    LabelSearchResults.Text = ""
                    TextBoxSearchString.Focus()

                    AccountSheetTempDataGridView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    AccountSheetTempDataGridView.MultiSelect = False
                    '------------------------------------------------------------------------------------------------------------------
                    '------------------------------------------------------------------------------------------------------------------
                    '-----code for Cancel (close Search) = END
                    '------------------------------------------------------------------------------------------------------------------
                    '------------------------------------------------------------------------------------------------------------------

                End If
            ' Codes not listed, including "en-US", use the English captions here.
            Case Else
                '-------------------------------------------------------------------------------------------------
                '--- the upper code is to decide if we will open (cancel) or close (search) the datagridview
                '-------------------------------------------------------------------------------------------------

                If ButtonSearch.Text = "Search" Then

                    ' An empty search string skips the scan. SearchValue then stays -1 and nothing
                    ' scrolls.
                    If TextBoxSearchString.Text.ToString <> "" Then
                        '-------------------------------------------------------------------------------------------------
                        ' set the datagridview for search
                        '-------------------------------------------------------------------------------------------------
                        AccountSheetTempDataGridView.SelectionMode = DataGridViewSelectionMode.CellSelect
                        AccountSheetTempDataGridView.MultiSelect = True
                        '-------------------------------------------------------------------------------------------------
                        '-------------------------------------------------------------------------------------------------
                        '-----  now do a loop to check the content of all SearchColumns(i) if this likes the textbox text
                        '-------------------------------------------------------------------------------------------------
                        '-------------------------------------------------------------------------------------------------
                        For Each drv As DataGridViewRow In Me.AccountSheetTempDataGridView.Rows

                            For Each dgv As DataGridViewCell In drv.Cells

                                Try
                                    If dgv.Value.ToString.ToLower Like "*" _
                                        & Me.TextBoxSearchString.Text.ToString.ToLower _
                                        & "*" Then
                                        dgv.Selected = True
                                        If SearchValue = -1 Then SearchValue = drv.Index
                                    End If
                                Catch ex As Exception
                                End Try

                            Next
                        Next
                        '------- Count the number of cells selected and print to LabelSearchResults.Text-
                        Dim SelectedCellCount As Integer = Me.AccountSheetTempDataGridView.SelectedCells.Count
                        If SelectedCellCount = 1 Then
                            LabelSearchResults.Text = SelectedCellCount & " Result"
                        ElseIf SelectedCellCount > 1 Or SelectedCellCount = 0 Then
                            LabelSearchResults.Text = SelectedCellCount & " Results"
                        End If
                    End If
                    ButtonSearch.Text = "Cancel"
                Else
                    '-----reset the datagridview to fullrowselect and multiselect is false (default) again
                    ButtonSearch.Text = "Search"
                    TextBoxSearchString.Text = ""
                    LabelSearchResults.Text = ""
                    TextBoxSearchString.Focus()

                    AccountSheetTempDataGridView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    AccountSheetTempDataGridView.MultiSelect = False
                End If
        End Select

        '------------------------------------------------------------------------------
        'if now alement is selected and the searvh button is clicked than
        '- the SearchVlaue is no more -1 and the scrollbar will go to the first row
        '     where the charstring is found
        '------------------------------------------------------------------------------
        If SearchValue > -1 Then

            Try
                ' One row above the first match is scrolled to the top, so a match in row 5 puts
                ' row 4 first. A match in row 0 puts row 0 first.
                AccountSheetTempDataGridView.FirstDisplayedScrollingRowIndex = Math.Max(SearchValue - 1, 0)

            Catch ex As Exception
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Clicking into the box re-arms the search caption, so the next button click searches rather
    ''' than cancels. This list accepts "en-EN", while TextChanged below does not. Both end up with
    ''' "Search" for English.
    ''' </summary>
    Private Sub TextBoxSearchString_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxSearchString.Click

        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                ButtonSearch.Text = "Search"
            Case "de", "de-DE"
                ButtonSearch.Text = "Suchen"
            Case Else
                ButtonSearch.Text = "Search"
        End Select

    End Sub
    ''' <summary>
    ''' Enter clicks the search button. For example, typing "rent" and pressing Enter searches, and
    ''' pressing Enter again without editing cancels and clears the search.
    ''' </summary>
    Private Sub TextBoxSearchString_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxSearchString.KeyDown

        If e.KeyCode = Keys.Enter Then
            ButtonSearch.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Any edit re-arms the button for a new search without resetting the selection mode. Only the
    ''' exact codes "en", "de" and "de-DE" match here; any other code gets "Search".
    ''' </summary>
    Private Sub TextBoxSearchString_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxSearchString.TextChanged
        '-----------------------------------------------------------------
        'set code to check what language we have been using
        '-----------------------------------------------------------------

        Select Case FORM_MAIN.CurrentLanguage
            Case "en"
                ButtonSearch.Text = "Search"
            Case "de", "de-DE"
                ButtonSearch.Text = "Suchen"
            Case Else
                ButtonSearch.Text = "Search"
        End Select
    End Sub
    ''' <summary>
    ''' Closes an open account-info dialog, then stores column 7 of the clicked row in LabelNumber.
    ''' ButtonStorno_Click compares that stored number with the current row before it reverses
    ''' anything.
    ''' </summary>
    Private Sub AccountSheetTempDataGridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountSheetTempDataGridView.Click
        '------ if dialogshowaccountinfo is not closed after a double click to show info about a
        '------ counter account  it will be closed if a new transaction row ist clicked
        Try
            DialogShowAccountInfo.Close()
            DialogShowAccountInfo.Dispose()
        Catch ex As Exception
        End Try

        Try
            LabelNumber.Text = AccountSheetTempDataGridView.CurrentRow.Cells(7).Value.ToString
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Escape closes the form, which goes through FormClosing and saves the column widths.
    ''' </summary>
    Private Sub AccountSheetTempDataGridView_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles AccountSheetTempDataGridView.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub

    Public Sub New()

        ' The UI culture is set before InitializeComponent, so the designer resources load for
        ' FORM_MAIN.CurrentLanguage. A code that CultureInfo does not recognize makes this
        ' constructor throw.
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(FORM_MAIN.CurrentLanguage)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        TextBoxSearchString.TextBox.MinimumSize = New Size(120, 0)  ' Mono sizes an empty tool strip text box to zero width
    End Sub
    ''' <summary>
    ''' Closing goes through FormClosing, so the column widths are saved here too.
    ''' </summary>
    Private Sub ToolStripButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonClose.Click

        Me.Close()

    End Sub
    ''' <summary>
    ''' Checks run in a fixed order: a current row exists, the marker is not "X", the marker is not
    ''' "-", and LabelNumber matches the row. Then the journal Tag is read. Tag "3CD" opens
    ''' DialogStorno. Any other Tag opens it only when LicensedVersion is "SE"; otherwise the S3
    ''' message is shown.
    ''' </summary>
    Private Sub ButtonStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStorno.Click
        Dim AccType As String
        Dim S1 As String = String.Empty
        Dim S2 As String = String.Empty
        Dim S3 As String = String.Empty
        Dim S4 As String = String.Empty

        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                S1 = "This transaction has been reversed or is a reversal transaction." & ControlChars.Lf &
                        "It is not possible to reverse such a transaction a second time!"
                S2 = "Please select a transaction to reverse!"
                S3 = "Automatic entries made by the system should not be reversed!"
                S4 = "This transaction has been deleted." & ControlChars.Lf &
                        "Close and reopen this window to update the account sheet view."

            Case "de", "de-DE"
                S1 = "Diese Buchung wurde bereits storniert oder ist eine Stornobuchung." & ControlChars.Lf &
                "Es ist nicht möglich, diese Buchung nochmals zu stornieren!"
                S2 = "Wählen Sie eine Buchung, die storniert werden soll!"
                S3 = "Buchungen, die durch das System automatisch erstellt wurden, sollten nicht storniert werden!"
                S4 = "Diese Buchung ist bereits gelöscht." & ControlChars.Lf &
                        "Schließen und öffnen Sie die Kontoansicht, um die Anzeige zu aktualisieren."

            Case Else
                S1 = "This transaction has been reversed or is a reversal transaction." & ControlChars.Lf &
                "It is not possible to reverse such a transaction a second time!"
                S2 = "Please select a transaction to reverse!"
                S3 = "Automatic entries made by the system should not be reversed!"
                S4 = "This transaction has been deleted." & ControlChars.Lf &
                        "Close and reopen this window to update the account sheet view."
        End Select

        '----------------------------------------------------------------
        ' set variable to check if the sheet entrie can begin storned
        ' get Journal-ID, account type and Date of Transaction
        '----------------------------------------------------------------
        If AccountSheetTempDataGridView.CurrentRow Is Nothing Then
            MsgBox(S2, MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Column 2 holds the marker that ShowMemoText also reads. "X" and "-" stop here with their
        ' own messages.
        Dim ReasonField As String = AccountSheetTempDataGridView.CurrentRow.Cells(2).Value.ToString
        If ReasonField = "X" Then
            MsgBox(S1, MsgBoxStyle.Information)
            Exit Sub
        End If
        If ReasonField = "-" Then
            MsgBox(S4, MsgBoxStyle.Information)
            Exit Sub
        End If
        ' LabelNumber holds the JournalDataID of the row last clicked. It is empty after Load
        ' because the selection is cleared there, and a click sets it. It must match the current
        ' row, which DialogStorno reverses.
        If LabelNumber.Text = String.Empty OrElse LabelNumber.Text <> Convert.ToString(AccountSheetTempDataGridView.CurrentRow.Cells(7).Value) Then
            MsgBox(S2, MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim ID As String = String.Empty
        ' OLE DB matches parameters by position at each ?, so the name given in AddWithValue is
        ' only a label.
        Dim str As String = "SELECT Tag FROM JournalTable WHERE JournalDataID = ?"
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            OleDbCommand1.CommandText = str
            OleDbCommand1.Parameters.Clear()
            ' CInt is applied to LabelNumber, which the check above has already matched against
            ' column 7 of the current row.
            OleDbCommand1.Parameters.AddWithValue("@JournalDataID", CInt(LabelNumber.Text))
            ' If the query throws, ID stays empty. That empty Tag then goes down the Case Else
            ' path.
            ID = OleDbCommand1.ExecuteScalar

        Catch ex As Exception
            MsgBox(ex.Message)

        Finally
            ' Clearing the parameters in Finally keeps this lookup's parameter off later uses of
            ' the shared OleDbCommand1, such as the memo query.
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
        End Try
        AccType = ID

        ' Only the literal Tag "3CD" goes straight to the reversal dialog. Every other value,
        ' including an empty one, depends on LicensedVersion.
        Select Case AccType

            Case "3CD"
                '--------------------------------------
                'only income and expences can be reversed
                Try
                    ' Disposing first makes ShowDialog open a fresh default instance instead of a
                    ' reused one.
                    DialogStorno.Dispose()
                Catch ex As Exception
                End Try
                ' The sender name is set on FormJournal before the modal dialog opens. The Case
                ' Else branch sets the same value.
                FormJournal.StornoSender = "DialogAccountSheet"
                Try
                    DialogStorno.ShowDialog()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Case Else
                Select Case LicensedVersion
                    Case "SE"
                        Try
                            DialogStorno.Dispose()
                        Catch ex As Exception
                        End Try
                        FormJournal.StornoSender = "DialogAccountSheet"
                        Try
                            DialogStorno.ShowDialog()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    Case Else
                        MsgBox(S3, MsgBoxStyle.Information)
                        Exit Sub
                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Toggles the cost-center column. The first visible row is saved before the toggle and
    ''' restored afterwards, so the same rows stay on screen. If reading the index fails,
    ''' FirstScrollingIndex keeps its default of 0.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click


        Dim FirstScrollingIndex As Integer
        Try
            FirstScrollingIndex = AccountSheetTempDataGridView.FirstDisplayedScrollingRowIndex
        Catch ex As Exception
        End Try
        Select Case AccountSheetTempDataGridView.Columns("CCenterDataGridViewTextBoxColumn").Visible
            Case False
                AccountSheetTempDataGridView.Columns("CCenterDataGridViewTextBoxColumn").Visible = True
                AccountSheetTempDataGridView.ScrollBars = ScrollBars.Both
                ' With the cost-center column shown and horizontal scrolling on, column 1 is
                ' scrolled to the left edge. Hiding the column puts column 0 back at the left.
                AccountSheetTempDataGridView.FirstDisplayedScrollingColumnIndex = 1
                ' LabelColumnWidth is shown only while the cost-center column is hidden, so the
                ' fixed-width reset runs only in that layout.
                LabelColumnWidth.Visible = False
            Case True
                AccountSheetTempDataGridView.Columns("CCenterDataGridViewTextBoxColumn").Visible = False
                AccountSheetTempDataGridView.ScrollBars = ScrollBars.Vertical
                AccountSheetTempDataGridView.FirstDisplayedScrollingColumnIndex = 0
                LabelColumnWidth.Visible = True

        End Select

        Try
            AccountSheetTempDataGridView.FirstDisplayedScrollingRowIndex = FirstScrollingIndex
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' True while the mouse pointer is over the grid. The grid's MouseEnter and MouseLeave handlers
    ''' keep it up to date, and the form's wheel handler reads it.
    ''' </summary>
    Dim DGVMouseEntered As Boolean = False
    ''' <summary>
    ''' Scrolls three rows per wheel notch, only while the pointer is over the grid. For example,
    ''' from first row 10 a wheel-up gives 7. From row 1, the target -2 throws and the Catch sets
    ''' row 0. Scrolling down past the last row throws and is ignored.
    ''' </summary>
    Private Sub DialogAccountSheet_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel


        Try
            If DGVMouseEntered = True Then
                If e.Delta > 0 Then
                    Try
                        AccountSheetTempDataGridView.FirstDisplayedScrollingRowIndex = AccountSheetTempDataGridView.FirstDisplayedScrollingRowIndex - 3
                    Catch ex As Exception
                        AccountSheetTempDataGridView.FirstDisplayedScrollingRowIndex = 0
                    End Try

                End If

                If e.Delta < 0 Then
                    Try
                        AccountSheetTempDataGridView.FirstDisplayedScrollingRowIndex = AccountSheetTempDataGridView.FirstDisplayedScrollingRowIndex + 3
                    Catch ex As Exception
                    End Try
                End If
            End If

        Catch ex As Exception
        End Try

    End Sub
    Private Sub AccountSheetTempDataGridView_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountSheetTempDataGridView.MouseEnter
        DGVMouseEntered = True
    End Sub
    Private Sub AccountSheetTempDataGridView_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountSheetTempDataGridView.MouseLeave
        DGVMouseEntered = False
    End Sub

    ''' <summary>
    ''' The chosen colour is stored in My.Settings and applied at once. Load reads the same setting.
    ''' </summary>
    Private Sub ToolStripButtonColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonColor.Click
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            My.Settings.DGVAccColor = ColorDialog1.Color
            AccountSheetTempDataGridView.AlternatingRowsDefaultCellStyle.BackColor = My.Settings.DGVAccColor
        End If
    End Sub
    ''' <summary>
    ''' A double-click on an empty column 2 cell opens a blank DialogMemo, titled with the journal
    ''' number from column 7, and sets the same requestor value as CellClick.
    ''' </summary>
    Private Sub AccountSheetTempDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles AccountSheetTempDataGridView.CellDoubleClick
        If AccountSheetTempDataGridView.CurrentCell.ColumnIndex = 2 And AccountSheetTempDataGridView.CurrentCell.Value.ToString = "" Then
            Try
                DialogMemo.Close()
                DialogMemo.Dispose()
            Catch ex As Exception
            End Try
            Try
                Dim no As Integer = AccountSheetTempDataGridView.CurrentRow.Cells(7).Value
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        DialogMemo.Text = "Memo attached to transaction " & no

                    Case "de", "de-DE"
                        DialogMemo.Text = "Memo zu Buchung Nr. " & no
                    Case Else
                        DialogMemo.Text = "Memo attached to transaction " & no
                End Select

                FORM_MAIN.MemoRequestor = "AccountSheet"
                DialogMemo.Show()

            Catch ex As Exception
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Auditor mode only disables the reversal button. Every view, search and info action stays
    ''' available.
    ''' </summary>
    Private Sub SetAuditorMode()
        '-----------------------------------------------------------------------------------------------------------
        ButtonStorno.Enabled = False

    End Sub
    ''' <summary>
    ''' Resets the columns to fixed widths. Description is switched to Fill and then back to None,
    ''' so it keeps whatever width filled the space at that moment. For example, with the
    ''' cost-center column hidden, the other widths add up to 640, so on a grid 900 wide Description
    ''' takes about 260, less the row header and scrollbar.
    ''' </summary>
    Private Sub LabelColumnWidth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelColumnWidth.Click
        Try
            Me.TransDateDataGridViewTextBoxColumn.Width = 80
            Me.DescriptionDataGridViewTextBoxColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.MemorandumDataGridViewTextBoxColumn.Width = 30
            Me.CounterAccDataGridViewTextBoxColumn.Width = 90
            Me.DebitDataGridViewTextBoxColumn.Width = 100
            Me.CreditDataGridViewTextBoxColumn.Width = 100
            Me.BalanceDataGridViewTextBoxColumn.Width = 100
            Me.JournalDataIDDataGridViewTextBoxColumn.Width = 50
            Me.VoucherDataGridViewTextBoxColumn.Width = 90
            Me.CCenterDataGridViewTextBoxColumn.Width = 88

            ' Turning off autosizing for the whole grid and then for Description freezes the
            ' computed widths, so later resizing or the next width save records fixed values.
            AccountSheetTempDataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            Me.DescriptionDataGridViewTextBoxColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        Catch ex As Exception
        End Try

    End Sub
End Class
