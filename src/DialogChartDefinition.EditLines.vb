' Manages line edits in the chart-of-accounts grid and keeps the database table in step with it.
' Rows are inserted, blanked, deleted, renumbered, saved and reloaded. Group names are written
' into detail rows by running SQL over the ChartDataID range. A detail account must pass an
' emptiness check against its own ledger table before it can be erased. OleDbConnection1 and
' OleDbCommand1 are shared by the database methods: each opens the connection if it is closed and
' closes it when done. Inserting always saves and reloads first, then renumbers column 1 through
' UpdateRowIndex.
Partial Public Class DialogChartDefinition
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Blanks cells 2 to 7 of any row that was started but not completed. Rows whose cells 2, 3, 5,
    ''' 6 and 7 are all empty are left alone. If any cell value is Nothing, ToString throws and the
    ''' empty Catch silently ends the scan for all later rows.
    ''' </summary>
    Private Sub EraseIncompleteAccountLine()

        Try

            Dim row As DataGridViewRow
            For Each row In TableChartAccountsDataGridView.Rows

                ' A string compares greater than "" only when it is non-empty, so "4000" passes
                ' and "" does not; any filled cell makes the row count as started.
                If row.Cells(2).Value.ToString > "" _
                Or row.Cells(3).Value.ToString > "" _
                Or row.Cells(5).Value.ToString > "" _
                Or row.Cells(6).Value.ToString > "" _
                Or row.Cells(7).Value.ToString > "" Then

                    ' Cell 4 holds the account level, and it decides which cells a complete row
                    ' must have.
                    Select Case row.Cells(4).Value.ToString
                        Case CONTROL_LEVEL3_OR_DETAILLEVEL
                            ' A detail row is complete only with number, name, class ID and class;
                            ' missing any one of the four blanks the whole row.
                            If row.Cells(2).Value.ToString = "" _
                            Or row.Cells(3).Value.ToString = "" _
                            Or row.Cells(5).Value.ToString = "" _
                            Or row.Cells(6).Value.ToString = "" Then

                                ' The level and saldo type are cleared too, so the row goes back
                                ' to a fully empty line.
                                row.Cells(2).Value = "" 'AccountNumber
                                row.Cells(3).Value = "" 'AccountName
                                row.Cells(4).Value = "" 'AccountLevel
                                row.Cells(5).Value = "" 'AccountClassID
                                row.Cells(6).Value = "" 'AccountClass
                                row.Cells(7).Value = "" 'SaldoType
                            End If
                        Case Else
                            ' Non-detail rows are not required to have an account number; only
                            ' name, class ID and class are checked.
                            If row.Cells(3).Value.ToString = "" _
                            Or row.Cells(5).Value.ToString = "" _
                            Or row.Cells(6).Value.ToString = "" Then
                                row.Cells(2).Value = "" 'AccountNumber
                                row.Cells(3).Value = "" 'AccountName
                                row.Cells(4).Value = "" 'AccountLevel
                                row.Cells(5).Value = "" 'AccountClassID
                                row.Cells(6).Value = "" 'AccountClass
                                row.Cells(7).Value = "" 'SaldoType
                                ' The colour reset runs only in this branch, not after blanking a
                                ' detail row.
                                SetBackColorWhite()
                            End If

                    End Select

                End If

            Next

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Commits and saves the grid, then reloads the table and returns the user to the same record.
    ''' The save runs through the navigator's save button handler. If that save leaves changes
    ''' pending, nothing is reloaded.
    ''' </summary>
    Private Sub SaveAccountsInDatabaseTable()

        ' Clearing and refilling the table resets the binding position, so it is captured first
        ' and restored at the end.
        Dim CurrentRecord As Integer = TableChartAccountsBindingSource.Position

        TableChartAccountsDataGridView.Refresh()

        ' The adapter's connection string is set before the save so that Update uses the same
        ' database string as the rest of the form.
        TableChartAccountsTableAdapter.Connection.ConnectionString = strConnPW

        ' PerformClick raises the Click event synchronously, running
        ' TableChartAccountsBindingNavigatorSaveItem_Click_1 (EndEdit plus adapter Update) before
        ' the next line.
        Me.TableChartAccountsBindingNavigatorSaveItem.PerformClick()

        ' Rows still marked as changed mean the update did not complete, so the edits are kept.
        If Me.DataSetChartAccounts.HasChanges() Then Exit Sub

        ' The local rows are discarded so that the grid afterwards shows only what FillByRowIndex
        ' reads back from the database.
        Me.DataSetChartAccounts.Clear()

        Try

            TableChartAccountsTableAdapter.FillByRowIndex(DataSetChartAccounts.TableChartAccounts)   're-fill 


            ' Left padding is reapplied after the rows are reloaded.
            FormatPaddingLeft()

        Catch ex As Exception

            ' On a fill failure the method stops here, so the saved position is not restored and
            ' focus is not moved.
            MessageBox.Show("'SaveAccountsInDatabaseTable' failed!" & vbLf & vbLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

        ' Puts the user back on the record that was current before the save.
        Me.TableChartAccountsBindingSource.Position = CurrentRecord

        Me.AccountNumberTextBox.Focus()

    End Sub


    ''' <summary>
    ''' Writes each level-3 row's group names from the nearest preceding level-2 and level-1 rows by
    ''' ChartDataID, after first clearing every group name. For example, with ID 10 a level-2 row
    ''' named Cash, 11 and 12 level-3 rows, 13 a level-2 row named Bank and 14 level-3, rows 11 and
    ''' 12 get Cash and row 14 gets Bank. The connection stays open for every statement and is
    ''' closed only at the end.
    ''' </summary>
    Private Sub AccountGroupDesignation()

        Dim GroupCodeTmp As String = String.Empty
        Dim GroupCodeL1Tmp As String = String.Empty
        Dim GroupNameL1Tmp As String = String.Empty
        Dim GroupNameL2Tmp As String = String.Empty

        Dim GroupLevelTmp As String = String.Empty

        Dim strUpdGroupNameL2 As String
        Dim strUpdGroupNameL1 As String
        Dim strSqlGroupNameL2 As String
        Dim strSqlGroupNameL1 As String

        Dim iRowID As Integer
        Dim iCount As Integer
        Dim strSqlChartDataID_min As String
        Dim strSqlChartDataID_max As String

        'Connect to database 

        Try

            ' Opens only if closed, so a connection already open from elsewhere is reused; failing
            ' to open ends the method before any update.
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If

        Catch ex As Exception

            MessageBox.Show("'AccountGroupDesignation' 1 failed" & vbLf & vbLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try


        Try

            ' Every row's group names are reset first, so rows that no longer sit under a group
            ' end with NULL.
            strSqlGroupNameL2 = "UPDATE TableChartAccounts SET L2GroupName = NULL"
            OleDbCommand1.CommandText = strSqlGroupNameL2
            OleDbCommand1.ExecuteNonQuery()

            strSqlGroupNameL1 = "UPDATE TableChartAccounts SET L1GroupName = NULL"
            OleDbCommand1.CommandText = strSqlGroupNameL1
            OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception

            MessageBox.Show("'AccountGroupDesignation' 2 failed" & vbLf & vbLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try


        Try
            ' The minimum goes into iCount and the maximum into iRowID, and these bound both
            ' loops. If a query fails, for example because an empty table gives DBNull, which CInt
            ' cannot convert, that bound stays 0.
            strSqlChartDataID_max = "SELECT MIN(ChartDataID) FROM TableChartAccounts"
            OleDbCommand1.CommandText = strSqlChartDataID_max
            iCount = CInt(OleDbCommand1.ExecuteScalar())

            strSqlChartDataID_min = "SELECT MAX(ChartDataID) FROM TableChartAccounts"
            OleDbCommand1.CommandText = strSqlChartDataID_min
            iRowID = CInt(OleDbCommand1.ExecuteScalar())
        Catch ex As Exception

        End Try


        ' The loop visits every integer ID in the range, including gaps. For an ID with no
        ' matching row the queries return no value, and the tracked names are left unchanged.
        For i = iCount To iRowID

            Try

                strSqlGroupNameL2 = "SELECT AccountName FROM TableChartAccounts WHERE ChartDataID = " & i & " AND AccountLevel = '2'"
                OleDbCommand1.CommandText = strSqlGroupNameL2
                GroupNameL2Tmp = CStr(OleDbCommand1.ExecuteScalar())

            Catch ex As Exception

            End Try

            Try
                ' Only levels 2 and 3 are returned here, so a level-1 row yields no value. It
                ' matches neither case, and the tracked level-2 name carries on past it.
                strSqlGroupNameL2 = "SELECT AccountLevel FROM TableChartAccounts WHERE ChartDataID = " & i & " AND (AccountLevel = '3' OR AccountLevel = '2')"
                OleDbCommand1.CommandText = strSqlGroupNameL2
                GroupLevelTmp = CStr(OleDbCommand1.ExecuteScalar())

            Catch ex As Exception

            End Try


            ' With late binding the level string is compared numerically, so "2" equals 2, while
            ' an empty result does not.
            If GroupLevelTmp = 2 Then
                GroupCodeTmp = GroupNameL2Tmp
            End If

            Try
                If GroupLevelTmp = 3 Then
                    strUpdGroupNameL2 = "UPDATE TableChartAccounts SET L2GroupName = ? WHERE ChartDataID = " & i & ""
                    OleDbCommand1.CommandText = strUpdGroupNameL2
                    OleDbCommand1.Parameters.Clear()
                    ' GroupCodeTmp starts as String.Empty, so a level-3 row before any level-2 row
                    ' gets an empty string rather than NULL.
                    OleDbCommand1.Parameters.AddWithValue("@L2GroupName", If(GroupCodeTmp, String.Empty))
                    OleDbCommand1.ExecuteNonQuery()
                End If

            Catch ex As Exception

            Finally
                ' Parameters are cleared in Finally so that the next SELECT, which has no
                ' placeholder, never runs with a leftover parameter.
                OleDbCommand1.Parameters.Clear()
            End Try

        Next


        For i = iCount To iRowID

            Try
                strSqlGroupNameL1 = "SELECT AccountName FROM TableChartAccounts WHERE ChartDataID = " & i & " AND AccountLevel = '1'"
                OleDbCommand1.CommandText = strSqlGroupNameL1
                GroupNameL1Tmp = CStr(OleDbCommand1.ExecuteScalar())
            Catch ex As Exception

            End Try

            Try
                ' The second pass repeats the first for level 1. Levels 2 and 3 are returned only
                ' so that their rows can be told apart from level-1 rows.
                strSqlGroupNameL1 = "SELECT AccountLevel FROM TableChartAccounts WHERE ChartDataID = " & i & " AND (AccountLevel = '3' OR AccountLevel = '2' OR AccountLevel = '1')"
                OleDbCommand1.CommandText = strSqlGroupNameL1
                GroupLevelTmp = CStr(OleDbCommand1.ExecuteScalar())
            Catch ex As Exception

            End Try

            ' Only a level-1 row changes the tracked L1 name; level-2 rows pass through without
            ' resetting it.
            If GroupLevelTmp = 1 Then
                GroupCodeL1Tmp = GroupNameL1Tmp
            End If

            Try
                If GroupLevelTmp = 3 Then
                    strUpdGroupNameL1 = "UPDATE TableChartAccounts SET L1GroupName = ? WHERE ChartDataID = " & i & ""
                    OleDbCommand1.CommandText = strUpdGroupNameL1
                    OleDbCommand1.Parameters.Clear()
                    OleDbCommand1.Parameters.AddWithValue("@L1GroupName", If(GroupCodeL1Tmp, String.Empty))
                    OleDbCommand1.ExecuteNonQuery()
                End If

            Catch ex As Exception

            Finally
                OleDbCommand1.Parameters.Clear()
            End Try

        Next

        '**** CLASS BASED GROUPING OF L1 and L2 GROUPNAMES *************

        Try
            ' Rows with class ID 70, 80 or 90 lose both group names, whatever the two passes
            ' wrote.
            strUpdGroupNameL2 = "UPDATE TableChartAccounts SET L2GroupName = NULL WHERE AccountClassID = '70' OR AccountClassID = '80' OR AccountClassID = '90'"
            OleDbCommand1.CommandText = strUpdGroupNameL2
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            strUpdGroupNameL1 = "UPDATE TableChartAccounts SET L1GroupName = NULL WHERE AccountClassID = '70' OR AccountClassID = '80' OR AccountClassID = '90'"
            OleDbCommand1.CommandText = strUpdGroupNameL1
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception

        End Try


        ' Closing here ends the connection held open since the start of the method.
        OleDbConnection1.Close()

    End Sub


    ''' <summary>
    ''' Validate runs any pending control validation first, so EndEdit and Update include the value
    ''' still being typed.
    ''' </summary>
    Private Sub TableChartAccountsBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Validate()
        Me.TableChartAccountsBindingSource.EndEdit()
        Me.TableChartAccountsTableAdapter.Update(Me.DataSetChartAccounts.TableChartAccounts)


    End Sub

    ''' <summary>
    ''' Inserts a blank row at the current position after a save and reload, renumbers column 1, and
    ''' restores the grid's scroll position.
    ''' </summary>
    Private Sub ButtonInsertLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsertLine.Click

        Dim FirstLine As Integer = TableChartAccountsDataGridView.FirstDisplayedScrollingRowIndex

        ' This may return early with changes still pending; the insert then goes ahead on the
        ' unsaved table.
        SaveAccountsInDatabaseTable()

        Dim TableChartAccountsTable As DataTable
        TableChartAccountsTable = Me.DataSetChartAccounts.Tables.Item("TableChartAccounts")

        Dim myRow As DataRow
        myRow = TableChartAccountsTable.NewRow()

        Dim RowPosition As Integer
        Try

            RowPosition = TableChartAccountsBindingSource.Position
            ' Inserting at the current index pushes the current row down, and setting Position
            ' back to the same index selects the new blank row.
            TableChartAccountsTable.Rows.InsertAt(myRow, RowPosition)
            TableChartAccountsBindingSource.Position = RowPosition

        Catch ex As Exception           'If new entry must be inserted at the file end

            ' With an empty table Position is -1, so InsertAt(-1) throws above; this path then
            ' inserts at -1 + 1 = 0.
            RowPosition = (TableChartAccountsBindingSource.Position + 1)    'Placed already at the end
            TableChartAccountsTable.Rows.InsertAt(myRow, RowPosition)

        End Try
        'Update RowIndex
        UpdateRowIndex()

        ' The account number box is made editable so that the new row can be given a number.
        AccountNumberTextBox.ReadOnly = False

        Try
            ' The first visible row captured before the save is restored; an index that is no
            ' longer valid throws and is ignored.
            TableChartAccountsDataGridView.FirstDisplayedScrollingRowIndex = FirstLine
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Deletes the current grid row only when both its account number and name are empty. A row
    ''' erased with ButtonAccountErase ends up in exactly that state.
    ''' </summary>
    Private Sub ButtonDeleteLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDeleteLine.Click

        'Delete only whole empty rows. Partially complete rows are to be deleted via the ERASE button
        Try
            ' Only cells 2 and 3 are tested, so a row with just a level or class left in it can
            ' still be deleted.
            If TableChartAccountsDataGridView.CurrentRow.Cells(2).Value.ToString = "" And _
            TableChartAccountsDataGridView.CurrentRow.Cells(3).Value.ToString = "" Then

                ' The navigator's delete removes the current item from the binding source; the
                ' database row goes only when the adapter next updates.
                Me.TableChartAccountsBindingNavigator.DeleteItem.PerformClick()

                'Update RowIndex
                UpdateRowIndex()

            Else

                ' Any language not listed falls back to the English text.
                Select Case FORM_MAIN.CurrentLanguage

                    Case "en", "en-US"
                        MsgBox("Only empty rows can be deleted!", MsgBoxStyle.Information)
                    Case "de", "de-DE"
                        MsgBox("Nur leere Zeilen können gelöscht werden!", MsgBoxStyle.Information)
                    Case Else
                        MsgBox("Only empty rows can be deleted!", MsgBoxStyle.Information)

                End Select

            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1, 2, 3 and so on into cell 1 in the grid's current row order; after an insert at
    ''' position 2 of four rows, the five rows read 1 to 5.
    ''' </summary>
    Private Sub UpdateRowIndex()

        'Update RowIndex
        Dim row As DataGridViewRow
        Dim int_RowNumber As Integer = 0

        For Each row In TableChartAccountsDataGridView.Rows

            int_RowNumber = int_RowNumber + 1

            ' Numbering starts at 1, not at the grid's zero-based row index.
            row.Cells(1).Value = int_RowNumber

        Next

    End Sub

    ''' <summary>
    ''' Sorts the grid ascending by DataGridViewTextBoxColumn2.
    ''' </summary>
    Private Sub SortChartAccounts()

        TableChartAccountsDataGridView.Sort(DataGridViewTextBoxColumn2, System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    ''' <summary>
    ''' Commits the current edit and writes all added, changed and deleted rows through the table
    ''' adapter.
    ''' </summary>
    Private Sub TableChartAccountsBindingNavigatorSaveItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableChartAccountsBindingNavigatorSaveItem.Click

        Try
            Me.TableChartAccountsBindingSource.EndEdit()
            ' On failure the message is shown and the rows keep their pending changes, which is
            ' what the HasChanges test in SaveAccountsInDatabaseTable detects.
            Me.TableChartAccountsTableAdapter.Update(Me.DataSetChartAccounts.TableChartAccounts)


        Catch ex As Exception
            MessageBox.Show("'Save' failed!" & vbLf & vbLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub

    ''' <summary>
    ''' Erases the current account after checks and a confirmation. An empty level does nothing, and
    ''' levels 1 and 2 go straight to confirmation. A detail row must first pass AccountEmpty, and
    ''' on OK its ledger table is removed. The row is then blanked rather than removed, and the
    ''' change is written at once.
    ''' </summary>
    Private Sub ButtonAccountErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAccountErase.Click

        Dim MsgCaption As String
        Dim MsgPrompt As String
        Dim MsgHeader As String

        Select Case FORM_MAIN.CurrentLanguage

            Case "en", "en-EN"
                MsgCaption = "Delete account?"
                MsgPrompt = "This account contains transactions!" & vbLf & "It is no longer possible to delete this account during this financial year."
                MsgHeader = "Account "
            Case "de", "de-DE"
                MsgCaption = "Konto löschen?"
                MsgPrompt = "Dieses Konto wurde bereits bebucht!" & vbLf & "Es ist in diesem Geschäftsjahr nicht mehr möglich dieses Konto zu löschen."
                MsgHeader = "Konto "
            Case Else
                MsgCaption = "Delete account?"
                MsgPrompt = "This account contains transactions!" & vbLf & "It is no longer possible to delete this account during this financial year."
                MsgHeader = "Account "
        End Select

        Dim AccountNumber As String = String.Empty
        Dim Cell4Value As String

        ' The level is read once and reused both for the check and for deciding whether to call
        ' DeleteAccountTable.
        Cell4Value = TableChartAccountsDataGridView.CurrentRow.Cells(4).Value.ToString

        '*** First check if account may be deleted
        ' Delete details accounts only if they are empty

        Select Case Cell4Value
            Case String.Empty
                AccountNumberTextBox.Focus()
                Exit Sub
            ' Group rows skip the emptiness check, and AccountNumber stays empty for them.
            Case CONTROL_LEVEL1, CONTROL_LEVEL2
                'OK Proceed
            Case CONTROL_LEVEL3_OR_DETAILLEVEL

                AccountNumber = TableChartAccountsDataGridView.CurrentRow.Cells(2).Value.ToString

                ' A detail account whose ledger still holds anything cannot be erased; the warning
                ' uses the account number as its title.
                If AccountEmpty(AccountNumber) = False Then
                    MessageBox.Show(MsgPrompt, MsgHeader & AccountNumber, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

        End Select


        'OK fo ahead and delete the item

        Try
            ' For group rows AccountNumber is still empty, so the dialog title is just the header
            ' word.
            Select Case MessageBox.Show(MsgCaption, MsgHeader & AccountNumber, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

                Case System.Windows.Forms.DialogResult.OK

                    Try
                        Select Case Cell4Value
                            Case CONTROL_LEVEL3_OR_DETAILLEVEL
                                ' DeleteAccountTable is called only for detail rows.
                                DeleteAccountTable(AccountNumber)
                        End Select

                        AccountNumberTextBox.Text = ""
                        AccountNameTextBox.Text = ""
                        Me.RadioButtonDA.Checked = False
                        Me.RadioButtonSA2.Checked = False
                        Me.RadioButtonSA1.Checked = False
                        Me.RadioButtonAA.Checked = False
                        Me.RadioButtonLA.Checked = False
                        Me.RadioButtonAR.Checked = False
                        Me.RadioButtonCA.Checked = False
                        Me.RadioButtonIA.Checked = False
                        Me.RadioButtonAP.Checked = False
                        Me.RadioButtonEQA.Checked = False
                        Me.RadioButtonRA.Checked = False
                        Me.RadioButtonEA.Checked = False

                        ' The grid row stays as an empty line, which ButtonDeleteLine_Click will
                        ' then accept for deletion.
                        TableChartAccountsDataGridView.CurrentRow.Cells(2).Value = ""       'AccountNumber
                        TableChartAccountsDataGridView.CurrentRow.Cells(3).Value = ""       'AccountName
                        TableChartAccountsDataGridView.CurrentRow.Cells(4).Value = ""       'AccountLevel
                        TableChartAccountsDataGridView.CurrentRow.Cells(5).Value = ""       'AccountClassID
                        TableChartAccountsDataGridView.CurrentRow.Cells(6).Value = ""       'AccountClass
                        TableChartAccountsDataGridView.CurrentRow.Cells(7).Value = ""       'SaldoType

                        Me.TableChartAccountsBindingSource.EndEdit()
                        ' The blanked row is written to the database straight away, without the
                        ' reload SaveAccountsInDatabaseTable performs.
                        Me.TableChartAccountsTableAdapter.Update(Me.DataSetChartAccounts.TableChartAccounts)

                        AccountNumberTextBox.ReadOnly = False
                        SetBackColorWhite()
                    Catch ex As Exception

                    End Try

                    AccountNumberTextBox.Focus()


                Case System.Windows.Forms.DialogResult.Cancel
                    Exit Sub

            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Treats the account as used when its table AC plus the number has a minimum AutoID of 1 or
    ''' more, showing a message and returning False. An empty table gives DBNull, and a missing
    ''' table gives an error; both land in the Catch, which returns True.
    ''' </summary>
    Public Function AccountEmptyOld(ByVal AccountNumberToDelete As String) As Boolean

        'Check if account has transactions.
        'Return TRUE((account is empty and can be deleted) or False(account has transactions and cannot be deleted)

        'Connect to database

        Dim iAutoID As Integer

        Dim strSqlTmp As String

        ' Doubling any "]" keeps the whole name inside one bracketed identifier; "10]0" becomes
        ' [AC10]]0].
        strSqlTmp = "SELECT MIN(AutoID) FROM [AC" & Replace(AccountNumberToDelete, "]", "]]") & "]"

        OleDbCommand1.CommandText = strSqlTmp

        Try

            strConnPW = CStr(Module1_DBInfo.strConnPW())

            OleDbConnection1.ConnectionString = strConnPW
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
        Catch ex As Exception

        End Try

        Try
            ' CInt of the DBNull from an empty table throws, so control goes to the Catch with its
            ' True result.
            iAutoID = CInt(OleDbCommand1.ExecuteScalar)
            OleDbConnection1.Close()

            Select Case iAutoID
                Case Is >= 1

                    Select Case FORM_MAIN.CurrentLanguage

                        Case "en"
                            MessageBox.Show("This account contains transactions and cannot be removed!", "Account: " & AccountNumberToDelete, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case "de", "de-DE"
                            MessageBox.Show("Dieses Konto enthält Buchungen und kann nicht gelöscht werden!", "Konto: " & AccountNumberToDelete, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case Else 'en
                            MessageBox.Show("This account contains transactions and cannot be removed!", "Account: " & AccountNumberToDelete, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Select

                    AccountEmptyOld = False
                Case Else

                    AccountEmptyOld = True
            End Select

        Catch ex As Exception

            AccountEmptyOld = True

        Finally
            OleDbConnection1.Close()

        End Try

    End Function

    ''' <summary>
    ''' Returns True when the account's ledger has no rows or its first row is all zero with a
    ''' maximum AutoID below 2. It returns False on any nonzero amount, a larger maximum AutoID, or
    ''' a database that cannot be opened. Rows come from dsAccountEmptyCheck, loaded by
    ''' LoadDataSetAccountEmptyCheck.
    ''' </summary>
    Public Function AccountEmpty(ByVal AccountNumberToDelete As String) As Boolean

        'Check if account is empty. 
        'Return TRUE (account is empty and can be deleted) or False (account has transactions and cannot be deleted)

        Try

            ' The connection string is fetched again on every call before the connection is
            ' opened.
            strConnPW = CStr(Module1_DBInfo.strConnPW())

            OleDbConnection1.ConnectionString = strConnPW
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If

            'TmpTableNameAccountEmptyCheck If empty and feteched form SQL is empty dataset
            LoadDataSetAccountEmptyCheck(AccountNumberToDelete)         'load data into dataset from SQL and uses TmpTableNameAccountEmptyCheck

        Catch ex As Exception
            ' A missing ledger table (no account number yet) counts as empty; a database that cannot
            ' be opened refuses.
            If OleDbConnection1.State <> ConnectionState.Open Then
                MessageBox.Show("'AccountEmpty' failed" & vbLf & vbLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
            ' The table is added only if missing, since adding a second table with the same name
            ' throws; the empty table then gives the loop zero rows.
            If Not dsAccountEmptyCheck.Tables.Contains("AccountTable") Then dsAccountEmptyCheck.Tables.Add("AccountTable")

        Finally
            OleDbConnection1.Close()
        End Try

        Dim row As DataRow

        Dim AutoID As Integer = 0
        Dim Debit As Double = 0
        Dim Credit As Double = 0
        Dim Balance As Double = 0
        Dim TagValue As String = String.Empty

        ' Only the first row decides. Any nonzero value among debit, credit and balance returns
        ' False; otherwise the AutoID check sets the result and the loop ends. With no rows at
        ' all, the function returns True.
        For Each row In dsAccountEmptyCheck.Tables("AccountTable").Rows

            ' Columns are read by position: AutoID, debit, credit, balance, then tag.
            AutoID = CInt(row.ItemArray(0).ToString) 'New_BuHa_Umstellung
            ' Values are converted through their string form, so they must parse as numbers under
            ' the current culture.
            Debit = CDbl(row.ItemArray(1).ToString) 'New_BuHa_Umstellung
            Credit = CDbl(row.ItemArray(2).ToString) 'New_BuHa_Umstellung
            Balance = CDbl(row.ItemArray(3).ToString) 'New_BuHa_Umstellung
            TagValue = row.ItemArray(4).ToString   'New_BuHa_Umstellung

            'Check first if row has balance
            If Debit <> 0 Or Credit <> 0 Or Balance <> 0 Then
                AccountEmpty = False
                Exit Function
            ElseIf Debit = 0 And Credit = 0 And Balance = 0 Then

                ' The default of 1 means that a failed MAX query counts as empty.
                Dim AdditionalTransactionsAfterDeletion As Integer = 1

                ' Same bracket quoting as in AccountEmptyOld, keeping the account number inside
                ' the table identifier.
                Dim strSqlTmp As String = "SELECT MAX(AutoID) FROM [AC" & Replace(AccountNumberToDelete, "]", "]]") & "]"
                OleDbCommand1.CommandText = strSqlTmp

                Try
                    If OleDbConnection1.State = ConnectionState.Closed Then
                        OleDbConnection1.Open()
                    End If
                    ' An empty table returns DBNull; CInt then throws, and the default of 1 is
                    ' kept.
                    AdditionalTransactionsAfterDeletion = CInt(OleDbCommand1.ExecuteScalar)



                Catch ex As Exception

                Finally
                    OleDbConnection1.Close()
                End Try


                ' With an all-zero first row, a maximum AutoID of 1 gives True and 5 gives False.
                Select Case AdditionalTransactionsAfterDeletion

                    Case Is >= 2

                        AccountEmpty = False
                        Exit Function

                    Case Else   '0 or 1

                        AccountEmpty = True


                End Select
                Exit For

            End If

        Next
        Return True
    End Function

    ''' <summary>
    ''' Stops a level-1 or level-2 row from being switched to detail. Any other non-empty level is
    ''' set to 3, its name cell is indented, and cell 5 is set to "Detail".
    ''' </summary>
    Private Sub RadioButtonDA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonDA.Click

        'This sub prevents that Account Level can be transformed from Control Account into Detail Account

        Try

            ' A row with no level yet is left for the normal entry path.
            If TableChartAccountsDataGridView.CurrentRow.Cells(4).Value.ToString = "" Then
                Exit Sub

            ElseIf TableChartAccountsDataGridView.CurrentRow.Cells(4).Value = CONTROL_LEVEL2 Or _
            TableChartAccountsDataGridView.CurrentRow.Cells(4).Value = CONTROL_LEVEL1 Then


                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-EN"


                        MsgBox("Changing a 'Control Account' into a 'Detail Account' is not allowed!" & vbLf & _
                                  "If necessary, you can delete this 'Control Account' and create a new 'Detail Account'.", vbInformation)


                    Case "de", "de-DE"
                        MsgBox("Ein Gruppenkonto (Stufe 1 oder 2) kann nicht in ein Detailkonto geändert werden!" & vbLf & _
                               "Sie können jedoch dieses Gruppenkonto löschen und dann ein neues Detailkonto erzeugen.", vbInformation)

                    Case Else
                        MsgBox("Changing a 'Control Account' into a 'Detail Account' is not allowed!" & vbLf & _
                         "If necessary, you can delete this 'Control Account' and create a new 'Detail Account'.", vbInformation)

                End Select


                ' Re-checks the radio button for the row's actual level, so that the shown choice
                ' matches the unchanged cell.
                If TableChartAccountsDataGridView.CurrentRow.Cells(4).Value = CONTROL_LEVEL2 Then
                    Me.RadioButtonSA2.Checked = True

                ElseIf TableChartAccountsDataGridView.CurrentRow.Cells(4).Value = CONTROL_LEVEL1 Then
                    Me.RadioButtonSA1.Checked = True
                End If

                Exit Sub


            Else

                ' A 40-pixel left padding indents the name of a detail account under its groups.
                TableChartAccountsDataGridView.CurrentRow.Cells(3).Style.Padding = New Padding(40, 0, 0, 0)
                TableChartAccountsDataGridView.CurrentRow.Cells(4).Value = 3
                TableChartAccountsDataGridView.CurrentRow.Cells(5).Value = "Detail"

            End If

        Catch ex As Exception

        End Try


    End Sub


End Class
