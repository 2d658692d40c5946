''' <summary>
''' A dialog that lists cost centers in a grid, loaded through a table adapter whose connection
''' string comes from Module1_DBInfo when the dialog loads. Clicking a data row or pressing Enter
''' copies the current row's number, name and status into FormTransactions and DialogSelectCCToView,
''' then closes the dialog. The navigator's save button writes grid edits back through the
''' TableAdapterManager. The form handles mouse-wheel scrolling itself, using a flag that the grid's
''' MouseEnter and MouseLeave events set and clear.
''' </summary>
Public Class DialogSelectCostCenter

    Private strConnPW As String = CStr(Module1_DBInfo.strConnPW())
    Private DGVMouseEntered As Boolean = False

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub CostCentersBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CostCentersBindingNavigatorSaveItem.Click
        ' The order matters: Validate commits the pending cell edit, EndEdit pushes it into the
        ' DataSet, and only then can UpdateAll see the change.
        Me.Validate()
        Me.CostCentersBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.DataSetCostCenters)
    End Sub

    Private Sub DialogSelectCostCenter_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub DialogSelectCostCenter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strConnPW = CStr(Module1_DBInfo.strConnPW())
        ' Both connections are set because UpdateAll uses the manager's own connection, not the
        ' one used to fill the grid.
        Me.CostCentersTableAdapter.Connection.ConnectionString = strConnPW
        Me.TableAdapterManager.Connection.ConnectionString = strConnPW

        ' Clearing the selection means no row looks chosen until the user picks one.
        Me.CostCentersDataGridView.ClearSelection()
        Me.CostCentersDataGridView.Focus()
    End Sub

#Region "Selecting Path"

    Private Sub CostCentersDataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CostCentersDataGridView.CellClick
        ' A RowIndex of -1 means the header was clicked, so there is no row to select.
        If e.RowIndex < 0 Then Exit Sub
        SelectCostCenter()
    End Sub
    Private Sub CostCentersDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CostCentersDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectCostCenter()
        End If
    End Sub
    Private Sub SelectCostCenter()
        Dim CCNumber As String = String.Empty
        Dim CCName As String = String.Empty
        Dim CCStatus As String = String.Empty
        Try
            ' A Nothing cell, such as one on the new-row placeholder, makes ToString throw. The
            ' exception is swallowed, and any value not yet read stays empty.
            CCNumber = Me.CostCentersDataGridView.CurrentRow.Cells(0).Value.ToString
            CCName = Me.CostCentersDataGridView.CurrentRow.Cells(1).Value.ToString
            CCStatus = Me.CostCentersDataGridView.CurrentRow.Cells(4).Value.ToString
        Catch ex As Exception
        End Try
        ' Each target form is updated in its own Try, so a failure on one still lets the other be
        ' set.
        Try 'set the CC in the transactions form
            FormTransactions.CostCenterComboBox.Text = CCNumber
        Catch ex As Exception
        End Try
        Try 'set the CC in the view transactions dialog
            DialogSelectCCToView.TextBoxCCNumber.Text = CCNumber
            DialogSelectCCToView.LabelCCName.Text = CCName
            DialogSelectCCToView.LabelStatus.Text = "Status: " & CCStatus
            ' This overrides the "Status: " text set just above.
            If CCNumber = String.Empty Then 'User selected a blank row. Reset labels.
                DialogSelectCCToView.LabelEntirePeriod.Text = String.Empty
                DialogSelectCCToView.LabelStatus.Text = String.Empty
            End If
        Catch ex As Exception
        End Try
        Me.Close()
    End Sub
    Private Sub CostCentersDataGridView_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CostCentersDataGridView.MouseEnter
        Me.DGVMouseEntered = True
    End Sub
    Private Sub CostCentersDataGridView_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CostCentersDataGridView.MouseLeave
        Me.DGVMouseEntered = False
    End Sub
    Private Sub DialogSelectCostCenter_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        Try
            ' The wheel only scrolls while the pointer is over the grid.
            If Me.DGVMouseEntered = True Then
                If e.Delta > 0 Then 'Up
                    Try
                        ' Going below zero throws. For example, an index of 2 minus 3 gives -1, so
                        ' the catch pins the index to 0.
                        Me.CostCentersDataGridView.FirstDisplayedScrollingRowIndex -= 3
                    Catch ex As Exception
                        Me.CostCentersDataGridView.FirstDisplayedScrollingRowIndex = 0
                    End Try
                End If
                If e.Delta < 0 Then 'Down
                    Try
                        ' An index past the last row throws and is ignored, so the view stays
                        ' where it is.
                        Me.CostCentersDataGridView.FirstDisplayedScrollingRowIndex += 3
                    Catch ex As Exception

                    End Try
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
