' Edits the memo of the journal row selected in FormTransactions, along with its category marker,
' which is held in cell 4 of that row. On load the title is localised and the marker is turned
' into three category checkboxes, and the click handlers keep at most one of them checked. On OK,
' the last grid row gets the text and category as pending values in FormTransactions fields, while
' any other row gets the memo written into cell 12 and its marker rebuilt. Auditor mode, checked
' on each activation, disables the memo box, the category boxes, OK and Delete.
Imports Microsoft.Office.Interop

Public Class DialogMemoTransaction

    Private Sub DialogMemoTransaction_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Checked on each activation rather than once at load; False leaves the controls as they
        ' are.
        Select Case FORM_MAIN.AuditorMode
            Case False
            Case True
                SetAuditorMode()
        End Select

    End Sub

    Private Sub DialogMemoTrans_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The id text is converted implicitly to Integer, so it must hold a whole number.
        Dim TrId As Integer = FormTransactions.JournalDataIDTextBox.Text
        Dim CultureString As String = FORM_MAIN.CurrentLanguage

        ' Only English and German titles exist, and any other culture falls back to English.
        Select Case CultureString
            Case "en", "en-US"
                Me.Text = "Memo attached to transaction " & TrId
            Case "de", "de-DE"
                Me.Text = "Memo zu Buchung Nr. " & TrId
            Case Else
                Me.Text = "Memo attached to transaction " & TrId
        End Select

        ' Marker to checkboxes: "O" is General, "+|" Receivable, "|-" Payable, and "M" is a plain
        ' memo with none checked; any other value leaves the boxes untouched.
        Dim MemoValue As String = FormTransactions.JournalTableDataGridView.CurrentRow.Cells(4).Value.ToString

        ' memo child
        Select Case MemoValue

            Case "M"

                CheckBoxReceivable.Checked = False
                CheckBoxPayable.Checked = False
                CheckBoxGeneral.Checked = False

            Case "O"

                CheckBoxReceivable.Checked = False
                CheckBoxPayable.Checked = False
                CheckBoxGeneral.Checked = True

            Case "+|"

                CheckBoxReceivable.Checked = True
                CheckBoxPayable.Checked = False
                CheckBoxGeneral.Checked = False

            Case "|-"

                CheckBoxReceivable.Checked = False
                CheckBoxPayable.Checked = True
                CheckBoxGeneral.Checked = False

            ' "X" locks the category: all boxes are cleared and disabled, and OK leaves an "X"
            ' marker unchanged on a row other than the last.
            Case "X"

                CheckBoxGeneral.Checked = False
                CheckBoxReceivable.Checked = False
                CheckBoxPayable.Checked = False

                CheckBoxGeneral.Enabled = False
                CheckBoxReceivable.Enabled = False
                CheckBoxPayable.Enabled = False

        End Select

        ' Set focus on Text
        RichTextBoxMemoTrans.Focus()
        ' Reuses the save icon of the chart definition dialog's navigator.
        Me.OK_Button.Image = DialogChartDefinition.TableChartAccountsBindingNavigatorSaveItem.Image

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Position is zero-based, so adding one lets it be compared with RowCount: with 5 rows,
        ' Position 4 gives 5 and takes the pending branch.
        Dim CurrentRow As Integer = FormTransactions.JournalTableBindingSource.Position + 1

        If CurrentRow = FormTransactions.JournalTableDataGridView.RowCount Then

            FormTransactions.MemoTextToPost = RichTextBoxMemoTrans.Text

            ' If no box is checked, the three flags keep their earlier values.
            If CheckBoxGeneral.Checked = True Then
                FormTransactions.CheckBoxGeneralChecked = True
                FormTransactions.CheckBoxReceivableChecked = False
                FormTransactions.CheckBoxPayableChecked = False
            ElseIf CheckBoxReceivable.Checked = True Then
                FormTransactions.CheckBoxGeneralChecked = False
                FormTransactions.CheckBoxReceivableChecked = True
                FormTransactions.CheckBoxPayableChecked = False
            ElseIf CheckBoxPayable.Checked = True Then
                FormTransactions.CheckBoxGeneralChecked = False
                FormTransactions.CheckBoxReceivableChecked = False
                FormTransactions.CheckBoxPayableChecked = True
            Else : End If

        Else
            FormTransactions.MemoTextToPost = String.Empty

            ' Cell 12 takes the text as it is, empty text included.
            FormTransactions.JournalTableDataGridView.CurrentRow.Cells(12).Value = RichTextBoxMemoTrans.Text

            ' Unless it is the locking marker, the marker is first set from the text, then a checked
            ' category overrides it, even when the text is empty (empty text with Payable gives "|-").
            If FormTransactions.JournalTableDataGridView.CurrentRow.Cells(4).Value.ToString = "X" Then
            ElseIf Not RichTextBoxMemoTrans.Text = String.Empty Then

                FormTransactions.JournalTableDataGridView.CurrentRow.Cells(4).Value = "M"

            Else

                FormTransactions.JournalTableDataGridView.CurrentRow.Cells(4).Value = String.Empty

            End If

            ' Applied in this order, a later checked box would win, but the click handlers leave
            ' at most one checked.
            If CheckBoxGeneral.Checked = True Then
                FormTransactions.JournalTableDataGridView.CurrentRow.Cells(4).Value = "O"
            End If
            If CheckBoxReceivable.Checked = True Then
                FormTransactions.JournalTableDataGridView.CurrentRow.Cells(4).Value = "+|"
            End If
            If CheckBoxPayable.Checked = True Then
                FormTransactions.JournalTableDataGridView.CurrentRow.Cells(4).Value = "|-"
            End If

        End If

        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click

        ' Clearing the FormTransactions flags takes effect at once, even if the dialog is then
        ' cancelled; the grid cells change only through OK.
        Me.CheckBoxGeneral.Checked = False
        Me.CheckBoxReceivable.Checked = False
        Me.CheckBoxPayable.Checked = False

        FormTransactions.CheckBoxGeneralChecked = False
        FormTransactions.CheckBoxReceivableChecked = False
        FormTransactions.CheckBoxPayableChecked = False

        Me.RichTextBoxMemoTrans.Text = ""
        Me.RichTextBoxMemoTrans.Focus()

    End Sub

    ''' <summary>
    ''' The clicked box toggles itself, and clearing the other two makes the categories exclusive;
    ''' unchecking it leaves none checked.
    ''' </summary>
    Private Sub CheckBoxGeneral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxGeneral.Click
        Me.CheckBoxReceivable.Checked = False
        Me.CheckBoxPayable.Checked = False
    End Sub

    Private Sub CheckBoxReceivable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxReceivable.Click
        Me.CheckBoxGeneral.Checked = False
        Me.CheckBoxPayable.Checked = False
    End Sub

    Private Sub CheckBoxPayable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxPayable.Click
        Me.CheckBoxGeneral.Checked = False
        Me.CheckBoxReceivable.Checked = False
    End Sub

    ' Disables controls in AuditorMode
    Private Sub SetAuditorMode()
        ' Cancel stays enabled, so the dialog can still be closed.
        Me.RichTextBoxMemoTrans.Enabled = False
        Me.CheckBoxReceivable.Enabled = False
        Me.CheckBoxPayable.Enabled = False
        Me.CheckBoxGeneral.Enabled = False
        Me.OK_Button.Enabled = False
        Me.ButtonDelete.Enabled = False
    End Sub

End Class
