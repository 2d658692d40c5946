' Handles voucher entry on the transactions form: the voucher prefix combo box, the numeric
' voucher box, foreign currency amount conversion, cost center validation and loading of lookup
' tables through OLE DB adapters. When the prefix is validated, or gets focus at the last grid
' row, ShowDefaultVoucher asks GetJournalMaxVoucher for the highest number stored in JournalTable
' and GetBatchMaxVoucher for the highest number in the grid rows. It shows both and may prefill
' the next number. Key and focus handlers move the cursor between ButtonEnter, the prefix combo
' box and the number box. OleDbConnection1 and OleDbCommand1 are shared, and each query closes the
' connection in a Finally block.
Imports System.Data.OleDb
Imports System.Globalization


Partial Public Class FormTransactions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connection string passed to every data adapter below. It must stay above them, because
    ''' instance field initializers run in declaration order and moving it below would give the
    ''' adapters an unset string.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW()
    Dim intCountDown As Integer = 0
    Dim RowIDMin As Integer = 0 'smallest Row ID Number
    Dim RowIDMax As Integer = 0 'largest Row ID Number
    Dim RowIDCurrent As Integer = 0 'current Row ID Number
    Dim SQLCreateAccTemp As String = String.Empty
    Dim SQLInsertDataTemp As String = String.Empty
    Dim SQLDropTable As String = String.Empty
    Dim SQLCreateAccClear As String = String.Empty
    Dim SQLDropAccTemp As String = String.Empty
    Dim AllowNewRow As Boolean = False ' for AddNewRow at paint_event
    ''' <summary>
    ''' Read by ButtonEnter_LostFocus: when True, leaving ButtonEnter sends focus back to the first
    ''' field of the next entry.
    ''' </summary>
    Dim AllowMoveToStartEntry As Boolean = True
    Dim User As String = My.User.Name.ToUpper ' User
    Dim strViewAccFromDate As String = ""
    Dim strViewAccToDate As String = ""
    Public FCDebitLabel As String = "" 'Label with Information about Debit Entry
    Public FCCreditLabel As String = "" 'Label with Information about Credit Entry
    Dim Debit As String = String.Empty
    Dim Credit As String = String.Empty
    Dim VoucherText As String = String.Empty
    ''' <summary>
    ''' Holds either a bare number such as "42" (no prefix) or a prefix and number such as "AB 42",
    ''' as returned by GetJournalMaxVoucher; ShowDefaultVoucher parses it according to which form it
    ''' expects.
    ''' </summary>
    Dim strJournalMaxVoucher As String = String.Empty
    Dim strBatchMaxVoucher As String = String.Empty
    Dim intJournalMaxVoucher As Integer = 0
    Dim intBatchMaxVoucher As Integer = 0
    Dim intHighestVoucherNumber As Integer = 0
    ''' <summary>
    ''' Read by DebitDrawFCLine and CreditDrawFCLine on each Paint; while False, that line is not
    ''' drawn.
    ''' </summary>
    Private DebitLineOn As Boolean = False
    Private CreditLineOn As Boolean = False


    'Load Chart of Accounts-Table---------------------------------------------------
    Public dsChartAccounts As New DataSetChartAccounts
    Public dtChartAccounts As DataTable = dsChartAccounts.TableChartAccounts
    ''' <summary>
    ''' Rows with an empty AccountNumber are excluded; the table is filled only when
    ''' LoadDataSetChart runs, not at construction.
    ''' </summary>
    Public daChartAccounts As New OleDbDataAdapter("SELECT * FROM TableChartAccounts WHERE AccountNumber <>''", strConnPW)

    'Load Cost Centers--------------------------------------------------------------
    Dim dsCostCenters As New DataSetCostCenters
    Dim dtCostCenters As DataTable = dsCostCenters.CostCenters
    ''' <summary>
    ''' Only open cost centers are loaded: rows with an empty number and rows whose status is the
    ''' English or German closed word are excluded.
    ''' </summary>
    Dim daCostCenters As New OleDbDataAdapter("SELECT * FROM CostCenters WHERE CCNumber <> '' AND Status <> 'Closed' AND Status <> 'Geschlossen'", strConnPW)

    'Load Foreign Curreny Definition-Table------------------------------------------
    Dim dsForeignCurrencies As New DataSetForeignCurrencies
    Dim dtForCurDefinition As DataTable = dsForeignCurrencies.ForCurDefinition
    Dim daForCurDefinition As New OleDbDataAdapter("SELECT * FROM ForCurDefinition WHERE FCSymbol <>'' ", strConnPW)

    'Load Foreign Curreny Accounts-Table-------------------------------------------
    Dim dtForCurAccounts As DataTable = dsForeignCurrencies.ForCurAccounts
    Dim daForCurAccounts As New OleDbDataAdapter("SELECT * FROM ForCurAccounts WHERE FCSymbol <>'' ", strConnPW)

    'Load System Info-Table------------------------------------------
    Dim dsSystemInfo As New DataSetSystemInfo
    Dim dtSystemInfo As DataTable = dsSystemInfo.SystemInfo
    Dim daSystemInfo As New OleDbDataAdapter("SELECT * FROM SystemInfo", strConnPW)


    ''' <summary>
    ''' Finds the last voucher in the journal and in the current batch for the prefix in
    ''' VoucherComboBox, shows both in LabelVoucherDefault, and prefills VoucherTextBox when
    ''' auto-increment or keep-last is on. A failure in either lookup leaves that string empty
    ''' instead of stopping the method.
    ''' </summary>
    Private Sub ShowDefaultVoucher()

        'Display last Voucher Default Values==================================================================================================
        Dim blnA As Boolean = True

        'Get Text and Number Lenght of current Voucher in VoucherComboBox----------------------------------------------------------------------------
        Try
            VoucherText = VoucherComboBox.Text
            NumberLenght = VoucherComboBox.Text.Length
        Catch ex As Exception
            VoucherText = String.Empty
        End Try

        ' 1-based start of the number inside a stored voucher, skipping the prefix and one space.
        ' Example: prefix "AB" gives 2 + 2 = 4, and Mid("AB 15", 4) is "15".
        FullLenght = NumberLenght + 2
        '--------------------------------------------------------------------------------------------------------------------------------------------

        'Get Max Voucher------------------------------------------------------------------------------------------------------------------------------------
        Try
            ' A Nothing result compares equal to String.Empty with VB's = operator, so the later
            ' empty checks also cover a lookup that returned Nothing.
            strJournalMaxVoucher = GetJournalMaxVoucher(VoucherText, FullLenght)

        Catch ex As Exception
            strJournalMaxVoucher = String.Empty
        End Try


        'Get Max Voucher of Current Batch---------------------------------------------------------------------------------------------------------------
        Try
            strBatchMaxVoucher = GetBatchMaxVoucher(VoucherText)
        Catch ex As Exception
            strBatchMaxVoucher = String.Empty
        End Try


        'Return Max Vouchers in Default Label and GroupBox (cf CultureInfo)----------------------------------------------------------------------------------
        Select Case FORM_MAIN.CurrentLanguage

            ' Any language other than German falls through to the same English texts.
            Case "en", "en-EN"

                GroupBoxVoucher.Text = "Last Voucher"
                LabelVoucherDefault.Text = "In Journal:     " + strJournalMaxVoucher + ControlChars.Lf + "This Batch:    " + strBatchMaxVoucher

            Case "de", "de-DE"

                GroupBoxVoucher.Text = "Letzter Beleg"
                LabelVoucherDefault.Text = "Im Journal:   " + strJournalMaxVoucher + ControlChars.Lf + "Aktuell:          " + strBatchMaxVoucher

            Case Else

                GroupBoxVoucher.Text = "Last Voucher"
                LabelVoucherDefault.Text = "In Journal:     " + strJournalMaxVoucher + ControlChars.Lf + "This Batch:    " + strBatchMaxVoucher

        End Select

        '--------------------------------------------------------------------------------------------------------------------------------

        If My.Settings.VoucherIncrementAuto = True Or My.Settings.VoucherKeepLast = True Then

            'Set Voucher Textbox to Max Voucher Number increased by one (or to the last Voucher Number) -------------------------------------------------

            Select Case VoucherText

                ' With no prefix both strings are plain numbers; a failed CInt counts as 0.
                ' Example: journal "40" and batch "42" give 42.
                Case String.Empty
                    'Return value of Voucher
                    Try
                        intJournalMaxVoucher = CInt(strJournalMaxVoucher)
                    Catch ex As Exception
                        intJournalMaxVoucher = 0
                    End Try
                    Try
                        intBatchMaxVoucher = CInt(strBatchMaxVoucher)
                    Catch ex As Exception
                        intBatchMaxVoucher = 0
                    End Try
                    intHighestVoucherNumber = Math.Max(intJournalMaxVoucher, intBatchMaxVoucher)

                ' With a prefix both strings look like "AB 15". The prefix cannot contain a space,
                ' because validation allows only letters and '-', so element 1 of the split is the
                ' number. A CInt failure here is not caught inside this method.
                Case Else

                    'Return Max Voucher Number of current text entry -------------------------------------------------------------------------------------------
                    'Return value of Voucher
                    If strJournalMaxVoucher = String.Empty Then
                        intJournalMaxVoucher = 0
                    Else
                        Dim strJournalVoucher As String = strJournalMaxVoucher
                        Dim JournalMaxVoucher(1) As String
                        JournalMaxVoucher = strJournalVoucher.Split(" "c)
                        intJournalMaxVoucher = CInt(JournalMaxVoucher(1))
                    End If

                    ' This local shadows the field of the same name, so only the local feeds
                    ' Math.Max below and the field keeps its earlier value in this branch.
                    Dim intBatchMaxVoucher As Integer = 0
                    If strBatchMaxVoucher = String.Empty Then
                        intBatchMaxVoucher = 0
                    Else
                        Dim strBatchVoucher As String = strBatchMaxVoucher
                        Dim BatchMaxVoucher(1) As String
                        BatchMaxVoucher = strBatchVoucher.Split(" "c)
                        intBatchMaxVoucher = CInt(BatchMaxVoucher(1))
                    End If

                    intHighestVoucherNumber = 0
                    Try
                        intHighestVoucherNumber = Math.Max(intJournalMaxVoucher, intBatchMaxVoucher)
                    Catch ex As Exception
                        intHighestVoucherNumber = 0
                    End Try

            End Select

            'Put Max Voucher Number or Last Voucher Number in Voucher Text Box
            Select Case My.Settings.VoucherKeepLast
                ' Keep-last off: the next number, so highest 15 gives 16. Keep-last on: 15 is
                ' repeated. The Integer is converted to text implicitly.
                Case False
                    VoucherTextBox.Text = intHighestVoucherNumber + 1
                Case True
                    VoucherTextBox.Text = intHighestVoucherNumber
            End Select

            ' Runs after both cases: when neither the journal nor the batch has a matching
            ' voucher, numbering starts at 1 even with keep-last on.
            If strJournalMaxVoucher = String.Empty And strBatchMaxVoucher = String.Empty Then
                'No Vouchers at all stored, set Voucher to 1 
                VoucherTextBox.Text = 1
            End If
            '---------------------------------------------------------------------------------------------------------------------------------------
        End If

        ' Closes the shared connection if any lookup left it open.
        If OleDbConnection1.State = ConnectionState.Open Then
            OleDbConnection1.Close()
        End If


    End Sub
    ''' <summary>
    ''' Queries JournalTable for the highest voucher number. y is the 1-based position where the
    ''' number starts (FullLenght from ShowDefaultVoucher). Returns a bare number for an empty
    ''' prefix and "prefix number" otherwise. When the query throws, the exception is swallowed and
    ''' control reaches the final Return Nothing.
    ''' </summary>
    Private Function GetJournalMaxVoucher(ByVal VoucherText As String, ByVal y As Integer) As String
        Try
            ' A failed open is only reported; the query below then throws and the method returns
            ' Nothing.
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Select Case VoucherText

            Case String.Empty
                Try
                    ' Only vouchers whose trimmed text begins with a digit reach CINT, which keeps
                    ' prefixed vouchers such as "AB 15" out of the conversion.
                    Dim strYear As String = "SELECT MAX(CINT(TRIM(Voucher))) FROM JournalTable WHERE LEFT(TRIM(Voucher), 1) BETWEEN '0' AND '9' "
                    OleDbCommand1.CommandText = strYear
                    Dim strVoucher As String = OleDbCommand1.ExecuteScalar
                    OleDbConnection1.Close()
                    Return strVoucher
                Catch ex As Exception
                Finally
                    OleDbConnection1.Close()
                End Try


            Case Else
                Try
                    Dim strYear As String = "SELECT MAX(CInt(Mid(Voucher, " + CStr(y) + ", 1000))) FROM JournalTable WHERE Voucher LIKE ? "
                    OleDbCommand1.CommandText = strYear
                    OleDbCommand1.Parameters.Clear()
                    ' Fills the positional ? parameter. The trailing space before % limits matches
                    ' to the exact prefix followed by a space, so "AB" does not match "ABC 3".
                    OleDbCommand1.Parameters.AddWithValue("Voucher", VoucherText + " %")
                    ' Also overwrites the field intJournalMaxVoucher as a side effect.
                    intJournalMaxVoucher = OleDbCommand1.ExecuteScalar
                    Dim strVoucher As String = VoucherText + " " + CStr(intJournalMaxVoucher)
                    OleDbConnection1.Close()
                    Return strVoucher
                Catch ex As Exception
                Finally
                    ' Cleared so that a later query on the shared command does not carry this
                    ' parameter.
                    OleDbCommand1.Parameters.Clear()
                    OleDbConnection1.Close()
                End Try


        End Select

        If OleDbConnection1.State = ConnectionState.Open Then
            OleDbConnection1.Close()
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Opens the drop-down list on a single click anywhere in the box.
    ''' </summary>
    Private Sub VoucherComboBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VoucherComboBox.Click

        VoucherComboBox.DroppedDown = True

    End Sub

    Private Sub VoucherComboBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles VoucherComboBox.GotFocus

        ' Position is 0-based, so adding 1 makes it comparable to RowCount. Defaults are refreshed
        ' only at the last row or beyond, i.e. while a new entry is typed, not while an earlier
        ' row is edited.
        Dim number As Integer = JournalTableDataGridView.RowCount
        Dim currentposition As Integer = JournalTableBindingSource.Position + 1

        If currentposition >= number Then
            ShowDefaultVoucher()
        End If

    End Sub

    ''' <summary>
    ''' Enter moves on only when the Enter-key setting is active; the Left and Right arrows always
    ''' move focus, back to ButtonEnter or forward to VoucherTextBox.
    ''' </summary>
    Private Sub VoucherComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VoucherComboBox.KeyDown

        'Setting Enter key puts cursor to the next field
        If My.Settings.RadioButtonEnterKey = True Then
            If e.KeyCode = Keys.Enter Then
                VoucherTextBox.Focus()
            End If
        End If

        'Setting Forward key to change the focus to Buttonenter or VoucherTextbox
        Select Case True

            Case e.KeyCode = Keys.Left
                ButtonEnter.Focus()

            Case e.KeyCode = Keys.Right
                VoucherTextBox.Focus()

        End Select

    End Sub

    Private Sub VoucherComboBox_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VoucherComboBox.SelectedValueChanged

        Dim strText As String
        ' Validate commits pending edits before the color is chosen: grey marks an empty prefix,
        ' white a filled one.
        Me.Validate()
        strText = VoucherComboBox.Text
        If strText = String.Empty Then
            VoucherComboBox.BackColor = SystemColors.Control
        Else
            VoucherComboBox.BackColor = Color.White
        End If

        VoucherTextBox.Focus()

    End Sub

    ''' <summary>
    ''' Scans column index 8 of every grid row for the highest voucher number. With an empty prefix,
    ''' only cells that convert to an integer of at least 1 count, and other cells throw and are
    ''' skipped. Returns the number as text, or Nothing when none is above 0.
    ''' </summary>
    Private Function GetBatchMaxVoucher(ByVal VoucherText As Object) As String
        Dim CellVoucherText As String
        Dim CellVoucherNumber As Integer

        Dim intBatchMaxVoucher As Integer = 0
        'Current Batch

        Select Case VoucherText

            Case String.Empty
                'Nothing in the Voucher combobox at the moment, should start from the beginning (anyway)<-----------------------------------
                'This first part is identical to JournalTableLookupTexts

                For Each CurrentRow As DataGridViewRow In JournalTableDataGridView.Rows
                    CellVoucherText = CurrentRow.Cells(8).Value.ToString()
                    'Get the Last Number of Current Batch
                    Try
                        If CInt(Trim(CellVoucherText)) >= 1 Then

                            CellVoucherNumber = CInt(Trim(CellVoucherText))
                            intBatchMaxVoucher = Math.Max(intBatchMaxVoucher, CellVoucherNumber)

                        End If

                    Catch ex As Exception
                    End Try
                Next

                If intBatchMaxVoucher > 0 Then
                    Return CStr(intBatchMaxVoucher)
                End If

            Case Else

                For Each CurrentRow As DataGridViewRow In JournalTableDataGridView.Rows
                    CellVoucherText = CurrentRow.Cells(8).Value.ToString()

                    ' Matches "prefix " at the start of the cell. The prefix length is read from
                    ' VoucherComboBox, which equals VoucherText when called from
                    ' ShowDefaultVoucher. Example: prefix "AB" and cell "AB 15" remove 3
                    ' characters and leave "15". A non-numeric rest throws out of this method to
                    ' the caller's Try.
                    If CellVoucherText.StartsWith(VoucherText & " ") Then

                        Dim VoucherComboBoxLenght As Integer = VoucherComboBox.Text.Length
                        Dim VoucherComboBoxLenghtAdd1 As Integer = VoucherComboBoxLenght + 1
                        CellVoucherNumber = CInt(CellVoucherText.Remove(0, VoucherComboBoxLenghtAdd1))
                        intBatchMaxVoucher = Math.Max(intBatchMaxVoucher, CellVoucherNumber)

                    End If
                Next

                If intBatchMaxVoucher > 0 Then
                    Return VoucherText & " " & CStr(intBatchMaxVoucher)
                End If

        End Select

        Return Nothing

    End Function

    ''' <summary>
    ''' Trims the prefix, then refreshes defaults under the same last-row rule as GotFocus.
    ''' </summary>
    Private Sub VoucherComboBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles VoucherComboBox.Validated

        VoucherComboBox.Text = Trim(VoucherComboBox.Text)

        Dim number As Integer = JournalTableDataGridView.RowCount
        Dim currentposition As Integer = JournalTableBindingSource.Position + 1

        If currentposition >= number Then
            ShowDefaultVoucher()
        End If

    End Sub

    ''' <summary>
    ''' Allows at most 7 characters, each a letter A-Z or a-z or '-'. On a violation it shows a
    ''' message, clears the text and refocuses. e.Cancel is never set, so validation completes with
    ''' an empty prefix.
    ''' </summary>
    Private Sub VoucherComboBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles VoucherComboBox.Validating

        Dim i As Integer
        Dim str2 As String
        Dim Titel As String = String.Empty
        Dim Message As String = String.Empty
        Dim Message2 As String = String.Empty

        Select Case FORM_MAIN.CurrentLanguage

            Case "en", "en-US"
                Titel = "Use not more than 7 characters."
                Message = "Use only A-Z, a-z and '-'"

            Case "de", "de-DE"
                Titel = "Bis zu 7 Zeichen können verwendet werden."
                Message = "Folgende Zeichen können verwendet werden: A-Z, a-z und '-'"

            Case Else
                Titel = "Use not more than 7 characters."
                Message = "Use only A-Z, a-z and '-'"

        End Select

        Dim str As String = Trim(VoucherComboBox.Text.ToString)
        Dim NoValVoucher As Integer = 6
        ' Index of the last character, so NumVoucher > 6 means more than 7 characters. Empty text
        ' gives -1 and the loop does not run.
        Dim NumVoucher As Integer = str.Length - 1
        If (NumVoucher > NoValVoucher) Then
            MsgBox(Titel, MsgBoxStyle.Information, Nothing)
            VoucherComboBox.Focus()
            VoucherComboBox.Text = ""
        Else
            For i = 0 To NumVoucher
                str2 = str.Chars(i)
                ' Each Like pattern tests one character; '-' outside brackets has no special
                ' meaning and matches itself.
                If Not ((str2 Like "[A-Z]" Or str2 Like "[a-z]") Or str2 Like "-") Then
                    MsgBox(Message, MsgBoxStyle.Information, Nothing)
                    VoucherComboBox.Focus()
                    VoucherComboBox.Text = ""
                    Exit For
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Builds an Access date literal in en-US short date order (month/day/year) wrapped in #,
    ''' whatever the user's culture.
    ''' </summary>
    Private Function getDatStr(ByVal dat As Date) As String
        'Datum in einheitliches Format überfuehren
        getDatStr = "#" & dat.ToString("d", New CultureInfo("en-US")) & "#"
    End Function

    ''' <summary>
    ''' Two fixed decimals with '.' and no group separator, whatever the culture: 1234.5 becomes
    ''' "1234.50".
    ''' </summary>
    Public Function getBetragStr(ByVal Betrag As Decimal) As String
        'Betrag in einheitliches Format überfuehren
        getBetragStr = Betrag.ToString("F2", New CultureInfo("en-US"))
    End Function


    ''' <summary>
    ''' Draws an orange bracket straight onto the form: a horizontal line at y 14 from x 380 to 474,
    ''' then down to y 40. The drawing is not retained, so it vanishes on the next repaint unless
    ''' Paint draws it again.
    ''' </summary>
    Private Sub DebitDrawFCLine()

        If DebitLineOn = True Then


            Dim myGraphics As Graphics = Me.CreateGraphics()
            Dim myPen As New Pen(Color.DarkOrange, 1)
            ' Draw a line on the screen
            myGraphics.DrawLine(myPen, 380, 14, 474, 14)
            myGraphics.DrawLine(myPen, 474, 14, 474, 40)
            myPen.Dispose()
            myGraphics.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Same bracket as DebitDrawFCLine, but its horizontal line reaches x 570.
    ''' </summary>
    Private Sub CreditDrawFCLine()

        If CreditLineOn = True Then


            Dim myGraphics As Graphics = Me.CreateGraphics()
            Dim myPen As New Pen(Color.DarkOrange, 1)
            ' Draw a line on the screen
            myGraphics.DrawLine(myPen, 380, 14, 570, 14)
            myGraphics.DrawLine(myPen, 570, 14, 570, 40)
            myPen.Dispose()
            myGraphics.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Redraws both brackets on every repaint; each appears only while its flag is on.
    ''' </summary>
    Private Sub FormTransactions_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        DebitDrawFCLine()
        CreditDrawFCLine()

    End Sub

    Private Sub FCAmountTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCAmountTextBox.TextChanged

        CalculateAmount()

    End Sub

    Private Sub FCRateTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCRateTextBox.TextChanged

        CalculateAmount()

    End Sub

    ''' <summary>
    ''' Local amount is the foreign amount times the rate, rounded to 2 decimals by formatting with
    ''' N2 and parsing the text back. Example: 100 × 1.2345 gives 123.45. If either box does not
    ''' parse, the exception is ignored and AmountTextBox keeps its previous value.
    ''' </summary>
    Private Sub CalculateAmount()

        If FCAmountTextBox.Text <> "" Then

            Try

                Dim FCAmount As Double = CDbl(FCAmountTextBox.Text)
                Dim FCRate As Double = CDbl(FCRateTextBox.Text)
                Dim Amount As Double = CDbl(Format(FCAmount * FCRate, "N2"))
                AmountTextBox.Text = CStr(Amount)

            Catch ex As Exception

            End Try

        End If

        ' An empty foreign amount also clears the local amount.
        If FCAmountTextBox.Text = "" Then
            AmountTextBox.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' Sends focus to the start of the next entry: the prefix combo box when vouchers are enabled,
    ''' otherwise DescriptionTextBox and then DateDateTimePicker, so focus ends on the date picker.
    ''' </summary>
    Private Sub ButtonEnter_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEnter.LostFocus

        If AllowMoveToStartEntry = True Then

            If My.Settings.RadioButtonVoucherYes = True Then

                VoucherComboBox.Focus()

            Else

                DescriptionTextBox.Focus()
                DateDateTimePicker.Focus()

            End If
        End If

    End Sub

    Private Sub VoucherTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles VoucherTextBox.KeyPress

        ' Character codes 48 to 57 are the digits and 8 is Backspace; setting Handled to True
        ' drops any other key.
        Dim intKey As Integer = System.Convert.ToInt32(e.KeyChar)

        Select Case intKey

            Case 48 To 57, 8

            Case Else
                e.Handled = True

        End Select

    End Sub

    Private Sub VoucherTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles VoucherTextBox.Validated

        ' A prefix without a number is discarded, together with the default label.
        If VoucherComboBox.Text <> "" And VoucherTextBox.Text = "" Then

            VoucherComboBox.Text = ""
            LabelVoucherDefault.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Checks the text again digit by digit, which also covers text that did not pass through
    ''' KeyPress, such as pasted text. On the first non-digit it selects that character and exits;
    ''' e.Cancel is not set.
    ''' </summary>
    Private Sub VoucherTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles VoucherTextBox.Validating

        Dim blnA As Boolean
        Dim intCountSchleife As Integer
        Dim strZeichen As String
        Dim intStringLaenge As Integer
        Dim strVoucherNumber As String = VoucherTextBox.Text

        intStringLaenge = strVoucherNumber.Length - 1
        For intCountSchleife = 0 To intStringLaenge
            strZeichen = strVoucherNumber.Chars(intCountSchleife)
            ' The Like pattern "#" matches exactly one digit.
            blnA = strZeichen Like "#"
            If blnA = False Then

                Select Case FORM_MAIN.CurrentLanguage

                    Case "en", "en-US"
                        MsgBox("Use only numbers 0-9.", MsgBoxStyle.Information, Nothing)

                    Case "de", "de-DE"
                        MsgBox("Die Zahlen 0-9 können verwendet werden.", MsgBoxStyle.Information, Nothing)
                    Case Else
                        MsgBox("Use only numbers 0-9.", MsgBoxStyle.Information, Nothing)

                End Select


                VoucherTextBox.Focus()
                VoucherTextBox.SelectionStart = intCountSchleife
                VoucherTextBox.SelectionLength = 1
                Exit For

            End If
        Next

    End Sub

    ''' <summary>
    ''' Passes the text through ConvertCCNameToNumber, then checks it with CostCenterNumberExists.
    ''' An unknown number cancels validation, which keeps focus in the box, and clears it; OK also
    ''' opens the cost center selection dialog.
    ''' </summary>
    Private Sub CostCenterComboBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CostCenterComboBox.Validating
        Dim blnCCC As Boolean

        Dim Message As String = String.Empty
        Dim Titel As String = String.Empty

        Select Case FORM_MAIN.CurrentLanguage

            Case "en", "en-US"
                Message = "This Cost Center does not exist or has already been closed!" & ControlChars.Lf & "Show Cost Centers?"
                Titel = "Cost Center "

            Case "de", "de-DE"
                Message = "Diese Kostenstelle existiert nicht oder wurde bereits geschlossen!" & ControlChars.Lf & "Kostenstellen anzeigen?"
                Titel = "Kostenstelle "

            Case Else
                Message = "This Cost Center does not exist or has already been closed!" & ControlChars.Lf & "Show Cost Centers?"
                Titel = "Cost Center "

        End Select


        ConvertCCNameToNumber()
        CostCenter = CostCenterComboBox.Text.ToString()

        ' An empty cost center is accepted without any lookup.
        If CostCenter <> String.Empty Then

            blnCCC = CostCenterNumberExists(CostCenter)

            If blnCCC = False Then
                Select Case MessageBox.Show(Message, Titel + CostCenter, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

                    Case DialogResult.OK
                        e.Cancel = True
                        CostCenterComboBox.Text = ""
                        CostCenterComboBox.Focus()
                        ShowDialogSelectCostCenter()

                    Case DialogResult.Cancel
                        e.Cancel = True
                        CostCenterComboBox.Text = ""
                        CostCenterComboBox.Focus()

                End Select
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fill adds the query's rows to the typed table; on a repeated call, rows whose primary key
    ''' already exists are updated rather than added again.
    ''' </summary>
    Public Sub LoadDataSetChart()

        daChartAccounts.Fill(dsChartAccounts.TableChartAccounts)

    End Sub
    'to load Combobox in Child Forms: loades also invisible fields (names of Debit and CreditAcoount!)
    Private Sub LoadDataSetCostCenters()
        'Load Comboboxes of Cost Centers----------------------------------------------------------
        daCostCenters.Fill(dsCostCenters.CostCenters)
    End Sub

    Private Sub LoadDataTableForCurDefinition()
        'Load Foreign Curreny Definition-Table------------------------------------------
        daForCurDefinition.Fill(dsForeignCurrencies.ForCurDefinition)

    End Sub

    Private Sub LoadDataTableForCurAccounts()

        daForCurAccounts.Fill(dsForeignCurrencies.ForCurAccounts)

    End Sub

    Private Sub LoadDataSetSystemInfo()

        daSystemInfo.Fill(dsSystemInfo.SystemInfo)

    End Sub

    ''' <summary>
    ''' The UI culture is set from the Language setting before InitializeComponent, so the form's
    ''' localized resources load in that language.
    ''' </summary>
    Public Sub New()

        System.Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo(My.Settings.Language)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


    ''' <summary>
    ''' Right arrow moves focus to the prefix combo box; Left is left alone here because
    ''' VoucherComboBox_KeyDown is what sends focus to this button.
    ''' </summary>
    Private Sub ButtonEnter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ButtonEnter.KeyDown


        'Setting Forward key to change the focus to Buttonenter or VoucherTextbox
        Select Case True

            Case e.KeyCode = Keys.Left
                'Do nothing, there is a handling in VoucherComboBox_Keydown
            Case e.KeyCode = Keys.Right
                VoucherComboBox.Focus()

        End Select

    End Sub
End Class
