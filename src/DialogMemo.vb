''' <summary>
''' Lets the user edit a memo text and an optional category for the journal entry selected in
''' whichever grid opened the dialog, then saves them. FORM_MAIN.MemoRequestor, together with the
''' requesting form being visible, decides which grid supplies the debit and credit account numbers
''' and the JournalDataID. UpdateOpenItemMemo first works out a memo flag and writes it into that
''' grid's memo cell. It then stores the flag in JournalTable, along with the text, and in the debit
''' and credit account tables. In auditor mode every editing control is disabled each time the
''' dialog is activated.
''' </summary>
Public Class DialogMemo

    ''' <summary>
    ''' Read once when the form is constructed and again in DialogMemo_Load, so the value on Load is
    ''' the one the connection uses.
    ''' </summary>
    Private strConnPW As String = CStr(Module1_DBInfo.strConnPW())

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs on every activation, so the auditor lock is applied again each time; the False branch
    ''' does nothing and does not re-enable controls.
    ''' </summary>
    Private Sub DialogMemo_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Select Case FORM_MAIN.AuditorMode
            Case False
            Case True
                SetAuditorMode()
        End Select
    End Sub


    Private Sub DialogMemo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        strConnPW = CStr(Module1_DBInfo.strConnPW())
        OleDbConnection1.ConnectionString = strConnPW

        ' Reuses the save icon from the chart-definition navigator so OK looks like a save action.
        ButtonOK.Image = DialogChartDefinition.TableChartAccountsBindingNavigatorSaveItem.Image

    End Sub

    ''' <summary>
    ''' The three category boxes act like radio buttons that also allow no choice: clicking one
    ''' clears the other two, and clicking a checked box unchecks it, leaving none selected.
    ''' </summary>
    Private Sub CheckBoxGeneral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxGeneral.Click

        CheckBoxReceivable.Checked = False
        CheckBoxPayable.Checked = False

    End Sub

    Private Sub CheckBoxReceivable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxReceivable.Click

        CheckBoxGeneral.Checked = False
        CheckBoxPayable.Checked = False

    End Sub

    Private Sub CheckBoxPayable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxPayable.Click

        CheckBoxGeneral.Checked = False
        CheckBoxReceivable.Checked = False

    End Sub

    ''' <summary>
    ''' Any error from saving is shown, but the dialog closes either way, so the edited text is not
    ''' kept for a retry.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click

        Try
            UpdateOpenItemMemo()
        Catch expError As Exception
            MsgBox(expError.Message)
        End Try

        Me.Close()

    End Sub

    ''' <summary>
    ''' The flag defaults to "M" when there is memo text and to empty when there is none. A checked
    ''' category replaces it with "O", "+|" or "|-". An existing "X" in the row wins over both. For
    ''' example, text "call client" with Receivable checked gives "+|", but "X" if the row already
    ''' holds "X".
    ''' </summary>
    Private Sub UpdateOpenItemMemo()

        Dim strMemoText As String = RichTextBoxMemoAccount.Text
        Dim strMemorandum As String = String.Empty
        Dim ACDebit As String = String.Empty
        Dim ACCredit As String = String.Empty
        Dim lngJournalDataID As Integer = 0

        Select Case strMemoText
            Case Is <> String.Empty
                strMemorandum = "M"
            Case Is = String.Empty
                strMemorandum = String.Empty
        End Select

        If CheckBoxGeneral.Checked = True Then
            strMemorandum = "O"
        ElseIf CheckBoxReceivable.Checked = True Then
            strMemorandum = "+|"
        ElseIf CheckBoxPayable.Checked = True Then
            strMemorandum = "|-"
        End If

        ' If no requestor block matches, the account numbers stay empty and the ID stays 0, so the
        ' updates below target "[AC]" and ID 0.
        If FormJournal.Visible = True And FORM_MAIN.MemoRequestor = "Journal" Then

            ACDebit = FormJournal.JournalTableDataGridView1.CurrentRow.Cells(4).Value.ToString
            ACCredit = FormJournal.JournalTableDataGridView1.CurrentRow.Cells(5).Value.ToString
            lngJournalDataID = FormJournal.JournalTableDataGridView1.CurrentRow.Cells(7).Value

            If FormJournal.JournalTableDataGridView1.CurrentRow.Cells(3).Value = "X" Then
                strMemorandum = "X"
            End If

            FormJournal.JournalTableDataGridView1.CurrentRow.Cells(3).Value = strMemorandum
        End If

        ' This grid lists entries for the account typed in DialogSelectAccountToView. Column 3
        ' holds the other account, and an empty column 4 puts the viewed account on the credit
        ' side. For example, viewed 1200, column 3 4000, column 4 empty gives debit 4000 and
        ' credit 1200.
        If DialogAccountSheet.Visible = True And FORM_MAIN.MemoRequestor = "AccountSheet" Then

            Dim strAC1 As String = DialogSelectAccountToView.TextBoxAccountNumber.Text
            Dim strAC2 As String = DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(3).Value.ToString
            Dim strSide As String = DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(4).Value.ToString

            Select Case strSide
                Case Is = String.Empty
                    ACDebit = strAC2
                    ACCredit = strAC1
                Case Is <> String.Empty
                    ACDebit = strAC1
                    ACCredit = strAC2
            End Select

            lngJournalDataID = DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(7).Value

            ' The memo flag sits in column 2 in this grid, not column 3 as in the journal grids.
            If DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(2).Value = "X" Then
                strMemorandum = "X"
            End If

            DialogAccountSheet.AccountSheetTempDataGridView.CurrentRow.Cells(2).Value = strMemorandum
        End If

        If DialogSearch.Visible = True And FORM_MAIN.MemoRequestor = "Search" Then

            ACDebit = DialogSearch.JournalTableDataGridView.CurrentRow.Cells(4).Value.ToString
            ACCredit = DialogSearch.JournalTableDataGridView.CurrentRow.Cells(5).Value.ToString
            lngJournalDataID = DialogSearch.JournalTableDataGridView.CurrentRow.Cells(7).Value

            If DialogSearch.JournalTableDataGridView.CurrentRow.Cells(3).Value = "X" Then
                strMemorandum = "X"
            End If

            DialogSearch.JournalTableDataGridView.CurrentRow.Cells(3).Value = strMemorandum
        End If

        ' A zero amount in column 5 puts the viewed account on the credit side. The JournalDataID
        ' is in column 11 here.
        If DialogScrollAccounts.Visible = True And FORM_MAIN.MemoRequestor = "ScrollAccounts" Then

            Dim strAC1 As String = DialogScrollAccounts.TextBoxAccNumber.Text.ToString
            Dim strAC2 As String = DialogScrollAccounts.DataGridView1.CurrentRow.Cells(4).Value.ToString
            Dim dblValue As Double = DialogScrollAccounts.DataGridView1.CurrentRow.Cells(5).Value

            Select Case dblValue
                Case Is = 0
                    ACDebit = strAC2
                    ACCredit = strAC1
                Case Is <> 0
                    ACDebit = strAC1
                    ACCredit = strAC2
            End Select

            lngJournalDataID = DialogScrollAccounts.DataGridView1.CurrentRow.Cells(11).Value

            If DialogScrollAccounts.DataGridView1.CurrentRow.Cells(3).Value = "X" Then
                strMemorandum = "X"
            End If

            DialogScrollAccounts.DataGridView1.CurrentRow.Cells(3).Value = strMemorandum
        End If

        ' Both table names are built before the connection opens, so a rejected account number
        ' throws before any update runs and is reported by the Catch below.
        Try

            Dim strDebitTable As String = AccountTableName(ACDebit)
            Dim strCreditTable As String = AccountTableName(ACCredit)

            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If

            ' OleDb binds "?" placeholders by position, so the AddWithValue calls must follow the
            ' placeholder order; the parameter names are not used for matching.
            Dim strMemoComment As String = "UPDATE JournalTable SET [Memo] = ?, MemoText = ? WHERE JournalDataID = ?"
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.CommandText = strMemoComment
            OleDbCommand1.Parameters.AddWithValue("@Memo", strMemorandum)
            OleDbCommand1.Parameters.AddWithValue("@MemoText", strMemoText)
            OleDbCommand1.Parameters.AddWithValue("@JournalDataID", lngJournalDataID)
            OleDbCommand1.ExecuteNonQuery()
            OleDbCommand1.Parameters.Clear()

            ' A table name cannot be a parameter, so it is concatenated. The account tables
            ' receive only the flag, not the memo text.
            Dim strMemoDebit As String = "UPDATE " & strDebitTable & " SET Memorandum = ? WHERE JournalDataID = ?"
            OleDbCommand1.CommandText = strMemoDebit
            OleDbCommand1.Parameters.AddWithValue("@Memorandum", strMemorandum)
            OleDbCommand1.Parameters.AddWithValue("@JournalDataID", lngJournalDataID)
            OleDbCommand1.ExecuteNonQuery()
            OleDbCommand1.Parameters.Clear()

            Dim strMemoCredit As String = "UPDATE " & strCreditTable & " SET Memorandum = ? WHERE JournalDataID = ?"
            OleDbCommand1.CommandText = strMemoCredit
            OleDbCommand1.Parameters.AddWithValue("@Memorandum", strMemorandum)
            OleDbCommand1.Parameters.AddWithValue("@JournalDataID", lngJournalDataID)
            OleDbCommand1.ExecuteNonQuery()
            OleDbCommand1.Parameters.Clear()


        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Closing in Finally releases the connection whether or not any update failed.
            OleDbConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rejects Nothing and bracket characters so the account number cannot end the bracketed
    ''' identifier early. For example, "1200" becomes "[AC1200]".
    ''' </summary>
    Private Function AccountTableName(ByVal strAccount As String) As String
        If strAccount Is Nothing OrElse strAccount.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException("Invalid account number: " & strAccount)
        End If
        Return "[AC" & strAccount & "]"
    End Function

    ''' <summary>
    ''' Only clears the form; nothing is saved until OK, which would then store an empty flag unless
    ''' the row holds "X".
    ''' </summary>
    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click

        RichTextBoxMemoAccount.Text = ""
        RichTextBoxMemoAccount.Focus()
        CheckBoxGeneral.Checked = False
        CheckBoxReceivable.Checked = False
        CheckBoxPayable.Checked = False

    End Sub

    ''' <summary>
    ''' Cancel is left enabled so an auditor can still close the dialog.
    ''' </summary>
    Private Sub SetAuditorMode()

        RichTextBoxMemoAccount.Enabled = False
        CheckBoxReceivable.Enabled = False
        CheckBoxPayable.Enabled = False
        CheckBoxGeneral.Enabled = False
        ButtonOK.Enabled = False
        ButtonDelete.Enabled = False

    End Sub

End Class
