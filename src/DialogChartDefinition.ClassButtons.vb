' Serves the chart-of-accounts dialog. It checks the characters of a new account number, sends
' Enter on the radio buttons to the OK button, and passes radio-button clicks to two clearing
' helpers. ButtonUp and ButtonDown move an account by swapping cell values with the row next to
' it. They then ask ChartStructureIsOK whether the move is allowed, and if not they undo it by
' clicking the opposite button from code. The mblnUndoMove field is the state these two handlers
' share, and it keeps the undo click from running its own check. SetBackColorWhite clears row
' colours after each move, and CheckIfAllAccountsDefined warns about each required account class
' that has no detail account.
Partial Public Class DialogChartDefinition
    Inherits System.Windows.Forms.Form

    'Rückgängig-Verschiebung läuft
    Private mblnUndoMove As Boolean = False

#Region "EVENTS"

    ''' <summary>
    ''' Checks the account number one character at a time when the box is validated. A character
    ''' passes if it matches [A-Z], is one digit (# in Like matches a single digit), or is a literal
    ''' underscore, because Like gives _ no special meaning. Only the first bad character is
    ''' reported. Focus is brought back with Focus() and the bad character is selected.
    ''' </summary>
    Private Sub AccountNumberTextBox_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AccountNumberTextBox.Validating
        'Ungültige Zeichen?

        Dim strLength As Integer
        Dim varText As String
        Dim TextCount As Integer
        Dim blnAZ09 As Boolean

        varText = Me.AccountNumberTextBox.Text
        ' strLength is the last valid index, so for an empty text it is -1 and the loop body never
        ' runs: an empty number passes without any message.
        strLength = varText.Length - 1
        Dim lngStart As Integer
        lngStart = 0

        'Prüfen
        For TextCount = lngStart To strLength
            ' Chars returns a Char, and storing it in a String lets it be tested with the Like
            ' patterns below.
            Dim mychar As String = varText.Chars(TextCount)
            ' Or evaluates all three tests, and any one match is enough. Example: for "AB-1", A
            ' and B pass, then '-' at index 2 fails all three tests, so blnAZ09 is False.
            blnAZ09 = mychar Like "[A-Z]" Or mychar Like "#" Or mychar Like "_"
            If blnAZ09 = False Then
                'Ungültiges Zeichen
                Select Case FORM_MAIN.CurrentLanguage
                    ' "en"/"en-EN" and "de"/"de-DE" choose the message language, and any other
                    ' value of CurrentLanguage falls through to the English Case Else.
                    Case "en", "en-EN"
                        MessageBox.Show("Use only A-Z, 0-9, and _", "New Account Number", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case "de", "de-DE"
                        MessageBox.Show("Es können nur folgende Zeichen verwendet werden: A-Z, 0-9 und _", "Neue Kontonummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case Else 'en
                        MessageBox.Show("Use only A-Z, 0-9, and _", "New Account Number", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select
                ' For "AB-1", SelectionStart becomes 2 and SelectionLength 1, so only the '-' is
                ' highlighted when focus returns.
                AccountNumberTextBox.Focus()
                AccountNumberTextBox.SelectionStart = TextCount
                AccountNumberTextBox.SelectionLength = 1
                ' Exit For stops at the first invalid character, so the user sees one message per
                ' validation even when several characters are wrong.
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Enter moves focus to ButtonAccountOK rather than changing the selection. The same KeyDown
    ''' handler is repeated for SA2, SA1, AA, AP, AR, CA, EA, EQA, IA, LA and RA.
    ''' </summary>
    Private Sub RadioButtonDA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButtonDA.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonAccountOK.Focus()
        End If
    End Sub

    Private Sub RadioButtonSA2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButtonSA2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonAccountOK.Focus()
        End If
    End Sub

    Private Sub RadioButtonSA1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButtonSA1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonAccountOK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clicks on AA, AP, AR, EA, EQA, LA and RA call GroupBox1Unchecked, while PL, CA and IA call
    ''' GroupBoxAccClassUnchecked. A new button must be wired to the helper that matches its group.
    ''' </summary>
    Private Sub RadioButtonAA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAA.Click
        GroupBox1Unchecked()
    End Sub

    Private Sub RadioButtonAA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButtonAA.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonAccountOK.Focus()
        End If
    End Sub

    Private Sub RadioButtonAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAP.Click
        GroupBox1Unchecked()
    End Sub

    Private Sub RadioButtonAP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButtonAP.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonAccountOK.Focus()
        End If
    End Sub

    Private Sub RadioButtonAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAR.Click
        GroupBox1Unchecked()
    End Sub

    Private Sub RadioButtonAR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButtonAR.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonAccountOK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' PL goes to GroupBoxAccClassUnchecked, as CA and IA do, not to GroupBox1Unchecked.
    ''' </summary>
    Private Sub RadioButtonPL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPL.Click
        GroupBoxAccClassUnchecked()
    End Sub

    Private Sub RadioButtonCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonCA.Click
        GroupBoxAccClassUnchecked()
    End Sub

    Private Sub RadioButtonCA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButtonCA.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonAccountOK.Focus()
        End If
    End Sub

    Private Sub RadioButtonEA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonEA.Click
        GroupBox1Unchecked()
    End Sub

    Private Sub RadioButtonEA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButtonEA.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonAccountOK.Focus()
        End If
    End Sub

    Private Sub RadioButtonEQA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonEQA.Click
        GroupBox1Unchecked()
    End Sub

    Private Sub RadioButtonEQA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButtonEQA.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonAccountOK.Focus()
        End If
    End Sub

    Private Sub RadioButtonIA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonIA.Click
        GroupBoxAccClassUnchecked()
    End Sub

    Private Sub RadioButtonIA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButtonIA.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonAccountOK.Focus()
        End If
    End Sub

    Private Sub RadioButtonLA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonLA.Click
        GroupBox1Unchecked()
    End Sub

    Private Sub RadioButtonLA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButtonLA.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonAccountOK.Focus()
        End If
    End Sub

    Private Sub RadioButtonRA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonRA.Click
        GroupBox1Unchecked()
    End Sub

    Private Sub RadioButtonRA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButtonRA.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonAccountOK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected account up one row by swapping the values of columns 2 to 7 with the row
    ''' above, instead of moving DataGridViewRow objects. Columns 0 and 1 therefore stay where they
    ''' are. After the swap, ChartStructureIsOK decides whether the move stands. If it does not,
    ''' ButtonDown is clicked from code to swap the values back.
    ''' </summary>
    Private Sub ButtonUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUp.Click
        ' All reads happen before any write. So when the first row is selected (Position 0 gives
        ' myIndexNew -1), or when a Nothing cell value reaches ToString, the exception is thrown
        ' before the grid changes and the empty Catch swallows it. The early Return for an empty
        ' account number leaves the Sub without reaching SetBackColorWhite.
        Try
            'Kontenplan muss mindestens 1 Konto enthalten
            If Me.TableChartAccountsDataGridView.CurrentRow.Cells(3).Value.ToString = "" Then Return
            'Index des aktuellen Kontos
            Dim myIndexOld As Integer = Me.TableChartAccountsBindingSource.Position
            'Index des neuen Kontos (max. 0)
            Dim myIndexNew As Integer = myIndexOld - 1

            ' Each row's six values are cached as strings before anything is written, because
            ' writing the current row first would overwrite values the neighbour row still needs.
            Dim myAccName1, myAccName2, myAccID1, myAccID2, myAccNumber1, myAccNumber2 As String
            Dim myAccName1_1, myAccName2_1, myAccID1_1, myAccID2_1, myAccNumber1_1, myAccNumber2_1 As String
            myAccID1 = Me.TableChartAccountsDataGridView.CurrentRow.Cells(2).Value.ToString()
            myAccNumber1 = Me.TableChartAccountsDataGridView.CurrentRow.Cells(3).Value.ToString()
            myAccName1 = Me.TableChartAccountsDataGridView.CurrentRow.Cells(4).Value.ToString()
            myAccID1_1 = Me.TableChartAccountsDataGridView.CurrentRow.Cells(5).Value.ToString()
            myAccNumber1_1 = Me.TableChartAccountsDataGridView.CurrentRow.Cells(6).Value.ToString()
            myAccName1_1 = Me.TableChartAccountsDataGridView.CurrentRow.Cells(7).Value.ToString()
            ' The neighbour row is looked up by grid index, while myIndexOld comes from the
            ' BindingSource position, so the swap relies on the grid showing the source rows in
            ' the same order.
            myAccID2 = Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(2).Value.ToString()
            myAccNumber2 = Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(3).Value.ToString()
            myAccName2 = Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(4).Value.ToString()
            myAccID2_1 = Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(5).Value.ToString()
            myAccNumber2_1 = Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(6).Value.ToString()
            myAccName2_1 = Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(7).Value.ToString()

            'Werte tauschen

            'Untere Reihe nach oben
            Me.TableChartAccountsDataGridView.CurrentRow.Cells(2).Value = myAccID2
            Me.TableChartAccountsDataGridView.CurrentRow.Cells(3).Value = myAccNumber2
            Me.TableChartAccountsDataGridView.CurrentRow.Cells(4).Value = myAccName2
            Me.TableChartAccountsDataGridView.CurrentRow.Cells(5).Value = myAccID2_1
            Me.TableChartAccountsDataGridView.CurrentRow.Cells(6).Value = myAccNumber2_1
            Me.TableChartAccountsDataGridView.CurrentRow.Cells(7).Value = myAccName2_1

            'Obere Reihe nach unten
            Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(2).Value = myAccID1
            Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(3).Value = myAccNumber1
            Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(4).Value = myAccName1
            Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(5).Value = myAccID1_1
            Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(6).Value = myAccNumber1_1
            Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(7).Value = myAccName1_1

            ' Position moves to the new index before the check, so the selection follows the
            ' account. This also lets the undo work: ButtonDown computes Position + 1, which is
            ' the original row. Example: an account at 5 moves to 4, and an undo swaps rows 4 and
            ' 5 again and sets Position back to 5.
            Me.TableChartAccountsBindingSource.Position = myIndexNew
            'Alles einrücken
            FormatPaddingLeft()

            'Kontenklassen geändert?
            Dim blnReturn As Boolean = mblnUndoMove OrElse ChartStructureIsOK()
            ' The move is undone by clicking ButtonDown from code. PerformClick raises Click only
            ' while the button is enabled and visible. The nested click skips its own
            ' ChartStructureIsOK check and runs SetBackColorWhite.
            If blnReturn = False Then
                ' The flag must be set before PerformClick. The nested ButtonDown handler reads it
                ' through OrElse, skips ChartStructureIsOK, and so cannot start a second undo.
                mblnUndoMove = True
                Me.ButtonDown.PerformClick()
                ' The flag is reset after the nested click returns, so the user's next click is
                ' checked again. The nested handler has its own Catch, so an exception there
                ' cannot skip this reset.
                mblnUndoMove = False
                'Kontoklasse wurde geändert
                Select Case FORM_MAIN.CurrentLanguage
                    ' The message appears only after the values have already been swapped back, so
                    ' the grid shows the original order while the box is open.
                    Case "en", "en-EN"
                        MessageBox.Show("Account must stay in the same account class!", "Account Class", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case "de", "de-DE"
                        MessageBox.Show("Das Konto kann nicht in eine andere Kontenklasse verschoben werden!", "Kontenklasse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case Else 'en
                        MessageBox.Show("Account must stay in the same account class!", "Account Class", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select
            ElseIf blnReturn = True Then
                'Alles ok

            End If

        Catch ex As Exception

        End Try
        'Farbe entfernen
        SetBackColorWhite()
    End Sub

    ''' <summary>
    ''' Mirrors ButtonUp_Click with myIndexNew = Position + 1: it swaps columns 2 to 7 with the row
    ''' below, checks the structure, and undoes the move through ButtonUp if the check fails.
    ''' Example: an account at 2 moves to 3, and a failed check swaps it back to 2.
    ''' </summary>
    Private Sub ButtonDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDown.Click
        ' If no row exists at myIndexNew, Rows throws during the reads, before any cell is
        ' written, and the empty Catch ends the block with the grid unchanged. SetBackColorWhite
        ' still runs after the Catch.
        Try
            'Kontenplan muss mindestens 1 Konto enthalten
            If Me.TableChartAccountsDataGridView.CurrentRow.Cells(3).Value.ToString = "" Then Return

            'Index des aktuellen Kontos
            Dim myIndexOld As Integer = Me.TableChartAccountsBindingSource.Position

            'Index des neuen Kontos
            Dim myIndexNew As Integer = myIndexOld + 1

            Dim myAccName1, myAccName2, myAccID1, myAccID2, myAccNumber1, myAccNumber2 As String
            Dim myAccName1_1, myAccName2_1, myAccID1_1, myAccID2_1, myAccNumber1_1, myAccNumber2_1 As String
            ' Both rows are read in full before the first assignment below, for the same reason as
            ' in ButtonUp_Click.
            myAccID1 = Me.TableChartAccountsDataGridView.CurrentRow.Cells(2).Value.ToString()
            myAccNumber1 = Me.TableChartAccountsDataGridView.CurrentRow.Cells(3).Value.ToString()
            myAccName1 = Me.TableChartAccountsDataGridView.CurrentRow.Cells(4).Value.ToString()
            myAccID1_1 = Me.TableChartAccountsDataGridView.CurrentRow.Cells(5).Value.ToString()
            myAccNumber1_1 = Me.TableChartAccountsDataGridView.CurrentRow.Cells(6).Value.ToString()
            myAccName1_1 = Me.TableChartAccountsDataGridView.CurrentRow.Cells(7).Value.ToString()
            myAccID2 = Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(2).Value.ToString()
            myAccNumber2 = Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(3).Value.ToString()
            myAccName2 = Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(4).Value.ToString()
            myAccID2_1 = Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(5).Value.ToString()
            myAccNumber2_1 = Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(6).Value.ToString()
            myAccName2_1 = Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(7).Value.ToString()

            'Werte tauschen

            'Untere Reihe nach oben
            Me.TableChartAccountsDataGridView.CurrentRow.Cells(2).Value = myAccID2
            Me.TableChartAccountsDataGridView.CurrentRow.Cells(3).Value = myAccNumber2
            Me.TableChartAccountsDataGridView.CurrentRow.Cells(4).Value = myAccName2
            Me.TableChartAccountsDataGridView.CurrentRow.Cells(5).Value = myAccID2_1
            Me.TableChartAccountsDataGridView.CurrentRow.Cells(6).Value = myAccNumber2_1
            Me.TableChartAccountsDataGridView.CurrentRow.Cells(7).Value = myAccName2_1

            'Obere Reihe nach unten
            Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(2).Value = myAccID1
            Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(3).Value = myAccNumber1
            Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(4).Value = myAccName1
            Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(5).Value = myAccID1_1
            Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(6).Value = myAccNumber1_1
            Me.TableChartAccountsDataGridView.Rows(myIndexNew).Cells(7).Value = myAccName1_1

            ' Moving Position first lets the ButtonUp undo compute Position - 1 and land on the
            ' account's original row.
            Me.TableChartAccountsBindingSource.Position = myIndexNew
            'Alle um eine Stufe vorrücken
            FormatPaddingLeft()

            'Kontenklassen geändert?
            Dim blnReturn As Boolean = mblnUndoMove OrElse ChartStructureIsOK()
            ' False can only come from a user click, because during an undo mblnUndoMove makes
            ' blnReturn True without calling ChartStructureIsOK.
            If blnReturn = False Then
                ' The undo goes through ButtonUp, which skips its own check while mblnUndoMove
                ' is set, so it does not click ButtonDown again.
                mblnUndoMove = True
                Me.ButtonUp.PerformClick()
                ' Cleared again, so later clicks on either button run the structure check.
                mblnUndoMove = False
                ' The text is the same as in ButtonUp_Click, so both directions report a blocked
                ' move the same way.
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-EN"
                        MessageBox.Show("Account must stay in the same account class!", "Account Class", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case "de", "de-DE"
                        MessageBox.Show("Das Konto kann nicht in eine andere Kontenklasse verschoben werden!", "Kontenklasse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case Else 'en
                        MessageBox.Show("Account must stay in the same account class!", "Account Class", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select
            ElseIf blnReturn = True Then
                'Alles ok

            End If

        Catch ex As Exception

        End Try
        ' Runs after every finished or failed swap; only the early Return skips it. During an undo
        ' it runs twice: once at the end of the nested handler and once here.
        SetBackColorWhite()
    End Sub

#End Region

#Region "BACKGROUND COLOR"

    ''' <summary>
    ''' Clears the row colours so that CellFormatting colours every row by its current level again.
    ''' </summary>
    Private Sub SetBackColorWhite()
        ' Every row in the grid is reset, not just the two rows that were swapped.
        For Each r As DataGridViewRow In TableChartAccountsDataGridView.Rows
            ' Columns 2 through 6 inclusive are reset to white. Columns 0, 1 and 7 keep whatever
            ' style they already have.
            For i As Integer = 2 To 6
                r.Cells(i).Style.BackColor = Color.White
            Next
        Next
        ' Invalidate asks for a repaint of the whole grid, so the reset colours show even in rows
        ' that nothing else would redraw.
        TableChartAccountsDataGridView.Invalidate()
    End Sub

    ''' <summary>
    ''' Checks that each required account class has at least one row whose column 4 equals
    ''' CONTROL_LEVEL3_OR_DETAILLEVEL. The class IDs 1, 2, 3, 4, 5, 70, 80 and 90 are tested in that
    ''' order. Each missing class shows its own warning, calls FORM_MAIN.ChartError(1) and puts the
    ''' warning image on ButtonCheckStructure, so an empty grid produces eight message boxes in a
    ''' row.
    ''' </summary>
    Private Sub CheckIfAllAccountsDefined()
        'Konten fehlen?
        'Alle Kontenklassen testen

        Dim myString1, myString2, myString3, myString4, myString5, myString6, myString7, myString8, myString9 As String
        ' Every branch of the Select below sets all nine strings, so these empty values are never
        ' shown. myString2 is the caption of every warning.
        myString1 = String.Empty
        myString2 = String.Empty
        myString3 = String.Empty
        myString4 = String.Empty
        myString5 = String.Empty
        myString6 = String.Empty
        myString7 = String.Empty
        myString8 = String.Empty
        myString9 = String.Empty

        ' Same language rule as the other messages: anything other than the listed codes gets
        ' English.
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"

                myString1 = "No Asset Account defined!"
                myString2 = "Error in Structure!"
                myString3 = "No Liability Account defined!"
                myString4 = "No Equity Account defined!"
                myString5 = "No Revenue Account defined!"
                myString6 = "No Expense Account defined!"
                myString7 = "No Opening Balance Sheet Account defined!"
                myString8 = "No Profit-Loss Account defined!"
                myString9 = "No Interim Account defined!"

            Case "de", "de-DE"

                myString1 = "Es wurde kein Aktivkonto definiert!"
                myString2 = "Fehler in Kontenplanstruktur!"
                myString3 = "Es wurde kein Passivkonto (Fremdkapital) definiert!"
                myString4 = "Es wurde kein Eigenkapitalkonto definiert!"
                myString5 = "Es wurde kein Ertragskonto definiert!"
                myString6 = "Es wurde kein Aufwandskonto definiert!"
                myString7 = "Es wurde kein Eröffnungsbilanzkonto (EBK) definiert!"
                myString8 = "Es wurde kein Gewinn+Verlust-Konto definiert!"
                myString9 = "Es wurde kein Sammelkonto definiert!"


            Case Else 'en
                myString1 = "No Asset Account defined!"
                myString2 = "Error in Structure!"
                myString3 = "No Liability Account defined!"
                myString4 = "No Equity Account defined!"
                myString5 = "No Revenue Account defined!"
                myString6 = "No Expense Account defined!"
                myString7 = "No Opening Balance Sheet Account defined!"
                myString8 = "No Profit-Loss Account defined!"
                myString9 = "No Interim Account defined!"
        End Select

        ' One flag per required class. Each starts False and becomes True only when a matching row
        ' is found.
        Dim blnCheck1, blnCheck2, blnCheck3, blnCheck4, blnCheck5, blnCheck6, blnCheck7 As Boolean
        Dim blnCheck8 As Boolean
        blnCheck1 = False
        blnCheck2 = False
        blnCheck3 = False
        blnCheck4 = False
        blnCheck5 = False
        blnCheck6 = False
        blnCheck7 = False
        blnCheck8 = False


        'Aktivkonto vorhanden?
        For Each myRow As DataGridViewRow In Me.TableChartAccountsDataGridView.Rows
            ' And evaluates both sides on every row, so a Nothing in AccountClassID or column 4
            ' throws out of this Sub, which has no Catch. The class ID is compared as text, so a
            ' value of "01" would not match "1".
            If myRow.Cells("AccountClassID").Value.ToString = "1" And myRow.Cells(4).Value.ToString = CONTROL_LEVEL3_OR_DETAILLEVEL Then
                blnCheck1 = True
                Exit For
            Else
                ' The Else sets the flag back to False on each row that does not match. Because
                ' the loop exits on the first match, the flag ends True only when some row
                ' matched.
                blnCheck1 = False
            End If
        Next
        ' A missing class does not stop the method, so the later checks still run and each further
        ' missing class adds its own message box.
        If blnCheck1 = False Then
            '"Es wurde kein Aktivkonto definiert!"
            MessageBox.Show(myString1, myString2, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'Error An
            FORM_MAIN.ChartError(1)
            ' This method only ever sets the warning image and never resets it, even when every
            ' class is found.
            ButtonCheckStructure.Image = My.Resources.warning16x16x32
        End If

        'Fremdkapitalkonto vorhanden?
        For Each myRow As DataGridViewRow In Me.TableChartAccountsDataGridView.Rows
            If myRow.Cells("AccountClassID").Value.ToString = "2" And myRow.Cells(4).Value.ToString = CONTROL_LEVEL3_OR_DETAILLEVEL Then
                blnCheck2 = True
                Exit For
            Else
                blnCheck2 = False
            End If
        Next
        If blnCheck2 = False Then
            '"Es wurde kein Passivkonto (Fremdkapital) definiert!"
            MessageBox.Show(myString3, myString2, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'Error An
            FORM_MAIN.ChartError(1)
            ButtonCheckStructure.Image = My.Resources.warning16x16x32
        End If

        'Eigenkapitalkonto vorhanden?
        For Each myRow As DataGridViewRow In Me.TableChartAccountsDataGridView.Rows
            If myRow.Cells("AccountClassID").Value.ToString = "3" And myRow.Cells(4).Value.ToString = CONTROL_LEVEL3_OR_DETAILLEVEL Then
                blnCheck3 = True
                Exit For
            Else
                blnCheck3 = False
            End If
        Next
        If blnCheck3 = False Then
            '"Es wurde kein Eigenkapitalkonto definiert!"
            MessageBox.Show(myString4, myString2, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'Error An
            FORM_MAIN.ChartError(1)
            ButtonCheckStructure.Image = My.Resources.warning16x16x32
        End If

        'Ertragskonto vorhanden?
        For Each myRow As DataGridViewRow In Me.TableChartAccountsDataGridView.Rows
            If myRow.Cells("AccountClassID").Value.ToString = "4" And myRow.Cells(4).Value.ToString = CONTROL_LEVEL3_OR_DETAILLEVEL Then
                blnCheck4 = True
                Exit For
            Else
                blnCheck4 = False
            End If
        Next
        If blnCheck4 = False Then
            '"Es wurde kein Ertragskonto definiert!"
            MessageBox.Show(myString5, myString2, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'Error An
            FORM_MAIN.ChartError(1)
            ButtonCheckStructure.Image = My.Resources.warning16x16x32
        End If

        'Aufwandskonto vorhanden?
        For Each myRow As DataGridViewRow In Me.TableChartAccountsDataGridView.Rows
            If myRow.Cells("AccountClassID").Value.ToString = "5" And myRow.Cells(4).Value.ToString = CONTROL_LEVEL3_OR_DETAILLEVEL Then
                blnCheck5 = True
                Exit For
            Else
                blnCheck5 = False
            End If
        Next
        If blnCheck5 = False Then
            '"Es wurde kein Aufwandskonto definiert!"
            MessageBox.Show(myString6, myString2, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'Error An
            FORM_MAIN.ChartError(1)
            ButtonCheckStructure.Image = My.Resources.warning16x16x32
        End If


        'EBK-Konto vorhanden?
        For Each myRow As DataGridViewRow In Me.TableChartAccountsDataGridView.Rows
            ' IDs 70, 80 and 90 come after the five numbered classes and use the same row test and
            ' the same text comparison.
            If myRow.Cells("AccountClassID").Value.ToString = "70" And myRow.Cells(4).Value.ToString = CONTROL_LEVEL3_OR_DETAILLEVEL Then
                blnCheck6 = True
                Exit For
            Else
                blnCheck6 = False
            End If
        Next
        If blnCheck6 = False Then
            '"Es wurde kein Eröffnungsbilanzkonto (EBK) definiert!"
            MessageBox.Show(myString7, myString2, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'Error An
            FORM_MAIN.ChartError(1)
            ButtonCheckStructure.Image = My.Resources.warning16x16x32
        End If

        'GUV-Konto vorhanden?
        For Each myRow As DataGridViewRow In Me.TableChartAccountsDataGridView.Rows
            If myRow.Cells("AccountClassID").Value.ToString = "80" And myRow.Cells(4).Value.ToString = CONTROL_LEVEL3_OR_DETAILLEVEL Then
                blnCheck7 = True
                Exit For
            Else
                blnCheck7 = False
            End If
        Next
        If blnCheck7 = False Then
            '"Es wurde kein Gewinn+Verlust-Konto definiert!"
            MessageBox.Show(myString8, myString2, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'Error An
            FORM_MAIN.ChartError(1)
            ButtonCheckStructure.Image = My.Resources.warning16x16x32
        End If

        'Sammelkonto vorhanden?
        For Each myRow As DataGridViewRow In Me.TableChartAccountsDataGridView.Rows
            If myRow.Cells("AccountClassID").Value.ToString = "90" And myRow.Cells(4).Value.ToString = CONTROL_LEVEL3_OR_DETAILLEVEL Then
                blnCheck8 = True
                Exit For
            Else
                blnCheck8 = False
            End If
        Next
        ' The last check. The order of these eight blocks is the order in which the user sees the
        ' warning boxes.
        If blnCheck8 = False Then
            '"Es wurde kein Sammelkonto definiert!"
            MessageBox.Show(myString9, myString2, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'Error An
            FORM_MAIN.ChartError(1)
            ButtonCheckStructure.Image = My.Resources.warning16x16x32
        End If
    End Sub

#End Region

End Class
