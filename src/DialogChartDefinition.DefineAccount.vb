' Defines chart-of-accounts entries from the dialog's text boxes and radio buttons and keeps the
' grid, the saved chart and the per-account ledger tables in step. OK_Button_Click reads the
' grid's current row and uses its class cell (index 6) to choose a path. An empty class means a
' new definition: the inputs are checked, turned into level, type label, class name and class
' number, and written to cells 2 to 7. The row is then validated with ChartStructureIsOK and saved
' with SaveAccountsInDatabaseTable, and for a detail account CreateAccount adds a ledger table
' through the shared OleDb connection and command. A filled class goes instead through
' CheckAccountClassLanguage and SwitchAccountClassLanguage, which translate the stored class name
' into FORM_MAIN.CurrentLanguage and save again.
Imports System.Data.OleDb

Partial Public Class DialogChartDefinition
    Inherits System.Windows.Forms.Form

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAccountOK.Click
        ' The three flags default to False and are set only by the duplicate scans further down,
        ' one per special class (70, 80, 90).
        Dim IsOpeningBalSheetAccountCreated As Boolean
        Dim IsProfitAndLossAccountCreated As Boolean
        Dim IsInterimAccountCreated As Boolean
        ' GoOn stays True throughout, so the ElseIf that compares the structure result with it is
        ' simply the True branch.
        Dim GoOn As Boolean = True
        ' Captured before any cell edits so the grid can be scrolled back to the same place once
        ' the click ends, whichever path it took.
        Dim FirstDisplayedScrollingRowIndexValue As Integer
        ' The numbering is not sequential: 51 holds the "only one Interim Account" text and 102
        ' the control-account note, and WarningMessage5 and 8 are reused in the control-level
        ' rejection below.
        Dim WarningMessage0 As String = String.Empty
        Dim WarningMessage1 As String = String.Empty
        Dim WarningMessage2 As String = String.Empty
        Dim WarningMessage102 As String = String.Empty
        Dim WarningMessage3 As String = String.Empty
        Dim WarningMessage4 As String = String.Empty
        Dim WarningMessage5 As String = String.Empty
        Dim WarningMessage51 As String = String.Empty
        Dim WarningMessage6 As String = String.Empty
        Dim WarningMessage7 As String = String.Empty
        Dim WarningMessage8 As String = String.Empty
        Dim WarningMessage9 As String = String.Empty
        Dim WarningMessage10 As String = String.Empty
        Dim WarningMessage11 As String = String.Empty

        ' Only the message language is chosen here; the account labels written to the grid are
        ' chosen by a second Select on the same language further down.
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                WarningMessage0 = "Please select Account Level!"
                WarningMessage1 = "Account Level"
                WarningMessage2 = "Please enter account number!"
                WarningMessage3 = "Missing Account Number"
                WarningMessage4 = "'Opening Balance Sheet Account' already exists!"
                WarningMessage5 = "Only one 'Opening Balance Sheet Account' is needed."
                WarningMessage6 = "Opening Balance Sheet Account"
                WarningMessage7 = "'Profit-Loss Account' already exists!"
                WarningMessage8 = "Only one 'Profit-Loss Account' is needed."
                WarningMessage9 = "Profit-Loss Account"
                WarningMessage10 = "'Interim Account' already exists!"
                WarningMessage51 = "Only one 'Interim Account' is needed."
                WarningMessage11 = "Interim Account"
                WarningMessage102 = "Therefore it is not necessary to create a Control Account!"
            Case "de", "de-DE"
                WarningMessage0 = "Bitte Stufe auswählen!"
                WarningMessage1 = "Stufe"
                WarningMessage2 = "Bitte Kontonummer eingeben!"
                WarningMessage3 = "Fehlende Kontonummer"
                WarningMessage4 = "Es existiert bereits ein Eröffnungsbilanzkonto (EBK)!"
                WarningMessage5 = "Es ist nur ein Eröffnungsbilanzkonto nötig."
                WarningMessage6 = "Eröffnungsbilanzkonto"
                WarningMessage7 = "Es existiert bereits ein GuV-Konto!"
                WarningMessage8 = "Es ist nur ein GuV-Konto nötig."
                WarningMessage9 = "Gewinn+Verlust-Konto"
                WarningMessage10 = "Es existiert bereits ein Sammelkonto!"
                WarningMessage51 = "Es ist nur ein Sammelkonto nötig."
                WarningMessage11 = "Sammelkonto"
                WarningMessage102 = "Deswegen braucht kein Gruppenkonto erstellt werden!"
            Case Else
                WarningMessage0 = "Please select Account Level!"
                WarningMessage1 = "Account Level"
                WarningMessage2 = "Please enter account number!"
                WarningMessage3 = "Missing Account Number"
                WarningMessage4 = "'Opening Balance Sheet Account' already exists!"
                WarningMessage5 = "Only one 'Opening Balance Sheet Account' is needed."
                WarningMessage6 = "Opening Balance Sheet Account"
                WarningMessage7 = "'Profit-Loss Account' already exists!"
                WarningMessage8 = "Only one 'Profit-Loss Account' is needed."
                WarningMessage9 = "Profit-Loss Account"
                WarningMessage10 = "'Interim Account' already exists!"
                WarningMessage51 = "Only one 'Interim Account' is needed."
                WarningMessage11 = "Interim Account"
                WarningMessage102 = "Therefore it is not necessary to create a Control Account!"
        End Select

        ' FirstDisplayedScrollingRowIndex is -1 when no row is shown. Setting that value back
        ' later throws, which is why every restore is wrapped in its own Try.
        FirstDisplayedScrollingRowIndexValue = TableChartAccountsDataGridView.FirstDisplayedScrollingRowIndex


        ' Any exception in this block, for example a cell whose Value is Nothing or no CurrentRow
        ' at all, is caught by the empty Catch at the end. The click then only restores the scroll
        ' position.
        Try
            ' A row that already has a name is renamed and renumbered from the text boxes at once,
            ' before any validation. These two cell edits therefore stay even when a later check
            ' ends the click.
            If TableChartAccountsDataGridView.CurrentRow.Cells(3).Value.ToString = "" Then
            Else
                TableChartAccountsDataGridView.CurrentRow.Cells(3).Value = AccountNameTextBox.Text
                TableChartAccountsDataGridView.CurrentRow.Cells(2).Value = AccountNumberTextBox.Text
                FormatPaddingLeft()
            End If

            ' Both group-name checks come after the cells were updated above. When either returns
            ' True, the name box is cleared and focused and nothing else is done.
            If L2GroupNameExists() Then
                AccountNameTextBox.Text = ""
                AccountNameTextBox.Focus()
                Exit Sub
            End If
            If L1GroupNameExists() Then
                AccountNameTextBox.Text = ""
                AccountNameTextBox.Focus()
                FormatPaddingLeft()
                Exit Sub
            End If

            ' A level is required before anything else. Because every branch of the language
            ' Select below sets AccountType for each of these three buttons, AccountType is never
            ' empty past this point.
            If RadioButtonSA1.Checked = False And RadioButtonSA2.Checked = False And RadioButtonDA.Checked = False Then
                MessageBox.Show(WarningMessage0, WarningMessage1, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Cell 6 (class) decides the path: empty means the row is still being defined and gets
            ' full validation and saving, while non-empty means an existing account, handled in
            ' the Else at the end.
            If TableChartAccountsDataGridView.CurrentRow.Cells(6).Value.ToString = "" Then

                Dim AccountClass As String
                Dim AccountLevel As String
                Dim AccountType As String
                Dim ClassNumber As String

                Dim AccountNumberTextValue As String = ""
                If AccountNumberTextBox.Text.ToString <> "" Then
                    ' Only the number is trimmed. A number of spaces only becomes empty here and
                    ' is rejected for detail accounts; the name keeps its spaces.
                    AccountNumberTextValue = Trim(AccountNumberTextBox.Text).ToString
                End If

                Dim AccountNameTextValue As String = ""
                If AccountNameTextBox.Text.ToString <> "" Then
                    AccountNameTextValue = AccountNameTextBox.Text.ToString
                End If

                AccountClass = String.Empty
                ClassNumber = String.Empty
                AccountLevel = String.Empty
                AccountType = String.Empty

                ' This Select lists "en-US" while the message Select lists "en-EN". "en-EN" falls
                ' into Case Else, which sets the same English labels, so the result is the same.
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        If RadioButtonDA.Checked Then
                            ' AccountLevel is the level code stored in cell 4, and AccountType is the
                            ' display label stored in cell 5. The class name held in AccountClass
                            ' goes to cell 6.
                            AccountLevel = CONTROL_LEVEL3_OR_DETAILLEVEL
                            AccountType = "Detail"
                        End If

                        ' If more than one level button were checked, the later If would win,
                        ' giving the order Detail, then Control 2, then Control 1.
                        If RadioButtonSA2.Checked Then
                            AccountLevel = CONTROL_LEVEL2
                            AccountType = "Control 2"
                        End If

                        If RadioButtonSA1.Checked Then
                            AccountLevel = CONTROL_LEVEL1
                            AccountType = "Control 1"
                        End If

                        ' Class numbers group the classes: Asset and Receivable share 1, Liability
                        ' and Payable share 2. For example, RadioButtonAR with RadioButtonDA under
                        ' "de" gives class "Debitoren", number "1", level
                        ' CONTROL_LEVEL3_OR_DETAILLEVEL and type "Detail".
                        If RadioButtonAA.Checked Then
                            AccountClass = "Asset"
                            ClassNumber = "1"
                        End If

                        If RadioButtonAR.Checked Then
                            AccountClass = "Receivable"
                            ClassNumber = "1"
                        End If

                        If RadioButtonLA.Checked Then
                            AccountClass = "Liability"
                            ClassNumber = "2"
                        End If

                        If RadioButtonAP.Checked Then
                            AccountClass = "Payable"
                            ClassNumber = "2"
                        End If

                        If RadioButtonEQA.Checked Then
                            AccountClass = "Equity"
                            ClassNumber = "3"
                        End If

                        If RadioButtonRA.Checked Then
                            AccountClass = "Revenue"
                            ClassNumber = "4"
                        End If

                        If RadioButtonEA.Checked Then
                            AccountClass = "Expense"
                            ClassNumber = "5"
                        End If
                        ' Numbers 70, 80 and 90 mark the three special accounts. The uniqueness
                        ' scans and the control-level rejection below test these numbers rather
                        ' than the class names.
                        If RadioButtonCA.Checked Then
                            AccountClass = "OBS-Account"
                            ClassNumber = "70"
                        End If
                        If RadioButtonPL.Checked Then
                            AccountClass = "P+L-Account"
                            ClassNumber = "80"
                        End If
                        If RadioButtonIA.Checked Then
                            AccountClass = "Interim-Account"
                            ClassNumber = "90"
                        End If

                    ' German differs from English only in the labels: control levels read "Gruppe
                    ' 1/2", the detail type stays "Detail", and the class numbers are identical.
                    Case "de", "de-DE"
                        If RadioButtonDA.Checked Then
                            AccountLevel = CONTROL_LEVEL3_OR_DETAILLEVEL
                            AccountType = "Detail"
                        End If

                        If RadioButtonSA2.Checked Then
                            AccountLevel = CONTROL_LEVEL2
                            AccountType = "Gruppe 2"
                        End If

                        If RadioButtonSA1.Checked Then
                            AccountLevel = CONTROL_LEVEL1
                            AccountType = "Gruppe 1"
                        End If

                        If RadioButtonAA.Checked Then
                            AccountClass = "Aktiva"
                            ClassNumber = "1"
                        End If

                        If RadioButtonAR.Checked Then
                            AccountClass = "Debitoren"
                            ClassNumber = "1"
                        End If

                        If RadioButtonLA.Checked Then
                            AccountClass = "Passiva"
                            ClassNumber = "2"
                        End If

                        If RadioButtonAP.Checked Then
                            AccountClass = "Kreditoren"
                            ClassNumber = "2"
                        End If

                        If RadioButtonEQA.Checked Then
                            AccountClass = "Eigenkapital"
                            ClassNumber = "3"
                        End If

                        If RadioButtonRA.Checked Then
                            AccountClass = "Ertrag"
                            ClassNumber = "4"
                        End If

                        If RadioButtonEA.Checked Then
                            AccountClass = "Aufwand"
                            ClassNumber = "5"
                        End If

                        If RadioButtonCA.Checked Then
                            AccountClass = "EBK"
                            ClassNumber = "70"
                        End If
                        If RadioButtonPL.Checked Then
                            AccountClass = "G+V-Konto"
                            ClassNumber = "80"
                        End If
                        If RadioButtonIA.Checked Then
                            AccountClass = "Sammelkonto"
                            ClassNumber = "90"
                        End If

                    ' Any other language gets the English labels, matching the "en" branch value
                    ' for value.
                    Case Else
                        If RadioButtonDA.Checked Then
                            AccountLevel = CONTROL_LEVEL3_OR_DETAILLEVEL
                            AccountType = "Detail"
                        End If

                        If RadioButtonSA2.Checked Then
                            AccountLevel = CONTROL_LEVEL2
                            AccountType = "Control 2"
                        End If

                        If RadioButtonSA1.Checked Then
                            AccountLevel = CONTROL_LEVEL1
                            AccountType = "Control 1"
                        End If

                        If RadioButtonAA.Checked Then
                            AccountClass = "Asset"
                            ClassNumber = "1"
                        End If

                        If RadioButtonAR.Checked Then
                            AccountClass = "Receivable"
                            ClassNumber = "1"
                        End If

                        If RadioButtonLA.Checked Then
                            AccountClass = "Liability"
                            ClassNumber = "2"
                        End If

                        If RadioButtonAP.Checked Then
                            AccountClass = "Payable"
                            ClassNumber = "2"
                        End If

                        If RadioButtonEQA.Checked Then
                            AccountClass = "Equity"
                            ClassNumber = "3"
                        End If

                        If RadioButtonRA.Checked Then
                            AccountClass = "Revenue"
                            ClassNumber = "4"
                        End If

                        If RadioButtonEA.Checked Then
                            AccountClass = "Expense"
                            ClassNumber = "5"
                        End If
                        If RadioButtonCA.Checked Then
                            AccountClass = "OBS-Account"
                            ClassNumber = "70"
                        End If
                        If RadioButtonPL.Checked Then
                            AccountClass = "P+L-Account"
                            ClassNumber = "80"
                        End If
                        If RadioButtonIA.Checked Then
                            AccountClass = "Interim-Account"
                            ClassNumber = "90"
                        End If

                End Select

                ' When none of the four values was filled in, nothing is written or saved. The
                ' jump lands on the label just before the Catch, so only the scroll restore after
                ' the Try runs.
                If Not (Not AccountNumberTextValue Is "" Or Not AccountNameTextValue Is "" Or Not AccountType Is "" Or Not AccountClass Is "") Then
                    GoTo CONTINUE_WITH_OTHER_PROCEDURE
                End If

                ' A number is not required at this level; only detail accounts need one (next
                ' check). A control-level row can be saved with an empty number and gets no ledger
                ' table.
                If Not AccountNameTextValue Is "" And Not AccountType Is "" And Not AccountClass Is "" Then
                    If AccountNumberTextValue = "" And RadioButtonDA.Checked Then
                        MessageBox.Show(WarningMessage2, WarningMessage3, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        AccountNumberTextBox.Focus()
                        Exit Sub
                    End If

                    'Opening Balance Sheet Account / Eröffnungsbilanzkonto / EBK
                    If RadioButtonCA.Checked And RadioButtonDA.Checked Then
                        ' Scans every grid row for a detail account with class number 70. The flag
                        ' is reset on each non-match but the loop stops at the first match, so it
                        ' ends True exactly when one exists. Matching on cell 7 rather than the
                        ' class name in cell 6 works whichever language a row was saved in.
                        For Each row As DataGridViewRow In TableChartAccountsDataGridView.Rows
                            If row.Cells(7).Value.ToString = "70" And row.Cells(4).Value.ToString() = CONTROL_LEVEL3_OR_DETAILLEVEL Then
                                IsOpeningBalSheetAccountCreated = True
                                Exit For
                            Else
                                IsOpeningBalSheetAccountCreated = False
                            End If
                        Next
                        ' On a duplicate, number, name and the detail and class buttons are
                        ' cleared so the same input cannot be confirmed again unchanged; the grid
                        ' row itself is left as it was.
                        If IsOpeningBalSheetAccountCreated Then
                            MessageBox.Show(WarningMessage4 & vbLf & WarningMessage5, WarningMessage6, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            AccountNumberTextBox.Text = ""
                            AccountNameTextBox.Text = ""
                            RadioButtonDA.Checked = False
                            RadioButtonCA.Checked = False
                            Exit Sub
                        End If
                    End If

                    'Profit Loss Account / Gewinn und Verlust Konto
                    If RadioButtonPL.Checked And RadioButtonDA.Checked Then
                        ' Same scan as above for class number 80 (Profit-Loss).
                        For Each row As DataGridViewRow In TableChartAccountsDataGridView.Rows
                            If row.Cells(7).Value.ToString = "80" And row.Cells(4).Value.ToString() = CONTROL_LEVEL3_OR_DETAILLEVEL Then
                                IsProfitAndLossAccountCreated = True
                                Exit For
                            Else
                                IsProfitAndLossAccountCreated = False
                            End If
                        Next
                        If IsProfitAndLossAccountCreated Then
                            MessageBox.Show(WarningMessage7 & vbLf & WarningMessage8, WarningMessage9, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            AccountNumberTextBox.Text = ""
                            AccountNameTextBox.Text = ""
                            RadioButtonDA.Checked = False
                            RadioButtonPL.Checked = False
                            Exit Sub
                        End If
                    End If

                    'Interim Account / Sammelkonto
                    If RadioButtonIA.Checked And RadioButtonDA.Checked Then
                        ' Same scan as above for class number 90 (Interim).
                        For Each row As DataGridViewRow In TableChartAccountsDataGridView.Rows
                            If row.Cells(7).Value.ToString = "90" And row.Cells(4).Value.ToString() = CONTROL_LEVEL3_OR_DETAILLEVEL Then
                                IsInterimAccountCreated = True
                                Exit For
                            Else
                                IsInterimAccountCreated = False
                            End If
                        Next
                        If IsInterimAccountCreated Then
                            MessageBox.Show(WarningMessage10 & vbLf & WarningMessage51, WarningMessage11, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            AccountNumberTextBox.Text = ""
                            AccountNameTextBox.Text = ""
                            RadioButtonDA.Checked = False
                            RadioButtonIA.Checked = False
                            Exit Sub
                        End If
                    End If


                    ' Only control levels enter the inner Select; a detail level falls straight
                    ' through to the cell writes. Control 1 or 2 accounts may not carry class 70,
                    ' 80 or 90, since each of those is a single detail account.
                    Select Case AccountLevel
                        Case CONTROL_LEVEL1, CONTROL_LEVEL2
                            Select Case ClassNumber
                                Case "70"
                                    ' WarningMessage5 is the "only one Opening Balance Sheet
                                    ' Account" text, reused here for class 70 together with the
                                    ' note that no control account is needed.
                                    MessageBox.Show(WarningMessage5 & vbLf & WarningMessage102, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    AccountNumberTextBox.Text = ""
                                    AccountNameTextBox.Text = ""
                                    RadioButtonSA1.Checked = False
                                    RadioButtonSA2.Checked = False
                                    RadioButtonCA.Checked = False
                                    RadioButtonPL.Checked = False
                                    RadioButtonIA.Checked = False
                                    Exit Sub

                                Case "80"
                                    MessageBox.Show(WarningMessage8 & vbLf & WarningMessage102, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    AccountNumberTextBox.Text = ""
                                    AccountNameTextBox.Text = ""
                                    RadioButtonSA1.Checked = False
                                    RadioButtonSA2.Checked = False
                                    RadioButtonCA.Checked = False
                                    RadioButtonPL.Checked = False
                                    RadioButtonIA.Checked = False
                                    Exit Sub

                                Case "90"
                                    MessageBox.Show(WarningMessage51 & vbLf & WarningMessage102, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    AccountNumberTextBox.Text = ""
                                    AccountNameTextBox.Text = ""
                                    RadioButtonSA1.Checked = False
                                    RadioButtonSA2.Checked = False
                                    RadioButtonCA.Checked = False
                                    RadioButtonPL.Checked = False
                                    RadioButtonIA.Checked = False
                                    Exit Sub
                            End Select
                    End Select

                    ' All six cells are written before ChartStructureIsOK runs. If that check
                    ' fails, only cells 6 and 7 are reset below, so number, name, level and type
                    ' stay in the row.
                    TableChartAccountsDataGridView.CurrentRow.Cells(2).Value = AccountNumberTextValue
                    TableChartAccountsDataGridView.CurrentRow.Cells(3).Value = AccountNameTextValue
                    TableChartAccountsDataGridView.CurrentRow.Cells(4).Value = AccountLevel
                    TableChartAccountsDataGridView.CurrentRow.Cells(5).Value = AccountType
                    TableChartAccountsDataGridView.CurrentRow.Cells(6).Value = AccountClass
                    TableChartAccountsDataGridView.CurrentRow.Cells(7).Value = ClassNumber

                    ' ChartStructureIsOK runs against the grid, which at this point already holds
                    ' the new row's values.
                    Dim IsChartStructureOK As Boolean = ChartStructureIsOK()
                    If IsChartStructureOK = False Then
                        Select Case FORM_MAIN.CurrentLanguage
                            Case "en", "en-EN"
                                MessageBox.Show("Please follow proper account class order:" & vbLf & vbLf _
                                & "Assets (Receivables)" & vbLf _
                                & "Liabilities (Payables)" & vbLf _
                                & "Equity" & vbLf _
                                & "Revenues" & vbLf _
                                & "Expenses" & vbLf & vbLf _
                                & "1 Opening Balance Sheet Account" & vbLf _
                                & "1 Profit-Loss Account" & vbLf _
                                & "1 Interim Account", _
                                "Invalid Account Order", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Case "de", "de-DE"
                                MessageBox.Show("Bitte folgende Reihenfolge der Kontoklassen beachten:" & vbLf & vbLf _
                                            & "Aktiva (Debitoren)" & vbLf _
                                            & "Passiva (Kreditoren)" & vbLf _
                                            & "Eigenkapital" & vbLf _
                                            & "Ertragskonten" & vbLf _
                                            & "Aufwandskonten" & vbLf & vbLf _
                                            & "1 Eröffnungsbilanzkonto (EBK)" & vbLf _
                                            & "1 GuV-Konto" & vbLf _
                                            & "1 Sammelkonto", _
                                "Falsche Reihenfolge der Kontoklassen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Case Else
                                MessageBox.Show("Please follow proper account class order:" & vbLf & vbLf _
                                & "Assets (Receivables)" & vbLf _
                                & "Liabilities (Payables)" & vbLf _
                                & "Equity" & vbLf _
                                & "Revenues" & vbLf _
                                & "Expenses" & vbLf & vbLf _
                                & "1 Opening Balance Sheet Account" & vbLf _
                                & "1 Profit-Loss Account" & vbLf _
                                & "1 Interim Account", _
                                "Invalid Account Order", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End Select

                        ' Emptying the class cell keeps the row on the new-definition path, so the
                        ' next OK click validates it again instead of treating it as an existing
                        ' account.
                        TableChartAccountsDataGridView.CurrentRow.Cells(6).Value = ""
                        TableChartAccountsDataGridView.CurrentRow.Cells(7).Value = ""

                    ElseIf IsChartStructureOK = GoOn Then
                        ' The chart is saved first. A ledger table is created only when the row's
                        ' level cell holds the detail level, so control accounts are saved without
                        ' one.
                        SaveAccountsInDatabaseTable()
                        If TableChartAccountsDataGridView.CurrentRow.Cells(4).Value.ToString = CONTROL_LEVEL3_OR_DETAILLEVEL Then
                            ' AccountNumberTextValue is non-empty here because an empty number at
                            ' detail level already ended the click above.
                            CreateAccount(AccountNumberTextValue)
                            Try
                                TableChartAccountsDataGridView.FirstDisplayedScrollingRowIndex = FirstDisplayedScrollingRowIndexValue
                            Catch exc As Exception
                            End Try
                        End If
                    End If
                Else 'if accountname not okay
                    ' Reached when the name is empty or no class button is checked, since a level
                    ' was already required above.
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-EN"
                            MessageBox.Show("Please enter all data to create a new account!" & vbLf & "(Number, Name, Level, Class)", "Missing Account Definition", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Case "de", "de-DE"
                            MessageBox.Show("Bitte fehlende Angaben definieren, damit ein neues Konto erstellt werden kann!" & vbLf & "(Nummer, Bezeichnung, Stufe, Art)", "Fehlende Kontodefinition", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Case Else
                            MessageBox.Show("Please enter all data to create a new account!" & vbLf & "(Number, Name, Level, Class)", "Missing Account Definition", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End Select
                    AccountNumberTextBox.Focus()
                End If

            Else
                ' Existing account: the stored class name is translated to the current language if
                ' needed. Any error in that step is ignored so the confirmation below is still
                ' shown.
                Try
                    CheckAccountClassLanguage()
                Catch ex As Exception
                End Try

                ' The confirmation box uses the row's account number (cell 2) as its title.
                MsgBox("       OK!          ", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, TableChartAccountsDataGridView.CurrentRow.Cells(2).Value)
                Exit Sub
            End If
CONTINUE_WITH_OTHER_PROCEDURE:
        Catch errtxtbox As Exception
        End Try

        Try
            ' Runs after every path that does not leave with Exit Sub, including the jump to the
            ' label and any exception caught above.
            TableChartAccountsDataGridView.FirstDisplayedScrollingRowIndex = FirstDisplayedScrollingRowIndexValue
        Catch exc As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Creates the ledger table "AC" plus the account number. Errors are shown in a message box.
    ''' </summary>
    Private Sub CreateAccount(ByVal AccountNumber As String)
        Dim cmd As String

        Try
            ' The number is placed inside a bracketed identifier, so a "]" would end the name
            ' early; such a number creates no table. The Finally still runs and closes the
            ' connection.
            If AccountNumber.Contains("]") Then
                Exit Sub
            End If

            ' For account number "1000" the statement creates table [AC1000] with an
            ' auto-increment AutoID key, transaction fields and foreign-currency (FC) debit,
            ' credit and balance columns. Debit, credit and balance values default to 0.
            cmd = "CREATE TABLE " _
            & "[AC" & AccountNumber & "]" & _
            "(AutoID AUTOINCREMENT, " & _
            "PRIMARY KEY (AutoID), " _
                        & "TransDate DATE, " _
            & "Description VARCHAR(70), " _
            & "Memorandum VARCHAR(3), " _
            & "CounterAcc VARCHAR(20), " _
            & "Debit DOUBLE DEFAULT 0, " _
            & "Credit DOUBLE DEFAULT 0, " _
            & "Balance DOUBLE DEFAULT 0, " _
            & "FCDebit DOUBLE DEFAULT 0, " _
            & "FCCredit DOUBLE DEFAULT 0, " _
            & "FCBalance DOUBLE DEFAULT 0, " _
            & "JournalDataID LONG, " _
            & "CCenter VARCHAR(30), " _
            & "Voucher VARCHAR(20), " _
            & "Tag VARCHAR(15), " _
            & "TagA VARCHAR(15), " _
            & "TagB VARCHAR(15), " _
            & "TagDate DATE)"

            ' The shared command object is reused; it is assumed to be bound to OleDbConnection1,
            ' since only the text is set here.
            OleDbCommand1.CommandText = cmd
            Try
                ' The connection is opened only when closed, but the Finally below closes it in
                ' every case. A caller that had it open finds it closed after this call.
                If OleDbConnection1.State = ConnectionState.Closed Then
                    OleDbConnection1.Open()
                End If
            Catch ex As Exception
                MsgBox(Err.Description)
            End Try

            ' Any failure is shown by the outer Catch, including a table of the same name that
            ' already exists. An Open failure shows its message above and then fails again here.
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Translates the current row's stored class name into the current language, for example
    ''' "Aktiva" to "Asset" under "en" and "EBK" back from "OBS-Account" under "de". Names already
    ''' in the current language, unknown names and any other language match no Case, and nothing is
    ''' saved.
    ''' </summary>
    Private Sub CheckAccountClassLanguage()
        Dim CurrentLanguage As String
        Dim AccountClass As String = String.Empty

        ' An empty class cell is left alone. Only cell 6 is translated; the type label in cell 5
        ' (such as "Gruppe 1" or "Control 1") and the class number in cell 7 keep their values.
        If Not TableChartAccountsDataGridView.CurrentRow.Cells(6).Value.ToString = "" Then
            AccountClass = TableChartAccountsDataGridView.CurrentRow.Cells(6).Value.ToString()
            CurrentLanguage = FORM_MAIN.CurrentLanguage

            ' English accepts "en" and "en-EN" here, as in the message Select of the click
            ' handler.
            If CurrentLanguage = "en" Or CurrentLanguage = "en-EN" Then
                Select Case AccountClass
                    Case "Aktiva"
                        AccountClass = "Asset" : SwitchAccountClassLanguage(AccountClass)
                    Case "Debitoren"
                        AccountClass = "Receivable" : SwitchAccountClassLanguage(AccountClass)
                    Case "Passiva"
                        AccountClass = "Liability" : SwitchAccountClassLanguage(AccountClass)
                    Case "Kreditoren"
                        AccountClass = "Payable" : SwitchAccountClassLanguage(AccountClass)
                    Case "Eigenkapital"
                        AccountClass = "Equity" : SwitchAccountClassLanguage(AccountClass)
                    Case "Ertrag"
                        AccountClass = "Revenue" : SwitchAccountClassLanguage(AccountClass)
                    Case "Aufwand"
                        AccountClass = "Expense" : SwitchAccountClassLanguage(AccountClass)
                    Case "EBK"
                        AccountClass = "OBS-Account" : SwitchAccountClassLanguage(AccountClass)
                    Case "G+V-Konto"
                        AccountClass = "P+L-Account" : SwitchAccountClassLanguage(AccountClass)
                    Case "Sammelkonto"
                        AccountClass = "Interim-Account" : SwitchAccountClassLanguage(AccountClass)

                End Select
            ElseIf CurrentLanguage = "de" Or CurrentLanguage = "de-DE" Then
                ' German accepts "de" and "de-DE"; each English class name maps to the same German
                ' label the new-definition path writes.
                Select Case AccountClass
                    Case "Asset"
                        AccountClass = "Aktiva" : SwitchAccountClassLanguage(AccountClass)
                    Case "Receivable"
                        AccountClass = "Debitoren" : SwitchAccountClassLanguage(AccountClass)
                    Case "Liability"
                        AccountClass = "Passiva" : SwitchAccountClassLanguage(AccountClass)
                    Case "Payable"
                        AccountClass = "Kreditoren" : SwitchAccountClassLanguage(AccountClass)
                    Case "Equity"
                        AccountClass = "Eigenkapital" : SwitchAccountClassLanguage(AccountClass)
                    Case "Revenue"
                        AccountClass = "Ertrag" : SwitchAccountClassLanguage(AccountClass)
                    Case "Expense"
                        AccountClass = "Aufwand" : SwitchAccountClassLanguage(AccountClass)
                    Case "OBS-Account"
                        AccountClass = "EBK" : SwitchAccountClassLanguage(AccountClass)
                    Case "P+L-Account"
                        AccountClass = "G+V-Konto" : SwitchAccountClassLanguage(AccountClass)
                    Case "Interim-Account"
                        AccountClass = "Sammelkonto" : SwitchAccountClassLanguage(AccountClass)

                End Select
            End If
        End If
    End Sub


    ''' <summary>
    ''' Writes the translated class into cell 6 of the current row and saves the whole chart. The
    ''' parameter is untyped, so it is passed as an Object and stored as given.
    ''' </summary>
    Private Sub SwitchAccountClassLanguage(ByVal AccountClassToChange)
        Dim FirstDisplayedScrollingRowIndexValue As Integer

        ' The scroll position is read before the save and set back after it. A position that is
        ' out of range for the grid by then makes the setter throw, and that is ignored.
        FirstDisplayedScrollingRowIndexValue = TableChartAccountsDataGridView.FirstDisplayedScrollingRowIndex
        TableChartAccountsDataGridView.CurrentRow.Cells(6).Value = AccountClassToChange
        SaveAccountsInDatabaseTable()
        Try
            TableChartAccountsDataGridView.FirstDisplayedScrollingRowIndex = FirstDisplayedScrollingRowIndexValue
        Catch exc As Exception
        End Try
    End Sub

End Class
