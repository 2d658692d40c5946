' Checks at the end of a period whether the profit-loss account is balanced, handles the main tool
' strip and menu commands, and reads and writes the chart-of-accounts flags in the SystemInfo
' table. All database work goes through the shared OleDbConnection1 and OleDbCommand1: each
' routine opens the connection only if it is closed and closes it again before it returns.
' ProfitLossAccountBalanced fills PLAccTotalBalance, ProfitLoss and AllowClosingBooks, and the two
' message routines only read those fields, so they must run after it. Most menu handlers dispose a
' dialog, swallow any error and then show it modally, so one failing step does not stop the next.
Imports System.IO
Imports System.Data.Odbc
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports RdlViewer


Partial Public Class FORM_MAIN
    Inherits System.Windows.Forms.Form

#Region "End of Time-Period..."

    ''' <summary>
    ''' Finds the account whose AccountClassID is '80' and sums Debit minus Credit over its own
    ''' table. AllowClosingBooks becomes True only when that sum rounds to zero. It also sums the
    ''' rows tagged '2PL' into ProfitLoss and shows a message in the current language when the
    ''' account is unbalanced. If the account number cannot be read, AllowClosingBooks is not
    ''' touched and keeps its earlier value.
    ''' </summary>
    Private Sub ProfitLossAccountBalanced()
        'Open DB in case not
        OleDbConnection1.ConnectionString = Module1_DBInfo.strConnPW()
        Try
            ' A failed Open only shows its message and the method goes on. The queries that follow
            ' then fail and take their own error paths.
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        'Get No. of Profit-Loss Account
        Try
            ' ExecuteScalar returns the first column of the first row, so if several accounts have
            ' class '80', only the first one returned is used.
            Dim SqlGetPLAccNo As String = "SELECT AccountNumber FROM TableChartAccounts WHERE AccountClassID = '80' "
            OleDbCommand1.CommandText = SqlGetPLAccNo
            ProfitLossAccNumber = OleDbCommand1.ExecuteScalar
        Catch ex As Exception
            OleDbConnection1.Close()
            MsgBox("Number of Profit-Loss Account not found!" & vbLf & vbLf & ex.Message)
            Exit Sub
        End Try
        'Get Total Balance of Profit-Loss Account or set to 0 if error
        Try
            ' Each account has its own table, named "AC" followed by the account number. For
            ' account 8000 the query reads table AC8000.
            Dim SqlPLBalance As String = "SELECT SUM(Debit - Credit) FROM AC" & ProfitLossAccNumber
            OleDbCommand1.CommandText = SqlPLBalance
            ' Rounding through Format "F2" before CDbl drops floating-point residue, so a sum such
            ' as 0.0000001 becomes 0.00 and counts as balanced. An account without rows has no
            ' sum, which Format refuses, and counts as 0. A failing query leaves the balance
            ' unknown, so closing is not allowed.
            PLAccTotalBalance = CDbl(Format(OleDbCommand1.ExecuteScalar, "F2"))
        Catch ex As Data.Common.DbException
            AllowClosingBooks = False
            OleDbConnection1.Close()
            MsgBox("Balance of Profit-Loss Account not found!" & vbLf & vbLf & ex.Message)
            Exit Sub
        Catch ex As Exception
            ' This zero then passes the check below and sets AllowClosingBooks to True.
            PLAccTotalBalance = 0
        End Try
        'Set AllowClosingBooks to false if Account IS NOT balanced
        Select Case PLAccTotalBalance
            Case Is <> 0
                AllowClosingBooks = False
            Case Is = 0
                AllowClosingBooks = True
        End Select
        'Get Total Tag:2PL Balance of Profit-Loss Account or set to 0 if error
        Try
            Dim SqlPLBalance As String
            ' Only rows with Tag '2PL' count here. If this query fails or finds no rows,
            ' ProfitLoss is 0, and the message routines then report no profit or loss amount.
            SqlPLBalance = "SELECT SUM(Debit - Credit) FROM AC" & ProfitLossAccNumber & " WHERE Tag = '2PL' "
            OleDbCommand1.CommandText = SqlPLBalance
            ProfitLoss = CDbl(Format(OleDbCommand1.ExecuteScalar, "F2"))
        Catch ex As Exception
            ProfitLoss = 0
        Finally
            ' Finally closes the connection on both paths, and the later Close on an already
            ' closed connection has no effect.
            OleDbConnection1.Close()
        End Try
        OleDbConnection1.Close()
        ' A balanced account needs no message. The language check treats "en"/"en-EN" and
        ' "de"/"de-DE" explicitly, and any other language falls back to English.
        If PLAccTotalBalance = 0 Then
            Exit Sub
        Else
            Select Case CurrentLanguage
                Case "en", "en-EN"
                    ShowPLOutOfBalanceMessagesEN()
                Case "de", "de-DE"
                    ShowPLOutOfBalanceMessagesDE()
                Case Else
                    ShowPLOutOfBalanceMessagesEN()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Works from PLAccTotalBalance and ProfitLoss as left by ProfitLossAccountBalanced, and is
    ''' only called when the total is not zero. Debit minus Credit is negative for a credit surplus,
    ''' which is reported as a profit with its sign flipped, while a positive value is reported as a
    ''' loss.
    ''' </summary>
    Private Sub ShowPLOutOfBalanceMessagesEN()
        Select Case PLAccTotalBalance
            ' Both values were rounded to two decimals the same way, so matching sums compare
            ' exactly equal. Example: total -2500.00 and tagged -2500.00 show "A PROFIT of
            ' 2,500.00" and ask for a debit to the profit-loss account.
            Case Is = ProfitLoss
                Select Case ProfitLoss
                    Case Is < 0
                        MessageBox.Show("A PROFIT of " & Format(-PLAccTotalBalance, "N2") & " from " & _
                                        "the previous financial year has been recorded on the Profit-Loss Account '" _
                                        & ProfitLossAccNumber & "'!" & vbLf & vbLf & _
                                        "CLOSING ENTRY NEEDED:" & vbLf & _
                                        "Please 'Debit' the Profit-Loss Account and 'Credit' the appropriate " & _
                                        "Equity Account(s) to balance the system!" _
                                        , "Profit-Loss Account not balanced...", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Case Is > 0
                        MessageBox.Show("A LOSS of " & Format(PLAccTotalBalance, "N2") & " from " & _
                                        "the previous financial year has been recorded on the Profit-Loss Account '" _
                                        & ProfitLossAccNumber & "'!" & vbLf & vbLf & _
                                        "CLOSING ENTRY NEEDED:" & vbLf & _
                                        "Please 'Credit' the Profit-Loss Account and 'Debit' the appropriate " & _
                                        "Equity Account(s) to balance the system!" _
                                        , "Profit-Loss Account not balanced...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select

            ' When the values differ, up to two boxes appear: one for the tagged amount, skipped
            ' when ProfitLoss is 0, and one for the whole imbalance. Example: total 300.00 and
            ' tagged -1200.00 first report a profit of 1,200.00, then an imbalance of 300.00 with
            ' the credit instruction.
            Case Is <> ProfitLoss
                Select Case ProfitLoss
                    Case Is < 0
                        MessageBox.Show("A PROFIT of " & Format(-ProfitLoss, "N2") & " from " & _
                                        "the previous financial year has been recorded on the Profit-Loss Account '" _
                                        & ProfitLossAccNumber & "'!" & vbLf & _
                                        "However, the PROFIT-LOSS Account is not yet balanced." & vbLf & vbLf & _
                                        "Please balance the PROFIT-LOSS Account!" _
                                        , "Profit-Loss Account not balanced...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case Is > 0
                        MessageBox.Show("A LOSS of " & Format(ProfitLoss, "N2") & " from " & _
                                        "the previous financial year has been recorded on the Profit-Loss Account '" _
                                        & ProfitLossAccNumber & "'!" & vbLf & _
                                        "However, the PROFIT-LOSS Account is not yet balanced." & vbLf & vbLf & _
                                        "Please balance the PROFIT-LOSS Account!" _
                                        , "Profit-Loss Account not balanced...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select
                Select Case PLAccTotalBalance
                    Case Is < 0
                        ' Unlike the profit and loss boxes, this amount is shown with its sign, so
                        ' a total of -300 appears as "-300.00".
                        MessageBox.Show("PROFIT-LOSS Account '" & ProfitLossAccNumber & "' is out of balance by " & Format(PLAccTotalBalance, "N2") & " !" & vbLf & vbLf & _
                                        "CLOSING ENTRY NEEDED:" & vbLf & _
                                        "Please 'Debit' the Profit-Loss Account and 'Credit' the appropriate " & _
                                        "Equity Account(s) to balance the system!" _
                                        , "Profit-Loss Account not balanced...", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Case Is > 0
                        MessageBox.Show("PROFIT-LOSS Account '" & ProfitLossAccNumber & "' is out of balance by " & Format(PLAccTotalBalance, "N2") & " !" & vbLf & vbLf & _
                                        "CLOSING ENTRY NEEDED:" & vbLf & _
                                        "Please 'Credit' the Profit-Loss Account and 'Debit' the appropriate " & _
                                        "Equity Account(s) to balance the system!" _
                                        , "Profit-Loss Account not balanced...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select

            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' German counterpart with the same branches, amounts and signs as
    ''' ShowPLOutOfBalanceMessagesEN. A change to the branching has to be made in both routines.
    ''' </summary>
    Private Sub ShowPLOutOfBalanceMessagesDE()
        Select Case PLAccTotalBalance
            Case Is = ProfitLoss
                Select Case ProfitLoss
                    Case Is < 0
                        MessageBox.Show("Ein GEWINN von " & Format(-PLAccTotalBalance, "N2") & "  aus " & _
                                        "dem abgelaufenen Geschäftsjahr wurde automatisch auf das GuV-Konto '" _
                                        & ProfitLossAccNumber & "' gebucht!" & vbLf & vbLf & _
                                        "ABSCHLUSSBUCHUNG NÖTIG:" & vbLf & _
                                        "Bitte führen Sie eine 'Sollbuchung' auf dem GuV-Konto und eine " & _
                                        "entsprechende 'Habenbuchung' auf dem(den) Eigenkapitalkonto(konten) " & _
                                        "durch, um das Bilanzsystem auszugleichen!" _
                                        , "GuV-Konto nicht ausgeglichen...", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Case Is > 0
                        MessageBox.Show("Ein VERLUST von " & Format(PLAccTotalBalance, "N2") & " aus " & _
                                        "dem abgelaufenen Geschäftsjahr wurde automatisch auf das GuV-Konto '" _
                                        & ProfitLossAccNumber & "' gebucht!" & vbLf & vbLf & _
                                        "ABSCHLUSSBUCHUNG NÖTIG:" & vbLf & _
                                        "Bitte führen Sie eine 'Habenbuchung' auf dem GuV-Konto und eine " & _
                                        "entsprechende 'Sollbuchung' auf dem(den) Eigenkapitalkonto(konten) durch, " & _
                                        "um das Bilanzsystem auszugleichen!" _
                                        , "GuV-Konto nicht ausgeglichen...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select

            Case Is <> ProfitLoss
                Select Case ProfitLoss
                    Case Is < 0
                        MessageBox.Show("Ein GEWINN von " & Format(-ProfitLoss, "N2") & " aus " & _
                                        "dem abgelaufenen Geschäftsjahr wurde automatisch auf das GuV-Konto '" _
                                        & ProfitLossAccNumber & "' gebucht!" & vbLf & _
                                        "Das GuV-Konto ist noch nicht ausgeglichen." & vbLf & vbLf & _
                                        "Bitte gleichen Sie das GuV-Konto aus!" _
                                        , "GuV-Konto nicht ausgeglichen...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case Is > 0
                        MessageBox.Show("Ein VERLUST von " & Format(ProfitLoss, "N2") & " aus " & _
                                        "dem abgelaufenen Geschäftsjahr wurde automatisch auf das GuV-Konto '" _
                                        & ProfitLossAccNumber & "' gebucht!" & vbLf & _
                                        "Das GuV-Konto ist noch nicht ausgeglichen." & vbLf & vbLf & _
                                        "Bitte gleichen Sie das GuV-Konto aus!" _
                                        , "GuV-Konto nicht ausgeglichen...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select
                Select Case PLAccTotalBalance
                    Case Is < 0
                        MessageBox.Show("Das GuV-Konto '" & ProfitLossAccNumber & "' ist um den " & _
                                        "Differenzbetrag von " & Format(PLAccTotalBalance, "N2") & " nicht " & _
                                        "ausgeglichen!" & vbLf & vbLf & _
                                        "ABSCHLUSSBUCHUNG NÖTIG:" & vbLf & _
                                        "Bitte führen Sie eine 'Sollbuchung' auf dem GuV-Konto und eine " & _
                                        "entsprechende 'Habenbuchung' auf dem(den) Eigenkapitalkonto(konten) durch, " & _
                                        "um das Bilanzsystem auszugleichen!" _
                                        , "GuV-Konto nicht ausgeglichen...", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Case Is > 0
                        MessageBox.Show("Das GuV-Konto '" & ProfitLossAccNumber & "' ist um den " & _
                                        "Differenzbetrag von " & Format(PLAccTotalBalance, "N2") & " nicht " & _
                                        "ausgeglichen!" & vbLf & vbLf & _
                                        "ABSCHLUSSBUCHUNG NÖTIG:" & vbLf & _
                                        "Bitte führen Sie eine 'Habenbuchung' auf dem GuV-Konto und eine " & _
                                        "entsprechende 'Sollbuchung' auf dem(den) Eigenkapitalkonto(konten) durch, " & _
                                        "um das Bilanzsystem auszugleichen!" _
                                        , "GuV-Konto nicht ausgeglichen...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select

            Case Else
                Exit Sub
        End Select
    End Sub

#End Region

#Region "ToolStrip1"

    ''' <summary>
    ''' The tool strip and labels are repainted first, so the window looks current while the modal
    ''' dialog blocks the form.
    ''' </summary>
    Private Sub OpenFilesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click

        ToolStrip1.Refresh()
        LabelAccSystem.Refresh()
        LabelCurrentClient.Refresh()
        LabelPeriod.Refresh()

        Try
            ' Errors from Dispose are ignored, so ShowDialog is still reached even when there is
            ' nothing to dispose.
            DialogSelectAccSystem.Dispose()
        Catch ex As Exception
            'don't repeat error message
        End Try
        ' The index is set before ShowDialog, so it is already in place when the dialog opens. The
        ' toolbar button does the same in its own handler.
        SelectedIndexDialogSelectAccSystem = 0
        DialogSelectAccSystem.ShowDialog()

    End Sub

    ''' <summary>
    ''' Toolbar counterpart of the Open menu item. It calls PleaseWait(False) instead of repainting
    ''' the labels and also guards ShowDialog.
    ''' </summary>
    Private Sub OpenFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFiles.Click
        PleaseWait(False)
        Try
            DialogSelectAccSystem.Dispose()
        Catch ex As Exception
            'don't repeat error message
        End Try
        Try
            SelectedIndexDialogSelectAccSystem = 0
            DialogSelectAccSystem.ShowDialog()
        Catch ex As Exception
            'don't repeat error message
        End Try
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        ' Application.Exit asks every open form to close and then ends the application's message
        ' loops.
        Application.Exit()

    End Sub

    ''' <summary>
    ''' Restarts the calculator. Kill throws when no process is running, which is ignored, and Start
    ''' sits in Finally so it runs in both cases.
    ''' </summary>
    Private Sub ToolStripButtonCalculator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonCalculator.Click

        Try
            'closes the running Calculator-Process - full stop in code! 
            ProcessCalculator.Kill()
        Catch ex As Exception
            'Process is not running - full stop in code! 
        Finally
            'opens Calculator-Process  - full start in code!
            Try
                ProcessCalculator.Start()
            Catch ex As Exception
                'do nothing (in case it doesn't find calculator
                'etc...
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' PleaseWait(True) is called before the journal dialog is rebuilt and shown.
    ''' </summary>
    Private Sub JournalViewsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles JournalViewsToolStripMenuItem.Click

        ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        LabelDateTime.Refresh()

        PleaseWait(True)
        Try
            FormJournal.Dispose()
        Catch ex As Exception
            'don't repeat error message
        End Try
        Try
            FormJournal.ShowDialog()
        Catch ex As Exception
            'don't repeat error message
        End Try

    End Sub

    ''' <summary>
    ''' Same path as the chart toolbar button, plus the repaint of the tool strip and client label.
    ''' </summary>
    Private Sub ChartOfAccountsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartOfAccountsToolStripMenuItem.Click

        ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()

        PleaseWait(True)
        OpenChartOfAccounts()

    End Sub

    ''' <summary>
    ''' Opens the account selection dialog in the same dispose-then-show way, with both steps
    ''' guarded.
    ''' </summary>
    Private Sub AccountSheetToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountSheetToolStripMenuItem.Click

        ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        LabelDateTime.Refresh()

        Try
            DialogSelectAccountToView.Dispose()
        Catch ex As Exception
            'don't repeat error message
        End Try
        Try
            DialogSelectAccountToView.ShowDialog()
        Catch ex As Exception
            'don't repeat error message
        End Try

    End Sub

    ''' <summary>
    ''' Makes a hidden data folder visible if the user agrees, builds the account balances table and
    ''' then restarts the report designer. Each step has its own Try, so a failure in one does not
    ''' stop the next.
    ''' </summary>
    Private Sub RDLEportDesignerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RDLEportDesignerToolStripMenuItem.Click

        ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()

        Try
            If DialogSelectAccSystem.DirectoryHidden() = True Then
                ' The new value is only a placeholder until MessageBox.Show assigns the user's
                ' answer.
                Dim result As New DialogResult

                result = MessageBox.Show(rm.GetString("String23"), "AccountServer", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

                ' Yes makes the folder visible, No goes on with it still hidden, and Cancel leaves
                ' before the table is built or the designer is started.
                If result = Windows.Forms.DialogResult.Yes Then

                    Dim fol As New IO.DirectoryInfo(BeltaVikDataRoot)
                    ' Setting FileAttributes.Normal clears Hidden together with every other
                    ' attribute on the folder.
                    fol.Attributes = IO.FileAttributes.Normal

                ElseIf result = Windows.Forms.DialogResult.No Then

                ElseIf result = Windows.Forms.DialogResult.Cancel Then

                    Exit Sub

                End If
            End If

        Catch ex As Exception

            'don't repeat error message

        End Try

        Try

            ' The balances table is created before the designer process starts.
            CreateAccountBalancesTable()

        Catch ex As Exception

            'don't repeat error message

        End Try

        ' Killing a running designer first means only one instance runs after the click.
        Try
            'closes the running RdlDesigner-Process - full stop in code! 
            ProcessRDLDesigner.Kill()
        Catch ex As Exception
            'Process is not running - full stop in code! 
        End Try

        ' WorkingDirectory only applies to the launched process if it is set before Start.
        Try
            'project path
            ProcessRDLDesigner.StartInfo.WorkingDirectory = My.Settings.RdlFolder
        Catch ex As Exception
            'project path could not be set
        End Try

        Try

            'indicate the path for file
            ProcessRDLDesigner.StartInfo.FileName = (Application.StartupPath & "\RdlDesigner.exe")

            'start the process
            ProcessRDLDesigner.Start()

        Catch ex As Exception

        End Try

        Try
            'project path
            ProcessRDLDesigner.StartInfo.WorkingDirectory = My.Settings.RdlFolder
        Catch ex As Exception
            'project path could not be set
        End Try

    End Sub

    ''' <summary>
    ''' Toolbar counterpart of the chart menu item, without the repaint.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonChart.Click

        PleaseWait(True)
        OpenChartOfAccounts()

    End Sub

    ''' <summary>
    ''' Shows a warning when another user holds the chart, but still opens the dialog. The check
    ''' only informs the user and does not block access.
    ''' </summary>
    Private Sub OpenChartOfAccounts()

        ' ChartManipulationAllowed also returns False when its query fails, so a database error
        ' produces the same "another user" message.
        If ChartManipulationAllowed() = False Then

            Select Case CurrentLanguage
                ' Any language other than the two German codes gets the English text.
                Case "en", "en-US"
                    MessageBox.Show("Another user is currently working in the Chart of Accounts!" & vbLf & _
                                    vbLf & "You can view the Chart of Accounts but only the first user can make changes!   ", _
                                    "Chart of Accounts In Use...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "de", "de-DE"
                    MessageBox.Show("Ein anderer Benutzer hat den Kontenplan geöffnet!" & vbLf & _
                                    vbLf & "Sie können den Kontenplan ansehen, aber nur der erste Benutzer kann Änderungen im Kontenplan vornehmen!   ", _
                                    "Kontenplan in Arbeit...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
                    MessageBox.Show("Another user is currently working in the Chart of Accounts!" & vbLf & _
                                    vbLf & "You can view the Chart of Accounts but only the first user can make changes!   ", _
                                    "Chart of Accounts In Use...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select
        End If
        Try
            DialogChartDefinition.Dispose()
        Catch ex As Exception
            'don't repeat error message
        End Try
        DialogChartDefinition.ShowDialog()

    End Sub

    ''' <summary>
    ''' Writes the given number into ChartInUse. The UPDATE has no WHERE clause and so sets every
    ''' SystemInfo row, while ChartManipulationAllowed reads only the row with ID 1. Errors are
    ''' ignored, and the connection is closed in every case.
    ''' </summary>
    Public Sub ChartIsOpen(EinsOderO As Byte)

        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            Dim SqlChartInUse As String = "UPDATE SystemInfo SET ChartInUse = " & EinsOderO
            OleDbCommand1.CommandText = SqlChartInUse
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            OleDbConnection1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when the stored flag is 0. If no row with ID 1 exists, ExecuteScalar
    ''' returns Nothing, which converts to a Byte 0 and so gives True. A null flag fails the Byte
    ''' conversion, and the function then falls through to its end and returns False.
    ''' </summary>
    Public Function ChartManipulationAllowed() As Boolean
        'Get <Chart In Use> from Table<System Info>
        Dim ChartInUse As Byte
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            Dim SqlChartInUse As String = "SELECT ChartInUse FROM SystemInfo WHERE ID = 1 "
            OleDbCommand1.CommandText = SqlChartInUse
            ChartInUse = OleDbCommand1.ExecuteScalar
            ' Return inside Try still runs Finally, so the connection is closed before the result
            ' reaches the caller.
            Select Case ChartInUse
                Case Is <> 0
                    Return False
                Case Is = 0
                    Return True
            End Select
        Catch ex As Exception
        Finally
            OleDbConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Stores the error flag in every SystemInfo row and shows or hides the chart status label to
    ''' match.
    ''' </summary>
    Public Sub ChartError(EinsOderO As Byte)

        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            Dim SqlChartError As String = "UPDATE SystemInfo SET ChartError = " & EinsOderO
            OleDbCommand1.CommandText = SqlChartError
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            OleDbConnection1.Close()
        End Try

        ' The label follows the argument even when the database write failed, so the label and the
        ' stored flag can differ.
        Select Case EinsOderO
            Case Is <> 0
                ToolStripStatusLabelChart.Visible = True
            Case Is = 0
                ToolStripStatusLabelChart.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' Returns True when the stored ChartError flag is not 0. Any failure falls through to the end
    ''' of the function and returns False, so an unreadable flag counts as no error.
    ''' </summary>
    Public Function ChartHasError() As Boolean
        'Get <Chart Has Error> from Table<System Info>  
        Dim ChartError As Byte
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            Dim SqlChartError As String = "SELECT ChartError FROM SystemInfo WHERE ID = 1 "
            OleDbCommand1.CommandText = SqlChartError
            ChartError = OleDbCommand1.ExecuteScalar
            Select Case ChartError
                Case Is <> 0
                    Return True
                Case Is = 0
                    Return False
            End Select
        Catch ex As Exception
        Finally
            OleDbConnection1.Close()
        End Try
    End Function

    Private Sub CarryOverToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CarryOverToolStripMenuItem.Click

    End Sub

    Private Sub AboutAccountPro3000ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutAccountPro3000ToolStripMenuItem.Click

        ToolStrip1.Refresh()

        ' Show opens the About box without blocking, unlike the other dialogs here, which use
        ' ShowDialog.
        AboutBox1.Show()

    End Sub

#End Region

End Class
