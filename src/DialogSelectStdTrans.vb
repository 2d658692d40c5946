' Shows the stored standard-transaction templates in a grid and, when a row is clicked, copies
' that row's values into the transaction entry form and closes. On load it sets the connection
' string, fills the table and restores column widths from user settings. On closing it writes the
' current widths back to those settings. F1 opens the help file chosen by the current language,
' and a link resets the columns to fixed widths.
Option Explicit On


Public Class DialogSelectStdTrans
    ''' <summary>
    ''' Read once when the form is built and read again in Load, so the adapter uses the value
    ''' current at the time the form opens.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW()

    'Save the StdTrans table data
    Private Sub StdTransBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Validate()
        Me.StdTransBindingSource.EndEdit()
        ' Validate and EndEdit run first so the cell and row still being edited are committed to
        ' the dataset before UpdateAll writes it.
        Me.TableAdapterManager.UpdateAll(Me.DataSetStdTrans)

    End Sub
    'Save column widths when closing
    Private Sub DialogSelectStdTrans_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Any error is swallowed so that saving widths can never stop the form from closing.
            SaveDataGridViewColumnWidth()
        Catch exp As Exception
            Return
        End Try
    End Sub

    'Load help topic
    Private Sub DialogSelectStdTrans_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then

            ' Languages other than English or German fall back to the English help file.
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Standard Transactions (Templates)")
                Case "de", "de-DE"
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Standardbuchungen")
                Case Else
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Standard Transactions (Templates)")
            End Select
        End If
    End Sub


    Private Sub DialogSelectStdTrans_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Center form      
        Dim formLocDefaultValue As New Point(0, 0)
        ' A location of (0,0) counts as no position set, so only then is the form centered.
        If Me.Location = formLocDefaultValue Then
            Me.CenterToScreen()
        End If
        strConnPW = Module1_DBInfo.strConnPW()
        ' The connection string must be set before the fill below, which opens the connection.
        Me.TableAdapterManager.Connection.ConnectionString = strConnPW
        Me.StdTransTableAdapter.FillByRowIndex(Me.DataSetStdTrans.StdTrans)
        ' Clears the selection so that no row appears preselected after loading.
        Me.StdTransDataGridView.ClearSelection()
        Try
            SetDataGridViewColumnWidth()
        Catch exp As Exception
            Return
        End Try
    End Sub

    'Load DataGridViewColumnWidths from Settings
    Private Sub SetDataGridViewColumnWidth()
        Try
            ' If one assignment throws, the columns after it keep their designer widths.
            Me.DataGridViewTextBoxColumn3.Width = My.Settings.StdTrDescrWidth    'Description
            Me.DataGridViewTextBoxColumn4.Width = My.Settings.StdTrAmountWidth   'Amount 
            Me.DataGridViewTextBoxColumn5.Width = My.Settings.StdTrDebitAccWidth 'DebitAccount
            Me.DataGridViewTextBoxColumn6.Width = My.Settings.StdTrCreditAccWidth  'CreditAccount
            Me.DataGridViewTextBoxColumn7.Width = My.Settings.StdTrCCWidth   'CostCenter
            Me.DataGridViewTextBoxColumn8.Width = My.Settings.StdTrCtrlWidth  'Ctrl
        Catch exp As Exception
            Return
        End Try
    End Sub

    'Save DataGridViewColumnWidths to Settings
    Private Sub SaveDataGridViewColumnWidth()
        Try
            ' A width above 32767 overflows Int16 and throws, which leaves that setting and the
            ' ones after it unchanged.
            My.Settings.StdTrDescrWidth = CType(Me.DataGridViewTextBoxColumn3.Width, Int16)
            My.Settings.StdTrAmountWidth = CType(Me.DataGridViewTextBoxColumn4.Width, Int16)
            My.Settings.StdTrDebitAccWidth = CType(Me.DataGridViewTextBoxColumn5.Width, Int16)
            My.Settings.StdTrCreditAccWidth = CType(Me.DataGridViewTextBoxColumn6.Width, Int16)
            My.Settings.StdTrCCWidth = CType(Me.DataGridViewTextBoxColumn7.Width, Int16)
            My.Settings.StdTrCtrlWidth = CType(Me.DataGridViewTextBoxColumn8.Width, Int16)
        Catch exp As Exception
            Return
        End Try
    End Sub


    'Post StdTrans on cell click
    Private Sub PostStdTrans()
        Try
            ' Cells 2 to 6 hold description, amount, debit account, credit account and cost
            ' center. A cell whose Value is Nothing makes ToString throw, and the outer catch then
            ' skips the remaining fields.
            FormTransactions.DescriptionTextBox.Text = StdTransDataGridView.CurrentRow.Cells(2).Value.ToString
            Try
                ' With format N2, an amount of 1234.5 becomes 1,234.50 under en-US formatting.
                ' Text that does not convert to a number is copied as it is.
                FormTransactions.AmountTextBox.Text = Format(CDbl(StdTransDataGridView.CurrentRow.Cells(3).Value.ToString), "N2")
            Catch ex As Exception
                FormTransactions.AmountTextBox.Text = StdTransDataGridView.CurrentRow.Cells(3).Value.ToString
            End Try
            FormTransactions.DebitAccountTextBox.Text = StdTransDataGridView.CurrentRow.Cells(4).Value.ToString
            FormTransactions.CreditAccountTextBox.Text = StdTransDataGridView.CurrentRow.Cells(5).Value.ToString
            FormTransactions.CostCenterComboBox.Text = StdTransDataGridView.CurrentRow.Cells(6).Value.ToString
        Catch ex As Exception
            Return
        End Try

    End Sub


    Private Sub StdTransDataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StdTransDataGridView.CellClick
        ' Clicks on the column header give a RowIndex of -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        PostStdTrans()

        ' The dialog closes even if posting stopped partway through.
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub LinkLabelColumnWidth_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelColumnWidth.LinkClicked
        Try
            ' Fill makes Description take whatever width the other columns leave free. Switching
            ' it back to None below freezes that computed width, so the user can resize it and the
            ' width can be saved.
            Me.DataGridViewTextBoxColumn3.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.DataGridViewTextBoxColumn4.Width = 115        'Amount
            Me.DataGridViewTextBoxColumn5.Width = 95         'Debit
            Me.DataGridViewTextBoxColumn6.Width = 95         'Credit
            Me.DataGridViewTextBoxColumn7.Width = 90          'CC
            Me.DataGridViewTextBoxColumn8.Width = 67          'Ctrl
            Me.StdTransDataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            Me.DataGridViewTextBoxColumn3.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Catch exp As Exception
            Return
        End Try
    End Sub
End Class
