' Opens a new financial year by creating a fresh Jet database next to the current one and cloning
' the accounting system into it. The date pickers are bounded by the old year's closing date, and
' the system name is reduced to letters and digits. The click handler checks the name, the data
' directory, the lock file and the Profit+Loss balance before any database work starts. Cloning
' then runs as a fixed chain of steps, and strConnPW is switched from the old database to the new
' one partway through, so the old-year connection string is captured first. Account sheets are
' created as one table per level-3 chart row.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class DialogCloseOpenBooks
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sets the From/To pickers for the new year from the old year's PeriodEndDate. From starts the
    ''' day after the closing date. To may not come before the day after that, and defaults to one
    ''' year after the closing date. For example, a closing date on the last day of a year gives
    ''' From on the first day of the next year and To on the last day of that next year.
    ''' </summary>
    Private Sub SetDateTimePickerMinMaxDate()

        ' The command's connection is pointed at the current (old-year) database through strConnPW
        ' before it is opened.
        OleDbCommandOldYear.Connection.ConnectionString = strConnPW

        Dim dtLastYearsClosingDate As Date
        Dim dtLastYearsNextDate As Date
        Dim dtLastYearsNextYearDate As Date
        Try
            If OleDbConnectionOldYear.State = ConnectionState.Closed Then OleDbConnectionOldYear.Open()
            Dim SQL_Cmd As String = "SELECT PeriodEndDate FROM SystemInfo"
            OleDbCommandOldYear.CommandText = SQL_Cmd
            ' ExecuteScalar returns an Object that is converted to Date here. A DBNull or missing
            ' row throws and lands in the Catch, so the dates keep their default Date value.
            dtLastYearsClosingDate = OleDbCommandOldYear.ExecuteScalar
            ' The first day of the new year is the day after the stored closing date.
            dtLastYearsNextDate = DateAdd(DateInterval.Day, 1, dtLastYearsClosingDate)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The connection is closed in Finally whether or not the query succeeded, so the
            ' picker updates below do not depend on it.
            OleDbConnectionOldYear.Close()
        End Try

        ' Each picker assignment has its own empty Try, so a value the picker rejects (for example
        ' one outside its Min/Max range) skips only that assignment and the rest still run.
        Try
            DateTimePickerFrom.MinDate = dtLastYearsNextDate
        Catch ex As Exception

        End Try
        Try
            DateTimePickerFrom.Value = dtLastYearsNextDate
        Catch ex As Exception

        End Try
        Try
            dtLastYearsNextYearDate = DateAdd(DateInterval.Year, 1, dtLastYearsClosingDate)
        Catch ex As Exception

        End Try
        Try
            ' This adds two days to the closing date in total, so the To date can never equal the
            ' From date's minimum.
            DateTimePickerTo.MinDate = DateAdd(DateInterval.Day, 1, dtLastYearsNextDate)
        Catch ex As Exception

        End Try
        Try
            ' The default end date is one year after the old closing date.
            DateTimePickerTo.Value = dtLastYearsNextYearDate
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Cleans and checks the name whenever the textbox loses focus, so a bad character is reported
    ''' before the button is used.
    ''' </summary>
    Private Sub TextBoxSystemName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxSystemName.LostFocus
        TextBoxSystemNameValidating()
    End Sub

    Private Sub TextBoxSystemName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxSystemName.TextChanged

        ' The label mirrors the name trimmed and with all spaces removed. SystemAlreadyExists
        ' builds the database file name from this label rather than from the textbox.
        LabelSystemName.Text = Trim(TextBoxSystemName.Text).Replace(" ", "").ToString

    End Sub

    ''' <summary>
    ''' Strips spaces from the name, then scans it one character at a time. At the first character
    ''' that is not a letter or a digit, the user is told and the whole name is cleared. An empty
    ''' name skips the loop because the upper bound is -1.
    ''' </summary>
    Private Sub TextBoxSystemNameValidating()

        TextBoxSystemName.Text = Trim(TextBoxSystemName.Text).Replace(" ", "").ToString

        Dim blnIsOk As Boolean
        Dim strZeichen As String
        Dim strResult As String = String.Empty
        Dim i As Integer
        Dim intStringLen As Integer = TextBoxSystemName.Text.Length - 1

        For i = 0 To intStringLen
            strZeichen = TextBoxSystemName.Text.Chars(i)

            ' Like "#" matches one digit, so 0 is accepted as well as 1-9. The patterns are tested
            ' against a single character, so an accented letter fails them.
            blnIsOk = (strZeichen Like "[A-Z]") Or (strZeichen Like "[a-z]") Or (strZeichen Like "#")
            If blnIsOk = True Then
                TextBoxSystemName.Text = TextBoxSystemName.Text
                strResult = TextBoxSystemName.Text
                TextBoxSystemName.Text = strResult
            Else

                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-EN"
                        MsgBox("Use only characters A-Z, a-z, and 1-9", MsgBoxStyle.Information)
                    Case "de", "de-DE"
                        MsgBox("Der Systemname kann aus folgenden Zeichen zusammengesetzt werden: A-Z, a-z und 1-9", MsgBoxStyle.Information)
                    Case Else
                        MsgBox("Use only characters A-Z, a-z, and 1-9", MsgBoxStyle.Information)
                End Select
                ' Clearing the text also raises TextChanged, which empties the label. Exit For
                ' stops the scan because nothing is left to check.
                TextBoxSystemName.Text = String.Empty
                Exit For
            End If
        Next

    End Sub


    ''' <summary>
    ''' Returns True when SelectedDBPath holds an .mdb file named after the label text. If building
    ''' the FileInfo throws, for example on illegal path characters, the empty Catch leaves the
    ''' result False.
    ''' </summary>
    Private Function SystemAlreadyExists() As Boolean

        Dim strDBPathAndName As String
        Dim blnValue As Boolean = False

        strDBPathAndName = My.Settings.SelectedDBPath & "\" & Trim(LabelSystemName.Text.ToString) & ".mdb"

        Try
            Dim dbFile As New FileInfo(strDBPathAndName)
            If Not dbFile.Exists Then
                blnValue = False
                Return blnValue
            End If
            blnValue = True
        Catch ex As Exception
        End Try

        Return blnValue

    End Function

    ''' <summary>
    ''' Runs the whole open-new-year sequence. It validates input, reads the Profit+Loss balance,
    ''' asks for confirmation, then clones the system and reloads the selection dialog. Every early
    ''' exit resets the main form's wait indicator and the cursor, which were both set at the start.
    ''' </summary>
    Private Sub ButtonOpenNewYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOpenNewYear.Click

        FORM_MAIN.PleaseWait(True)
        Me.Cursor = Cursors.WaitCursor

        ' The balance is read before the messages are built because the profit and loss texts
        ' embed it, formatted with "N2".
        dblPLAccBalance = GetPLAccountBalance()

        Dim dirInfo As DirectoryInfo
        Dim msgSystemAlreadyExists As String = String.Empty
        Dim msgPleaseEnterSystemName As String = String.Empty
        Dim msgPleaseSelectDBDirectory As String = String.Empty
        Dim msgTheSelectedDBDirectoryNotExists As String = String.Empty
        Dim msgDatabaseInUseNow As String = String.Empty
        Dim msgENDEREQUESTEDNW As String = String.Empty
        Dim msgBOOKINGOFYEAREND As String = String.Empty
        Dim msgPlAccPositiveBalance As String = String.Empty
        Dim msgPlAccNegativeBalance As String = String.Empty
        Dim msgPlAccNotBalanced As String = String.Empty
        Dim msgPlAccInfoNotBalanced As String = String.Empty

        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                msgSystemAlreadyExists = "A system with this name already exists!" & vbLf & "New system not created!"
                msgPleaseEnterSystemName = "Please enter a system name!"
                msgPleaseSelectDBDirectory = "Please select a data directory!"
                msgTheSelectedDBDirectoryNotExists = "The selected data directory does not exist!"
                msgDatabaseInUseNow = "This accounting system is currently in use by another user." & vbLf & "Closing procedure not possible at the moment!"
                msgENDEREQUESTEDNW = "INFORMATION:  You can repeat the automatic update of 'Opening Balance' figures in the subsequent financial year several times."
                msgBOOKINGOFYEAREND = "'Closing books' and opening new financial year starts..."
                msgPlAccPositiveBalance = "The Profit+Loss-Account gives a credit balance of " & Format$(dblPLAccBalance, "N2") & " (Profit)," & vbLf & "that has not yet been added to Equity." & vbLf & vbLf & "Anyway, open the new financial year now and enter the YearEnd-Closing-Entry later?"
                msgPlAccNegativeBalance = "The Profit+Loss-Account gives a debit balance of " & Format$(dblPLAccBalance, "N2") & " (Loss)," & vbLf & "that has not yet been booked to Equity." & vbLf & vbLf & "Anyway, open the new financial year now and enter the YearEnd-Closing-Entry later?"
                msgPlAccNotBalanced = "Profit+Loss-Account not balanced!"
                msgPlAccInfoNotBalanced = "INFORMATION:  You can enter the YearEnd-Closing-Entry later. The annual income on the Profit+Loss-Account must be added to Equity. Afterwards the opening balances of the new financial year must be updated again. As long as the Profit+Loss-Account is not balanced at the end of the year, the balance is brought forward to the Profit+Loss-Account in the new year."

            Case "de", "de-DE"
                msgSystemAlreadyExists = "Ein Rechnungssystem mit diesem Namen existiert bereits!" & vbLf & "Das System wurde nicht er" & ChrW(246) & "ffnet!"
                msgPleaseEnterSystemName = "Bitte geben Sie einen Systemnamen ein!"
                msgPleaseSelectDBDirectory = "Bitte w" & ChrW(228) & "hlen Sie ein Datenbankverzeichnis!"
                msgTheSelectedDBDirectoryNotExists = "Das gew" & ChrW(228) & "hlte Datenbankverzeichnis ist nicht verf" & ChrW(252) & "gbar!"
                msgDatabaseInUseNow = "Dieses Rechnungssystem wird momentan auch von einem anderen 'User' ben" & ChrW(252) & "tzt." & vbLf & "Das Abschlie" & ChrW(223) & "en des aktuellen Gesch" & ChrW(228) & "ftsjahres ist momentan nicht m" & ChrW(246) & "glich!"
                msgENDEREQUESTEDNW = "INFORMATION:  Sie k" & ChrW(246) & "nnen die automatische Aktualisierung der Er" & ChrW(246) & "ffnungssalden im nachfolgenden Gesch" & ChrW(228) & "ftsjahr mehrmals wiederholen."
                msgBOOKINGOFYEAREND = "'Schlie" & ChrW(223) & "en der B" & ChrW(252) & "cher' und Er" & ChrW(246) & "ffnen des neuen Gesch" & ChrW(228) & "ftsjahres beginnt..."
                msgPlAccPositiveBalance = "Das GuV-Konto ergibt einen Habensaldo von " & Format$(dblPLAccBalance, "N2") & " (Gewinn)," & vbLf & "der noch nicht auf das Eigenkapital umgebucht wurde." & vbLf & vbLf & "M" & ChrW(246) & "chten Sie das neue Rechnungssystem jetzt dennoch er" & ChrW(246) & "ffnen und die Jahresabschlussbuchung sp" & ChrW(228) & "ter durchf" & ChrW(252) & "hren?"
                msgPlAccNegativeBalance = "Das GuV-Konto ergibt einen Sollsaldo von " & Format$(dblPLAccBalance, "N2") & " (Verlust)," & vbLf & "der noch nicht auf das Eigenkapital umgebucht wurde." & vbLf & vbLf & "M" & ChrW(246) & "chten Sie das neue Rechnungssystem jetzt dennoch er" & ChrW(246) & "ffnen und die Jahresabschlussbuchung sp" & ChrW(228) & "ter durchf" & ChrW(252) & "hren?"
                msgPlAccNotBalanced = "GuV-Konto noch nicht abgeschlossen!"
                msgPlAccInfoNotBalanced = "INFORMATION:  Sie k" & ChrW(246) & "nnen die Jahresabschlussbuchung sp" & ChrW(228) & "ter nachholen. Das Jahresergebnis muss dazu vom GuV-Konto auf das entsprechende Eigenkapitalkonto umgebucht werden. Anschlie" & ChrW(223) & "end m" & ChrW(252) & "ssen die Er" & ChrW(246) & "ffnungssalden im neuen Gesch" & ChrW(228) & "ftsjahr nochmals aktualisiert werden." & vbLf & vbLf _
& "Solange das GuV-Konto am Jahresende nicht ausgeglichen ist, wird der Saldo auf das GuV-Konto im neuen Jahr " & ChrW(252) & "bertragen."


            Case Else
                msgSystemAlreadyExists = "A system with this name already exists!" & vbLf & "New system not created!"
                msgPleaseEnterSystemName = "Please enter a system name!"
                msgPleaseSelectDBDirectory = "Please select a data directory!"
                msgTheSelectedDBDirectoryNotExists = "The selected data directory does not exist!"
                msgDatabaseInUseNow = "This accounting system is currently in use by another user." & vbLf & "Closing procedure not possible at the moment!"
                msgENDEREQUESTEDNW = "INFORMATION:  You can repeat the automatic update of 'Opening Balance' figures in the subsequent financial year several times."
                msgBOOKINGOFYEAREND = "'Closing books' and opening new financial year starts..."
                msgPlAccPositiveBalance = "The Profit+Loss-Account gives a credit balance of " & Format$(dblPLAccBalance, "N2") & " (Profit)," & vbLf & "that has not yet been added to Equity." & vbLf & vbLf & "Anyway, open the new financial year now and enter the YearEnd-Closing-Entry later?"
                msgPlAccNegativeBalance = "The Profit+Loss-Account gives a debit balance of " & Format$(dblPLAccBalance, "N2") & " (Loss)," & vbLf & "that has not yet been booked to Equity." & vbLf & vbLf & "Anyway, open the new financial year now and enter the YearEnd-Closing-Entry later?"
                msgPlAccNotBalanced = "Profit+Loss-Account not balanced!"
                msgPlAccInfoNotBalanced = "INFORMATION:  You can enter the YearEnd-Closing-Entry later. The annual income on the Profit+Loss-Account must be added to Equity. Afterwards the opening balances of the new financial year must be updated again. As long as the Profit+Loss-Account is not balanced at the end of the year, the balance is brought forward to the Profit+Loss-Account in the new year."

        End Select

        ' The name is cleaned before the checks below, so a name with bad characters arrives here
        ' empty and is caught by the empty-name check.
        TextBoxSystemNameValidating()

        If SystemAlreadyExists() Then
            'System vom aktuellen Verzeichnis schon vorhanden
            MsgBox(msgSystemAlreadyExists, MsgBoxStyle.Exclamation)
            ' The name is replaced with the current database's file name plus " ?". The question
            ' mark fails the character check, so the user has to edit the name before the next
            ' attempt can pass.
            TextBoxSystemName.Text = System.IO.Path.GetFileNameWithoutExtension(My.Settings.DBPathAndName) & " " & "?"
            TextBoxSystemName.Focus()
            FORM_MAIN.PleaseWait(False)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If TextBoxSystemName.Text = String.Empty Then
            MsgBox(msgPleaseEnterSystemName, MsgBoxStyle.Information)
            TextBoxSystemName.Focus()
            FORM_MAIN.PleaseWait(False)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If TextBoxDataDirectory.Text = String.Empty Then
            MsgBox(msgPleaseSelectDBDirectory, MsgBoxStyle.Information)
            FORM_MAIN.PleaseWait(False)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'Verzeichnis
        dirInfo = New DirectoryInfo(TextBoxDataDirectory.Text)
        If Not dirInfo.Exists Then
            MsgBox(msgTheSelectedDBDirectoryNotExists, MsgBoxStyle.Information)
            FORM_MAIN.PleaseWait(False)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The lock check uses the currently open system's name from the main form and its .ldb
        ' file, not the name typed for the new system.
        Dim strDBPathAndName As String = My.Settings.SelectedDBPath & "\" & Trim(FORM_MAIN.LabelAccSystem.Text.ToString) & ".ldb"
        If DatabaseInUse(strDBPathAndName) Then
            MsgBox(msgDatabaseInUseNow, MsgBoxStyle.Exclamation)
            FORM_MAIN.PleaseWait(False)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' A zero balance matches neither case and goes straight to the confirmation. Yes continues
        ' after an information box, No leaves the dialog open, and Cancel closes it.
        Select Case True
            Case dblPLAccBalance > 0
                Select Case MessageBox.Show(msgPlAccPositiveBalance, msgPlAccNotBalanced, MessageBoxButtons.YesNoCancel, _
                    MessageBoxIcon.Question)

                    Case Windows.Forms.DialogResult.Yes
                        'Proceed
                        MessageBox.Show(msgPlAccInfoNotBalanced, msgPlAccNotBalanced, MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
                    Case Windows.Forms.DialogResult.No
                        FORM_MAIN.PleaseWait(False)
                        Me.Cursor = Cursors.Default
                        Exit Sub ' neue Absicht, Abschlussbuchung ist noch nicht durchgeführt.
                    Case Windows.Forms.DialogResult.Cancel
                        Me.Close()
                        FORM_MAIN.PleaseWait(False)
                        Me.Cursor = Cursors.Default
                        Exit Sub  ' Cancel
                End Select

            Case dblPLAccBalance < 0
                Select Case MessageBox.Show(msgPlAccNegativeBalance, msgPlAccNotBalanced, MessageBoxButtons.YesNoCancel, _
                    MessageBoxIcon.Question)

                    Case Windows.Forms.DialogResult.Yes
                        'Proceed
                        MessageBox.Show(msgPlAccInfoNotBalanced, msgPlAccNotBalanced, MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
                    Case Windows.Forms.DialogResult.No
                        FORM_MAIN.PleaseWait(False)
                        Me.Cursor = Cursors.Default
                        Exit Sub ' nix machen
                    Case Windows.Forms.DialogResult.Cancel
                        Me.Close()
                        FORM_MAIN.PleaseWait(False)
                        Me.Cursor = Cursors.Default
                        Exit Sub  ' Cancel
                End Select
        End Select


        '########################################################

        Dim msgCreateNewDatabase As String = String.Empty
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN" : msgCreateNewDatabase = "Create new accounting system?"
            Case "de", "de-DE" : msgCreateNewDatabase = "Neues Rechnungssystem erstellen?"
            Case Else : msgCreateNewDatabase = "Create new accounting system?"
        End Select
        Select Case MessageBox.Show(msgCreateNewDatabase, "AccountServer", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case Windows.Forms.DialogResult.OK
                'Proceed
            Case Windows.Forms.DialogResult.Cancel
                FORM_MAIN.PleaseWait(False)
                Me.Cursor = Cursors.Default
                Exit Sub
        End Select

        '########################################################

        Try

            ' strConnPW still names the old database here. CreateNewCloneSystem reassigns it to
            ' the new file, so the old-year connection string has to be captured before that call.
            strConnOldYear = strConnPW
            OleDbConnectionOldYear.ConnectionString = strConnOldYear

            '########################################################
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-EN"
                    ' BALANCEFORWARD is set here, according to the language, before the cloning
                    ' steps below run.
                    BALANCEFORWARD = "Opening Balance"
                Case "de", "de-DE"
                    BALANCEFORWARD = "EBK Saldovortrag"
                Case Else
                    BALANCEFORWARD = "Opening Balance"
            End Select
            '########################################################

            Try
                ' Each step has its own Try, so a failing step shows a message and then stops the
                ' later steps.
                CreateNewCloneSystem()
            Catch ex As Exception
                MsgBox("'CreateNewCloneSystem' failed!" & vbLf & vbLf & ex.Message)
                Throw
            End Try

            Try
                SetSystemInfo()
            Catch ex As Exception
                MsgBox("'SetSystemInfo' failed!" & vbLf & vbLf & ex.Message)
                Throw
            End Try

            Try
                SetNextSystemInfoInOldYear()
            Catch ex As Exception
                MsgBox("'SetNextSystemInfoInOldYear' failed!" & vbLf & vbLf & ex.Message)
                Throw
            End Try

            Try
                CloneAllCCAccounts()
            Catch ex As Exception
                MsgBox("'CloneAllCCAccounts' failed!" & vbLf & vbLf & ex.Message)
                Throw
            End Try

            ' A failure in SetClientName is ignored, and the sequence continues.
            Try
                SetClientName()
            Catch ex As Exception
            End Try


            ' From here on, failures show a message but do not stop the later steps, because the
            ' new database already exists at this point.
            DialogSelectAccSystem.LabelAccountingSystem.Text = DialogSelectAccSystem.GetAccountingSystemName()

            ' The dialog is closed before the selection dialog is reloaded and shown. The rest of
            ' the handler still runs after Close.
            Me.Close()

            Try
                DialogSelectAccSystem.LoadProcedure()
            Catch ex As Exception
                MsgBox("'DialogSelectAccSystem.LoadProcedure' failed!" & vbLf & vbLf & ex.Message)
            End Try

            Try
                CopyAccBalancesInNewYear()
            Catch ex As Exception
                MsgBox("'CopyAccBalancesInNewYear' failed!" & vbLf & vbLf & ex.Message)
            End Try


            FORM_MAIN.PleaseWait(False)
            Me.Cursor = Cursors.Default

            ' ShowDialog blocks until the selection dialog is dismissed, so the cleanup below runs
            ' only after that.
            DialogSelectAccSystem.ShowDialog()

            Try
                LinkedAccountsTableCleanup()
            Catch ex As Exception
            End Try

        Catch ex As Exception
            ' Receives the exceptions rethrown by the four mandatory steps, after each step has
            ' already shown its own message.
            MsgBox("'Sub ButtonOpenNewYear_Click...' failed!" & vbLf & vbLf & "Fehler bei unvollstaendigem System (Kontenplan) im alten Jahr" & vbLf & vbLf & ex.Message)
        Finally
            ' Both connections are closed here whichever way the sequence ended, including when
            ' CreateNewCloneSystem threw before its own closing lines.
            OleDbConnectionOldYear.Close()
            OleDbConnectionNewYear.Close()
            FORM_MAIN.PleaseWait(False)
            Me.Cursor = Cursors.Default
        End Try
        ' This runs after any path through the Try except the early exits above it. It uses
        ' strConnPW as it stands, which names the new database once CreateNewCloneSystem has
        ' reassigned it.
        SetDBPWVarConn(strConnPW)
    End Sub

    ''' <summary>
    ''' Creates an empty Jet .mdb named after the textbox in SelectedDBPath and makes it the current
    ''' database. It then builds its tables in order: SystemInfo, Journal, the cloned tables, and
    ''' one sheet per account. Any failure shows a message and is rethrown to the caller's step
    ''' handler.
    ''' </summary>
    Private Sub CreateNewCloneSystem()

        Dim strNewDBPathAndName As String = My.Settings.SelectedDBPath & "\" & Trim(TextBoxSystemName.Text.ToString) & ".mdb"

        Try
            Dim catDatabase As New ADOX.Catalog
            catDatabase.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strNewDBPathAndName & ";Password=;User ID=Admin")
            ' The catalog's connection is released so the new file is not held open by ADOX while
            ' the later steps connect to it.
            catDatabase.ActiveConnection = Nothing

            ' The global path, the saved settings and the selection dialog's textbox all switch to
            ' the new file here.
            DBPathAndName = strNewDBPathAndName
            My.Settings.DBPathAndName = strNewDBPathAndName
            My.Settings.RendaToConnectionStringConfig = BuildConnectionString()

            DialogSelectAccSystem.TextBoxDBPathAndName.Text = DBPathAndName

            ' strConnPW is rebuilt after DBPathAndName changes. CloneAllAccountSheets opens the
            ' new-year connection with this value.
            strConnPW = Module1_DBInfo.strConnPW()

            '######################################################################################

            CreateTableSystemInfo()
            CreateTableJournal()
            CloneAllTables(strNewDBPathAndName)

            CloneAllAccountSheets()

            '######################################################################################

        Catch ex As Exception

            MessageBox.Show(ex.Message & _
                vbLf & "Please check if a Database with the same name already exists!" & _
                vbLf & "Please check whether the path to the Database file is valid!", _
                "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Throw
        End Try

        ' These closing lines run only on success. On failure the caller's Finally closes the
        ' connections.
        If OleDbConnectionOldYear.State = ConnectionState.Open Then OleDbConnectionOldYear.Close()
        If OleDbConnectionNewYear.State = ConnectionState.Open Then OleDbConnectionNewYear.Close()

    End Sub

    ''' <summary>
    ''' Creates one empty ledger table in the new database for each level-3 row of the chart loaded
    ''' into dsChart1. Every table gets the same column layout.
    ''' </summary>
    Private Sub CloneAllAccountSheets()

        ' The connection is closed first because OleDbConnection refuses a ConnectionString change
        ' while it is open.
        OleDbConnectionNewYear.Close()
        OleDbConnectionNewYear.ConnectionString = strConnPW

        Try
            If OleDbConnectionNewYear.State = ConnectionState.Closed Then OleDbConnectionNewYear.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
            Throw
        End Try

        ' dsChart1 is read right after this call, so the call has to come before the loop.
        LoadModuleDataSetChart1()

        Dim drRow As DataRow
        Dim strAccount As String = String.Empty
        Dim strAccLevel As String = String.Empty
        Dim strSQL As String = String.Empty

        ' Item 2 supplies the table name suffix and item 4 the level, and only level 3 rows get a
        ' sheet.
        For Each drRow In dsChart1.Tables("Table1").Rows
            strAccount = drRow.Item(2).ToString
            strAccLevel = drRow.Item(4).ToString
            ' strAccLevel is text compared against the number 3, so it is converted to a number.
            ' "3" matches, and non-numeric text makes the comparison throw out of the loop.
            Select Case strAccLevel
                Case 3
                    ' Each level-3 row gets its own sheet named AC plus item 2, so account 1000
                    ' becomes table AC1000. A repeated item 2 makes CREATE TABLE fail on the table
                    ' that already exists.
                    strSQL = "CREATE TABLE AC" & strAccount & _
                        "(AutoID AUTOINCREMENT, " & _
                        "TransDate DATE, " & _
                        "Description VARCHAR(50), " & _
                        "Memorandum VARCHAR(3), " & _
                        "CounterAcc VARCHAR(15), " & _
                        "Debit DOUBLE DEFAULT 0, " & _
                        "Credit DOUBLE DEFAULT 0, " & _
                        "Balance DOUBLE DEFAULT 0, " & _
                        "FCDebit DOUBLE DEFAULT 0, " & _
                        "FCCredit DOUBLE DEFAULT 0, " & _
                        "FCBalance DOUBLE DEFAULT 0, " & _
                        "JournalDataID LONG, " & _
                        "CCenter VARCHAR(30), " & _
                        "Voucher VARCHAR(20), " & _
                        "Tag VARCHAR(15), " & _
                        "TagA VARCHAR(15), " & _
                        "TagB VARCHAR(15), " & _
                        "TagDate DATE" & _
                        ")"

                    OleDbCommandNewYear.CommandText = strSQL
                    OleDbCommandNewYear.ExecuteNonQuery()
            End Select
        Next

        ' The connection is closed only after every sheet has been created. If a CREATE TABLE
        ' throws, the loop stops, the connection stays open, and the caller's Finally closes it.
        OleDbConnectionNewYear.Close()

    End Sub

End Class
