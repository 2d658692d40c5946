''' <summary>
''' Lets the user pick an account from the chart of accounts for a transaction being entered on
''' FormTransactions. Category buttons and menu items each fill the bound table through their own
''' TableChartAccountsTableAdapter query. Each also sets the checked button, a title in the current
''' language and the indents of the account names. Clicking a level-3 row sends its number and name
''' to the debit or credit side of FormTransactions, chosen by the shared flags DATBF and CATBF, and
''' rejects equal accounts. It then copies the pick to DialogSelectAccountToView and closes. Row
''' colours come from per-cell formatting, and the mouse wheel scrolls the grid three rows at a time
''' while the pointer is over it.
''' </summary>
Public Class FormSelectAccountTrans
    ''' <summary>
    ''' Connection string taken from Module1_DBInfo; it is read again in Load and then given to the
    ''' table adapter.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW()
    ''' <summary>
    ''' True only while the pointer is over the grid: MouseEnter sets it, MouseLeave clears it, and
    ''' the form's MouseWheel handler ignores the wheel whenever it is False.
    ''' </summary>
    Dim DGVMouseEntered As Boolean = False
#Region "Sub Form_ChartAccountsDisplay_Load(ByVal sender"
    Private Sub Form_ChartAccountsDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim defaultloc As New System.Drawing.Point(0, 0)
        ' A location of (0,0) is treated as "no position set", so only then is the form centred;
        ' any other location is kept as it is.
        If Me.Location = defaultloc Then 'default value for location
            Me.CenterToScreen() 'so center form
        End If

        strConnPW = Module1_DBInfo.strConnPW()
        ' "en"/"en-US" and any language not listed get the English title, "de"/"de-DE" the German
        ' one; every title switch in this form follows this pattern.
        Select Case FORM_MAIN.CurrentLanguage 'select language
            Case "en", "en-US"

                Me.Text = "Select Account Class..."
            Case "de", "de-DE"

                Me.Text = "Kontoart wählen..."
            Case Else

                Me.Text = "Select Account Class..."
        End Select

        ' The grid stays hidden until a category handler has filled it, so an empty grid is never
        ' shown.
        TableChartAccountsDataGridView.Visible = False
        ' The adapter gets its connection string here, before any FillBy call in the category
        ' handlers needs it.
        Me.TableChartAccountsTableAdapter.Connection.ConnectionString = strConnPW
    End Sub
#End Region
#Region "Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles"
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close() 'close form
    End Sub
#End Region
#Region "Sub TableChartAccountsDataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles"
    Private Sub TableChartAccountsDataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TableChartAccountsDataGridView.CellClick
        ' A negative RowIndex is the column header row, which holds no account, so a header click
        ' does nothing.
        If e.RowIndex < 0 Then Exit Sub
        SelectAccount() 'select account
    End Sub
#End Region
#Region "Sub SelectAccount()"
    ''' <summary>
    ''' Hands the account in the grid's current row to FormTransactions and to
    ''' DialogSelectAccountToView, then closes this form and moves focus on FormTransactions to the
    ''' next field still missing.
    ''' </summary>
    Private Sub SelectAccount()
        ' notFCT is never changed, so the later "Case notFCT" acts as "Case True" for
        ' FCAmountTextBox.Visible.
        Dim notFCT As Boolean = True
        Try
            ' Cells(4) is bound to AccountLevel, following the designer column order. Only level 3
            ' rows do anything; levels 1 and 2 are ignored. Without a CurrentRow nothing happens;
            ' any exception ends in the Catch, which shows the error message.
            If TableChartAccountsDataGridView.CurrentRow Is Nothing Then Exit Sub
            ' The cell value is compared with the Integer 3 under Visual Basic's conversion rules,
            ' so both a numeric 3 and the text "3" match.
            Select Case TableChartAccountsDataGridView.CurrentRow.Cells(4).Value
                Case 3 'only select accounts that have 3 as AccountType (6-digits)
                    Dim AccountNumber, AccountName As String
                    ' Cells(2) is used as the account number and Cells(3) as the account name; a
                    ' cell whose Value is Nothing makes ToString throw, which ends in the Catch
                    ' below.
                    AccountNumber = TableChartAccountsDataGridView.CurrentRow.Cells(2).Value.ToString
                    AccountName = TableChartAccountsDataGridView.CurrentRow.Cells(3).Value.ToString
                    'matters from where this form is called
                    If DATBF = True Then 'called by debit account textbox
                        FormTransactions.DebitAccountTextBox.Text = AccountNumber
                        If FormTransactions.AccountsEqual = True Then 'check if debitaccount and creditaccount are not equal
                            Select Case FORM_MAIN.CurrentLanguage 'if so show waring
                                Case "en", "en-US"
                                    MsgBox("The accounts must not be equal!", MsgBoxStyle.Exclamation)
                                Case "de", "de-DE"
                                    MsgBox("Die beiden Konten dürfen nicht ident sein!", MsgBoxStyle.Exclamation)
                                Case Else
                                    MsgBox("The accounts must not be equal!", MsgBoxStyle.Exclamation)
                            End Select
                            ' The debit box is cleared on a match, so the rejected account is not
                            ' left beside an identical credit account.
                            FormTransactions.DebitAccountTextBox.Text = "" 'and reset debit account textbox
                            FormTransactions.DebitAccountTextBox.Focus()
                            ' Returning here skips the flag resets and Me.Close, so this form
                            ' stays open with DATBF still True and the next pick again goes to the
                            ' debit side.
                            Return 'terminate sub
                        End If
                        ' Order on success: show the name, run the FC account check, show the
                        ' balance, then clear DATBF.
                        FormTransactions.LinkLabelDebitAcc.Text = AccountName 'show account name
                        FormTransactions.CheckIfDebitAccountIsFCAccount() 'check if debit account is FC Acc
                        FormTransactions.ShowDebitAccountBalance() 'show balance of account
                        DATBF = False 'reset boolean variable
                    End If
                    ' The two flag blocks are independent; if both flags were True, both sides
                    ' would receive the same account, and the equality check in this block would
                    ' reject the second.
                    If CATBF = True Then 'called by credit account textbox
                        FormTransactions.CreditAccountTextBox.Text = AccountNumber 'see above
                        If FormTransactions.AccountsEqual = True Then
                            Select Case FORM_MAIN.CurrentLanguage
                                Case "en", "en-US"
                                    MsgBox("The accounts must not be equal!", MsgBoxStyle.Exclamation)
                                Case "de", "de-DE"
                                    MsgBox("Die beiden Konten dürfen nicht ident sein!", MsgBoxStyle.Exclamation)
                                Case Else
                                    MsgBox("The accounts must not be equal!", MsgBoxStyle.Exclamation)
                            End Select
                            FormTransactions.CreditAccountTextBox.Text = ""
                            FormTransactions.CreditAccountTextBox.Focus()
                            ' As on the debit side, the form stays open and CATBF stays True.
                            Return
                        End If
                        FormTransactions.LinkLabelCreditAcc.Text = AccountName
                        ' LabelHeader is hidden only on the credit path.
                        FormTransactions.LabelHeader.Visible = False
                        FormTransactions.CheckIfCreditAccountIsFCAccount()
                        FormTransactions.ShowCreditAccountBalance()
                        CATBF = False
                    End If
                    ' Both flags are cleared once more whatever path ran, so neither carries over
                    ' to the next time this form is used.
                    DATBF = False
                    CATBF = False
                    'selectaccount form
                    DialogSelectAccountToView.TextBoxAccountNumber.Text = AccountNumber
                    DialogSelectAccountToView.LabelAccountName.Text = AccountName
                    Me.Close()

                    ' The focus steps below run after this form is closed and target controls on
                    ' FormTransactions.
                    FormTransactions.Refresh()
                    ' A hidden FCAmountTextBox means only the two accounts are required; a visible
                    ' one (Case notFCT, that is True) also requires an FC amount before the cost
                    ' centre gets focus.
                    Select Case FormTransactions.FCAmountTextBox.Visible
                        Case False 'if transaction is not across debit and credit account
                            ' In Visual Basic, Text > "" is True for any non-empty string, so this
                            ' tests that both account boxes are filled.
                            Select Case (FormTransactions.DebitAccountTextBox.Text > "" And FormTransactions.CreditAccountTextBox.Text > "")
                                Case True 'if both debit and credit account are selected 
                                    FormTransactions.CostCenterComboBox.Focus() 'set focus on CostCenterCombobox
                                Case False
                                    ' If both boxes are empty neither If matches and focus is left
                                    ' unchanged.
                                    If (FormTransactions.DebitAccountTextBox.Text > "" And FormTransactions.CreditAccountTextBox.Text = "") Then
                                        FormTransactions.CreditAccountTextBox.Focus() 'set focus to creditaccounttextbox
                                    End If
                                    If (FormTransactions.CreditAccountTextBox.Text > "" And FormTransactions.DebitAccountTextBox.Text = "") Then
                                        FormTransactions.DebitAccountTextBox.Focus() 'set focus to debitaccounttextbox
                                    End If
                            End Select
                        Case notFCT 'if transaction is across debit and credit accounts
                            ' All three fields must be non-empty before focus jumps to the cost
                            ' centre.
                            Select Case (FormTransactions.DebitAccountTextBox.Text > "" And FormTransactions.CreditAccountTextBox.Text > "" And FormTransactions.FCAmountTextBox.Text > "")
                                Case True 'if both debit and credit account and fcamount are selected 
                                    FormTransactions.CostCenterComboBox.Focus() 'set focus to CostCenterCombobox
                                Case False
                                    If (FormTransactions.DebitAccountTextBox.Text > "" And FormTransactions.CreditAccountTextBox.Text = "") Then
                                        FormTransactions.CreditAccountTextBox.Focus() 'set focus to creditaccounttextbox
                                    End If
                                    If (FormTransactions.CreditAccountTextBox.Text > "" And FormTransactions.DebitAccountTextBox.Text = "") Then
                                        FormTransactions.DebitAccountTextBox.Focus() 'set focus to debitaccounttextbox
                                    End If
                                    ' This check runs last, so an empty FC amount wins the focus:
                                    ' debit filled, credit empty, FC amount empty focuses the
                                    ' credit box and then the FC amount box.
                                    If FormTransactions.FCAmountTextBox.Text = "" Then
                                        FormTransactions.FCAmountTextBox.Focus() 'set focus to FCAmounttextbox
                                    End If
                            End Select
                    End Select
            End Select
        Catch ex As Exception
            ' Any exception in the selection, such as a cell whose Value is Nothing, is shown to
            ' the user instead of being raised.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Indents the name column Cells(3) by the level in Cells(4): level 3 by 40 pixels, level 2 by
    ''' 20 and level 1 by none, so the chart reads as a tree. Each category handler calls it after
    ''' its fill so the rows just loaded are indented.
    ''' </summary>
    Private Sub FormatPaddingLeft()
        For Each row As DataGridViewRow In TableChartAccountsDataGridView.Rows
            If row.Cells(4).Value.ToString IsNot "" Then
                Try
                    ' The level text is matched against the Integer cases by Visual Basic
                    ' conversion; a value that cannot convert throws, and the empty Catch skips
                    ' just that row and keeps looping.
                    Select Case row.Cells(4).Value.ToString()


                        Case 3
                            row.Cells(3).Style.Padding = New Padding(40, 0, 0, 0)

                        Case 2
                            row.Cells(3).Style.Padding = New Padding(20, 0, 0, 0)

                        Case 1
                            row.Cells(3).Style.Padding = New Padding(0, 0, 0, 0)

                    End Select
                Catch ex As Exception

                End Try
            End If
        Next
    End Sub
    ''' <summary>
    ''' Raised for each cell as it is formatted; only cells of column DataGridViewTextBoxColumn5
    ''' act. Such a cell colours cells 2, 3, 4 and 6 of its own row by the digits found in its
    ''' value.
    ''' </summary>
    Private Sub TableChartAccountsDataGridView_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles TableChartAccountsDataGridView.CellFormatting

        'White rows for level-3 accounts
        If TableChartAccountsDataGridView.Columns(e.ColumnIndex).Name = "DataGridViewTextBoxColumn5" _
                AndAlso e.RowIndex < TableChartAccountsDataGridView.Rows.Count Then
            ' IndexOf tests whether the digit occurs anywhere in the text, not for equality with
            ' it.
            If e.Value.ToString().IndexOf("3") >= 0 Then
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(2).Style.BackColor = Color.White
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(3).Style.BackColor = Color.White
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(4).Style.BackColor = Color.White
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(6).Style.BackColor = Color.White
            End If

        End If

        'Grey rows for level-2 accounts
        If TableChartAccountsDataGridView.Columns(e.ColumnIndex).Name = "DataGridViewTextBoxColumn5" _
                AndAlso e.RowIndex < TableChartAccountsDataGridView.Rows.Count Then
            ' The three checks run one after another, so when several digits occur the last
            ' matching colour stays: "13" is set white and then light green.
            If e.Value.ToString().IndexOf("2") >= 0 Then
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(2).Style.BackColor = Color.LightGray
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(3).Style.BackColor = Color.LightGray
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(4).Style.BackColor = Color.LightGray
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(6).Style.BackColor = Color.LightGray
            End If

        End If

        'Green rows for level-1 accounts
        If TableChartAccountsDataGridView.Columns(e.ColumnIndex).Name = "DataGridViewTextBoxColumn5" _
                AndAlso e.RowIndex < TableChartAccountsDataGridView.Rows.Count Then
            ' Level 1 rows are light green.
            If e.Value.ToString().IndexOf("1") >= 0 Then
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(2).Style.BackColor = Color.LightGreen
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(3).Style.BackColor = Color.LightGreen
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(4).Style.BackColor = Color.LightGreen
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(6).Style.BackColor = Color.LightGreen
            End If

        End If
    End Sub
#Region "Sub Buttons and Menu Items"
    'Menu Items!!
    Private Sub ARToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ARToolStripMenuItem1.Click

        ' PerformClick runs ButtonAR_Click, so the menu item and the button share the same checked
        ' state, fill, title and padding.
        ButtonAR.PerformClick() 'show accounts receivable
    End Sub

    Private Sub LiabilitiesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiabilitiesToolStripMenuItem1.Click
        ' This item checks ButtonLiabilities, the same button whose own handler fills the combined
        ' LIABILITY_EQUITY list, while this handler fills with FillByLIABILITY.
        ButtonLiabilities.CheckState = CheckState.Checked
        ButtonAssets.CheckState = CheckState.Unchecked 'show balancesheet accounts liabilities_only
        ButtonAR.CheckState = CheckState.Unchecked
        ButtonAP.CheckState = CheckState.Unchecked
        ButtonExpenses.CheckState = CheckState.Unchecked
        ButtonRevenues.CheckState = CheckState.Unchecked
        ' The grid is shown and its selection cleared after the fill, as in every category
        ' handler.
        Me.TableChartAccountsTableAdapter.FillByLIABILITY(Me.DataSetChartAccounts.TableChartAccounts)
        TableChartAccountsDataGridView.Visible = True
        TableChartAccountsDataGridView.ClearSelection()
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Liabilities"
            Case "de", "de-DE"
                Me.Text = "Passiva (Fremdkapital)"
            Case Else
                Me.Text = "Liabilities"
        End Select
        FormatPaddingLeft()
    End Sub

    Private Sub EquityToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EquityToolStripMenuItem1.Click
        ' The equity item likewise marks ButtonLiabilities as checked and fills with FillByEQUITY.
        ButtonLiabilities.CheckState = CheckState.Checked
        ButtonAssets.CheckState = CheckState.Unchecked
        ButtonAR.CheckState = CheckState.Unchecked
        ButtonAP.CheckState = CheckState.Unchecked
        ButtonExpenses.CheckState = CheckState.Unchecked
        ButtonRevenues.CheckState = CheckState.Unchecked
        Me.TableChartAccountsTableAdapter.FillByEQUITY(Me.DataSetChartAccounts.TableChartAccounts) 'fill datatable with equity chart Accounts
        TableChartAccountsDataGridView.Visible = True
        TableChartAccountsDataGridView.ClearSelection()
        'show title according to selected language
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Equity"
            Case "de", "de-DE"
                Me.Text = "Eigenkapital"
            Case Else
                Me.Text = "Equity"
        End Select
        FormatPaddingLeft() 'format padding of column account
    End Sub


    Private Sub APToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles APToolStripMenuItem1.Click

        ' Like the other forwarding items, this runs the button's handler through PerformClick.
        ButtonAP.PerformClick()
    End Sub

    Private Sub ExpensesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpensesToolStripMenuItem1.Click

        ButtonExpenses.PerformClick()
    End Sub

    Private Sub RevenuesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RevenuesToolStripMenuItem.Click

        ButtonRevenues.PerformClick()
    End Sub

    Private Sub ARToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ARToolStripMenuItem.Click
        ' No toolbar button stands for the FillByCAPITAL list, so all six buttons are unchecked.
        ButtonAssets.CheckState = CheckState.Unchecked
        ButtonAR.CheckState = CheckState.Unchecked
        ButtonLiabilities.CheckState = CheckState.Unchecked
        ButtonAP.CheckState = CheckState.Unchecked
        ButtonExpenses.CheckState = CheckState.Unchecked
        ButtonRevenues.CheckState = CheckState.Unchecked
        Me.TableChartAccountsTableAdapter.FillByCAPITAL(Me.DataSetChartAccounts.TableChartAccounts)
        TableChartAccountsDataGridView.Visible = True
        TableChartAccountsDataGridView.ClearSelection()
        'title according to slected language
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                Me.Text = "Opening Balance Sheet Account"
            Case "de", "de-DE"
                Me.Text = "Eröffnungsbilanzkonto"
            Case Else
                Me.Text = "Opening Balance Sheet Account"
        End Select
        FormatPaddingLeft() 'format padding of column account
    End Sub

    Private Sub LiabilitiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiabilitiesToolStripMenuItem.Click
        ' Likewise no button stands for the FillByPROFITLOSS list, so all six are unchecked.
        ButtonAssets.CheckState = CheckState.Unchecked
        ButtonAR.CheckState = CheckState.Unchecked
        ButtonLiabilities.CheckState = CheckState.Unchecked
        ButtonAP.CheckState = CheckState.Unchecked
        ButtonExpenses.CheckState = CheckState.Unchecked
        ButtonRevenues.CheckState = CheckState.Unchecked
        Me.TableChartAccountsTableAdapter.FillByPROFITLOSS(Me.DataSetChartAccounts.TableChartAccounts)
        TableChartAccountsDataGridView.Visible = True
        TableChartAccountsDataGridView.ClearSelection()
        'title according to selected language
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Profit-Loss Account"
            Case "de", "de-DE"
                Me.Text = "GuV-Konto"
            Case Else
                Me.Text = "Profit-Loss Account"
        End Select
        FormatPaddingLeft() 'format padding of column account

    End Sub

    ''' <summary>
    ''' Each button handler checks its own button, unchecks the other five, fills the table with its
    ''' own query, shows the grid, clears the selection, sets the title and applies the indents.
    ''' </summary>
    Private Sub ButtonAssets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAssets.Click
        ButtonAssets.CheckState = CheckState.Checked
        ButtonAR.CheckState = CheckState.Unchecked
        ButtonLiabilities.CheckState = CheckState.Unchecked
        ButtonAP.CheckState = CheckState.Unchecked
        ButtonExpenses.CheckState = CheckState.Unchecked
        ButtonRevenues.CheckState = CheckState.Unchecked
        Me.TableChartAccountsTableAdapter.FillByASSET(Me.DataSetChartAccounts.TableChartAccounts)
        TableChartAccountsDataGridView.Visible = True
        ' Clearing the selection keeps any row from looking chosen right after the fill; only a
        ' row click runs SelectAccount.
        TableChartAccountsDataGridView.ClearSelection()
        'title according to selected language
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Assets"
            Case "de", "de-DE"
                Me.Text = "Aktivkonten"
            Case Else
                Me.Text = "Assets"
        End Select
        FormatPaddingLeft() 'format padding of column account
    End Sub

    Private Sub AssetsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssetsToolStripMenuItem1.Click

        ' Forwards to ButtonAssets_Click through PerformClick.
        ButtonAssets.PerformClick() 'show balancesheet accounts assets

    End Sub

    Private Sub ButtonAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAR.Click
        ButtonAR.CheckState = CheckState.Checked
        ButtonAssets.CheckState = CheckState.Unchecked
        ButtonLiabilities.CheckState = CheckState.Unchecked
        ButtonAP.CheckState = CheckState.Unchecked
        ButtonExpenses.CheckState = CheckState.Unchecked
        ButtonRevenues.CheckState = CheckState.Unchecked
        Me.TableChartAccountsTableAdapter.FillByRECEIVABLE(Me.DataSetChartAccounts.TableChartAccounts)
        TableChartAccountsDataGridView.Visible = True
        TableChartAccountsDataGridView.ClearSelection()
        'title according to selected language
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Accounts Receivable"
            Case "de", "de-DE"
                Me.Text = "Debitoren"
            Case Else
                Me.Text = "Accounts Receivable"
        End Select
        FormatPaddingLeft() 'format padding of column account
    End Sub

    Private Sub ButtonAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAP.Click
        ButtonAP.CheckState = CheckState.Checked
        ButtonAssets.CheckState = CheckState.Unchecked
        ButtonAR.CheckState = CheckState.Unchecked
        ButtonLiabilities.CheckState = CheckState.Unchecked
        ButtonExpenses.CheckState = CheckState.Unchecked
        ButtonRevenues.CheckState = CheckState.Unchecked
        Me.TableChartAccountsTableAdapter.FillByPAYABLE(Me.DataSetChartAccounts.TableChartAccounts)
        TableChartAccountsDataGridView.Visible = True
        TableChartAccountsDataGridView.ClearSelection()
        'title according to selected language
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Accounts Payable"
            Case "de", "de-DE"
                Me.Text = "Kreditoren"
            Case Else
                Me.Text = "Accounts Payable"
        End Select
        FormatPaddingLeft() 'format padding of column account
    End Sub

    Private Sub ButtonRevenues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRevenues.Click
        ButtonRevenues.CheckState = CheckState.Checked
        ButtonAssets.CheckState = CheckState.Unchecked
        ButtonAR.CheckState = CheckState.Unchecked
        ButtonLiabilities.CheckState = CheckState.Unchecked
        ButtonAP.CheckState = CheckState.Unchecked
        ButtonExpenses.CheckState = CheckState.Unchecked
        Me.TableChartAccountsTableAdapter.FillByREVENUE(Me.DataSetChartAccounts.TableChartAccounts)
        TableChartAccountsDataGridView.Visible = True
        TableChartAccountsDataGridView.ClearSelection()
        'title according to selected language
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Revenues"
            Case "de", "de-DE"
                Me.Text = "Ertragskonten"
            Case Else
                Me.Text = "Revenues"
        End Select
        FormatPaddingLeft() 'format padding of column account
    End Sub


    Private Sub ButtonLiabilities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLiabilities.Click
        ButtonLiabilities.CheckState = CheckState.Checked
        ButtonAssets.CheckState = CheckState.Unchecked
        ButtonAR.CheckState = CheckState.Unchecked
        ButtonAP.CheckState = CheckState.Unchecked
        ButtonExpenses.CheckState = CheckState.Unchecked
        ButtonRevenues.CheckState = CheckState.Unchecked
        ' The Liabilities button fills the combined FillByLIABILITY_EQUITY list, unlike the menu
        ' items above that load liabilities or equity alone.
        Me.TableChartAccountsTableAdapter.FillByLIABILITY_EQUITY(Me.DataSetChartAccounts.TableChartAccounts)
        TableChartAccountsDataGridView.Visible = True
        TableChartAccountsDataGridView.ClearSelection()
        'title according to selected language
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Liabilities and Equity"
            Case "de", "de-DE"
                Me.Text = "Passivkonten"
            Case Else
                Me.Text = "Liabilities and Equity"
        End Select
        FormatPaddingLeft() 'format padding of column account
    End Sub

    Private Sub ButtonExpenses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExpenses.Click
        ButtonExpenses.CheckState = CheckState.Checked
        ButtonAssets.CheckState = CheckState.Unchecked
        ButtonAR.CheckState = CheckState.Unchecked
        ButtonLiabilities.CheckState = CheckState.Unchecked
        ButtonAP.CheckState = CheckState.Unchecked
        ButtonRevenues.CheckState = CheckState.Unchecked
        Me.TableChartAccountsTableAdapter.FillByEXPENSE(Me.DataSetChartAccounts.TableChartAccounts)
        TableChartAccountsDataGridView.Visible = True
        TableChartAccountsDataGridView.ClearSelection()
        'title according to selected language
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Expenses"
            Case "de", "de-DE"
                Me.Text = "Aufwandskonten"
            Case Else
                Me.Text = "Expenses"
        End Select
        FormatPaddingLeft() 'format padding of column account
    End Sub

    Private Sub AssetsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AssetsToolStripMenuItem.Click
        ' FillByINTERIM also has no matching button, so all six buttons are unchecked.
        ButtonAssets.CheckState = CheckState.Unchecked
        ButtonAR.CheckState = CheckState.Unchecked
        ButtonLiabilities.CheckState = CheckState.Unchecked
        ButtonAP.CheckState = CheckState.Unchecked
        ButtonExpenses.CheckState = CheckState.Unchecked
        ButtonRevenues.CheckState = CheckState.Unchecked
        Me.TableChartAccountsTableAdapter.FillByINTERIM(Me.DataSetChartAccounts.TableChartAccounts)
        TableChartAccountsDataGridView.Visible = True
        TableChartAccountsDataGridView.ClearSelection()
        'title according to selected language
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Interim Account"
            Case "de", "de-DE"
                Me.Text = "Sammelkonto"
            Case Else
                Me.Text = "Interim Account"
        End Select
        FormatPaddingLeft() 'format padding of column account
    End Sub
#End Region

    Private Sub FormSelectAccountTrans_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        ' Redraws FormTransactions whenever this form loses focus, so the values written into it
        ' show up.
        FormTransactions.Refresh() 'redraw transaction form
    End Sub
    Private Sub TableChartAccountsDataGridView_MouseEnter(sender As Object, e As System.EventArgs) Handles TableChartAccountsDataGridView.MouseEnter
        DGVMouseEntered = True
    End Sub

    Private Sub TableChartAccountsDataGridView_MouseLeave(sender As Object, e As System.EventArgs) Handles TableChartAccountsDataGridView.MouseLeave
        DGVMouseEntered = False
    End Sub
    ''' <summary>
    ''' Scrolls the grid by three rows per wheel notch, but only while DGVMouseEntered is True.
    ''' </summary>
    Private Sub FormSelectAccountTrans_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        Try
            If DGVMouseEntered = True Then
                ' A positive Delta is the wheel turning up, a negative one down, and zero does
                ' nothing.
                If e.Delta > 0 Then 'if scroll wheel is moving up
                    Try
                        'select higher row
                        TableChartAccountsDataGridView.FirstDisplayedScrollingRowIndex -= 3
                    Catch ex As Exception
                        ' The FirstDisplayedScrollingRowIndex setter rejects a negative index, so
                        ' from row 1 the target -2 throws and the Catch pins the view to row 0.
                        TableChartAccountsDataGridView.FirstDisplayedScrollingRowIndex = 0

                    End Try

                End If
                If e.Delta < 0 Then 'if scroll wheel is moving down

                    ' Scrolling past the last row makes the setter throw; the empty Catch leaves
                    ' the view where it was.
                    Try
                        'select lower row
                        TableChartAccountsDataGridView.FirstDisplayedScrollingRowIndex += 3
                    Catch ex As Exception

                    End Try
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
