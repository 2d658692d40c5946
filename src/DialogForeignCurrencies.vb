' Keeps a table of foreign currencies (name, symbol, exchange rate, rate date) and, below it, the
' accounts linked to the selected currency. The form loads both tables from the database and
' copies the selected currency row into the edit fields. It writes the edits back into the grid
' row and saves through the TableAdapterManager. The accounts grid is filtered by the selected
' symbol. The symbol doubles as the link to accounts, so it is checked for format and uniqueness
' as it is typed. A currency can only be cleared while no account refers to it, and only cleared
' rows can be removed from the table.
Imports System.Globalization.CultureInfo
Imports System.Data.OleDb
Imports System.ComponentModel

Public Class DialogForeignCurrencies
    ''' <summary>
    ''' Read once when the form is built and read again on Load. DeleteForeignCurrency reuses it
    ''' when it refills the table.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW()
    ''' <summary>
    ''' Holds the symbol of the currency row that was current when the account-selection dialog was
    ''' opened by ButtonAccounts_Click.
    ''' </summary>
    Public CurrentFCSymbol As String
    ''' <summary>
    ''' Set by MouseEnter and cleared by MouseLeave on the currency grid, so the form-level wheel
    ''' handler scrolls that grid only while the pointer is over it.
    ''' </summary>
    Dim ForCurDefDGVMouseEntered As Boolean = False 'Ausgangswert ist False


    ''' <summary>
    ''' F1 opens the help file for the current UI language at its table of contents, then jumps to
    ''' the index entry for this dialog. Any language other than English or German falls back to the
    ''' English file.
    ''' </summary>
    Private Sub DialogForeignCurrencies_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then '"Help" F1
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Foreign Currencies")
                Case "de", "de-DE"
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Fremdwährungen")
                Case Else
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Foreign Currencies")
            End Select
        End If
    End Sub

    Private Sub DialogForeignCurrencies_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Connection initialisieren
        strConnPW = Module1_DBInfo.strConnPW()
        'TableAdapter Connection-Strings setzen
        OleDbConnection1.ConnectionString = strConnPW
        ' Both adapters and the plain connection must point at the same database before any Fill
        ' or command runs.
        ForCurAccountsTableAdapter.Connection.ConnectionString = strConnPW
        ForCurDefinitionTableAdapter.Connection.ConnectionString = strConnPW

        ' If either Fill fails, the message is shown and the rest of Load is skipped. The button
        ' images and the first ShowFCDefinition call then never happen.
        Try
            ForCurAccountsTableAdapter.Fill(Me.DataSetForeignCurrencies.ForCurAccounts)
            ForCurDefinitionTableAdapter.Fill(Me.DataSetForeignCurrencies.ForCurDefinition)

        Catch ex As Exception
            'Meldung
            MsgBox("DialogForeignCurrencies_Load" & Chr(10) & Chr(10) & ex.Message)
            Exit Sub
        End Try

        'Buttons bekommen dasselbe Bild wie die Buttons im BindingNavigator
        ButtonAdd.Image = ForCurDefinitionBindingNavigator.AddNewItem.Image
        ButtonDeleteRow.Image = ForCurDefinitionBindingNavigator.DeleteItem.Image
        ButtonOK.Image = ForCurDefinitionBindingNavigatorSaveItem.Image

        ButtonDeleteFC.Image = ForCurDefinitionBindingNavigator.DeleteItem.Image

        ButtonAddAccount.Image = ForCurDefinitionBindingNavigator.AddNewItem.Image
        ButtonDeleteAccount.Image = ForCurDefinitionBindingNavigator.DeleteItem.Image

        'Focus auf FC-Name, dann die Selektion aufheben
        FCNameTextBox.Focus()
        ' ClearSelection leaves both grids with no highlighted row after loading, while
        ' ShowFCDefinition below still reads the current row into the fields.
        Try
            ForCurDefinitionDataGridView.ClearSelection()
            ForCurAccountsDataGridView.ClearSelection()
        Catch ex As Exception
            ' Hierher kommt es meist, wenn in der Tabelle keine Zeilen vorhanden sind
        End Try

        ShowFCDefinition()


    End Sub

    ''' <summary>
    ''' Adds a blank currency row and saves it straight away, then puts the view back where it was.
    ''' AddNew moves the position to the new row, so restoring sourceRowPos returns the selection to
    ''' the row that was current before.
    ''' </summary>
    Private Sub ButtonAddLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        Dim sourceRowPos, sourceRowIndex As Integer
        sourceRowIndex = ForCurDefinitionDataGridView.FirstDisplayedScrollingRowIndex

        Try
            sourceRowPos = ForCurDefinitionBindingSource.Position
        Catch ex As Exception
            sourceRowPos = ForCurDefinitionBindingSource.Position + 1
        End Try

        ForCurDefinitionBindingSource.AddNew()
        ' Clicking the save item runs Validate, EndEdit and UpdateAll, so the empty row is written
        ' to the database at once.
        ForCurDefinitionBindingNavigatorSaveItem.PerformClick()

        ' Setting the scroll index or position can throw when the value no longer fits the grid.
        ' Such failures are ignored and the grid keeps its new state.
        Try
            ForCurDefinitionDataGridView.FirstDisplayedScrollingRowIndex = sourceRowIndex
        Catch ex As Exception
        End Try

        Try
            ForCurDefinitionBindingSource.Position = sourceRowPos
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Removes the current currency row only when its symbol cell (cell 2, filled from
    ''' FCSymbolTextBox) is empty. A DBNull cell gives "" via ToString, so rows cleared by
    ''' DeleteForeignCurrency qualify. Any other row only produces the notice.
    ''' </summary>
    Private Sub ButtonDeleteLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDeleteRow.Click

        Try
            If ForCurDefinitionDataGridView.CurrentRow.Cells(2).Value.ToString = "" Then
                ForCurDefinitionBindingSource.RemoveCurrent()
                Try
                    ForCurDefinitionBindingNavigatorSaveItem.PerformClick()
                Catch exSave As Exception
                    ' RejectChanges undoes every pending change in ForCurDefinition, including the
                    ' removal, so the row reappears when the save fails.
                    DataSetForeignCurrencies.ForCurDefinition.RejectChanges()
                    MsgBox("ButtonDeleteLine_Click" & Chr(10) & Chr(10) & exSave.Message, MsgBoxStyle.Exclamation)
                End Try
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
            ' Hierher kommt es meist, wenn in der Tabelle keine Zeilen vorhanden sind
        End Try

    End Sub

    ''' <summary>
    ''' Copies the edit fields into the current grid row, commits the edit to the DataTable, and
    ''' writes all changed tables in one UpdateAll.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        'Eingabe-Daten OK Button
        EnterDataInForCurDefDGV()

        ' Runs even when EnterDataInForCurDefDGV reported an error. In that case the row was left
        ' unchanged, and only earlier pending changes get saved.
        Try
            ForCurDefinitionBindingSource.EndEdit()
            TableAdapterManager.UpdateAll(DataSetForeignCurrencies)
        Catch ex As Exception
            MsgBox("ButtonOK_Click" & Chr(10) & Chr(10) & ex.Message, MsgBoxStyle.Exclamation)
        End Try

        Try
            ForCurAccountsDataGridView.ClearSelection()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes the four edit fields into the current row of the currency grid. Name goes to cell 1,
    ''' symbol to cell 2, rate to cell 4 and date to cell 5. The rate is parsed before any cell is
    ''' written, so text that CDec cannot read leaves the row untouched and shows the message.
    ''' </summary>
    Private Sub EnterDataInForCurDefDGV()
        Dim strFCName As String
        Dim decExchangeRate As Decimal
        Dim datRateDate As DateTime
        Dim strFCSymbol As String

        Try
            'Eingabe-Daten in Datagrid View setzen
            strFCName = FCNameTextBox.Text
            strFCSymbol = FCSymbolTextBox.Text
            decExchangeRate = CDec(ExchangeRateTextBox.Text.ToString)
            ' Going through the short date string and back to DateTime drops the time of day, so
            ' only the calendar date is stored.
            datRateDate = RateDateDateTimePicker.Value.ToShortDateString
            'Daten in DGV setzen
            ForCurDefinitionDataGridView.CurrentRow.Cells(1).Value = strFCName
            ForCurDefinitionDataGridView.CurrentRow.Cells(2).Value = strFCSymbol
            ForCurDefinitionDataGridView.CurrentRow.Cells(4).Value = decExchangeRate
            ForCurDefinitionDataGridView.CurrentRow.Cells(5).Value = datRateDate
        Catch ex As Exception
            MsgBox("EnterDataInForCurDefDGV" & Chr(10) & Chr(10) & ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Validate first lets pending control validation, such as the symbol check, run. EndEdit then
    ''' commits the grid edit so UpdateAll sees it. Other methods trigger this handler through
    ''' PerformClick to reuse the sequence.
    ''' </summary>
    Private Sub ForCurDefinitionBindingNavigatorSaveItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ForCurDefinitionBindingNavigatorSaveItem.Click
        Me.Validate()
        Me.ForCurDefinitionBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.DataSetForeignCurrencies)
    End Sub

    ''' <summary>
    ''' Opens the account-selection dialog for the current currency, but only when its symbol cell
    ''' is non-empty. Otherwise it asks the user to pick a currency. Errors such as a missing
    ''' current row are swallowed.
    ''' </summary>
    Private Sub ButtonAccounts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAddAccount.Click

        Try
            If ForCurDefinitionDataGridView.CurrentRow.Cells(2).Value.ToString > "" Then
                CurrentFCSymbol = ForCurDefinitionDataGridView.CurrentRow.Cells(2).Value
                'FormSelectAccountForCur löschen
                Try
                    ' Disposing the default form instance makes the next reference create a new
                    ' one, so ShowDialog always starts with a new form. It throws if the form was
                    ' already disposed after closing through the system menu.
                    FormSelectAccountForCur.Dispose()
                Catch ex As Exception
                    ' Kommt hierher wenn formular aufgrund Schliessen via Systemmenü schon geschlossen.
                End Try
                FormSelectAccountForCur.ShowDialog()
            Else
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        MsgBox("Please select a foreign currency!", MsgBoxStyle.Information)
                    Case "de", "de-DE"
                        MsgBox("Bitte wählen Sie eine Fremdwährung!", MsgBoxStyle.Information)
                    Case Else
                        MsgBox("Please select a foreign currency!", MsgBoxStyle.Information)
                End Select
            End If
        Catch
        End Try
    End Sub

    Private Function ForCurDefinitionOK() As Boolean

    End Function

    ''' <summary>
    ''' Any click in the currency grid reloads the edit fields and the account filter from the row
    ''' that is now current.
    ''' </summary>
    Private Sub ForCurDefinitionDataGridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ForCurDefinitionDataGridView.Click
        ShowFCDefinition()
    End Sub

    ''' <summary>
    ''' Fills the edit fields from the current currency row and restricts the accounts grid to that
    ''' currency. When there is no current row, the lookups throw and are skipped. The filter and
    ''' heading then use whatever symbol the text box already holds.
    ''' </summary>
    Private Sub ShowFCDefinition()
        'Beim Lesen übertragen: Folgedaten eintragen
        Try
            FCNameTextBox.Text = ForCurDefinitionDataGridView.CurrentRow.Cells(1).Value.ToString
            FCSymbolTextBox.Text = ForCurDefinitionDataGridView.CurrentRow.Cells(2).Value.ToString
            ExchangeRateTextBox.Text = ForCurDefinitionDataGridView.CurrentRow.Cells(4).Value.ToString
        Catch ex As Exception
        End Try

        Try
            ' An empty or DBNull date cell shows today in the picker, because a DateTimePicker
            ' cannot be left blank.
            If ForCurDefinitionDataGridView.CurrentRow.Cells(5).Value.ToString = String.Empty Then
                RateDateDateTimePicker.Value = Today
            Else
                Try
                    RateDateDateTimePicker.Value = CDate(ForCurDefinitionDataGridView.CurrentRow.Cells(5).Value)
                Catch ex As Exception
                    'Das leere Datum wird ausgelassen
                End Try

            End If
        Catch ex As Exception
        End Try

        FCNameTextBox.Focus()
        Try
            ForCurAccountsDataGridView.ClearSelection()
        Catch ex As Exception
        End Try

        Dim ForCurSymbol As String = FCSymbolTextBox.Text
        ' Only the accounts of the shown currency are listed (the grid is bound to all of ForCurAccounts).
        ForCurAccountsBindingSource.Filter = "FCSymbol = '" & Replace(ForCurSymbol, "'", "''") & "'"
        ' With no symbol, the group box gets the plain heading. Otherwise the symbol is prefixed,
        ' as in "ABC - Associated Accounts".
        Select Case ForCurSymbol
            Case Is = String.Empty
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        GroupBoxAccounts.Text = "Associated Accounts"
                    Case "de", "de-DE"
                        GroupBoxAccounts.Text = "Zugehörige Konten"
                    Case Else
                        GroupBoxAccounts.Text = "Associated Accounts"
                End Select
            Case Is <> String.Empty
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        GroupBoxAccounts.Text = FCSymbolTextBox.Text & " - Associated Accounts"
                    Case "de", "de-DE"
                        GroupBoxAccounts.Text = FCSymbolTextBox.Text & " - Zugehörige Konten"
                    Case Else
                        GroupBoxAccounts.Text = FCSymbolTextBox.Text & " - Associated Accounts"
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Blocks clearing a currency that any account still refers to; otherwise it clears it through
    ''' DeleteForeignCurrency. It then resets the accounts heading from the symbol box. The box is
    ''' empty after a successful clear, so the plain heading appears.
    ''' </summary>
    Private Sub ButtonDeleteFC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDeleteFC.Click

        Dim strFCSymbol As String
        Try
            strFCSymbol = ""
            If ForCurDefinitionDataGridView.CurrentRow.Cells(2).Value.ToString > "" Then
                strFCSymbol = ForCurDefinitionDataGridView.CurrentRow.Cells(2).Value.ToString
            End If
            ' With an empty symbol, ForCurHasAccount finds nothing and returns False, so the clear
            ' path still runs.
            If ForCurHasAccount(strFCSymbol) = True Then
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        MsgBox("This currency has associated account(s) and cannot be deleted!", MsgBoxStyle.Information)
                    Case "de", "de-DE"
                        MsgBox("Diese Währung hat verbundene Konten und kann nicht gelöscht werden!", MsgBoxStyle.Information)
                    Case Else
                        MsgBox("This currency has associated account(s) and cannot be deleted!", MsgBoxStyle.Information)
                End Select
            Else
                DeleteForeignCurrency()
            End If
        Catch ex As Exception
        End Try

        If FCSymbolTextBox.Text > "" Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    GroupBoxAccounts.Text = FCSymbolTextBox.Text & " - Associated Accounts"
                Case "de", "de-DE"
                    GroupBoxAccounts.Text = FCSymbolTextBox.Text & " - Verbundene Konten"
                Case Else
                    GroupBoxAccounts.Text = FCSymbolTextBox.Text & " - Associated Accounts"
            End Select
        Else
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    GroupBoxAccounts.Text = "Associated Accounts"
                Case "de", "de-DE"
                    GroupBoxAccounts.Text = "Verbundene Konten"
                Case Else
                    GroupBoxAccounts.Text = "Associated Accounts"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Blanks the edit fields and sets every field of the matching database row to NULL instead of
    ''' deleting it. The row stays in the table as an empty row, and only then can
    ''' ButtonDeleteLine_Click remove it. The table is then refilled so the grid shows the database
    ''' state.
    ''' </summary>
    Private Sub DeleteForeignCurrency()
        'Text testBoxen löschen und Datum auf Today setzen
        FCNameTextBox.Text = ""
        FCSymbolTextBox.Text = ""
        ExchangeRateTextBox.Text = ""
        RateDateDateTimePicker.Value = Today

        Try
            'FC Symbol übernehmen
            Dim strFCSymbol As String = ForCurDefinitionDataGridView.CurrentRow.Cells(2).Value
            'SQL-Statement: Alle Felder löschen  
            Dim SQL As String = "UPDATE ForCurDefinition SET FCName = NULL, " _
                & "FCSymbol = NULL, " _
                & "ExchangeRate = NULL, " _
                & "RateDate = NULL " _
                & "WHERE FCSymbol = ?"

            OleDbCommand1.CommandText = SQL
            ' OleDb binds parameters by position, not by name, so the list is cleared first to
            ' make this the only value for the single placeholder.
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("@FCSymbol", strFCSymbol)

            'Datenbank updaten
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            OleDbCommand1.ExecuteNonQuery()
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
        Catch ex As Exception
        End Try

        'Updaten und ClientDataSet neu fuellen
        ForCurDefinitionTableAdapter.Connection.ConnectionString = strConnPW
        ' Runs even when the UPDATE failed, so the grid always reflects what is stored.
        ForCurDefinitionTableAdapter.Fill(Me.DataSetForeignCurrencies.ForCurDefinition)
        ForCurDefinitionDataGridView.ClearSelection()

    End Sub

    ''' <summary>
    ''' Enter walks the fields in entry order: name, symbol, rate, date, then the OK button.
    ''' </summary>
    Private Sub FCNameTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FCNameTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then '"Nach Eingabe FC-Name wechseln zu FCSymbolTextBox 
            FCSymbolTextBox.Focus()
        End If
    End Sub
    Private Sub FCSymbolTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FCSymbolTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then '"Nach Eingabe FC-Symbol wechseln zu ExchangeRateTextBox.Focus
            ExchangeRateTextBox.Focus()
        End If
    End Sub

    Private Sub ExchangeRateTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ExchangeRateTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then '"Nach Eingabe Kurswert wechseln zu RateDateTimePicker 
            RateDateDateTimePicker.Focus()
        End If
    End Sub

    Private Sub RateDateDateTimePicker_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RateDateDateTimePicker.KeyDown
        If e.KeyCode = Keys.Enter Then '"Nach Eingabe Datum wechseln zu OK.Focus
            ButtonOK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Any key pressed while OK has focus sends focus back to the name field, ready for the next
    ''' entry.
    ''' </summary>
    Private Sub ButtonOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ButtonOK.KeyDown
        FCNameTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Calling Validate here makes the Validating check below run as soon as the symbol box is
    ''' left.
    ''' </summary>
    Private Sub FCSymbolTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FCSymbolTextBox.LostFocus
        'Textfeld wird validiert um zu gewährleisten, dass später darauf verwiesen werden kann
        Me.Validate()
    End Sub

    ''' <summary>
    ''' Upper-cases the symbol, then rejects a trimmed symbol longer than three characters or one
    ''' with any character outside A-Z. A rejected symbol is cleared and focus is returned instead
    ''' of cancelling the event. For example, "us1" becomes "US1", fails at "1" and is cleared. The
    ''' duplicate check always runs afterwards and does nothing when the box is empty.
    ''' </summary>
    Private Sub FCSymbolTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles FCSymbolTextBox.Validating
        FCSymbolTextBox.Text = FCSymbolTextBox.Text.ToUpper

        Dim szChar As String
        Dim n As Integer
        Dim is_letter As Boolean
        Dim strFCSymbol As String = ""

        strFCSymbol = Trim(FCSymbolTextBox.Text.ToString)
        'Eingabe auf drei Stellen prüfen
        If strFCSymbol.Length > 3 Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MsgBox("Use not more than 3 characters.", MsgBoxStyle.Information)
                Case "de", "de-DE"
                    MsgBox("Nur drei Buchstaben sind möglich.", MsgBoxStyle.Information)
                Case Else
                    MsgBox("Use not more than 3 characters.", MsgBoxStyle.Information)
            End Select
            FCSymbolTextBox.Focus()
            FCSymbolTextBox.Text = ""
        Else
            'Eingabe alphabetisch prüfen
            For n = 0 To strFCSymbol.Length - 1
                szChar = strFCSymbol(n)
                ' Like with "[A-Z]" tests one character against the range. The text is already
                ' upper case here, so lower-case input passes.
                is_letter = (szChar Like "[A-Z]")

                If is_letter = False Then 'Eingabe ist kein alphabetischer Buchstabe
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-US"
                            MsgBox("Use only A-Z.", MsgBoxStyle.Information)
                        Case "de", "de-DE"
                            MsgBox("Die Buchstaben A-Z sind als Bezeichnung möglich.", MsgBoxStyle.Information)
                        Case Else
                            MsgBox("Use only A-Z.", MsgBoxStyle.Information)
                    End Select
                    FCSymbolTextBox.Focus()
                    FCSymbolTextBox.Text = ""
                    Exit For
                End If
            Next
        End If
        FCSymbolExistsCheck()
    End Sub

    ''' <summary>
    ''' Compares the symbol box with the symbol cell of every other grid row, skipping the current
    ''' row so a row does not match itself. On the first match it warns, with the symbol as the
    ''' title. It clears both the cell and the box and stops.
    ''' </summary>
    Private Sub FCSymbolExistsCheck()
        'Check if symbol exists already
        If FCSymbolTextBox.Text.ToString > "" Then
            'Zu jeder Zeile springen
            For Each row As DataGridViewRow In ForCurDefinitionDataGridView.Rows
                If FCSymbolTextBox.Text.ToString = row.Cells(2).Value.ToString And Not row Is ForCurDefinitionDataGridView.CurrentRow Then
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-US"
                            MsgBox("Currency Symbol exists already!   " & Chr(10) & "Please choose another symbol.   ", MsgBoxStyle.Exclamation, FCSymbolTextBox.Text)
                        Case "de", "de-DE"
                            MsgBox("Dieses Währungssymbol wird bereits verwendet!   " & Chr(10) & "Bitte wählen Sie ein anderes Symbol.   ", MsgBoxStyle.Exclamation, FCSymbolTextBox.Text)
                        Case Else
                            MsgBox("Currency Symbol exists already!   " & Chr(10) & "Please choose another symbol.   ", MsgBoxStyle.Exclamation, FCSymbolTextBox.Text)
                    End Select
                    ForCurDefinitionDataGridView.CurrentRow.Cells(2).Value = ""
                    FCSymbolTextBox.Text = ""
                    FCSymbolTextBox.Focus()
                    Exit Sub
                End If
            Next row
        End If
    End Sub

    ''' <summary>
    ''' Formats a date in US short form between # signs, in month/day/year order, which is the
    ''' date-literal form used in Access SQL text.
    ''' </summary>
    Private Function getDatStr(ByVal dat As Date) As String
        Return "#" & dat.ToString("d",
           New Globalization.CultureInfo("en-US")) & "#"
    End Function

    ''' <summary>
    ''' Removes the selected linked account only if DialogChartDefinition.AccountEmpty reports it as
    ''' empty. Otherwise it shows the notice that accounts with postings cannot be removed, with the
    ''' account number (cell 2 of the accounts grid) in the title.
    ''' </summary>
    Private Sub ButtonDeleteAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDeleteAccount.Click
        Dim AccountEmpty As Boolean

        Dim InfoTextEnterDate, MsgText As String
        InfoTextEnterDate = String.Empty
        MsgText = String.Empty
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                InfoTextEnterDate = "This account contains transactions!" & Chr(10) & "It is no longer possible to delete this account during this financial year."
                MsgText = "Account "
            Case "de", "de-DE"
                InfoTextEnterDate = "Dieses Konto wurde bereits bebucht!" & Chr(10) & "Es ist in diesem Geschäftsjahr nicht mehr möglich dieses Konto zu löschen."
                MsgText = "Konto "
            Case Else

                InfoTextEnterDate = "This account contains transactions!" & Chr(10) & "It is no longer possible to delete this account during this financial year."
                MsgText = "Account "
        End Select

        'Grab accountnumber from datagrid view
        Dim strAccountNumber As String = String.Empty
        Try
            strAccountNumber = ForCurAccountsDataGridView.CurrentRow.Cells(2).Value.ToString
        Catch
            ' With no current account row there is nothing to remove, so the handler returns
            ' silently.
            Exit Sub
        End Try

        'Call function becuse account is associated with any transactions
        Try
            AccountEmpty = DialogChartDefinition.AccountEmpty(strAccountNumber)
            If AccountEmpty = True Then
                Try
                    'FCAccount löschen
                    ForCurAccountsBindingSource.RemoveAt(ForCurAccountsDataGridView.CurrentRow.Index)
                Catch ex As Exception
                End Try
                'Updaten und ClientDataSet neu fuellen
                ForCurAccountsBindingSource.EndEdit()
                ' The removal lives only in the DataTable until this Update writes it to the
                ' database.
                ForCurAccountsTableAdapter.Update(DataSetForeignCurrencies.ForCurAccounts)
            Else
                'Hinweis anzeigen dass die bebuchten FCKonten nicht gelöscht werden dürfen
                MessageBox.Show(InfoTextEnterDate, MsgText & strAccountNumber,
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            ' On a failed save, RejectChanges brings the removed account back into the grid.
            DataSetForeignCurrencies.ForCurAccounts.RejectChanges()
            MsgBox("ButtonDeleteAccount_Click" & Chr(10) & Chr(10) & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True if the account number appears in ForCurAccounts. It reads the smallest and
    ''' largest ID, then queries the ID values one by one and compares each non-null AccountNumber.
    ''' IDs missing from the range return no row and are skipped.
    ''' </summary>
    Public Function IsForeignCurrencyAccount(ByVal AccountNumber As String) As Boolean
        Dim iMaxIx, iMinIx, i As Integer
        Dim strFC As String = ""
        IsForeignCurrencyAccount = False

        If OleDbConnection1.State = ConnectionState.Closed Then
            OleDbConnection1.Open()
        End If

        Try
            Dim SQL As String = "SELECT MIN(ID) FROM ForCurAccounts"

            OleDbCommand1.CommandText = SQL
            ' On an empty table MIN returns DBNull and the conversion throws. Both bounds then
            ' stay 0, the loop runs once for ID 0, and the result is False.
            iMinIx = OleDbCommand1.ExecuteScalar
            'Id des letzten ForCurAccount Datensatzes
            SQL = "SELECT MAX(ID) FROM ForCurAccounts"
            OleDbCommand1.CommandText = SQL
            'Anzahl Währungskonten von Fremdwährungskonten
            iMaxIx = OleDbCommand1.ExecuteScalar
        Catch ex As Exception
        End Try

        For i = iMinIx To iMaxIx
            Try
                Dim SQL As String = "SELECT AccountNumber FROM ForCurAccounts WHERE ID = " & i & " AND AccountNumber IS NOT NULL "
                OleDbCommand1.CommandText = SQL
                ' When a lookup throws, strFC keeps the value from the previous ID. That value was
                ' already compared and did not match.
                strFC = OleDbCommand1.ExecuteScalar
            Catch ex As Exception
            End Try

            If strFC > "" Then
                If AccountNumber.ToString = strFC.ToString Then
                    Try
                        OleDbConnection1.Close()
                    Catch ex As Exception
                    End Try
                    Return True
                End If
            End If
        Next

        If OleDbConnection1.State = ConnectionState.Open Then
            OleDbConnection1.Close()
        End If

    End Function

    ''' <summary>
    ''' Returns True if any ForCurAccounts row has the given symbol. It scans IDs from MIN to MAX
    ''' one query at a time, as IsForeignCurrencyAccount does. An empty FCSymbol never matches,
    ''' because only non-empty values are compared.
    ''' </summary>
    Private Function ForCurHasAccount(ByVal FCSymbol As String) As Boolean
        'Suche, ob die gewählte Fremdwährung noch einem Konto zugewiesen ist, mit
        'was der Löschvorgang gestoppt wird

        Dim iMaxIx, iMinIx, i As Integer
        Dim strFC As String = ""
        ' False is the default result, returned when the loop finds no match.
        ForCurHasAccount = False

        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
        Catch ex As Exception
        End Try

        'Indexgrenzen ermitteln mit MIN()- und MAX()-Abfragen
        Try
            Dim SQL As String = "SELECT MIN(ID) FROM ForCurAccounts"

            OleDbCommand1.CommandText = SQL
            iMinIx = OleDbCommand1.ExecuteScalar

            SQL = "SELECT MAX(ID) FROM ForCurAccounts"
            OleDbCommand1.CommandText = SQL
            iMaxIx = OleDbCommand1.ExecuteScalar
        Catch ex As Exception
        End Try

        'Schleifen ID-weise durchlaufen
        For i = iMinIx To iMaxIx
            Try
                Dim SQL As String = "SELECT FCSymbol FROM ForCurAccounts WHERE ID = " & i
                OleDbCommand1.CommandText = SQL
                strFC = OleDbCommand1.ExecuteScalar
            Catch ex As Exception
            End Try

            If strFC > "" Then
                If FCSymbol.ToString = strFC.ToString Then
                    Try
                        OleDbConnection1.Close()
                    Catch ex As Exception
                    End Try
                    ' The connection is closed before returning early so that the next caller
                    ' finds it closed.
                    Return True
                End If
            End If
        Next

        If OleDbConnection1.State = ConnectionState.Open Then
            OleDbConnection1.Close()
        End If
    End Function

    Private Sub ForCurDefinitionDataGridView_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ForCurDefinitionDataGridView.MouseEnter
        ForCurDefDGVMouseEntered = True
    End Sub

    Private Sub ForCurDefinitionDataGridView_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ForCurDefinitionDataGridView.MouseLeave
        ForCurDefDGVMouseEntered = False
    End Sub

    ''' <summary>
    ''' While the pointer is over the currency grid, each wheel notch moves the first visible row by
    ''' three. Going above the top throws, and the handler then snaps to row 0. For example, from
    ''' row 1 a wheel-up gives -2, which throws, so the grid lands on 0. Going past the end is
    ''' ignored.
    ''' </summary>
    Private Sub DialogForeignCurrencies_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel

        '*** MouseWheel-Action on ForCurAccounts ************************************
        Try 'if not in top or botom of grid
            If ForCurDefDGVMouseEntered Then
                If e.Delta > 0 Then 'Muasch wirbelt aufwärts
                    Try
                        ForCurDefinitionDataGridView.FirstDisplayedScrollingRowIndex -= 3
                    Catch ex As Exception
                        ForCurDefinitionDataGridView.FirstDisplayedScrollingRowIndex = 0
                    End Try
                End If
                If e.Delta < 0 Then 'Mousewheel turns down
                    Try
                        ForCurDefinitionDataGridView.FirstDisplayedScrollingRowIndex += 3
                    Catch ex As Exception
                    End Try
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pins horizontal scrolling at zero so the grid only moves vertically.
    ''' </summary>
    Private Sub ForCurDefinitionDataGridView_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ForCurDefinitionDataGridView.Scroll
        'Wichtig für Mausrad-Scrolling
        If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
            e.NewValue = 0
        End If
    End Sub


    Private Sub ButtonClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets only digits, comma, period and backspace through. When the ForceAmountSeparator setting
    ''' is on, either separator key is turned into the culture's decimal separator. For example,
    ''' under a culture using ",", typing "." inserts ",". Both keys already pass the first filter,
    ''' so the swap only changes which character appears.
    ''' </summary>
    Private Sub ExchangeRateTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ExchangeRateTextBox.KeyPress

        Dim iAsciiCode As Integer = Convert.ToInt32(e.KeyChar)
        Select Case iAsciiCode
            Case 8, 44, 46  'Backspace-Taste, 44=Komma, 46=Punkt
            Case 48 To 57   '0-9
            Case Else
                e.Handled = True
        End Select

        If My.Settings.ForceAmountSeparator = False Then
            'do nothing
        Else
            Try
                Dim strDecimalSeparator As String
                strDecimalSeparator = My.Application.Culture.NumberFormat.NumberDecimalSeparator.ToString
                Select Case strDecimalSeparator
                    Case ","
                        Select Case e.KeyChar
                            Case "."
                                e.KeyChar = ","
                        End Select
                    Case "."
                        Select Case e.KeyChar
                            Case ","
                                e.KeyChar = "."
                        End Select
                End Select
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class
