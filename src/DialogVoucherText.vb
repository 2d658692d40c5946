''' <summary>
''' Edits the Voucher table in a grid bound through VoucherBindingSource. Load fills it using the
''' connection string from Module1_DBInfo. Changes go back through TableAdapterManager.UpdateAll on
''' OK, on the navigator save item, on closing and after each added row. ValidateVoucher runs on
''' every selection change and after OK; it blanks columns 1 and 2 of a row whose column 1 text is
''' too long or holds a disallowed character. Messages and F1 help use German for "de" or "de-DE"
''' and English otherwise.
''' </summary>
Public Class DialogVoucherText
    ''' <summary>
    ''' Set when the form is constructed and read again on Load; ButtonAdd_Click assigns it to the
    ''' shared connection before saving.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW()

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Try

            ' Ending the edit on the grid and then on the binding source commits a cell still
            ' being typed into the row, so UpdateAll sees it; a save error is only shown, and
            ' validation below still runs.
            VoucherDataGridView.EndEdit()
            VoucherBindingSource.EndEdit()

            TableAdapterManager.UpdateAll(DataSetVoucher)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try

        ' This runs after the save, so cells it blanks are written only by a later save, such as
        ' the one in FormClosing.
        ValidateVoucher()

    End Sub
    Private Sub VoucherBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VoucherBindingNavigatorSaveItem.Click
        ' Validate commits the focused control's value before the binding source ends its edit.
        Me.Validate()

        VoucherBindingSource.EndEdit()
        TableAdapterManager.UpdateAll(DataSetVoucher)

    End Sub
    Private Sub DialogVoucherText_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Unlike OK_Button_Click, this save has no Try, so a database error here is not caught in
        ' this method.
        VoucherBindingSource.EndEdit()
        TableAdapterManager.UpdateAll(DataSetVoucher)

    End Sub

    Private Sub DialogVoucherText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' The help file opens at its table of contents, then at the keyword index entry for the
        ' voucher topic in that language.
        If e.KeyCode = Keys.F1 Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Voucher")
                Case "de", "de-DE"
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Belegarten")
                Case Else
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Voucher")
            End Select
        End If

    End Sub

    Private Sub DialogVoucherText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The connection string is assigned before Fill so the adapter reads through the
        ' configured connection.
        strConnPW = Module1_DBInfo.strConnPW()
        TableAdapterManager.Connection.ConnectionString = strConnPW

        Me.VoucherTableAdapter.Fill(Me.DataSetVoucher.Voucher)
        ' Column 0 is hidden; the code only works with columns 1 and 2.
        Me.VoucherDataGridView.Columns(0).Visible = False

        ' The custom buttons reuse the navigator's icons.
        ButtonAddRow.Image = VoucherBindingNavigator.AddNewItem.Image
        ButtonDeleteRow.Image = VoucherBindingNavigator.DeleteItem.Image
        OK_Button.Image = VoucherBindingNavigatorSaveItem.Image

        ButtonDeleteVoucher.Image = VoucherBindingNavigator.DeleteItem.Image


        ' Row 0 is highlighted and row 1 selected when the table holds enough rows after Fill.
        If VoucherDataGridView.Rows.Count > 0 Then
            VoucherDataGridView.Rows(0).Cells(1).Style.BackColor = Color.Lavender
            VoucherDataGridView.Rows(0).Cells(2).Style.BackColor = Color.Lavender
        End If
        If VoucherDataGridView.Rows.Count > 1 Then
            VoucherDataGridView.Rows(1).Cells(1).Selected = True
        End If

    End Sub
    Private Sub ButtonDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDeleteRow.Click

        Try

            ' A DBNull cell gives "" from ToString, so it counts as empty; a Nothing value or no
            ' current row throws, and the empty Catch leaves the row in place.
            If VoucherDataGridView.CurrentRow.Cells(1).Value.ToString = "" And VoucherDataGridView.CurrentRow.Cells(2).Value.ToString = "" Then

                VoucherBindingSource.RemoveCurrent()
                ' Clicking the save item writes the removal at once.
                Me.VoucherBindingNavigatorSaveItem.PerformClick()

            Else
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
    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddRow.Click

        Dim FirstDisplayedScrollingRowIndex As Integer

        Dim intPosition As Integer
        ' Scroll offset and current position are captured because the Fill below rebuilds the grid
        ' rows.
        FirstDisplayedScrollingRowIndex = Me.VoucherDataGridView.FirstDisplayedScrollingRowIndex
        Try
            intPosition = Me.VoucherBindingSource.Position
        Catch ex As Exception
            intPosition = Me.VoucherBindingSource.Position + 1
        End Try

        ' The new blank row is saved at once and then reloaded by Fill, so the grid shows what the
        ' database stored.
        Me.VoucherBindingSource.AddNew()

        Try

            TableAdapterManager.Connection.ConnectionString = strConnPW
            VoucherBindingNavigatorSaveItem.PerformClick()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            ' If saving fails, the method stops without reloading or restoring the view.
            Exit Sub
        End Try

        Try

            VoucherTableAdapter.Fill(DataSetVoucher.Voucher)

        Catch ex As Exception

        End Try

        Try
            ' Example: with row 2 as the first visible row and position 3, the grid scrolls back
            ' to row 2 and row 3 is current again, not the added row.
            Me.VoucherDataGridView.FirstDisplayedScrollingRowIndex = FirstDisplayedScrollingRowIndex
        Catch ex As Exception

        End Try

        Try

            Me.VoucherBindingSource.Position = intPosition

        Catch ex As Exception

        End Try

        ' Fill rebuilds the rows, so the first row's highlight from Load is reapplied.
        VoucherDataGridView.Rows(0).Cells(1).Style.BackColor = Color.Lavender
        VoucherDataGridView.Rows(0).Cells(2).Style.BackColor = Color.Lavender

    End Sub

    Private Sub VoucherDataGridView_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VoucherDataGridView.SelectionChanged

        ValidateVoucher()

    End Sub

    Private Sub ValidateVoucher()

        For Each row As DataGridViewRow In VoucherDataGridView.Rows

            ' Errors are caught per row, so one bad cell, such as a Nothing value, skips only that
            ' row.
            Try

                Dim strVoucher As String = row.Cells(1).Value.ToString

                If strVoucher <> String.Empty Then

                    ' intLength is the last index, not the length. "ABCDEFGH" gives 7, which
                    ' exceeds 6 and is rejected; "ABCDEFG" gives 6 and passes.
                    Dim intLength As Integer = strVoucher.Length - 1
                    Dim intMaxLength As Integer = 6

                    If intLength > intMaxLength Then

                        ' This message is shown only in English, whatever the language setting.
                        MsgBox("Use not more than 7 characters", MsgBoxStyle.Information, "Voucher")

                        row.Cells(1).Value = String.Empty
                        row.Cells(2).Value = String.Empty

                    Else

                        Dim strCharacter As String
                        Dim blnAllowed As Boolean
                        Dim i As Integer

                        For i = 0 To intLength

                            strCharacter = strVoucher(i)

                            ' Each character must match one of the letter ranges or be a hyphen.
                            ' In "AB1", the "1" at index 2 fails and the row is blanked.
                            blnAllowed = strCharacter Like "[A-Z]" Or strCharacter Like "[a-z]" Or strCharacter Like "-"

                            If blnAllowed = False Then

                                Select Case FORM_MAIN.CurrentLanguage
                                    Case "en", "en-US"
                                        MsgBox("Use only A-Z, a-z and '-'", MsgBoxStyle.Information)
                                    Case "de", "de-DE"
                                        MsgBox("Die Zeichen A-Z, a-z und - können verwendet werden.", MsgBoxStyle.Information)
                                    Case Else
                                        MsgBox("Use only A-Z, a-z and '-'", MsgBoxStyle.Information)
                                End Select


                                row.Cells(1).Value = String.Empty
                                row.Cells(2).Value = String.Empty

                                ' Jumping past the loop stops at the first bad character, so each
                                ' row shows at most one message.
                                GoTo Exit_Rebuild
                            End If
                        Next

                    End If
Exit_Rebuild:

                End If

            Catch ex As Exception

            End Try

        Next

    End Sub


    Private Sub ButtonDeleteVoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteVoucher.Click

        Dim strText1 As String = String.Empty
        Dim strText2 As String = String.Empty

        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                strText1 = "Delete Voucher '"
                strText2 = "' ?"
            Case "de", "de-DE"
                strText1 = "Beleg '"
                strText2 = "' löschen?"
            Case Else
                strText1 = "Delete Voucher '"
                strText2 = "' ?"
        End Select

        Try

            ' The prompt appears when either column holds text and shows the column 1 value.
            If VoucherDataGridView.CurrentRow.Cells(1).Value.ToString <> "" Or VoucherDataGridView.CurrentRow.Cells(2).Value.ToString <> "" Then

                Select Case MessageBox.Show(strText1 & VoucherDataGridView.CurrentRow.Cells(1).Value & strText2, "AccountServer", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

                    Case DialogResult.OK

                        ' Confirming blanks both cells but keeps the row; the change is saved by a
                        ' later save.
                        VoucherDataGridView.CurrentRow.Cells(1).Value = ""
                        VoucherDataGridView.CurrentRow.Cells(2).Value = ""

                    Case DialogResult.Cancel
                        Exit Sub
                End Select

            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        ' The OK click saves, and Close then raises FormClosing, which saves again.
        OK_Button.PerformClick()
        Me.Close()
    End Sub
    Private Sub VoucherDataGridView_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VoucherDataGridView.Scroll
        If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
            e.NewValue = 0
        End If
    End Sub

End Class
