' Handles the transaction entry form's lifecycle and keyboard events. Activation clears the main
' form's wait indicator, closing asks for confirmation while posting is still possible, and the
' closed event runs the configured backups and resets the main form's posting display. Ctrl plus a
' letter on the last journal row searches three shortcut tables in a fixed order (VAT payable, VAT
' receivable, standard transactions) and fills the entry from the first match. F1 opens the help
' file for the current language. The shortcut lookups depend on the dsVATPayable, dsVATReceivable
' and dsStdTrans datasets being filled before a key is pressed.
#Region "Imports"

Imports AccountPro3000.ModuleAddEdit
Imports AccountPro3000.ModuleDataTable
Imports AccountPro3000.ModuleGeneral
Imports AccountPro3000.ModuleConnection
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

#End Region

Partial Public Class FormTransactions

    Inherits System.Windows.Forms.Form

#Region "Activated"


    ' ****************************************************************************
    ' FormTransactions_Activated
    ' ****************************************************************************
    Private Sub FormTransactions_Activated( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) _
        Handles Me.Activated

        ' Clearing the wait indicator here means it disappears as soon as this form gets focus.
        FORM_MAIN.PleaseWait(False)

    End Sub


    ' ****************************************************************************
    ' FormTransactions_FormClosed
    ' ****************************************************************************
    Private Sub FormTransactions_FormClosed( _
        ByVal sender As Object, _
        ByVal e As System.Windows.Forms.FormClosedEventArgs) _
        Handles Me.FormClosed

        ' Each backup step has its own empty Catch, so a failing step cannot stop the next step or
        ' the UI reset below, and its failure is not reported.
        If My.Settings.AutomaticBackup = True Then
            Try
                FORM_MAIN.BackUp()
            Catch ex As Exception

            End Try

            ' This check is nested, so confirmation is only asked for when automatic backup is
            ' switched on.
            If My.Settings.ConfirmAutobackup = True Then
                Try
                    FORM_MAIN.ConfirmBackup()
                Catch ex As Exception

                End Try
            End If
        End If

        ' The secondary backup does not depend on the AutomaticBackup setting and runs on its own
        ' setting.
        If My.Settings.EnableSecondaryBackup = True Then
            Try
                FORM_MAIN.AutoBackupTodayTemp()
            Catch ex As Exception

            End Try
        End If

        ' These steps hide the main form's posting progress bar and transaction number label,
        ' which stay visible otherwise.
        Try
            FORM_MAIN.ProgressBarPosting.Visible = False
            Me.Cursor = Cursors.Default
            FORM_MAIN.TransNoLabel.Visible = False

            FORM_MAIN.PleaseWait(False)

        Catch ex As Exception

        End Try

    End Sub


    ' ****************************************************************************
    ' FormTransactions_FormClosing
    ' ****************************************************************************
    Private Sub FormTransactions_FormClosing( _
        ByVal sender As Object, _
        ByVal e As System.Windows.Forms.FormClosingEventArgs) _
        Handles Me.FormClosing

        Dim sMsg As String = String.Empty

        ' Any language other than English or German falls back to the English text.
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                sMsg = "Cancel transactions?"

            Case "de", "de-DE"
                sMsg = "Eingegebene Buchungen verwerfen?"

            Case Else
                sMsg = "Cancel transactions?"

        End Select

        ' The prompt appears only while ButtonPostToJournal is enabled. Otherwise the form closes
        ' without asking.
        If ButtonPostToJournal.Enabled = True Then

            Select Case MessageBox.Show( _
            sMsg, _
            "AccountServer", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button1)

                ' OK lets the close go ahead and only shows a notice. The entered transactions are
                ' not posted.
                Case Windows.Forms.DialogResult.OK
                    ' MsgBox - transactions cancelled
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-US"

                            MsgBox("Transactions cancelled!", _
                            MsgBoxStyle.Information)

                        Case "de", "de-DE"

                            MsgBox("Buchungsvorgang abgebrochen - Buchungen werden nicht durchgeführt!", _
                            MsgBoxStyle.Information)

                        Case Else

                            MsgBox("Transactions cancelled!", _
                            MsgBoxStyle.Information)

                    End Select

                Case Windows.Forms.DialogResult.Cancel

                    ' Setting e.Cancel keeps the form open, so FormClosed and its backups do not
                    ' run.
                    e.Cancel = True

            End Select

        End If

        ' Column widths are saved after the prompt whatever the answer, so they are also saved
        ' when the close is cancelled.
        Try
            SaveJournalTableDataGridViewColumnWidth()
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "FORM KEY DOWN EVENT"

    ' ****************************************************************************
    ' FormTransactions_KeyDown
    ' ****************************************************************************
    Private Sub FormTransactions_KeyDown( _
        ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Only Ctrl combined with a letter key is treated as a shortcut.
        If (e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z) Then
            If e.Control = True Then
                Dim rowCount As Integer = _
                JournalTableDataGridView.RowCount
                Dim newPosition As Integer = _
                JournalTableBindingSource.Position + 1

                ' The shortcut only works on the last grid row. For example, with RowCount 5 and
                ' position 4, newPosition is 5, which is not less than 5, so the entry goes ahead.
                ' At position 2, newPosition is 3 and the handler returns.
                If newPosition < rowCount Then
                    Return
                Else
                    ' KeyCode.ToString gives the key name, such as "K", and this name is matched
                    ' against the Ctrl column of the shortcut tables.
                    DoManualCtrlEntry(e.KeyCode.ToString())

                End If
            End If

        End If

        ' The table of contents opens first, and then the keyword index is shown at the form's
        ' topic.
        If e.KeyCode = Keys.F1 Then

            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Transactions")

                Case "de", "de-DE"
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Buchen")

                Case Else
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Transactions")

            End Select

        End If

    End Sub
#End Region

#Region "QUICK STD CTRL ENTRY"

    ' ****************************************************************************
    ' DoManualCtrlEntry
    ' ****************************************************************************
    Private Sub DoManualCtrlEntry(Ctrl As String)
        ' bChecker records whether any table matched, so a later table is searched only when the
        ' earlier ones had no row for this key.
        Dim bChecker As Boolean = False
        Dim sVATAccount As String = String.Empty
        ' sVatPercent is a Single, so the one-decimal string from Format is converted back to a
        ' number. For example, 19 becomes "19.0" and then 19 again.
        Dim sVatPercent As Single = Nothing
        Dim sTurnoverAccount As String = String.Empty

        ' The first matching row wins, and Exit For stops the search even when the entry routine
        ' throws.
        For Each Row As DataRow In dsVATPayable.Tables("Table1").Rows
            If Row("Ctrl").ToString = Ctrl Then
                bChecker = True
                sVatPercent = Format(CDbl(Row("VATPercent")), "F1")
                sVATAccount = Row("VATAccNumber").ToString()
                sTurnoverAccount = Row("TurnoverAccNumber").ToString()
                ' With no current row, Return leaves the whole method, so the receivable and
                ' standard tables are not searched either.
                If JournalTableDataGridView.CurrentRow Is Nothing Then Return
                Dim idx As Integer = _
                JournalTableDataGridView.CurrentRow.Index
                ' A failure inside the entry routine is shown, and the search still counts as
                ' matched.
                Try
                    VATPayableCtrlEntry( _
                    idx, sVatPercent, _
                    sVATAccount, sTurnoverAccount)
                    Exit For
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "AccountServer")
                    Exit For
                End Try
            End If

        Next

        If bChecker = False Then
            ' This is the same lookup against the VAT receivable shortcuts, reached only when no
            ' payable row matched.
            For Each Row As DataRow In dsVATReceivable.Tables("Table1").Rows
                If Row("Ctrl").ToString = Ctrl Then
                    bChecker = True
                    sVatPercent = Format(CDbl(Row("VATPercent")), "F1")
                    sVATAccount = Row("VATAccNumber").ToString()
                    sTurnoverAccount = Row("TurnoverAccNumber").ToString()
                    If JournalTableDataGridView.CurrentRow Is Nothing Then Return
                    Dim idx As Integer = _
                    JournalTableDataGridView.CurrentRow.Index
                    Try
                        VATReceivableCtrlEntry( _
                        idx, sVatPercent, _
                        sVATAccount, sTurnoverAccount)
                        Exit For
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "AccountServer")
                        Exit For
                    End Try
                End If
            Next
        End If

        If bChecker = False Then
            ' Standard transactions are the last fallback. The first row whose Ctrl matches fills
            ' the entry fields.
            For Each Row As DataRow In _
            dsStdTrans.Tables("TableCtrl").Rows
                If Row("Ctrl").ToString = Ctrl Then
                    bChecker = True
                    Dim sDescription As String = Row("Description").ToString()
                    Dim sAmount As String = Row("Amount").ToString()
                    Dim sDebitAccount As String = Row("DebitAccount").ToString()
                    Dim sCreditAccount As String = Row("CreditAccount").ToString()
                    Dim sCostCenter As String = Row("CostCenter").ToString()
                    StdTransCtrlEntry(sDescription, sAmount, sDebitAccount, sCreditAccount, sCostCenter)
                    Return
                End If
            Next

        End If

    End Sub


    ' ****************************************************************************
    ' StdTransCtrlEntry
    ' ****************************************************************************
    Private Sub StdTransCtrlEntry(Description As String, _
                                  Amount As String, _
                                  DebitAccount As String, _
                                  CreditAccount As String, _
                                  CostCenter As String)

        DescriptionTextBox.Text = Description
        Try
            ' A numeric amount is shown with two decimals and group separators, so "1234.5"
            ' becomes "1,234.50" in an English culture. Text that CDbl cannot convert is shown as
            ' it is.
            AmountTextBox.Text = Format(CDbl(Amount), "N2")
        Catch ex As Exception
            AmountTextBox.Text = Amount
        End Try
        DebitAccountTextBox.Text = DebitAccount
        CreditAccountTextBox.Text = CreditAccount
        CostCenterComboBox.Text = CostCenter
        ' RefreshAfterStdTrans runs only after every field has been set, so it sees the complete
        ' entry.
        RefreshAfterStdTrans()

    End Sub

#End Region

End Class
