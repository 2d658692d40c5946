' Lets the user pick a level-3 account from the chart of accounts and register it as a foreign
' currency account in DialogForeignCurrencies. The class buttons and their menu items refill one
' shared dataset through one table-adapter query per class, show the grid and indent account names
' by level. The grid's CellFormatting event colours the rows by that same level. A click on the
' grid runs SelectAccount, which refuses accounts already listed as foreign currency accounts or
' holding postings (AccountEmptyCheck queries the account's own AC table), then adds and saves a
' row through DialogForeignCurrencies' binding source and closes the form. Load applies the
' connection string from Module1_DBInfo to both the table adapter and OleDbConnection1, so the
' fills and the emptiness check rely on Load having run first.
Imports System.Data.OleDb
Imports System.Math

Public Class FormSelectAccountForCur

    ''' <summary>
    ''' Starts with the module's value and is read again in Load, so a project chosen after this
    ''' form was created is still picked up when the form loads.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW
    ''' <summary>
    ''' SelAccNumber, SelAccName and FCSymbol are set in SelectAccount before the duplicate and
    ''' emptiness checks run, so they keep the last clicked level-3 account even when that account
    ''' is then refused.
    ''' </summary>
    Public SelAccNumber As String
    Public SelAccName As String
    Public FCSymbol As String

#Region "DataGridView and ToolStrip"
    ''' <summary>
    ''' Validate and then EndEdit push any pending cell edit into the dataset first; without them
    ''' Update would not see the value still being edited.
    ''' </summary>
    Private Sub TableChartAccountsBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableChartAccountsBindingNavigatorSaveItem.Click
        Me.Validate()
        Me.TableChartAccountsBindingSource.EndEdit()
        Me.TableChartAccountsTableAdapter.Update(Me.DataSetChartAccounts.TableChartAccounts)

    End Sub

    Private Sub Form_ChartAccountsDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both connections are pointed at the same string, so the grid fills and AccountEmptyCheck
        ' read the same database.
        strConnPW = Module1_DBInfo.strConnPW()
        Me.OleDbConnection1.ConnectionString = strConnPW

        ' ******************Set Form Language *****************************
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Select Account Class..."
            Case "de", "de-DE"
                Me.Text = "Kontoart wählen..."
            Case Else
                Me.Text = "Select Account Class..."
        End Select


        ' default Accounts auf leer
        TableChartAccountsDataGridView.Visible = False
        ' Anpassen der Connection String auf das gewählte Projekt
        TableChartAccountsTableAdapter.Connection.ConnectionString = strConnPW

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub SelectAccount()
        Try
            ' Without a CurrentRow the click does nothing; a DBNull level throws, and the Catch
            ' shows the error message.
            If TableChartAccountsDataGridView.CurrentRow Is Nothing Then Exit Sub
            ' Only rows whose level column (index 4) equals 3 can be chosen; a click on a level-1
            ' or level-2 row falls through and does nothing.
            If TableChartAccountsDataGridView.CurrentRow.Cells(4).Value = 3 Then
                ' The currency symbol comes from whichever currency DialogForeignCurrencies has
                ' current, so that dialog must be open with a currency selected.
                FCSymbol = DialogForeignCurrencies.CurrentFCSymbol
                SelAccNumber = TableChartAccountsDataGridView.CurrentRow.Cells(2).Value.ToString
                SelAccName = TableChartAccountsDataGridView.CurrentRow.Cells(3).Value.ToString

                ' The duplicate check runs before the database check, so an account that is
                ' already assigned never triggers the AC-table query.
                If DialogForeignCurrencies.IsForeignCurrencyAccount(SelAccNumber) = True Then
                    ' This Account has already been set as foreign currency account. Exit Sub and do not try to enter the account again for the foreign currency.
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-US"
                            ' english language -> set error msg in asked language.
                            MsgBox("This account has already been defined as foreign currency account!", MsgBoxStyle.Exclamation, Nothing)
                            Exit Sub
                        Case "de", "de-DE"
                            MsgBox("Dieses Konto wurde bereits als Fremdwährungskonto definiert!", MsgBoxStyle.Exclamation, Nothing)
                            Exit Sub
                        Case Else
                            ' if language not found set to english
                            MsgBox("This account has already been defined as foreign currency account!", MsgBoxStyle.Exclamation, Nothing)
                            Exit Sub
                    End Select
                End If

                ' False means the account holds postings other than opening-balance inserts; see
                ' AccountEmptyCheck for how that is decided.
                If AccountEmptyCheck(SelAccNumber) = False Then
                    ' There is an account transaction for this account, so exit sub and don't enter the account for foreign currency.
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-US"
                            MsgBox("This account contains transactions and cannot be converted into a foreign currency account!" + vbLf + "Only empty accounts can be converted into a foreign currency account.", MsgBoxStyle.Exclamation, Nothing)
                            Exit Sub
                        Case "de", "de-DE"
                            MsgBox("Dieses Konto enthält Buchungen und kann nicht mehr als Fremdwährungskonto definiert werden!" + vbLf + "Nur ein leeres Konto kann als Fremdwährungskonto definiert werden.", MsgBoxStyle.Exclamation, Nothing)
                            Exit Sub
                        Case Else
                            MsgBox("This account contains transactions and cannot be converted into a foreign currency account!" + vbLf + "Only empty accounts can be converted into a foreign currency account.", MsgBoxStyle.Exclamation, Nothing)
                            Exit Sub
                    End Select
                End If

                'Add row with selected Account number to data grid view in Form 
                ' The new row is filled through the item AddNew returns, which is the new row whatever the grid's current row is.
                Dim NewAccountRow As DataRowView = CType(DialogForeignCurrencies.ForCurAccountsBindingSource.AddNew(), DataRowView)
                ' Columns 1 to 3 of the foreign-currency row take the symbol, account number and
                ' name; column 0 is not set here.
                NewAccountRow(1) = FCSymbol
                NewAccountRow(2) = SelAccNumber
                NewAccountRow(3) = SelAccName
                NewAccountRow.EndEdit()
                ' Committing the binding source as well as the row view ends any pending edit
                ' before Update writes the table.
                DialogForeignCurrencies.ForCurAccountsBindingSource.EndEdit()
                Try
                    DialogForeignCurrencies.ForCurAccountsTableAdapter.Update(DialogForeignCurrencies.DataSetForeignCurrencies.ForCurAccounts)
                Catch exSave As Exception
                    ' RejectChanges rolls back every pending change in ForCurAccounts, including
                    ' the new row, so a failed save leaves no unsaved row in the dialog's grid.
                    DialogForeignCurrencies.DataSetForeignCurrencies.ForCurAccounts.RejectChanges()
                    MsgBox(exSave.Message, MsgBoxStyle.Exclamation, Nothing)
                    Exit Sub
                End Try
                ' Clear Selections to avoid default selected first line showing in form
                DialogForeignCurrencies.ForCurAccountsDataGridView.ClearSelection()
                ' The form closes only after a successful save; every refusal path exits with the
                ' form still open so another account can be picked.
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' These menu items forward to the matching button, so their behaviour stays identical to a
    ''' button click.
    ''' </summary>
    Private Sub AssetsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssetsToolStripMenuItem.Click
        Me.ButtonAssets.PerformClick()
    End Sub

    Private Sub ARToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ARToolStripMenuItem.Click
        Me.ButtonAR.PerformClick()
    End Sub

    Private Sub APToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles APToolStripMenuItem.Click
        Me.ButtonAP.PerformClick()
    End Sub

    Private Sub ExpensesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpensesToolStripMenuItem.Click
        Me.ButtonExpenses.PerformClick()
    End Sub

    Private Sub RevenujesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RevenujesToolStripMenuItem.Click
        Me.ButtonRevenues.PerformClick()
    End Sub

    ''' <summary>
    ''' Unlike the other menu items, this one doesn't forward to ButtonLiabilities: it loads
    ''' FillByLIABILITY and sets its own title, while the button loads FillByLIABILITY_EQUITY.
    ''' </summary>
    Private Sub LiabilitiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiabilitiesToolStripMenuItem.Click
        Me.ButtonLiabilities.CheckState = CheckState.Checked
        Me.ButtonAssets.CheckState = CheckState.Unchecked
        Me.ButtonAR.CheckState = CheckState.Unchecked
        Me.ButtonAP.CheckState = CheckState.Unchecked
        Me.ButtonExpenses.CheckState = CheckState.Unchecked
        Me.ButtonRevenues.CheckState = CheckState.Unchecked
        ' The fill replaces the contents of the shared TableChartAccounts table, which is why each
        ' class handler ends with FormatPaddingLeft to restyle the new rows.
        Me.TableChartAccountsTableAdapter.FillByLIABILITY(Me.DataSetChartAccounts.TableChartAccounts)

        Me.TableChartAccountsDataGridView.Visible = True
        Me.TableChartAccountsDataGridView.ClearSelection() ' Hide the default current Row selection marker.

        ' ******************Set Form Language *****************************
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

    ''' <summary>
    ''' Indents the name column (index 3) by account level: level 3 gets 40 px left padding, level 2
    ''' gets 20 px and level 1 gets none. For example, a row with level "2" shows its name 20 px in;
    ''' any other level keeps its current padding.
    ''' </summary>
    Private Sub FormatPaddingLeft()
        Dim dgr As DataGridViewRow
        For Each dgr In TableChartAccountsDataGridView.Rows
            If dgr.Cells(4).Value.ToString IsNot String.Empty Then
                ' A conversion error for an unexpected level value is swallowed, so one bad row
                ' leaves only that row unstyled.
                Try
                    Select Case dgr.Cells(4).Value.ToString
                        Case 3
                            dgr.Cells(3).Style.Padding = New Padding(40, 0, 0, 0)
                        Case 2
                            dgr.Cells(3).Style.Padding = New Padding(20, 0, 0, 0)
                        Case 1
                            dgr.Cells(3).Style.Padding = New Padding(0, 0, 0, 0)
                    End Select
                Catch ex As Exception
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Colours the number, name, level and index-6 cells of a row while its level column is being
    ''' formatted. The three tests run in order 3, 2, 1 and each matches when the digit appears
    ''' anywhere in the text, so the last match wins: "3" gives white, "2" gives light grey, "1"
    ''' gives light green.
    ''' </summary>
    Private Sub TableChartAccountsDataGridView_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles TableChartAccountsDataGridView.CellFormatting
        If TableChartAccountsDataGridView.Columns(e.ColumnIndex).Name = "DataGridViewTextBoxColumn5" Then
            ' Checks that the row index lies within the grid's rows before the row is indexed.
            If e.RowIndex < TableChartAccountsDataGridView.Rows.Count Then
                If e.Value.ToString.IndexOf("3") >= 0 Then
                    Me.TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(2).Style.BackColor = Color.White
                    Me.TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(3).Style.BackColor = Color.White
                    Me.TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(4).Style.BackColor = Color.White
                    Me.TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(6).Style.BackColor = Color.White
                End If
            End If
        End If
        If TableChartAccountsDataGridView.Columns(e.ColumnIndex).Name = "DataGridViewTextBoxColumn5" Then
            If e.RowIndex < TableChartAccountsDataGridView.Rows.Count Then
                If e.Value.ToString.IndexOf("2") >= 0 Then
                    Me.TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(2).Style.BackColor = Color.LightGray
                    Me.TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(3).Style.BackColor = Color.LightGray
                    Me.TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(4).Style.BackColor = Color.LightGray
                    Me.TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(6).Style.BackColor = Color.LightGray
                End If
            End If
        End If
        If TableChartAccountsDataGridView.Columns(e.ColumnIndex).Name = "DataGridViewTextBoxColumn5" Then
            If e.RowIndex < TableChartAccountsDataGridView.Rows.Count Then
                If e.Value.ToString.IndexOf("1") >= 0 Then
                    Me.TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(2).Style.BackColor = Color.LightGreen
                    Me.TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(3).Style.BackColor = Color.LightGreen
                    Me.TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(4).Style.BackColor = Color.LightGreen
                    Me.TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(6).Style.BackColor = Color.LightGreen
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each class button acts like a radio button: it checks itself, unchecks the other five and
    ''' then loads only its own class into the shared table.
    ''' </summary>
    Private Sub ButtonLiabilities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLiabilities.Click
        Me.ButtonLiabilities.CheckState = CheckState.Checked
        Me.ButtonAssets.CheckState = CheckState.Unchecked
        Me.ButtonAR.CheckState = CheckState.Unchecked
        Me.ButtonAP.CheckState = CheckState.Unchecked
        Me.ButtonExpenses.CheckState = CheckState.Unchecked
        Me.ButtonRevenues.CheckState = CheckState.Unchecked
        ' Must run before ClearSelection and FormatPaddingLeft, because both act on the rows that
        ' this fill produces.
        Me.TableChartAccountsTableAdapter.FillByLIABILITY_EQUITY(Me.DataSetChartAccounts.TableChartAccounts)

        Me.TableChartAccountsDataGridView.Visible = True
        ' Clearing the selection keeps the first row from looking chosen, since only an actual
        ' click runs SelectAccount.
        Me.TableChartAccountsDataGridView.ClearSelection() ' Hide the default current Row selection marker.
        ' ******************Set Form Language *****************************
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Liabilities and Equity"
            Case "de", "de-DE"
                Me.Text = "Passivkonten"
            Case Else
                Me.Text = "Liabilities and Equity"
        End Select
        FormatPaddingLeft()
    End Sub

    Private Sub ButtonAssets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAssets.Click
        Me.ButtonAssets.CheckState = CheckState.Checked
        Me.ButtonAR.CheckState = CheckState.Unchecked
        Me.ButtonLiabilities.CheckState = CheckState.Unchecked
        Me.ButtonAP.CheckState = CheckState.Unchecked
        Me.ButtonExpenses.CheckState = CheckState.Unchecked
        Me.ButtonRevenues.CheckState = CheckState.Unchecked
        Me.TableChartAccountsTableAdapter.FillByASSET(Me.DataSetChartAccounts.TableChartAccounts)

        Me.TableChartAccountsDataGridView.Visible = True
        Me.TableChartAccountsDataGridView.ClearSelection() ' Hide the default current Row selection marker.
        ' ******************Set Form Language *****************************
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Assets"
            Case "de", "de-DE"
                Me.Text = "Aktivkonten"
            Case Else
                Me.Text = "Assets"
        End Select
        FormatPaddingLeft()
    End Sub

    Private Sub ButtonAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAR.Click
        Me.ButtonAR.CheckState = CheckState.Checked
        Me.ButtonAssets.CheckState = CheckState.Unchecked
        Me.ButtonLiabilities.CheckState = CheckState.Unchecked
        Me.ButtonAP.CheckState = CheckState.Unchecked
        Me.ButtonExpenses.CheckState = CheckState.Unchecked
        Me.ButtonRevenues.CheckState = CheckState.Unchecked

        Me.TableChartAccountsTableAdapter.FillByRECEIVABLE(Me.DataSetChartAccounts.TableChartAccounts)

        Me.TableChartAccountsDataGridView.Visible = True
        Me.TableChartAccountsDataGridView.ClearSelection() ' Hide the default current Row selection marker.
        ' ******************Set Form Language *****************************
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Accounts Receivable"
            Case "de", "de-DE"
                Me.Text = "Debitoren"
            Case Else
                Me.Text = "Accounts Receivable"
        End Select
        FormatPaddingLeft()
    End Sub

    Private Sub ButtonAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAP.Click

        Me.ButtonAP.CheckState = CheckState.Checked
        Me.ButtonAssets.CheckState = CheckState.Unchecked
        Me.ButtonAR.CheckState = CheckState.Unchecked
        Me.ButtonLiabilities.CheckState = CheckState.Unchecked
        Me.ButtonExpenses.CheckState = CheckState.Unchecked
        Me.ButtonRevenues.CheckState = CheckState.Unchecked

        Me.TableChartAccountsTableAdapter.FillByPAYABLE(Me.DataSetChartAccounts.TableChartAccounts)

        Me.TableChartAccountsDataGridView.Visible = True
        Me.TableChartAccountsDataGridView.ClearSelection() ' Hide the default current Row selection marker.

        ' ******************Set Form Language *****************************
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Accounts Payable"
            Case "de", "de-DE"
                Me.Text = "Kreditoren"
            Case Else
                Me.Text = "Accounts Payable"
        End Select
        FormatPaddingLeft()
    End Sub

    Private Sub ButtonExpenses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExpenses.Click

        Me.ButtonExpenses.CheckState = CheckState.Checked
        Me.ButtonAssets.CheckState = CheckState.Unchecked
        Me.ButtonAR.CheckState = CheckState.Unchecked
        Me.ButtonLiabilities.CheckState = CheckState.Unchecked
        Me.ButtonAP.CheckState = CheckState.Unchecked
        Me.ButtonRevenues.CheckState = CheckState.Unchecked

        Me.TableChartAccountsTableAdapter.FillByEXPENSE(Me.DataSetChartAccounts.TableChartAccounts)

        Me.TableChartAccountsDataGridView.Visible = True
        Me.TableChartAccountsDataGridView.ClearSelection() ' Hide the default current Row selection marker.
        ' ******************Set Form Language *****************************
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Expenses"
            Case "de", "de-DE"
                Me.Text = "Aufwandskonten"
            Case Else
                Me.Text = "Expenses"
        End Select
        FormatPaddingLeft()
    End Sub

    Private Sub ButtonRevenues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRevenues.Click

        Me.ButtonRevenues.CheckState = CheckState.Checked
        Me.ButtonAssets.CheckState = CheckState.Unchecked
        Me.ButtonAR.CheckState = CheckState.Unchecked
        Me.ButtonLiabilities.CheckState = CheckState.Unchecked
        Me.ButtonAP.CheckState = CheckState.Unchecked
        Me.ButtonExpenses.CheckState = CheckState.Unchecked

        Me.TableChartAccountsTableAdapter.FillByREVENUE(Me.DataSetChartAccounts.TableChartAccounts)
        Me.TableChartAccountsDataGridView.Visible = True
        Me.TableChartAccountsDataGridView.ClearSelection() ' Hide the default current Row selection marker.

        ' ******************Set Form Language *****************************
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                Me.Text = "Revenues"
            Case "de", "de-DE"
                Me.Text = "Ertragskonten"
            Case Else
                Me.Text = "Revenues"
        End Select
        FormatPaddingLeft()
    End Sub

    ''' <summary>
    ''' Every click on the grid tries a selection; the level test in SelectAccount decides whether
    ''' anything happens.
    ''' </summary>
    Private Sub TableChartAccountsDataGridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableChartAccountsDataGridView.Click

        SelectAccount()

    End Sub

    ''' <summary>
    ''' Returns True when the account counts as empty, meaning it has no rows or only rows tagged
    ''' "1OBINSERT". For example, a table holding just two "1OBINSERT" rows gives MIN(AutoID) of at
    ''' least 1 and LastTag "1OBINSERT", so the result is True; one row with any other tag sorts
    ''' first and makes the result False.
    ''' </summary>
    Private Function AccountEmptyCheck(ByVal AccountNumber As String) As Boolean
        ' The account number becomes part of a bracketed table name, and doubling "]" keeps a
        ' bracket in the number from closing the identifier early.
        Dim AccIdSQL As String = "SELECT MIN(AutoID) FROM [AC" + Replace(AccountNumber, "]", "]]") + "]"
        ' Rows whose Tag is not "1OBINSERT" are sorted first, so ExecuteScalar, which reads the
        ' first row, returns such a Tag whenever one exists.
        Dim LastTagSQL As String = "SELECT Tag FROM [AC" + Replace(AccountNumber, "]", "]]") + "] ORDER BY IIF(Tag = '1OBINSERT', 1, 0), AutoID"
        Try
            'check data integrity
            If OleDbConnection1.State = ConnectionState.Closed Then
                ' The connection is opened only when closed, and the Finally block closes it on
                ' every path, including the early returns.
                OleDbConnection1.Open()
            End If
            OleDbCommand1.CommandText = AccIdSQL
            ' On an empty table MIN returns NULL, so CInt throws and the outer Catch returns True,
            ' the same result as for any other failure in this block.
            Dim AccId As Integer = CInt(OleDbCommand1.ExecuteScalar)
            Dim LastTag As String = String.Empty
            Try
                OleDbCommand1.CommandText = LastTagSQL
                ' A NULL Tag sorts first, because the IIF comparison is not true for it; CStr then
                ' throws, and LastTag stays empty, so the account counts as not empty.
                LastTag = CStr(OleDbCommand1.ExecuteScalar)
            Catch ex As Exception
                LastTag = String.Empty
            End Try
            If AccId >= 1 And LastTag <> "1OBINSERT" Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return True
        Finally
            OleDbConnection1.Close()
        End Try
    End Function

#End Region ' DataGridView and ToolStrip

End Class
