Imports System.Data.OleDb

Partial Public Class FormTransactions
    Inherits System.Windows.Forms.Form

#Region "CostCenter"
    Public Sub PostToCostCenter(ByVal strTransDate As String, ByVal strAmount As String, ByVal DebitAccTable As String, ByVal CreditAccTable As String, ByVal CCNumber As String)
        'TABLE MUST ALREADY EXIST in the database, structure must match with the one in the journal table!
        'Insert our entry in CC table. For this purpose debit and credit accounts must exist in the database as Expense or Revenue AccountClassID = 4 or 5
        Try
            For Each Row As DataRow In dtChartAccounts.Rows
                'Set ClassID for debit acc
                If DebitAccTable = Row(2).ToString Then
                    DebitAccClassID = Row.Item("AccountClassID").ToString
                    'Insert SQL command for debit entry in CC, depending on class type
                    If DebitAccClassID = "4" Or DebitAccClassID = "5" Then 'only expense or revenue
                        'SQL command for debit entry in CC
                        SQLCCDebitEntry = "INSERT INTO CC" & CCNumber & " (TransDate, AccountNumber, Debit, Credit, Tag) VALUES (" & strTransDate & ", '" & DebitAccTable & "', " & strAmount & ", 0, 'CD')"
                        OleDbCommand1.CommandText = SQLCCDebitEntry
                        OleDbCommand1.ExecuteNonQuery()
                    End If
                End If
                'Set ClassID for credit acc
                If CreditAccTable = Row(2).ToString Then
                    CreditAccClassID = Row.Item("AccountClassID").ToString
                    'Insert SQL command for credit entry in CC, depending on class type
                    If CreditAccClassID = "4" Or CreditAccClassID = "5" Then 'only expense or revenue
                        'SQL command for credit entry in CC
                        SQLCCCreditEntry = "INSERT INTO CC" & CCNumber & " (TransDate, AccountNumber, Debit, Credit, Tag) VALUES (" & strTransDate & ", '" & CreditAccTable & "', 0, " & strAmount & ", 'CD')"
                        OleDbCommand1.CommandText = SQLCCCreditEntry
                        OleDbCommand1.ExecuteNonQuery()
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox("'PostToCostCenter' failed!" & vbLf & ex.Message)
        End Try
    End Sub
#End Region

    Private Sub AccountTableCleanUp(ByVal AccountNumber As String)
        Try
            ' create temp table to cleanup the database
            SQLCreateAccTemp = "CREATE TABLE tempACSort" & AccountNumber & " (AutoID AUTOINCREMENT, PRIMARY KEY (AutoID), TransDate DATE, Description VARCHAR(50), Memorandum VARCHAR(3), CounterAcc VARCHAR(15), Debit DOUBLE DEFAULT 0, Credit DOUBLE DEFAULT 0, Balance DOUBLE DEFAULT 0, FCDebit DOUBLE DEFAULT 0, FCCredit DOUBLE DEFAULT 0, FCBalance DOUBLE DEFAULT 0, JournalDataID LONG, CCenter VARCHAR(30), Voucher VARCHAR(20), Tag VARCHAR(15), TagA VARCHAR(15), TagB VARCHAR(15), TagDate DATE)"
            OleDbCommand1.CommandText = SQLCreateAccTemp
            OleDbCommand1.ExecuteNonQuery()
            ' insert the data from the original account
            SQLInsertDataTemp = "INSERT INTO tempACSort" & AccountNumber & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, FCDebit, FCCredit, FCBalance, JournalDataID, CCenter, Voucher, Tag, TagA, TagB, TagDate) SELECT TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, FCDebit, FCCredit, FCBalance, JournalDataID, CCenter, Voucher, Tag, TagA, TagB, TagDate FROM AC" & AccountNumber & " ORDER BY TransDate, JournalDataID"
            OleDbCommand1.CommandText = SQLInsertDataTemp
            OleDbCommand1.ExecuteNonQuery()
            ' delete the original account data table, so the records are not duplicated
            SQLDropTable = "DROP TABLE AC" & AccountNumber
            OleDbCommand1.CommandText = SQLDropTable
            OleDbCommand1.ExecuteNonQuery()
            ' make a new empty account table with the original name
            Dim SQLCreateNewAccTable As String = "CREATE TABLE AC" & AccountNumber & " (AutoID AUTOINCREMENT, PRIMARY KEY (AutoID), TransDate DATE, Description VARCHAR(50), Memorandum VARCHAR(3), CounterAcc VARCHAR(15), Debit DOUBLE DEFAULT 0, Credit DOUBLE DEFAULT 0, Balance DOUBLE DEFAULT 0, FCDebit DOUBLE DEFAULT 0, FCCredit DOUBLE DEFAULT 0, FCBalance DOUBLE DEFAULT 0, JournalDataID LONG, CCenter VARCHAR(30), Voucher VARCHAR(20), Tag VARCHAR(15), TagA VARCHAR(15), TagB VARCHAR(15), TagDate DATE)"
            OleDbCommand1.CommandText = SQLCreateNewAccTable
            OleDbCommand1.ExecuteNonQuery()
            ' insert the data from the temporary table to the new only ordered table
            Dim SQLInsertAccData As String = "INSERT INTO AC" & AccountNumber & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, FCDebit, FCCredit, FCBalance, JournalDataID, CCenter, Voucher, Tag, TagA, TagB, TagDate) SELECT TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, FCDebit, FCCredit, FCBalance, JournalDataID, CCenter, Voucher, Tag, TagA, TagB, TagDate FROM tempACSort" & AccountNumber & " ORDER BY Tag, TransDate, JournalDataID"
            OleDbCommand1.CommandText = SQLInsertAccData
            OleDbCommand1.ExecuteNonQuery()
            ' delete temp table
            SQLDropAccTemp = "DROP TABLE tempACSort" & AccountNumber
            OleDbCommand1.CommandText = SQLDropAccTemp
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("'AccountTableCleanUp' failed! " & AccountNumber & vbLf & ex.Message)
        End Try
    End Sub

    Private Sub DateDateTimePicker_KeyDown(sender As Object, e As KeyEventArgs) Handles DateDateTimePicker.KeyDown
        'take care of RadioButtonEnterKey (enter instead of tab) and left/right arrows
        If My.Settings.RadioButtonEnterKey Then 'user choosed to use enter instead of tab
            If e.KeyCode = Keys.Enter Then
                Me.DescriptionTextBox.Focus() 'skip date button
            End If
        End If
        If e.KeyCode = Keys.Left Then
            Me.VoucherTextBox.Focus()
        ElseIf e.KeyCode = Keys.Right Then
            Me.DescriptionTextBox.Focus()
        End If
    End Sub

    Private Sub DateDateTimePicker_LostFocus(sender As Object, e As EventArgs) Handles DateDateTimePicker.LostFocus
        'when date is set by user input or with the calendar button, deactivate allow new row because date is fictional, the same with the button
        AllowNewRow = False
        Me.ButtonEnter.Enabled = True
    End Sub

    Private Sub CancelLineButton_Click(sender As Object, e As EventArgs) Handles CancelLineButton.Click
        'DELETE LINE ENTRIES AND CHANGE ROWID, ALSO delete row to keep the ID correct. 
        If Me.GroupBoxFC.Visible Then
            ForCurrOff()
        End If
        If Me.JournalTableDataGridView.CurrentRow.Cells(5).Value.ToString = "" Then ' check if row is already created in the journal table
            DeleteTextBoxEntries()
            If Me.VoucherComboBox.Enabled Then ' return to start
                Me.VoucherComboBox.Focus()
            Else
                Me.DateDateTimePicker.Focus()
            End If
        Else
            Dim CancelLineMsg As String = String.Empty
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    CancelLineMsg = "Delete entry line?"
                Case "de", "de-DE"
                    CancelLineMsg = "Angaben in dieser Zeile löschen?"
                Case Else
                    CancelLineMsg = "Delete entry line?"
            End Select
            Select Case MessageBox.Show(CancelLineMsg, "AccountServer", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.OK
                    'delete gridline
                    Me.JournalTableBindingSource.RemoveAt(Me.JournalTableDataGridView.CurrentRow.Index)
                    'delete text fields
                    DeleteTextBoxEntries()
                    ' confirm the deletion
                    MsgBox("OK!", MsgBoxStyle.Information)
                    ' needed to do to save the last changes in the table
                    Me.JournalTableBindingSource.MoveLast()
                    ' restoring the current date for the date picker
                    Try
                        Me.DateDateTimePicker.Value = Date.Today
                    Catch ex As Exception
                    End Try
                    If Me.VoucherComboBox.Enabled Then ' return to start
                        Me.VoucherComboBox.Focus()
                    Else
                        Me.DateDateTimePicker.Focus()
                    End If
                    UpdateRowID()
                    Me.JournalDataIDTextBox.Text = CStr(Me.JournalTableDataGridView.CurrentRow.Cells(0).Value)
                Case Windows.Forms.DialogResult.Cancel
                    ' abort the cancellation
                    ' needed to do to save the last changes in the table
                    Me.JournalTableBindingSource.MoveLast()
                    If Me.VoucherComboBox.Enabled Then ' return to start
                        Me.VoucherComboBox.Focus()
                    Else
                        Me.DateDateTimePicker.Focus()
                    End If
                    DeleteTextBoxEntries()
            End Select
        End If
        Me.JournalTableDataGridView.ClearSelection()

    End Sub

    Private Sub DeleteTextBoxEntries()
        'Clean up
        If My.Settings.SetCurrentDate Then
            Try
                Me.DateDateTimePicker.Value = Date.Today
            Catch ex As Exception
            End Try
        End If
        Me.AmountTextBox.Text = ""
        Me.FCAmountTextBox.Text = ""
        Me.FCRateTextBox.Text = ""
        Me.DebitAccountTextBox.Text = ""
        Me.CreditAccountTextBox.Text = ""
        Me.DescriptionTextBox.Text = ""
        MemoTextToPost = String.Empty
        Me.CostCenterComboBox.Text = ""
        Me.VoucherComboBox.Text = ""
        Me.VoucherTextBox.Text = ""
        Me.LabelVoucherDefault.Text = ""
        DialogMemoTransaction.RichTextBoxMemoTrans.Text = ""
        Me.LabelDebitBalance.Text = ""
        Me.LabelCreditBalance.Text = ""
        Me.LinkLabelDebitAcc.Text = "" 'We can use now textboxes (empty) to open account form
        Me.LinkLabelCreditAcc.Text = ""
        CheckBoxGeneralChecked = False
        CheckBoxReceivableChecked = False
        CheckBoxPayableChecked = False
    End Sub

    Private Sub ButtonCalculator_Click(sender As Object, e As EventArgs) Handles ButtonCalculator.Click
        Try
            'Windows kills own task
            FORM_MAIN.ProcessCalculator.Kill()
        Catch ex As Exception
        Finally
            FORM_MAIN.ProcessCalculator.Start()
        End Try
    End Sub

    Private Sub ButtonEnter_GotFocus(sender As Object, e As EventArgs) Handles ButtonEnter.GotFocus
        'Alert label in button if enter can be pressed 
        If Me.AmountTextBox.Text = "" Or Me.DebitAccountTextBox.Text = "" Or Me.CreditAccountTextBox.Text = "" Or Me.DescriptionTextBox.Text = "" Then
            Me.ButtonEnter.BackColor = Nothing 'WindowsDefaultBackColor
        Else
            Me.ButtonEnter.BackColor = Color.GreenYellow
        End If
    End Sub

End Class
