' Manages the chart-of-accounts grid on this dialog. Selecting a row loads its number, name, level
' and account type into the editing boxes and option buttons, and the level option handlers write
' a control level back into the current row. Before they do, they check for a duplicate group name
' and for existing transactions, then drop that account's "AC" transaction table. Rows are
' coloured and indented by level, and the mouse wheel scrolls the grid three rows at a time while
' the pointer is over it. ChartCleanUp and DeleteAccountTable share OleDbConnection1 and
' OleDbCommand1, opening the connection when closed and closing it when done.
Option Explicit On
Imports System.Data.OleDb

Partial Public Class DialogChartDefinition
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the current row into a level-2 control account in a fixed order. It rejects a
    ''' duplicate level-2 group name, stops if the account has transactions, and stops if the row
    ''' has no level yet. Only then does it set indent 20, level 2 and the localized label, and drop
    ''' the transaction table. The message text is chosen first so the transaction check can show
    ''' it; any exception in the conversion block is swallowed and leaves the row as far as it got.
    ''' </summary>
    Private Sub RadioButtonSA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSA2.Click

        Dim MsgboxText As String = String.Empty

        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"

                MsgboxText = "This account contains transactions!" & ControlChars.Lf & _
                          "It is no longer possible to change it into a control account."
            Case "de", "de-DE"

                MsgboxText = "Dieses Konto wurde bereits bebucht!" & ControlChars.Lf & _
                             "Es ist nicht mehr möglich dieses Konto in ein Gruppenkonto abzuändern."
            Case Else

                MsgboxText = "This account contains transactions!" & ControlChars.Lf & _
                          "It is no longer possible to change it into a control account."
        End Select

        'Check that check Control 2 is not already used

        If L2GroupNameExists() = True Then
            ' Undoing the option keeps the row at its old level, and focus returns to the name box
            ' so a different group name can be typed.
            RadioButtonSA2.Checked = False
            AccountNameTextBox.Focus()
            Exit Sub
        End If

        'Check if account is already used by transactions

        Dim AccountEmptyQuery As Boolean

        ' An exception while checking stops the conversion below.
        Try
            ' A Nothing number cell makes ToString throw, and the Catch below exits, so a row
            ' without an account number is never converted.
            Dim AccountNumberToDelete As String = TableChartAccountsDataGridView.CurrentRow.Cells(2).Value.ToString()
            AccountEmptyQuery = AccountEmpty(AccountNumberToDelete)

            If AccountEmptyQuery = False Then

                ' The detail option is re-selected before the message, so the row shown stays a
                ' detail account when its account is not empty.
                RadioButtonDA.Checked = True
                MsgBox(MsgboxText, MsgBoxStyle.Information)

                Exit Sub
            Else
            End If

        Catch ex As Exception

            Exit Sub

        End Try


        'Change account into Control 2 account

        Try

            ' A row whose level cell is still blank, such as a freshly added line, is left
            ' unchanged.
            Dim AccountTypeCheck As String = TableChartAccountsDataGridView.CurrentRow.Cells(4).Value.ToString()

            If AccountTypeCheck = "" Then

                Exit Sub

            End If

            'Format account for Control 2 account type

            TableChartAccountsDataGridView.CurrentRow.Cells(3).Style.Padding = _
            New Padding(20, 0, 0, 0)

            TableChartAccountsDataGridView.CurrentRow.Cells(4).Value = 2
            TableChartAccountsDataGridView.CurrentRow.Cells(5).Value = "Control 2"

            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-EN"

                    TableChartAccountsDataGridView.CurrentRow.Cells(5).Value = "Control 2"

                Case "de", "de-DE"

                    TableChartAccountsDataGridView.CurrentRow.Cells(5).Value = "Gruppe 2"
                Case Else

                    TableChartAccountsDataGridView.CurrentRow.Cells(5).Value = "Control 2"
            End Select

            ' Erasing transactiony table in case

            Try

                ' The account has just been found empty, so its per-account table is dropped;
                ' DeleteAccountTable itself ignores numbers it will not use as a table name and
                ' absorbs a failed DROP, for example when no such table exists.
                Dim AccountNumberToDelete As String = CType(TableChartAccountsDataGridView.CurrentRow.Cells(2).Value, String)
                DeleteAccountTable(AccountNumberToDelete)

            Catch ex As Exception

                'Do nothing when failure to delete the assosciated trasaction table 
                'may be normal behaviour, unless there is an error

            End Try

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same sequence as the level-2 handler, but for level 1: the name is checked against other
    ''' level-1 rows, the name cell gets no indent, and the level cell becomes 1 with the "Control
    ''' 1" or "Gruppe 1" label.
    ''' </summary>
    Private Sub RadioButtonSA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSA1.Click

        Dim MsgboxText As String = String.Empty

        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"

                MsgboxText = "This account contains transactions!" & ControlChars.Lf & _
                          "It is no longer possible to change it into a control account."
            Case "de", "de-DE"

                MsgboxText = "Dieses Konto wurde bereits bebucht!" & ControlChars.Lf & _
                             "Es ist nicht mehr möglich dieses Konto in ein Gruppenkonto abzuändern."
            Case Else

                MsgboxText = "This account contains transactions!" & ControlChars.Lf & _
                          "It is no longer possible to change it into a control account."
        End Select

        'Check that check Control 1 is not already used

        If L1GroupNameExists() = True Then
            RadioButtonSA1.Checked = False
            AccountNameTextBox.Focus()
            Exit Sub
        End If

        'Check if account is already used by transactions

        Dim AccountEmptyQuery As Boolean

        ' An exception while checking stops the conversion below.
        Try
            ' A Nothing number cell throws here and the Catch exits, so no conversion happens for
            ' a row without a number.
            Dim AccountNumber As String = TableChartAccountsDataGridView.CurrentRow.Cells(2).Value.ToString()
            AccountEmptyQuery = AccountEmpty(AccountNumber)

            If AccountEmptyQuery = False Then

                RadioButtonDA.Checked = True
                MsgBox(MsgboxText, MsgBoxStyle.Information)

                Exit Sub
            Else
            End If

        Catch ex As Exception

            Exit Sub

        End Try


        'Change account into Control 1 account

        Try

            Dim AccountTypeCheck As String = TableChartAccountsDataGridView.CurrentRow.Cells(4).Value.ToString()

            If AccountTypeCheck = "" Then

                Exit Sub

            End If

            'Format account for Control 1 account type

            TableChartAccountsDataGridView.CurrentRow.Cells(3).Style.Padding = _
            New Padding(0, 0, 0, 0)

            ' Indent 0 and level 1 match what FormatPaddingLeft and the name box's LostFocus
            ' handler give level-1 rows.
            TableChartAccountsDataGridView.CurrentRow.Cells(4).Value = 1

            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-EN"

                    TableChartAccountsDataGridView.CurrentRow.Cells(5).Value = "Control 1"

                Case "de", "de-DE"

                    TableChartAccountsDataGridView.CurrentRow.Cells(5).Value = "Gruppe 1"

                Case Else

                    TableChartAccountsDataGridView.CurrentRow.Cells(5).Value = "Control 1"

            End Select



            ' Erasing transactiony table in case

            Try

                Dim AccountNumberToDelete As String = CType(TableChartAccountsDataGridView.CurrentRow.Cells(2).Value, String)
                DeleteAccountTable(AccountNumberToDelete)

            Catch ex As Exception

                'Do nothing when failure to delete the assosciated trasaction table 
                'may be normal behaviour, unless there is an error

            End Try

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter moves on to the name box, so the account can be typed without reaching for the mouse.
    ''' </summary>
    Private Sub AccountNumberTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AccountNumberTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then

            AccountNameTextBox.Focus()

        End If

    End Sub

    Private Sub AccountNumberTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AccountNumberTextBox.KeyPress

        ' -------------------------------------------------------
        ' Allows only numeric keys to be pressed
        ' -------------------------------------------------------
        Dim KeyPressed As Integer = Convert.ToInt32(e.KeyChar)
        ' Character codes 48 to 57 are the digits 0 to 9 and 8 is Backspace; every other typed
        ' character is dropped before it reaches the box.
        Select Case KeyPressed
            Case 48 To 57, 8
                ' allow key press to execute:
            Case Else
                ' Discard the keypress by setting e.Handled
                e.Handled = True
        End Select

    End Sub

    ''' <summary>
    ''' The duplicate check runs before validation, so a duplicate number is cleared from both the
    ''' box and the row before focus moves on.
    ''' </summary>
    Private Sub AccountNumberTextBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountNumberTextBox.LostFocus

        'Not yet in the chart of accounts 
        'but on the screen it is
        AccountNumberExistsCheck()


        ' Validate raises the validation events for the control that is losing focus.
        Me.Validate()

    End Sub

    ''' <summary>
    ''' Enter moves focus on to the detail account option after the name.
    ''' </summary>
    Private Sub AccountNameTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AccountNameTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then

            RadioButtonDA.Focus()

        End If
    End Sub

    Private Sub AccountNameTextBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountNameTextBox.LostFocus
        ' 40 is the indentation FormatPaddingLeft gives level 3 rows. Level 2 and level 1 rows
        ' get 20 and 0, as there.
        Try
            'Format account 

            Dim Level As String = Convert.ToString(TableChartAccountsDataGridView.CurrentRow.Cells(4).Value)
            ' Convert.ToString turns a Nothing level into an empty string, so a row without a
            ' level gets the level-3 indent of 40; with no current row the exception is absorbed.
            TableChartAccountsDataGridView.CurrentRow.Cells(3).Style.Padding = _
            New Padding(If(Level = CONTROL_LEVEL2, 20, If(Level = CONTROL_LEVEL1, 0, 40)), 0, 0, 0)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Locks the number box for detail-level rows and unlocks it for every other level. If either
    ''' cell value is Nothing, ToString throws and the box keeps its previous ReadOnly state.
    ''' </summary>
    Private Sub TableChartAccountsDataGridView_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TableChartAccountsDataGridView.CellClick

        'Position account number field according to account type value

        Try
            If TableChartAccountsDataGridView.CurrentRow.Cells(2).Value.ToString() = "" Then

                AccountNumberTextBox.ReadOnly = False

            End If

            If TableChartAccountsDataGridView.CurrentRow.Cells(4).Value.ToString = CONTROL_LEVEL3_OR_DETAILLEVEL Then

                AccountNumberTextBox.ReadOnly = True

            Else

                AccountNumberTextBox.ReadOnly = False

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TableChartAccountsDataGridView_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles TableChartAccountsDataGridView.CellFormatting

        ' Only cells of the Level column are handled, and only for rows that exist in the grid.
        If TableChartAccountsDataGridView.Columns(e.ColumnIndex).Name = "Level" AndAlso e.RowIndex < TableChartAccountsDataGridView.Rows.Count Then

            ' The tests run "3", then "2", then "1", and the first digit found wins: a level "3"
            ' row is white, "2" light gray and "1" light green. A value with none of these digits
            ' keeps its earlier colours.
            If e.Value.ToString().IndexOf("3") >= 0 Then

                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(2).Style.BackColor = Color.White
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(3).Style.BackColor = Color.White
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(4).Style.BackColor = Color.White
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(5).Style.BackColor = Color.White
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(6).Style.BackColor = Color.White

            ElseIf e.Value.ToString().IndexOf("2") >= 0 Then

                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(2).Style.BackColor = Color.LightGray
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(3).Style.BackColor = Color.LightGray
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(4).Style.BackColor = Color.LightGray
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(5).Style.BackColor = Color.LightGray
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(6).Style.BackColor = Color.LightGray

            ElseIf e.Value.ToString().IndexOf("1") >= 0 Then

                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(2).Style.BackColor = Color.LightGreen
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(3).Style.BackColor = Color.LightGreen
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(4).Style.BackColor = Color.LightGreen
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(5).Style.BackColor = Color.LightGreen
                TableChartAccountsDataGridView.Rows(e.RowIndex).Cells(6).Style.BackColor = Color.LightGreen

            End If

        End If
    End Sub

    ''' <summary>
    ''' The flag is read by the form's MouseWheel handler, which scrolls the grid only while the
    ''' pointer is over it.
    ''' </summary>
    Private Sub TableChartAccountsDataGridView_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableChartAccountsDataGridView.MouseEnter
        DGVMouseEntered = True
    End Sub

    Private Sub TableChartAccountsDataGridView_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableChartAccountsDataGridView.MouseLeave
        DGVMouseEntered = False
    End Sub

    ''' <summary>
    ''' Each wheel event moves three rows up or down whatever the size of the delta; a delta of zero
    ''' does nothing.
    ''' </summary>
    Private Sub DialogChartDefinition_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ' This scrolls the chart up or down according to the position of the mouse wheel

        Try

            If DGVMouseEntered = True Then
                If e.Delta > 0 Then

                    Try

                        ' Going above the first row raises an out-of-range exception, which is
                        ' caught by moving the view to row 0; e.g. from row 1, 1 - 3 = -2 fails
                        ' and the view goes to 0.
                        TableChartAccountsDataGridView.FirstDisplayedScrollingRowIndex = TableChartAccountsDataGridView.FirstDisplayedScrollingRowIndex - 3

                    Catch ex As Exception

                        'ScrollBars at top position
                        TableChartAccountsDataGridView.FirstDisplayedScrollingRowIndex = 0

                    End Try
                End If

                If e.Delta < 0 Then

                    Try

                        ' An index past the last row raises an exception that is swallowed, so the
                        ' view stays where it was at the bottom.
                        TableChartAccountsDataGridView.FirstDisplayedScrollingRowIndex = TableChartAccountsDataGridView.FirstDisplayedScrollingRowIndex + 3

                    Catch ex As Exception

                    End Try
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TableChartAccountsDataGridView_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles TableChartAccountsDataGridView.Scroll

        ' Only horizontal scroll events are changed; vertical ones pass through untouched.
        If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
            e.NewValue = 0
        End If

    End Sub

    ''' <summary>
    ''' Loads the newly selected row into the editing controls. The incomplete line is erased first,
    ''' then both boxes and all option buttons are cleared, so nothing from the previous row
    ''' survives. The number, name, level and account type are then copied in, and a blank new row
    ''' sends focus to the number box.
    ''' </summary>
    Private Sub TableChartAccountsDataGridView_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableChartAccountsDataGridView.SelectionChanged

        EraseIncompleteAccountLine()

        'Position account number field according to account type value

        AccountNumberTextBox.Text = ""
        AccountNameTextBox.Text = ""

        RadioButtonDA.Checked = False
        RadioButtonSA2.Checked = False
        RadioButtonSA1.Checked = False

        RadioButtonAA.Checked = False
        RadioButtonLA.Checked = False

        RadioButtonAR.Checked = False
        RadioButtonCA.Checked = False

        RadioButtonPL.Checked = False
        RadioButtonIA.Checked = False

        RadioButtonAP.Checked = False
        RadioButtonEQA.Checked = False

        RadioButtonRA.Checked = False
        RadioButtonEA.Checked = False

        Try

            AccountNumberTextBox.Text = CType(TableChartAccountsDataGridView.CurrentRow.Cells(2).Value, String)
            AccountNameTextBox.Text = CType(TableChartAccountsDataGridView.CurrentRow.Cells(3).Value, String)

            Dim Account_Type As Object

            Account_Type = TableChartAccountsDataGridView.CurrentRow.Cells(4).Value

            ' Levels 3, 2 and 1 select the detail, level-2 and level-1 options; any other value
            ' leaves all three cleared.
            If Account_Type = 3 Then

                RadioButtonDA.Checked = True
            ElseIf Account_Type = 2 Then

                RadioButtonSA2.Checked = True
            ElseIf Account_Type = 1 Then

                RadioButtonSA1.Checked = True

            End If

            ' Both the English and the German label are accepted, so rows saved under either
            ' language select the same option; an unknown label leaves every type option cleared.
            Select Case TableChartAccountsDataGridView.CurrentRow.Cells(6).Value.ToString()

                Case "Asset", "Aktiva"

                    RadioButtonAA.Checked = True
                    ' Each match jumps straight to the focus check; an exception in this block
                    ' also ends there, because the Catch is followed by that label.
                    GoTo Done

                Case "Receivable", "Debitoren"

                    RadioButtonAR.Checked = True
                    GoTo Done

                Case "OBS-Account", "EBK"

                    RadioButtonCA.Checked = True
                    GoTo Done

                Case "P+L-Account", "G+V-Konto"

                    RadioButtonPL.Checked = True
                    GoTo Done

                Case "Interim-Account", "Sammelkonto"

                    RadioButtonIA.Checked = True
                    GoTo Done

                Case "Liability", "Passiva"

                    RadioButtonLA.Checked = True
                    GoTo Done

                Case "Payable", "Kreditoren"

                    RadioButtonAP.Checked = True
                    GoTo Done

                Case "Equity", "Eigenkapital"

                    RadioButtonEQA.Checked = True
                    GoTo Done

                Case "Revenue", "Ertrag"

                    RadioButtonRA.Checked = True
                    GoTo Done

                Case "Expense", "Aufwand"

                    RadioButtonEA.Checked = True

                Case Else

            End Select

        Catch ex As Exception

        End Try

' Reached after a type match, after the last case, and after any exception while loading the row.
Done:
        Try

            ' A row with both number and level blank is treated as a new line. And evaluates both
            ' sides, so a Nothing in either cell throws and is absorbed, leaving focus unchanged.
            If TableChartAccountsDataGridView.CurrentRow.Cells(2).Value.ToString() = "" And _
               TableChartAccountsDataGridView.CurrentRow.Cells(4).Value.ToString() = "" Then

                AccountNumberTextBox.Focus()

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Compares the typed number with every other row's number and stops at the first duplicate.
    ''' After a localized warning, it clears the number from the current row and the box and puts
    ''' focus back so another number can be typed.
    ''' </summary>
    Private Sub AccountNumberExistsCheck()

        ' -------------------------------------------------
        ' Checks if the account number already exists
        ' -------------------------------------------------

        ' Checks if the account number already exists
        If AccountNumberTextBox.Text.ToString > "" Then
            ' The grid rows are searched rather than the database, so numbers entered on screen
            ' but not yet saved also count as taken.
            For Each RowSelected As DataGridViewRow In TableChartAccountsDataGridView.Rows

                ' The current row is skipped, so a row keeping its own number is not reported as a
                ' duplicate.
                If AccountNumberTextBox.Text.ToString() = RowSelected.Cells(2).Value.ToString And RowSelected IsNot TableChartAccountsDataGridView.CurrentRow Then

                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-EN"

                            MessageBox.Show("Account number exists already!   " & ControlChars.Lf &
                                            "Please choose another number.   ", _
                                            "Account number exists", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        Case "de", "de-DE"

                            MessageBox.Show("Diese Kontonummer ist bereits vergeben!   " & ControlChars.Lf & _
                                              "Bitte wählen Sie eine andere Kontonummer.   ", _
                                              "Kontonummer bereits vergeben", _
                                              MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        Case Else

                            MessageBox.Show("Account number exists already!   " & ControlChars.Lf &
                                            "Please choose another number.   ", _
                                            "Account number exists", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    End Select

                    ' Clearing the grid cell as well as the box stops the duplicate from staying
                    ' in the row.
                    TableChartAccountsDataGridView.CurrentRow.Cells(2).Value = ""
                    AccountNumberTextBox.Text = ""
                    AccountNumberTextBox.Focus()

                    Exit Sub

                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' True, with a message, when the level-2 option is chosen and another level-2 row already
    ''' carries the typed name (group names join detail accounts to their group).
    ''' </summary>
    Private Function L2GroupNameExists() As Boolean
        Return GroupNameExists(RadioButtonSA2.Checked, CONTROL_LEVEL2)
    End Function

    ''' <summary>
    ''' Same check as the level-2 version, against rows whose level equals CONTROL_LEVEL1.
    ''' </summary>
    Private Function L1GroupNameExists() As Boolean
        Return GroupNameExists(RadioButtonSA1.Checked, CONTROL_LEVEL1)
    End Function

    ''' <summary>
    ''' Returns False when the level option is not chosen or the name box is blank. Otherwise it
    ''' looks for another row at the same level whose trimmed name equals the trimmed box text; on
    ''' the first match it warns and returns True. For example, " Sales " typed against an existing
    ''' "Sales" row at that level gives True.
    ''' </summary>
    Private Function GroupNameExists(ByVal LevelChosen As Boolean, ByVal GroupLevel As String) As Boolean

        If Not LevelChosen Or Trim(AccountNameTextBox.Text) = "" Then Return False

        For Each RowSelected As DataGridViewRow In TableChartAccountsDataGridView.Rows

            ' The Nothing tests come before each ToString, and AndAlso stops at the first failure,
            ' so rows with empty level or name cells are skipped rather than throwing.
            If RowSelected IsNot TableChartAccountsDataGridView.CurrentRow AndAlso _
               RowSelected.Cells(4).Value IsNot Nothing AndAlso RowSelected.Cells(4).Value.ToString = GroupLevel AndAlso _
               RowSelected.Cells(3).Value IsNot Nothing AndAlso Trim(RowSelected.Cells(3).Value.ToString) = Trim(AccountNameTextBox.Text) Then

                Select Case FORM_MAIN.CurrentLanguage
                    Case "de", "de-DE"
                        MessageBox.Show("Dieser Gruppenname ist bereits vergeben!   " & ControlChars.Lf & _
                                        "Bitte wählen Sie einen anderen Namen.   ", _
                                        "Gruppenname bereits vergeben", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Case Else
                        MessageBox.Show("Group name exists already!   " & ControlChars.Lf & _
                                        "Please choose another name.   ", _
                                        "Group name exists", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Select
                Return True

            End If
        Next

        Return False

    End Function

    ''' <summary>
    ''' Sets the name-cell indent by level: 40 for level 3, 20 for level 2 and 0 for level 1; rows
    ''' with any other level keep their padding.
    ''' </summary>
    Private Sub FormatPaddingLeft()

        'This code addresses padding for the account name text in the datagridview
        'It is called by DialogMakeChart_FormClosing

        For Each RowSelected As DataGridViewRow In TableChartAccountsDataGridView.Rows

            If RowSelected.Cells(4).Value.ToString() IsNot "" Then

                Try

                    ' The string level is compared with numeric cases, so text that is not a
                    ' number raises an exception; the Catch sits inside the loop, so only that row
                    ' is skipped.
                    Select Case RowSelected.Cells(4).Value.ToString()

                        Case 3

                            RowSelected.Cells(3).Style.Padding = _
                                New Padding(40, 0, 0, 0)

                        Case 2

                            RowSelected.Cells(3).Style.Padding = _
                                New Padding(20, 0, 0, 0)

                        Case 1

                            RowSelected.Cells(3).Style.Padding = _
                                New Padding(0, 0, 0, 0)

                    End Select

                Catch ex As Exception

                End Try

            End If

        Next

    End Sub

    ''' <summary>
    ''' Rebuilds TableChartAccounts through a temporary copy so that it gains a ChartDataID column
    ''' and keeps its rows in RowIndex order. A failing step ends the sequence, and the Finally
    ''' always closes the connection.
    ''' </summary>
    Private Sub ChartCleanUp()

        'This code verifies that no temporary data is stored in the chart 
        'It is called by DialogMakeChart_FormClosing

        Try

            If OleDbConnection1.State = ConnectionState.Closed Then

                OleDbConnection1.Open()

            End If

            ' A leftover temporary table from an earlier run is removed first; when none exists
            ' the DROP fails and its exception is ignored, so the copy can still go on.
            Try

                OleDbCommand1.CommandText = _
                    "DROP TABLE TableChartAccountsTemporary"

                OleDbCommand1.ExecuteNonQuery()

            Catch ex As Exception

            End Try

            OleDbCommand1.CommandText = _
                "SELECT RowIndex, AccountNumber, AccountName, AccountLevel, L2GroupName, L1GroupName, AccountType, AccountClass, AccountClassID, TagA, TagB INTO TableChartAccountsTemporary FROM TableChartAccounts ORDER BY RowIndex"

            OleDbCommand1.ExecuteNonQuery()

            ' The AUTOINCREMENT column is added to the copy, so every copied row receives a
            ' ChartDataID value.
            OleDbCommand1.CommandText = _
                "ALTER TABLE TableChartAccountsTemporary ADD COLUMN ChartDataID AUTOINCREMENT"

            OleDbCommand1.ExecuteNonQuery()

            ' SELECT INTO creates its target table, so the original must be dropped before it can
            ' be recreated under the same name.
            OleDbCommand1.CommandText = _
                "DROP TABLE TableChartAccounts"

            OleDbCommand1.ExecuteNonQuery()

            ' ChartDataID is listed first, so the rebuilt table carries the numbering made in the
            ' copy.
            OleDbCommand1.CommandText = _
                "SELECT ChartDataID, RowIndex, AccountNumber, AccountName, AccountLevel, L2GroupName, L1GroupName, AccountType, AccountClass, AccountClassID, TagA, TagB INTO TableChartAccounts FROM TableChartAccountsTemporary ORDER BY RowIndex"

            OleDbCommand1.ExecuteNonQuery()

            OleDbCommand1.CommandText = _
                "DROP TABLE TableChartAccountsTemporary"

            OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception

        Finally

            OleDbConnection1.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Walks the grid rows and checks that account categories never step back by more than two.
    ''' Rows with an empty class ID are skipped. If no row has a class ID, the function name is
    ''' never assigned and False is returned.
    ''' </summary>
    Public Function ChartStructureIsOK() As Boolean
        ' ------------------------------------------------------
        ' Verify that the chart structure is in the right
        ' logical order
        ' ------------------------------------------------------

        Dim Account_GroupLevel As String = String.Empty
        Dim Account_ClassID As String = String.Empty
        Dim Account_Category As Integer = 0
        ' Starting at 1 lets any first category of -1 or more pass.
        Dim Account_PreviousCategory As Integer = 1

        For Each selectedRow As DataGridViewRow In TableChartAccountsDataGridView.Rows
            Account_GroupLevel = selectedRow.Cells("Level").Value.ToString
            Account_ClassID = selectedRow.Cells("AccountClassID").Value.ToString

            If Account_ClassID <> String.Empty Then

                ' Both values are strings, so + joins them before conversion: class "5" and level
                ' "3" give "53", i.e. 53. Non-numeric text makes CInt throw.
                Account_Category = CInt(Account_ClassID + Account_GroupLevel)

                Select Case Account_Category

                    ' These three categories are all treated as 900 for the order check, so they
                    ' may follow each other in any order.
                    Case 703, 803, 903

                        Account_Category = 900

                    Case Else

                        Account_Category = Account_Category

                End Select

                ' Check if the General Ledger Account class order is logical

                If Account_Category >= Account_PreviousCategory _
                Or Account_Category = Account_PreviousCategory - 1 _
                Or Account_Category = Account_PreviousCategory - 2 Then

                    ' Accepted when the category is at least the previous one or exactly one or
                    ' two below it. For example, after 43, 41 passes and 40 fails.
                    ChartStructureIsOK = True

                    Account_PreviousCategory = Account_Category

                Else
                    ChartStructureIsOK = False
                    Exit Function
                End If

            End If

        Next

    End Function

    ''' <summary>
    ''' Drops the table named "AC" plus the account number, for example "DROP TABLE AC1200" for
    ''' account 1200. A number that is Nothing or holds characters other than letters, digits and
    ''' underscores returns without touching the database. Errors are absorbed, and the Finally
    ''' closes the connection even on that early exit.
    ''' </summary>
    Private Sub DeleteAccountTable(ByVal AccountNumberToDelete As String)
        Try

            ' Only plain account numbers may form a table name
            If AccountNumberToDelete Is Nothing OrElse _
               Not System.Text.RegularExpressions.Regex.IsMatch(AccountNumberToDelete, "^[A-Za-z0-9_]+$") Then

                Exit Sub

            End If

            If OleDbConnection1.State = ConnectionState.Closed Then

                OleDbConnection1.Open()

            End If

            OleDbCommand1.CommandText = _
                "DROP TABLE AC" + AccountNumberToDelete

            OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception

        Finally

            ' The connection is closed here even when it was already open before the call.
            OleDbConnection1.Close()

        End Try

    End Sub

End Class
