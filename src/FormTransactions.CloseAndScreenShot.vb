' Handles closing the transaction window, checks foreign-currency and exchange-rate input, opens
' the standard-transaction and cost-center shortcuts, takes a screenshot of the form and resets
' the journal column layout. If posting is enabled, closing asks whether to post. On Yes it claims
' the shared posting flag, removes rows that lack data in grid columns 5 to 7, posts, clears the
' flag and closes. After each validated foreign-currency entry, AdjustFCLabelBalances recomputes
' the debit and credit balance labels. The screenshot copies the client area into a bitmap with
' the GDI BitBlt call and shows it in a separate dialog.
Partial Public Class FormTransactions
    Inherits System.Windows.Forms.Form

    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hDestDC As IntPtr, ByVal x As Integer, _
                       ByVal y As Integer, ByVal nWith As Integer, ByVal nHeight As Integer, _
                       ByVal hSrcDC As IntPtr, ByVal xSrc As Integer, ByVal ySrc As Integer, _
                       ByVal dwRop As Integer) As Integer
    ''' <summary>
    ''' Raster operation code for BitBlt that copies source pixels straight to the destination, with
    ''' no blending.
    ''' </summary>
    Private Const SRCCOPY As Integer = 13369376  'To Copy Screen Image


    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Dim GridRow As DataGridViewRow

        Dim PostEntriesToJournal As String = String.Empty
        Dim WaitUntilPostingFinished As String = String.Empty
        Dim PleaseWait As String = String.Empty
        ' Picks the prompt texts by the main form's language; any language other than German falls
        ' back to the English texts.
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                PostEntriesToJournal = "Post entries to Journal?"
                WaitUntilPostingFinished = "Another user is currently posting to the general ledger!" + vbLf + vbLf + _
                        "Please wait a moment and try again."
                PleaseWait = "Please wait..."
            Case "de", "de-DE"
                PostEntriesToJournal = "In das Journal buchen?"
                WaitUntilPostingFinished = "Ein anderer Benutzer führt momentan Buchungen durch!" + vbLf + vbLf + _
                        "Bitte warten Sie einen Moment und versuchen Sie es dann nochmals."
                PleaseWait = "Bitte warten..."
            Case Else
                PostEntriesToJournal = "Post entries to Journal?"
                WaitUntilPostingFinished = "Another user is currently posting to the general ledger!" + vbLf + vbLf + _
                        "Please wait a moment and try again."
                PleaseWait = "Please wait..."
        End Select

        Try
            ' Any exception from ending the calculator process is swallowed, for example when none
            ' is running, so closing always goes on.
            FORM_MAIN.ProcessCalculator.Kill()
        Catch ex As Exception

        End Try


        ' Only an enabled post button leads to the prompt. Yes posts and then closes, No closes
        ' without posting, and Cancel leaves the window open with nothing changed.
        If ButtonPostToJournal.Enabled = True Then 'it is possible to post to journal
            Select Case MessageBox.Show(PostEntriesToJournal, "AccountServer", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                ' When ClaimPosting returns False, the posting flag is held elsewhere, so the
                ' handler warns and returns before anything is removed or posted.
                Case DialogResult.Yes : If ClaimPosting() = False Then
                        MessageBox.Show(WaitUntilPostingFinished, _
                                        PleaseWait, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    ' Repaints the grid and form before the wait cursor and the long posting run,
                    ' so the dialog that just closed leaves no artefacts.
                    JournalTableDataGridView.Refresh()
                    Refresh()

                    ' ClaimPosting has set the posting flag, and it is cleared at the end of this
                    ' branch before the window closes.

                    Me.Cursor = Cursors.WaitCursor

                    'erase blank lines in DataGridView
                    ' A copy of the rows, removed through the binding source: under Mono the row enumerator
                    ' throws after a removal, and Rows.Remove drops the grid row but not its entry.
                    For Each GridRow In JournalTableDataGridView.Rows.Cast(Of DataGridViewRow).ToList()
                        Try
                            ' A row is dropped when the cell in column 5, 6 or 7 is empty. If a
                            ' cell holds Nothing, ToString throws, the Catch swallows it, and that
                            ' row stays in place.
                            If GridRow.Cells(5).Value.ToString = "" Or _
                               GridRow.Cells(6).Value.ToString = "" Or _
                               GridRow.Cells(7).Value.ToString = "" Then
                                JournalTableBindingSource.RemoveAt(GridRow.Index)
                            End If
                        Catch ex As Exception
                        End Try
                    Next

                    ' The blank rows are removed before posting starts, so POSTAllToJOURNAL only
                    ' sees rows whose three cells are all filled.
                    InitializeProgressBar()
                    POSTAllToJOURNAL()

                    ' Passing 0 releases the flag taken by ClaimPosting, so other users can post
                    ' again once this window closes.
                    PostingInProgress(0)

                    Me.Cursor = Cursors.Default

                    Close()

                Case DialogResult.No : Close()
                Case DialogResult.Cancel


            End Select
        Else : Close() 'not possible to post, but close window
        End If

    End Sub

    Private Sub FCAmountTextBox_Validated(ByVal sender As Object, _
                                          ByVal e As EventArgs) Handles FCAmountTextBox.Validated


        AdjustFCLabelBalances()

    End Sub

    ''' <summary>
    ''' Recomputes the balance labels, then applies the foreign-currency amount to whichever side
    ''' shows the FC symbol.
    ''' </summary>
    Private Sub AdjustFCLabelBalances()
        Dim FCAmount As Double
        Dim CreditBalance As Double
        Dim DebitBalance As Double

        'If a column between DebitAccount and CreditAccount, both labels are wrong!
        '---> Sub AmountTextBoxValidating to show right balance labels in INSERT OF UPDATE row
        AmountTextBoxValidating()
        'correct label entries, because might be CreditLabel, etc.
        If DebitAccountTextBox.Text <> String.Empty Then ShowDebitAccountBalance()
        ' Both balance labels are redrawn from their account boxes before the FC amount is
        ' applied, so the adjustment starts from the values just shown.
        If CreditAccountTextBox.Text <> String.Empty Then ShowCreditAccountBalance()

        If FCAmountTextBox.Text <> String.Empty Then
            ' The text is converted to Double with the current culture's number format.
            FCAmount = FCAmountTextBox.Text

            If LabelDebitFCSymbol.Visible = True Then
                'In Debit= FC value
                DebitBalance = LabelDebitBalance.Text
                ' Debit side: the FC amount is added. For example, a label of 1,000.00 with an FC
                ' amount of 50 becomes 1,050.00, written with "N2" as grouped two-decimal text.
                DebitBalance = DebitBalance + FCAmount
                LabelDebitBalance.Text = Format(DebitBalance, "N2")
                DebitBalance = 0.0 'Reset Variable
            End If

            If LabelCreditFCSymbol.Visible = True Then
                'In Credit= FC value
                CreditBalance = LabelCreditBalance.Text
                ' Credit side: the FC amount is subtracted, so the same 1,000.00 and 50 give
                ' 950.00.
                CreditBalance = CreditBalance - FCAmount
                LabelCreditBalance.Text = Format(CreditBalance, "N2")
                CreditBalance = 0.0 'Reset Variable
            End If
        End If

    End Sub

    Private Sub FCRateTextBox_Validated(ByVal sender As Object, _
                                        ByVal e As EventArgs) Handles FCRateTextBox.Validated

        'compensate as soon as entry is given, not only when money has been entered
        AmountTextBoxValidating()
        AdjustFCLabelBalances()

    End Sub

    ''' <summary>
    ''' Checks the rate in two stages: first every character, then parsing the whole string. Either
    ''' failure cancels validation, so focus stays in the box.
    ''' </summary>
    Private Sub FCRateTextBox_Validating(ByVal sender As Object, _
                                         ByVal e As System.ComponentModel.CancelEventArgs) Handles FCRateTextBox.Validating
        'Check for weird input characters; no letter must be entered
        Dim CharacterAddress As Integer
        Dim Character As String
        Dim WrongCharacter As String = String.Empty
        Dim CorrectInput As Boolean
        Dim ExchangeRate As String = String.Empty
        Dim PleaseConsiderNumericFormatting As String = String.Empty
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                WrongCharacter = "Please enter a valid exchange rate!"
                PleaseConsiderNumericFormatting = "Please use proper format!" + vbLf + _
                    "Consider language specific settings."
            Case "de", "de-DE"
                WrongCharacter = "Bitte geben Sie einen gültigen Wechselkurs ein!"
                PleaseConsiderNumericFormatting = "Bitte beachten Sie die landesspezifische Zahlenformatierung"
            Case Else
                WrongCharacter = "Please enter a valid exchange rate!"
                PleaseConsiderNumericFormatting = "Please use proper format!" + vbLf + _
                    "Consider language specific settings."
        End Select

        ' An empty rate is accepted without any check.
        If FCRateTextBox.Text = String.Empty Then Exit Sub
        ExchangeRate = FCRateTextBox.Text

        For CharacterAddress = 0 To ExchangeRate.Length - 1
            Character = ExchangeRate.Chars(CharacterAddress)
            ' Only a single digit, comma or period passes. For "1.2a", the loop stops at index 3,
            ' selects the "a" and cancels.
            CorrectInput = (Character Like "#") Or (Character Like ",") Or (Character Like ".")
            If CorrectInput = False Then
                MsgBox(WrongCharacter, MsgBoxStyle.Exclamation)
                e.Cancel = True
                FCRateTextBox.Focus()
                FCRateTextBox.SelectionStart = CharacterAddress
                FCRateTextBox.SelectionLength = 1
                Exit For
            End If
        Next
        'prevents false character from being written to table!
        Try
            ' Runs only when every character passed. A string such as "1.2.3" passes the character
            ' loop, but CDec rejects it, so the format message is shown instead.
            If CorrectInput = True Then
                Dim TranslatedExchangeRate As Decimal
                TranslatedExchangeRate = CDec(FCRateTextBox.Text)
                ' Writes the parsed Decimal back as text, so the box holds the value as the
                ' current culture formats it.
                FCRateTextBox.Text = CStr(TranslatedExchangeRate)
            End If
        Catch ex As Exception
            MsgBox(PleaseConsiderNumericFormatting, _
                   MsgBoxStyle.Information)
            e.Cancel = True
            FCRateTextBox.Focus()
        End Try

    End Sub

    Private Sub ButtonStandard_Click(ByVal sender As Object, _
                                     ByVal e As EventArgs) Handles ButtonStandard.Click

        ' The previous dialog is disposed first, with any error ignored. ShowDialog then blocks,
        ' so RefreshAfterStdTrans runs only after the dialog closes.
        Try
            DialogSelectStdTrans.Dispose()
        Catch ex As Exception

        End Try
        DialogSelectStdTrans.ShowDialog()

        RefreshAfterStdTrans()

    End Sub

    Private Sub RefreshAfterStdTrans()

        'Transfer Standard Amount also to FC field
        Dim Amount As String = AmountTextBox.Text.ToString
        'used as cursor control after tfbxs have been refreshed
        'otherwise: column 5 would be automatically filled in
        DebitAccountTextBox.Focus()
        ' Moving focus through these controls in turn raises their Leave and Validating events, so
        ' their handlers process the values the dialog filled in.
        CreditAccountTextBox.Focus()
        CostCenterComboBox.Focus()


        'in column 2
        If FCAmountTextBox.Visible = True And LabelDebitFCSymbol.Visible Then
            ' If the debit side is in foreign currency, the standard amount is copied into the FC
            ' box. Focus then passes through it so its Validated handler adjusts the balance
            ' labels.
            FCAmountTextBox.Text = Amount
            FCAmountTextBox.Focus()
            CreditAccountTextBox.Focus()
            CostCenterComboBox.Focus()
        End If

        'in column 4
        If FCAmountTextBox.Visible = True And LabelCreditFCSymbol.Visible Then
            ' The same transfer for a credit side in foreign currency; here focus passes the debit
            ' box instead of the credit box.
            FCAmountTextBox.Text = Amount
            FCAmountTextBox.Focus()
            DebitAccountTextBox.Focus()
            CostCenterComboBox.Focus()
        End If

        'make sure that these contain proper entries!
        If AmountTextBox.Text = "" Then AmountTextBox.Focus() : Exit Sub
        ' Focus goes to the first empty required field in this order. Only when all four are
        ' filled does it move to the date picker.
        If DebitAccountTextBox.Text = "" Then DebitAccountTextBox.Focus() : Exit Sub
        If CreditAccountTextBox.Text = "" Then CreditAccountTextBox.Focus() : Exit Sub
        If DescriptionTextBox.Text = "" Then DescriptionTextBox.Focus() : Exit Sub

        DateDateTimePicker.Focus()

    End Sub


    Private Sub LabelCC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelCC.Click

        ' A click on the label does nothing while the cost-center box is disabled.
        If CostCenterComboBox.Enabled = True Then
            ShowDialogSelectCostCenter()
        End If

    End Sub

    Private Sub LabelCAcc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelCAcc.Click

        ' The label click runs the same code as the credit chart button.
        ButtonChartCredit.PerformClick()

    End Sub

    Private Sub LabelDAcc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelDAcc.Click

        ' The label click runs the same code as the debit chart button.
        ButtonChartDebit.PerformClick()

    End Sub

    Private Sub ButtonScreenShot_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonScreenShot.Click

        ScreenShotView()

    End Sub

    Private Sub ScreenShotView()

        Dim srcDC As System.IntPtr
        Dim desDC As System.IntPtr

        Dim AppGraphic As Graphics = Me.CreateGraphics()
        ' The bitmap matches the client area's size and is created compatible with the form's own
        ' graphics, so BitBlt can copy into it.
        Dim SnapShot As Image = New Bitmap(ClientRectangle.Width, ClientRectangle.Height, AppGraphic)
        Dim SnapShotGraphic As Graphics = Graphics.FromImage(SnapShot)

        'Get Graphic Device Context
        srcDC = AppGraphic.GetHdc
        desDC = SnapShotGraphic.GetHdc

        ' Copies the visible client area pixel for pixel from the form's device context into the
        ' bitmap's context, starting at the origin of both.
        BitBlt(desDC, 0, 0, ClientRectangle.Width, ClientRectangle.Height, srcDC, 0, 0, SRCCOPY)
        ' Both device contexts are released before their Graphics objects are disposed. The bitmap
        ' itself is kept, because the dialog displays it.
        AppGraphic.ReleaseHdc(srcDC)
        SnapShotGraphic.ReleaseHdc(desDC)
        SnapShotGraphic.Dispose()
        AppGraphic.Dispose()


        Try
            ' Disposes any earlier screenshot dialog, ignoring errors. The dialog is then shown
            ' modeless, and the image is assigned after it opens.
            DialogTransScreenShot.Dispose()
        Catch ex As Exception

        End Try

        DialogTransScreenShot.Show()
        DialogTransScreenShot.PictureBox1.Image = SnapShot

    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label1.Click

        Dim SetDate As Boolean = True

        ' Toggles the SetCurrentDate setting and colours the label to show the state: SteelBlue
        ' when on, ControlDarkDark when off. SetDate is always True, so the ElseIf covers exactly
        ' the True case.
        If My.Settings.SetCurrentDate = False Then
            My.Settings.SetCurrentDate = True
            Label1.ForeColor = Color.SteelBlue
        ElseIf My.Settings.SetCurrentDate = SetDate Then
            My.Settings.SetCurrentDate = False
            Label1.ForeColor = SystemColors.ControlDarkDark
        End If

        DateDateTimePicker.Focus()

    End Sub

    Private Sub DescriptionTextBox_KeyPress(ByVal sender As Object, _
                                            ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DescriptionTextBox.KeyPress

        'To prevent ' from being entered in Description (string termination)
        If CStr(e.KeyChar) = "'" Then e.KeyChar = Chr(0)

    End Sub

    Private Sub LinkLabelColumnWidth_LinkClicked(ByVal sender As System.Object, _
                                                 ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelColumnWidth.LinkClicked

        ' The two FC amount controls are hidden while the widths change and shown again once every
        ' width is set.
        FCDebitAmount.Visible = False
        FCCreditAmount.Visible = False
        Try
            DataGridViewTextBoxColumn2.Width = 80 'date
            ' The description column is set to Fill first and then to None, so it keeps the width
            ' it got from filling the space the fixed columns leave.
            DataGridViewTextBoxColumn3.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill 'Description
            DataGridViewTextBoxColumn4.Width = 30 'CostCenter
            DataGridViewTextBoxColumn5.Width = 85 'DebitAccount
            DataGridViewTextBoxColumn6.Width = 85 'CreditAccount
            DataGridViewTextBoxColumn7.Width = 100 'Amount
            DataGridViewTextBoxColumn9.Width = 90 'Debit FC
            DataGridViewTextBoxColumn8.Width = 80 'Credit FC
            JournalTableDataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            DataGridViewTextBoxColumn3.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            FCDebitAmount.Visible = True
            FCCreditAmount.Visible = True
        Catch ex As Exception

        End Try

    End Sub

End Class
