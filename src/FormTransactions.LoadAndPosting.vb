' Loads and sets up the transaction entry form and posts its grid of entries to the journal. On
' load it points every adapter and command at one connection string, then opens the shared
' OleDbConnection1 once for the Load* helpers and closes it afterwards. It then fixes the date
' picker's range from the system-info table and builds the key lists used to check input. Posting
' first asks to be confirmed and claims the shared flag, then drops incomplete grid rows and
' posts. The Posting column of SystemInfo acts as a lock across clients, read by PostingAllowed
' and written by PostingInProgress.
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Security.Cryptography

Partial Public Class FormTransactions
    Inherits System.Windows.Forms.Form

    '_________________________________________MAIN PROCEDURES_______________________________________________

    Private Sub FormTransactions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A saved location of (0, 0) is taken as no placement yet, so only then is the form
        ' centred.
        If Me.Location = New Point(0, 0) Then Me.CenterToScreen()

        ' The connection string is fetched once and given to each data object before any of them
        ' is used, so every later query goes to the same database.
        strConnPW = Module1_DBInfo.strConnPW()
        OleDbConnection1.ConnectionString = strConnPW
        OleDbCommand1.Connection.ConnectionString = strConnPW

        ' Starts with the foreign-currency controls hidden and the debit and credit line flags
        ' cleared.
        ForCurrOff()
        ButtonEnter.BackColor = Nothing
        ButtonPostToJournal.BackColor = Nothing
        ButtonPostToJournal.Enabled = False
        CostCenterComboBox.Visible = True

        LinkLabelDebitAcc.Text = ""
        LinkLabelCreditAcc.Text = ""
        LabelDebitBalance.Text = ""
        LabelCreditBalance.Text = ""
        LabelVoucherDefault.Text = ""
        JournalTableDataGridView.ScrollBars = ScrollBars.Vertical 'Vertical Only
        LabelHeader.Text = FORM_MAIN.Text

        '--------------------------------Define Language------------------------------------
        Select Case FORM_MAIN.CurrentLanguage
            ' Debit and Credit keep a leading space and are set for use elsewhere in the form; any
            ' language not listed falls back to English.
            Case "en", "en-US"
                Me.Text = FORM_MAIN.Text & " - Transactions" ' Text in Title Bar
                Debit = " Debit"
                Credit = " Credit"
            Case "de", "de-DE"
                Me.Text = FORM_MAIN.Text & " - Buchungen" ' Text in Title Bar
                Debit = " Soll"
                Credit = " Haben"
            Case Else
                Me.Text = FORM_MAIN.Text & " - Transactions" ' Text in Title Bar
                Debit = " Debit"
                Credit = " Credit"
        End Select
        '-----------------------------------------------------------------------------------
        If My.Settings.RadioButtonVoucherYes = True Then
            VoucherTextBox.Enabled = True
            VoucherComboBox.Enabled = True
            GroupBoxVoucher.Enabled = True
        Else
            VoucherTextBox.Enabled = False
            VoucherComboBox.Enabled = False
            GroupBoxVoucher.Enabled = False
        End If
        ' The setting can only be True or False, so the last branch is never reached.
        If My.Settings.ShowCostCenterField = True Then
            CostCenterComboBox.Enabled = True
        ElseIf My.Settings.ShowCostCenterField = False Then
            CostCenterComboBox.Enabled = False
        Else
            CostCenterComboBox.Enabled = True
        End If
        ' Clearing the dataset before the first AddNew makes the placeholder entry the only row in
        ' the grid.
        Me.DataSetTransactions.Clear()
        '-------------------------------DATAGRIDVIEW-----------------------------------------------------------
        JournalTableTableAdapter.Connection.ConnectionString = strConnPW
        ' AddNew raises ItemAdded, so the ListChanged handler runs here and makes this new row the
        ' current one before the next lines read CurrentRow.
        JournalTableBindingSource.AddNew()  '-------------First row AddNew() to avoid problems---------
        JournalTableDataGridView.ClearSelection() '-------so NO row is selected after Form_Load--------
        UpdateRowID()
        ' Cell 0 of the row just added is shown as the current entry's ID; CurrentRow must not be
        ' Nothing at this point.
        JournalDataIDTextBox.Text = JournalTableDataGridView.CurrentRow.Cells(0).Value
        ' The voucher box's enabled state, set above from the settings, decides where the cursor
        ' starts.
        If VoucherTextBox.Enabled = True Then
            VoucherComboBox.Focus() 'Voucher
            ShowDefaultVoucher()
        Else
            DateDateTimePicker.Focus() 'Date
        End If
        '-------------------------------VOUCHERS------------------------------------------------------
        Me.VoucherTableAdapter.Connection.ConnectionString = strConnPW
        Me.VoucherTableAdapter.Fill(Me.DataSetVoucher.Voucher)
        '--------------------------Chart of Accounts------------------------------------------------
        Try 'Open OleDbConnection (used for many queries)
            ' This connection is shared with the Load* helpers below, which run while it is open;
            ' it is closed again right after the last of them.
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
        Catch myException As Exception
            MsgBox(myException.Message)
        End Try
        LoadDataSetChart() '<------Load data used in ComboChart-------------------------------------

        LoadDataSetCostCenters()

        '--------------------------Currencies-------------------------------------------------------
        LoadDataTableForCurDefinition()
        LoadDataTableForCurAccounts()
        '--------------------------SystemInfo-------------------------------------------------------
        LoadDataSetSystemInfo()
        LoadDataSetVATPayable()
        LoadDataSetVATReceivable()
        LoadDataSetStdTransCtrl()
        ' PostingInProgress and PostingAllowed open and close this same connection themselves, so
        ' it is left closed here.
        OleDbConnection1.Close()
        '--------------------------TODAY's Date-----------------------------------------------------
        SetDateTimePickerMinMaxDate()
        Try
            ' Setting a date outside MinDate..MaxDate throws, so the catch clamps today's date to
            ' whichever bound it passed; for example, if today is after MaxDate the picker shows
            ' MaxDate.
            DateDateTimePicker.Value = Today
        Catch ex As Exception
            Try
                If Today > DateDateTimePicker.MaxDate Then DateDateTimePicker.Value = DateDateTimePicker.MaxDate
                If Today < DateDateTimePicker.MinDate Then DateDateTimePicker.Value = DateDateTimePicker.MinDate
            Catch ex2 As Exception
                'Ignore DateDateTimePicker MIN MAX Error
            End Try
        End Try
        '-------------------------------------------------------------------------------------------
        CreateChartKeyList() 'Fills KeyList used for Confirmation that no input can
        ' Called after the charts, cost centres and vouchers are loaded, since each key list is
        ' built from that loaded data.
        CreateCCKeyList() 'Fills KeyList used for Confirmation that no input can
        CreateVoucherKeyList() 'Fills KeyList used for Confirmation that no input can
        '--------------------------InstallTimeout---------------------------------------------------
        If InstallTimeOut = False Then
            ' When InstallTimeOut is set, the description box is disabled and a message is shown
            ' in the user's language.
            DescriptionTextBox.Enabled = True
        ElseIf InstallTimeOut = True Then
            DescriptionTextBox.Enabled = False
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-EN"
                    MsgBox("The period of 60 days has expired!" & vbLf & "Please enter a product key to continue using" & _
                               " AccountServer.", MsgBoxStyle.Information, "AccountServer")
                Case "de", "de-DE"
                    MsgBox("Die Testzeit von 60 Tagen ist abgelaufen!" & vbLf & "Bitte geben Sie einen Product Key" & _
                           " ein, um AccountServer weiterhin nutzen zu können.", MsgBoxStyle.Information, "AccountServer")
                Case Else
                    MsgBox("The period of 60 days has expired!" & vbLf & "Please enter a product key to continue using" & _
                               " AccountServer.", MsgBoxStyle.Information, "AccountServer")
            End Select
        End If
        '------------------------------------------------------------------------------------------
        If My.Settings.SetCurrentDate = False Then 'Display Today's Date if Today's Date selected
            Label1.ForeColor = SystemColors.ControlDarkDark 'same color as Today's Date
        ElseIf My.Settings.SetCurrentDate Then
            Label1.ForeColor = Color.SteelBlue
        End If
        Try
            ' Errors from the stored widths are ignored, so a bad setting leaves the columns at
            ' their designer widths and does not stop the form from loading.
            SetJournalTableDataGridViewColumnWidth()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Under Mono BindingSource.AddNew leaves the position where it was, the grid adds one more row
    ''' for every ItemAdded, also for the one raised when the pending new row is committed, and after
    ''' a removal the grid's current row can stay apart from the position. The code here relies on
    ''' the Windows behaviour: one grid row per entry, the current row at the position and the new
    ''' row current. The new row is committed at once, so a later click on another row commits
    ''' nothing (a reset of the grid during its own change of the current cell fails under Mono).
    ''' </summary>
    Private Sub JournalTableBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles JournalTableBindingSource.ListChanged
        ' Only additions and deletions are handled; every other kind of list change is left to the
        ' default binding.
        Select Case e.ListChangedType
            Case System.ComponentModel.ListChangedType.ItemAdded
                ' If the grid and the list disagree on the row count, a full reset rebuilds the
                ' rows from the list instead of keeping the extra ones.
                If JournalTableDataGridView.Rows.Count <> JournalTableBindingSource.Count Then
                    JournalTableBindingSource.ResetBindings(False)
                Else
                    If JournalTableDataGridView.CurrentRow Is Nothing Then JournalTableBindingSource.ResetBindings(False)
                    ' MoveLast makes the added row current, and EndEdit then commits it at once.
                    JournalTableBindingSource.MoveLast()
                    JournalTableBindingSource.EndEdit()
                End If
            Case System.ComponentModel.ListChangedType.ItemDeleted
                ' After a removal, the grid's current row is moved back to the binding source's
                ' position. For example, if row 2 of 5 is removed, Position is 2 and the grid may
                ' still point at row 3, so cell 0 of row 2 is selected.
                If JournalTableBindingSource.Position >= 0 AndAlso JournalTableDataGridView.CurrentRow IsNot Nothing AndAlso JournalTableDataGridView.CurrentRow.Index <> JournalTableBindingSource.Position Then
                    JournalTableDataGridView.CurrentCell = JournalTableDataGridView.Rows(JournalTableBindingSource.Position).Cells(0)
                End If
        End Select
    End Sub

    '_________________________________________Additional Code using Columns from DataSetTransactions_________________

    Private Sub SetJournalTableDataGridViewColumnWidth()
        ' Each grid column's width is read from its own saved setting; this pairs with
        ' SaveJournalTableDataGridViewColumnWidth, which writes the same settings.
        DataGridViewTextBoxColumn2.Width = My.Settings.TransDateWidth
        DataGridViewTextBoxColumn3.Width = My.Settings.TransDescrWidth
        DataGridViewTextBoxColumn4.Width = My.Settings.TransMemoWidth
        DataGridViewTextBoxColumn5.Width = My.Settings.TransDebitAccWidth
        DataGridViewTextBoxColumn6.Width = My.Settings.TransCreditAccWidth
        DataGridViewTextBoxColumn7.Width = My.Settings.TransAmountWidth
        DataGridViewTextBoxColumn9.Width = My.Settings.TransVoucherWidth
        DataGridViewTextBoxColumn8.Width = My.Settings.TransCCWidth
        FCDebitAmount.Width = My.Settings.TransFCDebit
        FCCreditAmount.Width = My.Settings.TransFCCredit
    End Sub

    ''' <summary>
    ''' Widths are stored as Short, so a width above 32767 makes CShort throw an OverflowException.
    ''' </summary>
    Private Sub SaveJournalTableDataGridViewColumnWidth()
        My.Settings.TransDateWidth = CShort(DataGridViewTextBoxColumn2.Width)
        My.Settings.TransDescrWidth = CShort(DataGridViewTextBoxColumn3.Width)
        My.Settings.TransMemoWidth = CShort(DataGridViewTextBoxColumn4.Width)
        My.Settings.TransDebitAccWidth = CShort(DataGridViewTextBoxColumn5.Width)
        My.Settings.TransCreditAccWidth = CShort(DataGridViewTextBoxColumn6.Width)
        My.Settings.TransAmountWidth = CShort(DataGridViewTextBoxColumn7.Width)
        My.Settings.TransVoucherWidth = CShort(DataGridViewTextBoxColumn9.Width)
        My.Settings.TransCCWidth = CShort(DataGridViewTextBoxColumn8.Width)
        My.Settings.TransFCDebit = CShort(FCDebitAmount.Width)
        My.Settings.TransFCCredit = CShort(FCCreditAmount.Width)
    End Sub

    '_________________________________________SUBS USED IN FORM_LOAD________________________________________________

    Private Sub SetDateTimePickerMinMaxDate()
        ' Uses the first system-info row, with column 3 as the latest and column 2 as the earliest
        ' date that may be entered; the table must hold at least one row.
        Dim drData As DataRow = dtSystemInfo.Rows(0)
        Me.DateDateTimePicker.MaxDate = CDate(drData(3).ToString)
        Me.DateDateTimePicker.MinDate = CDate(drData(2).ToString)
    End Sub

    '_________________________________________FOREIGN CURRENCY______________________________________________________

    Public Sub ForCurrOn()
        ' Tab now skips the base amount and goes to the foreign amount, so the user types the
        ' foreign figure.
        FCAmountTextBox.Visible = True
        FCRateTextBox.Visible = True
        LabelRate.Visible = True
        GroupBoxFC.Visible = True
        AmountTextBox.TabStop = False
        FCAmountTextBox.TabStop = True
    End Sub

    ''' <summary>
    ''' Undoes ForCurrOn and also clears the currency symbols and the debit and credit line flags;
    ''' Refresh repaints at once so the hidden group box disappears.
    ''' </summary>
    Public Sub ForCurrOff()
        GroupBoxFC.Visible = False
        FCAmountTextBox.Visible = False
        FCRateTextBox.Visible = False
        LabelRate.Visible = False
        LabelDebitFCSymbol.Text = ""
        LabelCreditFCSymbol.Text = ""
        LabelDebitFCSymbol.Visible = False
        LabelCreditFCSymbol.Visible = False
        AmountTextBox.TabStop = True
        FCAmountTextBox.TabStop = False
        DebitLineOn = False
        CreditLineOn = False
        Me.Refresh()
    End Sub

    Private Sub ButtonPostToJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPostToJournal.Click

        Dim MsgBoxPostText As String = String.Empty
        Dim MsgBoxAlreadyPostingInProgressText As String = String.Empty
        Dim MsgBoxWaitCaption As String = String.Empty

        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                MsgBoxPostText = "Post entries to Journal?"
                MsgBoxAlreadyPostingInProgressText = "Another user is currently posting to the general ledger!" & vbLf & vbLf & _
                                            "Please wait a moment and try again."
                MsgBoxWaitCaption = "Please wait..."
            Case "de", "de-DE"
                MsgBoxPostText = "In das Journal buchen?"
                MsgBoxAlreadyPostingInProgressText = "Ein anderer Benutzer führt momentan Buchungen durch!" & vbLf & vbLf & _
                                            "Bitte warten Sie einen Moment und versuchen Sie es dann nochmals."
                MsgBoxWaitCaption = "Bitte warten..."
            Case Else
                MsgBoxPostText = "Post entries to Journal?"
                MsgBoxAlreadyPostingInProgressText = "Another user is currently posting to the general ledger!" & vbLf & vbLf & _
                                            "Please wait a moment and try again."
                MsgBoxWaitCaption = "Please wait..."
        End Select

        ' Only OK starts posting; Cancel sends the cursor back to the voucher field with the grid
        ' unchanged.
        Select Case MessageBox.Show(MsgBoxPostText, "AccountServer", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case DialogResult.OK
                ' When the claim fails, nothing is removed or posted and the grid stays as it was.
                If ClaimPosting() = False Then
                    MessageBox.Show(MsgBoxAlreadyPostingInProgressText, MsgBoxWaitCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                JournalTableDataGridView.Refresh()
                Me.Refresh()
                ' ClaimPosting has set the flag. From here on, other clients are refused until
                ' PostingInProgress(0) runs.
                Me.Cursor = Cursors.WaitCursor
                '________________________________Remove Empty Row From DataGridView___________________________________
                ' A copy of the rows, removed through the binding source: under Mono the row enumerator
                ' throws after a removal, and Rows.Remove drops the grid row but not its entry.
                For Each tReihe As DataGridViewRow In JournalTableDataGridView.Rows.Cast(Of DataGridViewRow).ToList()
                    Try
                        If tReihe.Cells(5).Value.ToString = "" Or _
                           tReihe.Cells(6).Value.ToString = "" Or _
                           tReihe.Cells(7).Value.ToString = "" Then
                            JournalTableBindingSource.RemoveAt(tReihe.Index)
                        End If
                    Catch ex As Exception
                        'ignore empty row
                    End Try
                Next
                '______________________________________________________________________
                InitializeProgressBar()
                POSTAllToJOURNAL()
                ' Clears the shared Posting flag after posting finishes, so other clients can post
                ' again.
                PostingInProgress(0)
                Me.Cursor = Cursors.Default
                LabelHeader.Visible = True
                JournalTableDataGridView.ScrollBars = ScrollBars.Vertical

            Case DialogResult.Cancel
                VoucherComboBox.Focus()
        End Select

    End Sub

    Private Sub InitializeProgressBar()
        ' Runs only when the setting is on; any error with the main form's status controls is
        ' ignored and posting goes on anyway.
        If My.Settings.ShowPostingProgress = True Then
            Try
                FORM_MAIN.ProgressBarPosting.Visible = True
                FORM_MAIN.ProgressBarPosting.Minimum = 0
                ' The bar's maximum and the countdown both start at the row count; with 12 rows
                ' the label reads "  12 . . . ".
                FORM_MAIN.ProgressBarPosting.Maximum = JournalTableDataGridView.Rows.Count
                intCountDown = JournalTableDataGridView.Rows.Count
                FORM_MAIN.ProgressBarPosting.Value = 0
                FORM_MAIN.ProgressBarPosting.PerformStep()
                FORM_MAIN.TransNoLabel.Text = "  " + intCountDown.ToString + " . . . "
                FORM_MAIN.TransNoLabel.Visible = True
                FORM_MAIN.StatusStrip1.Refresh()
                FORM_MAIN.PleaseWait(True)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes the given value to the Posting column of every SystemInfo row: 0 frees posting, and a
    ''' non-zero value marks it as in progress. Errors are swallowed, and the connection is always
    ''' closed afterwards, even if it was open before the call.
    ''' </summary>
    Private Sub PostingInProgress(ByVal EinsOderO As Byte)
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If

            Dim strSQLQuery As String
            strSQLQuery = "UPDATE SystemInfo SET Posting = " & EinsOderO

            OleDbCommand1.CommandText = strSQLQuery
            OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception
        Finally
            OleDbConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the flag only from the row with ID 1; zero means posting is free and any other value
    ''' means it is taken. If the query or the CByte conversion throws, the function ends without a
    ''' Return and so yields the Boolean default False, which callers treat as not allowed.
    ''' </summary>
    Private Function PostingAllowed() As Boolean
        Const Zero As Byte = 0
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If

            Dim PostingInfo As Byte, strSQLQuery As String

            strSQLQuery = "SELECT Posting FROM SystemInfo WHERE ID = 1 "
            OleDbCommand1.CommandText = strSQLQuery
            PostingInfo = CByte(OleDbCommand1.ExecuteScalar())

            Select Case PostingInfo
                Case Is <> Zero
                    Return False
                Case Zero
                    Return True
            End Select
        Catch ex As Exception
        Finally
            ' Closes the shared connection whether or not the query succeeded, so the caller must
            ' not count on it staying open.
            OleDbConnection1.Close()
        End Try

    End Function

End Class
