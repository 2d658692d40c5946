''' <summary>
''' Creates a new Jet accounting database under My.Settings.SelectedDBPath, either with freshly
''' defined empty tables or as a clone of a listed system. ButtonOK_Click runs its checks, then
''' calls CreateNewEmptySystem or, after probing the source file, CreateNewCloneSystem. Both build
''' the file with ADOX, switch DBPathAndName and the settings to it, and refresh strConnPW before
''' any table step runs. The helpers share OleDbConnection1 and OleDbCommand1, each opening and
''' closing the connection itself. Only a confirmed, completed run sets NewSystemCreated, which
''' gates SetSystemInfo and the refresh of DialogSelectAccSystem.
''' </summary>
Public Class DialogNewSystem

    ''' <summary>
    ''' Connection string read from Module1_DBInfo. It is read again on load and again after the
    ''' settings point at the new file. Most table helpers open OleDbConnection1 with it, so it must
    ''' be refreshed after that switch and before they run.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW()

    ''' <summary>
    ''' True once the create or clone step has built the new file.
    ''' </summary>
    Dim NewSystemCreated As Boolean = False

    ''' <summary>
    ''' Setting DialogResult before closing lets a caller that opened the dialog with ShowDialog see
    ''' Cancel. ButtonCancel_Click does the same.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    '****************Help************************************
    Private Sub DialogNewSystem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F1 opens the help file's table of contents and then its keyword index at this dialog's
        ' topic. "de" and "de-DE" select the German file. Any other language code, including one
        ' not listed, falls back to the English file.
        If e.KeyCode = Keys.F1 Then
            Select Case FORM_MAIN.CurrentLanguage

                Case Is = "en", "en-US"
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "New Accounting System")

                Case Is = "de", "de-DE"
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Buchhaltung neu eröffnen")

                Case Else
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "New Accounting System")

            End Select
        End If
    End Sub


    '************************* Form Load *********************
    Private Sub DialogNewSystem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '********************Set system name and Set system path********************
        Try
            ' Each setup step has its own empty Catch, so a failure here does not stop the
            ' accounting period or data directory from being filled in.
            strConnPW = Module1_DBInfo.strConnPW()
            OleDbConnection1.ConnectionString = strConnPW
            LabelSystemName.Text = ""
            TextBoxSystemName.Focus()
            ' The list of systems to clone stays hidden until the clone option is checked.
            ' RadioButtonCloneSystem_CheckedChanged toggles it.
            ListBoxAccSystems.Visible = False
        Catch ex As Exception
        End Try

        '***************Set accounting period *********************
        Try
            ' Setting DateTimePickerFrom inside this call also raises
            ' DateTimePickerFrom_ValueChanged, which computes the end date the same way.
            SetAccountingPeriod()
        Catch ex As Exception
        End Try

        '*****************Set  data Directory ****************
        Try
            ' The box is read-only and shows the settings path. The existence check and the clone
            ' probe read this text. The new file itself is always built from
            ' My.Settings.SelectedDBPath, so the two agree only while that setting is unchanged.
            TextBoxDataDirectory.Enabled = False
            TextBoxDataDirectory.Text = My.Settings.SelectedDBPath
        Catch ex As Exception
        End Try

        ' One of the two options is checked from the start, so the "select a system type" message
        ' in ButtonOK_Click is a fallback.
        Me.RadioButtonEmptySystem.Checked = True

    End Sub


    Private Sub SetAccountingPeriod()
        ' Fills the pickers with the current calendar year. The start is the first of January,
        ' built as a #month/day/year# string and converted with CType. The end is one year later
        ' minus one day, which is the last of December of the same year.
        Dim PeriodStartDate, PeriodEndDate As Date
        Dim StrDate, Datestring As String

        StrDate = Today.Year.ToString
        Datestring = "#01/01/" & StrDate & "#"

        PeriodStartDate = CType(Datestring, Date)
        DateTimePickerFrom.Value = PeriodStartDate
        PeriodEndDate = DateAdd(DateInterval.Year, 1, PeriodStartDate)
        PeriodEndDate = DateAdd(DateInterval.Day, -1, PeriodEndDate)  ' minus one day
        DateTimePickerTo.Value = PeriodEndDate
    End Sub


    Private Sub TextBoxSystemName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxSystemName.TextChanged
        ' The label holds the name with surrounding blanks and every inner space removed, so " My
        ' Books " shows as "MyBooks". SystemAlreadyExists builds its file path from this label,
        ' not from the text box.
        LabelSystemName.Text = Trim(TextBoxSystemName.Text).Replace(" ", "").ToString
    End Sub


    ''' <summary>
    ''' Handles ButtonCreate. The checks run in a fixed order, and each failing check shows a
    ''' message and returns before any file is made. When DataAccessCheck is on, a False from
    ''' FullControlAllowed stops here. An exception thrown by the access check itself is swallowed,
    ''' and processing continues.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCreate.Click
        Dim AccessCheck As Boolean = My.Settings.DataAccessCheck

        If AccessCheck = True Then
            Try
                FORM_MAIN.AccessControlCheck()
                If FORM_MAIN.FullControlAllowed() = False Then
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
        End If

        ' The messages start empty and are filled by the language switch below. "de" and "de-DE"
        ' select German. Every other code, including "en" and "en-EN", gets the English text
        ' through either the English case or Case Else.
        Dim MsgExist As String = String.Empty
        Dim MsgNameMissing As String = String.Empty
        Dim MsgDataDirMissing As String = String.Empty
        Dim MsgDataDirNotExists As String = String.Empty
        Dim MsgSystemToCloneMissing As String = String.Empty
        Dim MsgSystemNotValid As String = String.Empty
        Dim MsgSelectSystem As String = String.Empty

        Select Case FORM_MAIN.CurrentLanguage
            Case Is = "en", "en-EN"
                MsgExist = "A system with this name already exists!" & vbLf & _
                           "New system not created!"
                MsgNameMissing = "Please enter a system name!"
                MsgDataDirMissing = "Please select a data directory!"
                MsgDataDirNotExists = "The selected data directory does not exist!"
                MsgSystemToCloneMissing = "Please select a system to clone!"
                MsgSystemNotValid = "The selected system is no valid accounting system!" & vbLf & _
                                    "Please select a valid accounting system."
                MsgSelectSystem = "Select 'Create Empty System' or 'Clone Existing System'!"

            Case Is = "de", "de-DE"
                MsgExist = "Ein Rechnungssystem mit diesem Namen existiert bereits!" & vbLf & _
                           "Das System wurde nicht eröffnet!"
                MsgNameMissing = "Bitte geben Sie einen Systemnamen ein!"
                MsgDataDirMissing = "Bitte wählen Sie ein Datenbankverzeichnis!"
                MsgDataDirNotExists = "Das gewählte Datenbankverzeichnis ist nicht verfügbar!"
                MsgSystemToCloneMissing = "Bitte wählen Sie ein Rechnungssystem zum klonen!"
                MsgSystemNotValid = "Das ausgewählte System ist kein gültiges Rechnungssystem!" & vbLf & _
                                    "Bitte wählen Sie ein gültiges Rechnungssystem."
                MsgSelectSystem = "Wählen Sie 'Leeres System erstellen' oder 'Bestehendes System klonen'!"

            Case Else
                MsgExist = "A system with this name already exists!" & vbLf & _
                           "New system not created!"
                MsgNameMissing = "Please enter a system name!"
                MsgDataDirMissing = "Please select a data directory!"
                MsgDataDirNotExists = "The selected data directory does not exist!"
                MsgSystemToCloneMissing = "Please select a system to clone!"
                MsgSystemNotValid = "The selected system is no valid accounting system!" & vbLf & _
                                    "Please select a valid accounting system."
                MsgSelectSystem = "Select 'Create Empty System' or 'Clone Existing System'!"

        End Select


        ' Check if a system with ThisSystemName already exists
        If SystemAlreadyExists() = True Then
            ' The name clash is tested before the empty-name check. With an empty name the path
            ' becomes "<dir>\.mdb", so a clash is reported only if such a file exists. The text
            ' box is then cleared so the user must type a different name.
            MsgBox(MsgExist, MsgBoxStyle.Exclamation)
            Me.TextBoxSystemName.Text = ""
            Me.TextBoxSystemName.Focus()
            Exit Sub
        End If


        'Check entry of system name
        If Me.TextBoxSystemName.Text = String.Empty Then
            ' An entry made only of blanks is reduced to empty by TextBoxSystemName_Validating
            ' when focus leaves the box, so it is caught here too.
            MsgBox(MsgNameMissing, MsgBoxStyle.Information)
            Me.TextBoxSystemName.Focus()
            Exit Sub
        End If


        'Check missing selection of system type
        If Me.RadioButtonEmptySystem.Checked = False And Me.RadioButtonCloneSystem.Checked = False Then
            ' Checking Empty System again restores the default so the next click passes this test.
            MsgBox(MsgSelectSystem, MsgBoxStyle.Information)
            Me.RadioButtonEmptySystem.Checked = True
            Exit Sub
        End If


        'Check entry of data directory entry
        If Me.TextBoxDataDirectory.Text = String.Empty Then

            MsgBox(MsgDataDirMissing, MsgBoxStyle.Information)
            ' The box is refilled from the settings path because the user cannot edit it.
            Me.TextBoxDataDirectory.Text = My.Settings.SelectedDBPath
            Me.TextBoxSystemName.Focus()
            Exit Sub
        End If


        ' Check data directory selected does exist
        Dim Dir As System.IO.DirectoryInfo
        Dir = New System.IO.DirectoryInfo(Me.TextBoxDataDirectory.Text)

        ' DirectoryInfo.Exists is False both for a missing folder and for a path that cannot be
        ' resolved, so both give the same message.
        If Dir.Exists = False Then
            MsgBox(MsgDataDirNotExists, MsgBoxStyle.Information)
            Me.TextBoxDataDirectory.Focus()
            Exit Sub
        End If


        ' Cleared before each attempt, so a success from an earlier click cannot let SetSystemInfo
        ' run for a failed or cancelled one.
        NewSystemCreated = False

        ' Create  an empty system
        If Me.RadioButtonEmptySystem.Checked = True Then
            ' CreateNewEmptySystem asks for confirmation itself. Choosing Cancel there closes the
            ' dialog and leaves NewSystemCreated False, so the method ends at the flag test below.
            CreateNewEmptySystem()
            If OleDbConnection1.State = ConnectionState.Open Then
                OleDbConnection1.Close()
            End If
        End If


        If Me.RadioButtonCloneSystem.Checked = True Then
            Dim SelectedSystem As String = String.Empty

            ' With nothing selected, SelectedItem is Nothing. In Visual Basic a Nothing string
            ' compares equal to String.Empty, so the test below catches both a missing and an
            ' empty selection.
            SelectedSystem = ListBoxAccSystems.SelectedItem

            If SelectedSystem = String.Empty Then
                ' The OK/Cancel answer is not read, so both buttons simply return to the dialog.
                MessageBox.Show(MsgSystemToCloneMissing, "AccountServer", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            Dim CONPeriod As New OleDb.OleDbConnection
            Dim DbPathToCheck, PeriodStart As String
            Dim CMDPeriod As OleDb.OleDbCommand

            Try
                ' Validity probe. The chosen file is opened with BuildConnectionString and
                ' PeriodStartDate is read from SystemInfo. Any failure, such as a missing file, a
                ' refused open or no SystemInfo table, is treated as "not a valid accounting
                ' system". The read itself serves as the test.
                DbPathToCheck = Me.TextBoxDataDirectory.Text & "\" & Me.ListBoxAccSystems.SelectedItem.ToString & ".mdb"
                CONPeriod.ConnectionString = BuildConnectionStringVarPath(DbPathToCheck)
                PeriodStart = String.Empty

                CMDPeriod = New OleDb.OleDbCommand
                CMDPeriod.Connection = CONPeriod
                CMDPeriod.CommandText = "SELECT PeriodStartDate FROM SystemInfo"
                CONPeriod.Open()
                PeriodStart = CMDPeriod.ExecuteScalar
            Catch ex As Exception
                ' Closing in the Catch and again in the Finally is allowed because Close on a
                ' closed connection does nothing. The Finally still runs after Exit Sub and
                ' disposes the probe connection.
                CONPeriod.Close()
                MsgBox(MsgSystemNotValid, MsgBoxStyle.Exclamation)
                Me.ListBoxAccSystems.Focus()
                Exit Sub
            Finally
                CONPeriod.Close()
                CONPeriod.Dispose()
            End Try

            ' Create a clone of an existing system
            Try
                ' Errors that escape CreateNewCloneSystem are shown as a plain message.
                ' NewSystemCreated keeps whatever value the clone steps reached.
                CreateNewCloneSystem()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            If OleDbConnection1.State = ConnectionState.Open Then
                OleDbConnection1.Close()
            End If
        End If


        ' Only the confirmed and completed create or clone path sets the flag. A cancel at either
        ' confirmation, or a failed ADOX create, ends here without writing SystemInfo.
        If NewSystemCreated = False Then
            Exit Sub
        End If

        ' Write the system info to the System Info Table
        SetSystemInfo()

        ' SetSystemInfo has just written the one SystemInfo row for the new file, so
        ' DialogSelectAccSystem is refreshed only after that row exists.
        DialogSelectAccSystem.LabelAccountingSystem.Text = DialogSelectAccSystem.GetAccountingSystemName

        ' The remaining calls act on DialogSelectAccSystem, which reloads its lists after this
        ' dialog has been closed and disposed.
        Me.Close()
        Me.Dispose()

        '*********************** Load System Types in ListBoxSystemTypes *********************
        DialogSelectAccSystem.LoadProcedure()

        '**************************Load Accounting Systems in ListBoxAccSystems ***************************
        DialogSelectAccSystem.ShowAllAccSystems()

        ' PerformClick raises RadioButtonAll's Click event as if the user had clicked it.
        DialogSelectAccSystem.RadioButtonAll.PerformClick()

        If OleDbConnection1.State = ConnectionState.Open Then
            OleDbConnection1.Close()
        End If

    End Sub


    ''' <summary>
    ''' Path of the file that would be created: settings folder, the space-free name from
    ''' LabelSystemName, and ".mdb". If FileInfo rejects the path and throws, the Catch leaves the
    ''' result False. The Exit Function branch also returns False, because the function's implicit
    ''' return value was never set.
    ''' </summary>
    Private Function SystemAlreadyExists() As Boolean
        Dim ThisSystemName As String
        Dim boolSystemExists As Boolean = False

        ThisSystemName = My.Settings.SelectedDBPath & "\" & Trim(Me.LabelSystemName.Text.ToString) & ".mdb"

        Try
            Dim dbpath As String = ThisSystemName
            Dim FileExists As New System.IO.FileInfo(dbpath)

            If FileExists.Exists = False Then
                boolSystemExists = False
                Exit Function
            Else
                boolSystemExists = True
            End If
        Catch ex As Exception
        End Try

        Return boolSystemExists
    End Function


    ''' <summary>
    ''' Inserts the single SystemInfo row into whatever file strConnPW points at. The create paths
    ''' have just switched it to the new file. The name goes in as a positional parameter that fills
    ''' the ? marker. The two dates are embedded as #M/d/yyyy# literals from getDatStr. Only
    ''' SystemName and the two period columns are filled.
    ''' </summary>
    Private Sub SetSystemInfo()

        '********************** Write record SystemInfo ****************************
        Dim SystemName As Object = ""
        Dim PeriodStartDate, PeriodEndDate As Date
        Dim strPeriodStartDate, strPeriodEndDate As String

        SystemName = Me.TextBoxSystemName.Text
        PeriodStartDate = DateTimePickerFrom.Value
        PeriodEndDate = DateTimePickerTo.Value
        strPeriodStartDate = getDatStr(PeriodStartDate)
        strPeriodEndDate = getDatStr(PeriodEndDate)

        Try
            ' OleDbConnection1 may still carry another connection string from an earlier step, so
            ' it is reset to strConnPW before opening.
            OleDbConnection1.ConnectionString = strConnPW
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If

            Dim SqlInfo As String = "INSERT INTO SystemInfo (" & "SystemName, PeriodStartDate, PeriodEndDate" & ") VALUES(" _
                & "?, " _
                & strPeriodStartDate & ", " _
                & strPeriodEndDate & ")"

            ' Write the new accounting system info
            OleDbCommand1.CommandText = SqlInfo
            ' OleDbCommand1 is shared with all the CREATE TABLE steps. Clearing before and after
            ' keeps one stray parameter from reaching a command that has no ? marker.
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("@SystemName", SystemName)
            OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
        End Try
    End Sub


    ' Creat a new cloned system and create all tables
    Private Sub CreateNewCloneSystem()

        ' The messages start empty and are filled by language. The German clone prompt wraps the
        ' source system's name in quotes without the word "Clone".
        Dim MsgClone As String = String.Empty
        Dim MsgBeforeSystemName As String = String.Empty
        Dim MsgAfterSystemName As String = String.Empty
        Dim MsgCreated As String = String.Empty
        Dim MsgNotCreated As String = String.Empty

        Select Case FORM_MAIN.CurrentLanguage
            Case Is = "en", "en-EN"
                MsgClone = "Clone existing accounting system?"
                MsgBeforeSystemName = "Clone '"
                MsgAfterSystemName = "' ?"
                MsgCreated = "  System created!     "
                MsgNotCreated = "System not created!" & vbLf & _
                                "Please check if a database with the same name already exists!" & vbLf & _
                                "Please check whether the path to the database file is valid!"

            Case Is = "de", "de-DE"
                MsgClone = "Vorhandenes Kontensystem klonen?"
                MsgBeforeSystemName = "'"
                MsgAfterSystemName = "' klonen?"
                MsgCreated = "Das Rechnungssystem wurde erzeugt!"
                MsgNotCreated = "Das Rechnungssystem wurde nicht erzeugt!" & vbLf & _
                                "Bitte prüfen sie, ob eine Datenbank mit der gleichen Bezeichnung bereits vorhanden ist!" & vbLf & _
                                "Bitte prüfen Sie, ob der Dateipfad zur Datenbank gültig ist!"

            Case Else
                MsgClone = "Clone existing accounting system?"
                MsgBeforeSystemName = "Clone '"
                MsgAfterSystemName = "' ?"
                MsgCreated = "  System created!     "
                MsgNotCreated = "System not created!" & vbLf & _
                                "Please check if a database with the same name already exists!" & vbLf & _
                                "Please check whether the path to the database file is valid!"
        End Select

        ' Create a cloned accounting system and create all tables
        Dim strNameOfSystemToClone As String

        ' Two confirmations are needed: a general one and one naming the source system. Cancel on
        ' the first closes the dialog. Cancel on the second only returns, so the user can pick
        ' another system.
        Select Case MessageBox.Show(MsgClone, _
                                    "AccountServer", _
                                    MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

            Case DialogResult.OK
                ' ButtonOK_Click has already rejected an empty selection, so a name is present
                ' here.
                strNameOfSystemToClone = Me.ListBoxAccSystems.SelectedItem

                Select Case MessageBox.Show(MsgBeforeSystemName & strNameOfSystemToClone & MsgAfterSystemName, _
                                            "AccountServer", _
                                            MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

                    Case DialogResult.OK

                        ' Catalog.Create makes a new, empty Jet 4.0 .mdb with a database password.
                        ' It raises an error if the file already exists, which leads to the
                        ' message and exit below with NewSystemCreated still False. Setting
                        ' ActiveConnection to Nothing in the Finally releases the catalog's
                        ' connection to the file.
                        Dim xlApp As New ADOX.Catalog, ThisSystemName As String
                        'Create a new system (Database) in the selected data directory
                        ThisSystemName = My.Settings.SelectedDBPath & "\" & Trim(Me.TextBoxSystemName.Text.ToString) & ".mdb"

                        Try
                            ' The name is trimmed but not stripped of inner spaces.
                            ' TextBoxSystemName_Validating has already removed them, so this path
                            ' matches the one SystemAlreadyExists checked.
                            xlApp.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ThisSystemName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;User ID=Admin")

                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Exit Sub
                        Finally
                            xlApp.ActiveConnection = Nothing
                        End Try

                        Try
                            'Set the current DB path and name to the new database
                            DBPathAndName = ThisSystemName
                            ' The global path and the stored settings switch to the new file
                            ' before strConnPW is read again. That order is what makes the steps
                            ' below write into the new file and not into the previously selected
                            ' one.
                            My.Settings.DBPathAndName = ThisSystemName
                            My.Settings.RendaToConnectionStringConfig = Module1_DBInfo.BuildConnectionString()

                            DialogSelectAccSystem.TextBoxDBPathAndName.Text = DBPathAndName

                            ' The order of the steps below matters. SystemInfo and JournalTable
                            ' are created empty. CloneAllTables then copies the other tables from
                            ' the source and, in its Finally, puts strConnPW back on
                            ' OleDbConnection1. CloneAllAccountSheets reads the copied chart.
                            ' CreateAllCCAccounts reads the copied CostCenters and opens
                            ' OleDbConnection1 without setting its string itself.
                            strConnPW = Module1_DBInfo.strConnPW()

                            ' Create ESTblSystemInfo
                            CreateTableSystemInfo()

                            ' Create JournalTable
                            CreateTableJournal()
                            ' Clone all tables from the selected old database.
                            CloneAllTables(ThisSystemName)

                            ' Create all account sheet tables
                            CloneAllAccountSheets()

                            ' Create the Cost Center account sheet tables
                            CreateAllCCAccounts()
                            ' Most of the called steps catch their own errors and only show a
                            ' message. Reaching this line therefore means no error escaped, not
                            ' that every table was made.
                            NewSystemCreated = True

                            If OleDbConnection1.State = ConnectionState.Open Then
                                OleDbConnection1.Close()
                            End If

                            Me.Close()
                            FORM_MAIN.ValidSystem()

                        Catch ex As Exception
                            MsgBox(MsgNotCreated, MsgBoxStyle.Exclamation)
                            Exit Sub
                        Finally
                            ' After the connection is disposed, ReleaseObjectPool signals the OLE
                            ' DB provider that pooled resources can be freed once the last
                            ' connection is released.
                            OleDbConnection1.Close()
                            OleDbConnection1.Dispose()
                            OleDb.OleDbConnection.ReleaseObjectPool()
                        End Try

                        ' Reached only when the Try finished. Its Catch leaves with Exit Sub
                        ' before this message.
                        MsgBox(MsgCreated, MsgBoxStyle.Information)

                    Case DialogResult.Cancel
                        Exit Sub
                End Select

            ' Cancel on the first confirmation closes the whole dialog, unlike Cancel on the
            ' second.
            Case DialogResult.Cancel
                Me.Close()
        End Select

        If OleDbConnection1.State = ConnectionState.Open Then
            OleDbConnection1.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens the shared connection on strConnPW, which by now points at the new file, and creates
    ''' an empty JournalTable there. A failed open is reported. The CREATE then fails as well and is
    ''' reported by the outer Catch, so the caller carries on either way.
    ''' </summary>
    Private Sub CreateTableJournal()
        Try
            OleDbConnection1.ConnectionString = strConnPW
            Try
                If OleDbConnection1.State = ConnectionState.Closed Then
                    OleDbConnection1.Open()
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' Date and Memo are bracketed because both are reserved words in Jet SQL.
            ' JournalDataID is an AUTOINCREMENT primary key. This statement matches the
            ' JournalTable statement in CreateAllEmptyTables and must be kept in step with it.
            Dim SQLCreateJournal As String = "CREATE TABLE JournalTable (" _
            & "JournalDataID AUTOINCREMENT, " _
            & "PRIMARY KEY (JournalDataID), " _
            & "Locked BIT DEFAULT False, " _
            & "[Date] DATE, " _
            & "Description VARCHAR(70), " _
            & "[Memo] VARCHAR(5), " _
            & "DebitAccount VARCHAR(15), " _
            & "CreditAccount VARCHAR(15), " _
            & "Amount DOUBLE DEFAULT 0, " _
            & "CostCenter VARCHAR(30), " _
            & "Voucher VARCHAR(20), " _
            & "FCDebitAmount DOUBLE, " _
            & "FCCreditAmount DOUBLE, " _
            & "FCRate DOUBLE, " _
            & "FCSymbol VARCHAR(5), " _
            & "MemoText VARCHAR(255), " _
            & "PostedBy VARCHAR(50), " _
            & "Tag VARCHAR(15), " _
            & "TagA VARCHAR(15), " _
            & "TagB VARCHAR(15), " _
            & "TagDate DATE" & ")"

            OleDbCommand1.CommandText = SQLCreateJournal
            OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("Creating Journal Table in new system failed!" _
                & vbLf & vbLf & ex.Message)
        Finally
            OleDbConnection1.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Creates an empty SystemInfo table in the new file, with the same layout as the statement in
    ''' CreateAllEmptyTables. SetSystemInfo later adds the only row. Errors are shown, not passed
    ''' on.
    ''' </summary>
    Private Sub CreateTableSystemInfo()
        Try
            OleDbConnection1.ConnectionString = strConnPW
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If

            ' Prepare new systeminfo record
            Dim SQLCreateSystemInfo As String = "CREATE TABLE SystemInfo (" _
            & "ID AUTOINCREMENT, " _
            & "PRIMARY KEY (ID), " _
            & "SystemName VARCHAR(50), " _
            & "PeriodStartDate DATE, " _
            & "PeriodEndDate DATE, " _
            & "NextSystemName VARCHAR(50), " _
            & "NextPeriodStartDate DATE, " _
            & "NextPeriodEndDate DATE, " _
            & "SystemInUse BIT, " _
            & "Posting BIT, " _
            & "ChartInUse BIT, " _
            & "ChartError BIT, " _
            & "ClientNumber LONG, " _
            & "ClientName VARCHAR(50), " _
            & "TagA BIT, " _
            & "TagB BIT, " _
            & "TagC VARCHAR(50), " _
            & "TagD VARCHAR(50), " _
            & "TagDate1 DATE, " _
            & "TagDate2 DATE" & ")"

            OleDbCommand1.CommandText = SQLCreateSystemInfo
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("'SQLCreateSysInfo' failed!" & vbLf & vbLf & ex.Message)
        Finally
            OleDbConnection1.Close()
        End Try
    End Sub


    ' Cloning tables
    Private Sub CloneAllTables(ByVal NewSystemPathandName As String)
        'Do not clone CostCenters table records having status closed
        'Do not clone Journal table
        'Do not clone SystemInfo table
        'Do not clone account tables - the accounts table is dropped but each account table will be cloned.


        Dim dirDB As String = My.Settings.SelectedDBPath
        ' The source is the selected list entry in the settings folder, the same folder
        ' ShowAccSystems listed. BuildConnectionString opens it with the same Jet provider
        ' settings used to create the new file.
        Dim strDB As String = ListBoxAccSystems.SelectedItem & ".mdb"
        Dim Path As String = dirDB & "\" & strDB
        Dim strConnection As Object = BuildConnectionString(Path)

        ' If the open fails, only a message is shown. The first copy command below then fails and
        ' is reported by the second Try.
        OleDbConnection1.ConnectionString = strConnection
        Try
            OleDbConnection1.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            ' Clone Chart of Accounts table
            Dim SqlCloneChartTable As String = "SELECT * INTO TableChartAccounts IN '" _
                   & NewSystemPathandName & "' 'Access' FROM TableChartAccounts"
            ' Jet's SELECT ... INTO table IN 'file' 'Access' makes a new table in the other
            ' database and copies the rows into it. The target table must not exist yet. All
            ' copies share one Try, so the first failure skips every copy after it, while the
            ' Finally still runs.
            OleDbCommand1.CommandText = SqlCloneChartTable
            OleDbCommand1.ExecuteNonQuery()


            ' Clone Currency Definition Table
            Dim SQLCloneForCurDef As String = "SELECT * INTO ForCurDefinition IN '" _
                & NewSystemPathandName & "' 'Access' FROM ForCurDefinition"
            OleDbCommand1.CommandText = SQLCloneForCurDef
            OleDbCommand1.ExecuteNonQuery()


            'Clone Currency Accounts Table
            Dim SqlForCurAccounts As String = "SELECT * INTO ForCurAccounts IN '" _
                & NewSystemPathandName & "' 'Access' FROM ForCurAccounts"
            OleDbCommand1.CommandText = SqlForCurAccounts
            OleDbCommand1.ExecuteNonQuery()


            ' Clone Voucher Table
            Dim SQLCloneVoucher As String = "SELECT * INTO Voucher IN '" _
                & NewSystemPathandName & "' 'Access' FROM Voucher"
            OleDbCommand1.CommandText = SQLCloneVoucher
            OleDbCommand1.ExecuteNonQuery()

            ' Clone CostCenters Table
            Dim sqlClone As String = "SELECT * INTO CostCenters IN '" _
                & NewSystemPathandName & "' 'Access' FROM CostCenters " _
                & "WHERE Status <> 'Closed' AND Status <> 'Geschlossen'"
            ' Cost centers whose Status is 'Closed' or 'Geschlossen' are left out. Rows with a
            ' NULL Status are left out too, because NULL <> 'Closed' is not true in SQL. The blank
            ' placeholder rows of an empty system are therefore not copied.
            OleDbCommand1.CommandText = sqlClone
            OleDbCommand1.ExecuteNonQuery()


            ' Clone VAT Receivable table
            Dim SQLCloneVATReceivable As String = "SELECT * INTO VATReceivable IN '" _
                & NewSystemPathandName & "' 'Access' FROM VATReceivable"
            OleDbCommand1.CommandText = SQLCloneVATReceivable
            OleDbCommand1.ExecuteNonQuery()

            ' Clone VAT Payable table
            Dim SQLCloneVATPayable As String = "SELECT * INTO VATPayable IN '" _
                & NewSystemPathandName & "' 'Access' FROM VATPayable"
            OleDbCommand1.CommandText = SQLCloneVATPayable
            OleDbCommand1.ExecuteNonQuery()

            ' Clone CTRL key definition table
            Dim SQlCloneCtrl As String = "SELECT * INTO Ctrl IN '" _
                & NewSystemPathandName & "' 'Access' FROM Ctrl"
            OleDbCommand1.CommandText = SQlCloneCtrl
            OleDbCommand1.ExecuteNonQuery()

            ' Clone Links to Bank, Stock and Currency accounts
            Dim SQLCloneLinked As String = "SELECT * INTO LinkedAccounts IN '" _
                & NewSystemPathandName & "' 'Access' FROM LinkedAccounts"
            OleDbCommand1.CommandText = SQLCloneLinked
            OleDbCommand1.ExecuteNonQuery()

            ' Clone standard transactions
            Dim SqlCloneStdTrans As String = "SELECT * INTO StdTrans IN '" _
                           & NewSystemPathandName & "' 'Access' FROM StdTrans"
            OleDbCommand1.CommandText = SqlCloneStdTrans
            OleDbCommand1.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbConnection1.Close()
            ' Restores the new file's connection string. CreateAllCCAccounts opens
            ' OleDbConnection1 without setting it, so it depends on this reset.
            OleDbConnection1.ConnectionString = strConnPW
        End Try

    End Sub


    ' Create the account tables for all accounts in the chart of account
    Private Sub CloneAllAccountSheets()
        ' Create the account tables for all accounts registered in ChartofAccounts

        Dim dbName As String
        ' Creates an empty AC<number> sheet table in the new file for each level "3" chart entry.
        ' ChartDataID runs through every integer from the lowest to the highest key, so gaps in
        ' the keys are visited and simply skipped.
        Dim AccountLevel As String
        Dim item As Integer    'primary key
        Dim LastLevelChartItem As Integer   'last account level in chart of accounts
        Dim Firstitem As Integer    'Primary key
        Dim NewAccNumber As String          'account number of new account.


        Try

            OleDbConnection1.ConnectionString = strConnPW


            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        '****************Determine key range in chart of accounts and create account tables ***************************
        Try
            ' Read the lowest and the highest chart account item number as primary key
            Dim sqlChartItem As String = "SELECT MIN(ChartDataID) FROM TableChartAccounts"
            OleDbCommand1.CommandText = sqlChartItem
            ' On an empty chart, MIN returns a database null that cannot become an Integer. The
            ' Catch then closes the connection and leaves without creating any sheet.
            Firstitem = OleDbCommand1.ExecuteScalar

            sqlChartItem = "SELECT MAX(ChartDataID) FROM TableChartAccounts"
            OleDbCommand1.CommandText = sqlChartItem
            LastLevelChartItem = OleDbCommand1.ExecuteScalar
        Catch ex As Exception
            OleDbConnection1.Close()
            Return
        End Try

        '******************** Loop through all chart account items ******************
        For item = Firstitem To LastLevelChartItem
            'Read the account level of an account chart item record.
            AccountLevel = String.Empty
            Try
                Dim sqlAC As String = "SELECT AccountLevel FROM TableChartAccounts WHERE ChartDataID = " _
                                       & item & " AND AccountLevel IS NOT NULL"
                OleDbCommand1.CommandText = sqlAC
                ' The IS NOT NULL filter makes a row with no level return no row at all, which
                ' gives Nothing and not a database null. Nothing never equals "3", so such rows,
                ' including the ten blank rows of an empty system, are skipped.
                AccountLevel = OleDbCommand1.ExecuteScalar
            Catch
            End Try

            ' proceed only for account level 3
            If AccountLevel = "3" Then
                ' Read the account number
                Dim sqlChartItem As String = "SELECT AccountNumber FROM TableChartAccounts WHERE ChartDataID = " & item
                OleDbCommand1.CommandText = sqlChartItem
                ' This read is outside the inner Try, so an error here leaves the method and
                ' reaches the caller's Catch.
                NewAccNumber = OleDbCommand1.ExecuteScalar

                Try
                    ' Creating the account table
                    dbName = "CREATE TABLE AC" & NewAccNumber & _
                        "(AutoID AUTOINCREMENT, PRIMARY KEY (AutoID), " & _
                            "TransDate DATE, " & _
                            "Description VARCHAR(70), " & _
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
                            "TagDate DATE" & ")"
                    ' Example: ChartDataID 5 with level "3" and account number 1000 gives table
                    ' AC1000. A duplicate number, or one that is not valid in a table name,
                    ' produces a message and the loop goes on with the next key.
                    OleDbCommand1.CommandText = dbName
                    OleDbCommand1.ExecuteNonQuery()


                Catch ex As Exception
                    MsgBox("New Account '" & NewAccNumber & "' not created!" & vbLf & vbLf & ex.Message)
                End Try
            End If
        Next

        OleDbConnection1.Close()
    End Sub


    ''' <summary>
    ''' Creates an empty CC&lt;number&gt; table in the new file for each cost center that has a
    ''' number and is not closed. The adapter builds its own connection from strConnPW. The CREATE
    ''' commands go through OleDbConnection1, whose string CloneAllTables reset.
    ''' </summary>
    Private Sub CreateAllCCAccounts()
        ' Create the sheet tables for all accounts registered in Cost Center definition table

        Dim ThisDataSetCostCenters As New DataSetCostCenters
        ThisDataSetCostCenters.Clear()
        Dim tableCostCenters As DataTable = ThisDataSetCostCenters.CostCenters
        Dim adapterCostCenters As New OleDb.OleDbDataAdapter("SELECT CCNumber FROM CostCenters " & _
       "WHERE CCNumber <> '' AND Status <> 'Closed' AND Status <> 'Geschlossen'", strConnPW)

        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        '*************** Fill DataSet with CostCenter table ****************************
        adapterCostCenters.Fill(ThisDataSetCostCenters.CostCenters)


        ' Add records to Cost Center account sheet table
        Dim roww As DataRow
        For Each roww In tableCostCenters.Rows
            ' Reads the column at index 2 of the typed CostCenters table. A blank value is skipped
            ' so no table named just "CC" is attempted.
            If roww.Item(2).ToString <> String.Empty Then

                Dim acName As String

                Try
                    ' Creating the account table

                    acName = "CREATE TABLE CC" & roww.Item(2).ToString & _
                           "(AutoID AUTOINCREMENT, " & _
                                "TransDate DATE, " & _
                                "AccountNumber VARCHAR(15), " & _
                                "AccountName VARCHAR(50), " & _
                                "Debit DOUBLE DEFAULT 0, " & _
                                "Credit DOUBLE DEFAULT 0, " & _
                                "Balance DOUBLE DEFAULT 0, " & _
                                "Tag VARCHAR(15)" & ")"

                    OleDbCommand1.CommandText = acName
                    ' Any error, such as an existing table of the same name, is ignored silently
                    ' and the loop moves to the next cost center. The CC tables have an
                    ' AUTOINCREMENT column but no PRIMARY KEY clause.
                    OleDbCommand1.ExecuteNonQuery()


                Catch ex As Exception

                End Try

            End If

        Next

        ' The adapter's own connection is not touched here. Fill opens and closes it by itself.
        OleDbConnection1.Close()
        ThisDataSetCostCenters.Dispose()


    End Sub


    ' Creat a new empty system and create all tables
    Private Sub CreateNewEmptySystem()
        ' Unlike the clone path, a failure in CreateAllEmptyTables is passed back up to this
        ' method. It lands in the Catch below, so MsgNotCreated is shown and NewSystemCreated
        ' stays False.
        Dim MsgCreate As String = String.Empty
        Dim MsgCreated As String = String.Empty
        Dim MsgNotCreated As String = String.Empty

        Select Case FORM_MAIN.CurrentLanguage
            Case Is = "en", "en-EN"
                MsgCreate = "Create new accounting system?"
                MsgCreated = "  System created!     "
                MsgNotCreated = "System not created!" & vbLf & _
                                "Please check if a database with the same name already exists!" & vbLf & _
                                "Please check whether the path to the database file is valid!"

            Case Is = "de", "de-DE"
                MsgCreate = "Neues Rechnungssystem erzeugen?"
                MsgCreated = "Das Rechnungssystem wurde erzeugt!"
                MsgNotCreated = "Das Rechnungssystem wurde nicht erzeugt!" & vbLf & _
                                "Bitte prüfen Sie, ob eine Datenbank mit der gleichen Bezeichnung bereits vorhanden ist!" & vbLf & _
                                "Bitte prüfen Sie, ob der Dateipfad zur Datenbank gültig ist!"

            Case Else
                MsgCreate = "Create new accounting system?"
                MsgCreated = "  System created!     "
                MsgNotCreated = "System not created!" & vbLf & _
                                "Please check if a database with the same name already exists!" & vbLf & _
                                "Please check whether the path to the database file is valid!"

        End Select


        ' Create a standard accounting system and create all tables
        Select Case MessageBox.Show(MsgCreate, _
                        "AccountServer", _
                         MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case DialogResult.OK
                Dim xlApp As ADOX.Catalog, ThisSystemName As String
                'Create a new system (Database) in the selected data directory
                ThisSystemName = My.Settings.SelectedDBPath & "\" & Trim(Me.TextBoxSystemName.Text.ToString) & ".mdb"

                Try
                    ' Create raises an error if the file already exists, so a leftover file with
                    ' the same name goes straight to MsgNotCreated.
                    xlApp = New ADOX.Catalog
                    xlApp.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ThisSystemName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;User ID=Admin")
                    xlApp.ActiveConnection = Nothing

                    'Set the current DB path and name to the new database
                    DBPathAndName = ThisSystemName
                    ' As in the clone path, the settings and the global path switch to the new
                    ' file before strConnPW is read again. Otherwise CreateAllEmptyTables would
                    ' build its tables in the previously selected database.
                    My.Settings.DBPathAndName = ThisSystemName
                    My.Settings.RendaToConnectionStringConfig = Module1_DBInfo.BuildConnectionString()
                    DialogSelectAccSystem.TextBoxDBPathAndName.Text = DBPathAndName

                    strConnPW = Module1_DBInfo.strConnPW()

                    ' Create all empty tables
                    CreateAllEmptyTables()
                    NewSystemCreated = True

                    Me.Close()
                    MsgBox(MsgCreated, MsgBoxStyle.Information)
                    ' Exit Sub leaves at once, but the Finally still closes OleDbConnection1.
                    Exit Sub

                Catch ex As Exception
                    MsgBox(MsgNotCreated, MsgBoxStyle.Exclamation)
                Finally
                    OleDbConnection1.Close()

                End Try

            ' Cancel closes the whole dialog without creating a file.
            Case DialogResult.Cancel
                Me.Close()
        End Select

        If OleDbConnection1.State = ConnectionState.Open Then
            OleDbConnection1.Close()
        End If
    End Sub

    ' Creating ALL tables in a new empty system
    Private Sub CreateAllEmptyTables()

        ' Builds the full set of empty tables in the new file, with a few seed rows, in one Try.
        ' The first failing statement stops the rest, shows a message and rethrows to
        ' CreateNewEmptySystem.
        Dim item, iKey As Integer

        Try
            OleDbConnection1.ConnectionString = strConnPW
            ' The shared command's connection gets the same string, so both point at the new file
            ' before the open below.
            OleDbCommand1.Connection.ConnectionString = strConnPW
            OleDbConnection1.Close()


            Try
                If OleDbConnection1.State = ConnectionState.Closed Then
                    OleDbConnection1.Open()
                End If

            Catch ex As Exception
                ' An open failure is only shown here. The first CREATE then fails and is reported
                ' and rethrown by the outer Catch.
                MsgBox(ex.Message)
            End Try

            ' Create ESTblSystemInfo
            '*******************************************************
            Dim SQLCreateSystemInfo As String = _
            "CREATE TABLE SystemInfo (" & _
            "ID AUTOINCREMENT, " & _
            "PRIMARY KEY (ID), " & _
            "SystemName VARCHAR(50), " & _
            "PeriodStartDate DATE, " & _
            "PeriodEndDate DATE, " & _
            "NextSystemName VARCHAR(50), " & _
            "NextPeriodStartDate DATE, " & _
            "NextPeriodEndDate DATE, " & _
            "SystemInUse BIT, " & _
            "Posting BIT, " & _
            "ChartInUse BIT, " & _
            "ChartError BIT, " & _
            "ClientNumber LONG, " & _
            "ClientName VARCHAR(50), " & _
            "TagA BIT, " & _
            "TagB BIT, " & _
            "TagC VARCHAR(50), " & _
            "TagD VARCHAR(50), " & _
            "TagDate1 DATE, " & _
            "TagDate2 DATE" & ")"

            OleDbCommand1.CommandText = SQLCreateSystemInfo
            OleDbCommand1.ExecuteNonQuery()


            ' Create JournalTable
            '*******************************************************
            Dim SQLCreateJournal As String = "CREATE TABLE JournalTable (" _
                & "JournalDataID AUTOINCREMENT, " _
                & "PRIMARY KEY (JournalDataID), " _
                & "Locked BIT DEFAULT False, " _
                & "[Date] DATE, " _
                & "Description VARCHAR(70), " _
                & "[Memo] VARCHAR(5), " _
                & "DebitAccount VARCHAR(15), " _
                & "CreditAccount VARCHAR(15), " _
                & "Amount DOUBLE DEFAULT 0, " _
                & "CostCenter VARCHAR(30), " _
                & "Voucher VARCHAR(20), " _
                & "FCDebitAmount DOUBLE, " _
                & "FCCreditAmount DOUBLE, " _
                & "FCRate DOUBLE, " _
                & "FCSymbol VARCHAR(5), " _
                & "MemoText VARCHAR(255), " _
                & "PostedBy VARCHAR(50), " _
                & "Tag VARCHAR(15), " _
                & "TagA VARCHAR(15), " _
                & "TagB VARCHAR(15), " _
                & "TagDate DATE" & ")"

            OleDbCommand1.CommandText = SQLCreateJournal
            OleDbCommand1.ExecuteNonQuery()

            ' Create TableChartAccounts
            '*******************************************************
            Dim SQLCreateTableCharts As String = "CREATE TABLE TableChartAccounts (" _
                & "ChartDataID AUTOINCREMENT, " _
                & "RowIndex LONG, " _
                & "AccountNumber VARCHAR(15), " _
                & "AccountName VARCHAR(50), " _
                & "AccountLevel VARCHAR(5), " _
                & "L2GroupName VARCHAR (50), " _
                & "L1GroupName VARCHAR(50), " _
                & "AccountType VARCHAR(10), " _
                & "AccountClass VARCHAR(20), " _
                & "AccountClassID VARCHAR(5), " _
                & "TagA BIT, " _
                & "TagB VARCHAR(10)" & ")"

            OleDbCommand1.CommandText = SQLCreateTableCharts
            OleDbCommand1.ExecuteNonQuery()

            ' Create 10 blank records in empty ChartOfAccounts table
            For item = 1 To 10
                ' Ten placeholder chart rows get RowIndex 1 through 10 and a NULL AccountNumber.
                ' Their AccountLevel is also NULL, so CloneAllAccountSheets makes no sheets for
                ' them if this system is later cloned.
                Dim SQLCreateDownloadBlankRecords As String = "INSERT INTO TableChartAccounts (" _
                & "RowIndex, AccountNumber" & ") VALUES (" & item & ", NULL)"
                OleDbCommand1.CommandText = SQLCreateDownloadBlankRecords
                OleDbCommand1.ExecuteNonQuery()
            Next

            ' Create Voucher Table
            '*******************************************************
            Dim SQlCreateJournalNumber As String = "CREATE TABLE Voucher (" _
            & "ID AUTOINCREMENT, " _
            & "PRIMARY KEY (ID), " _
            & "Voucher VARCHAR(20), " _
            & "Description VARCHAR(50), " _
            & "MaxNumber LONG DEFAULT 0, " _
            & "Tag VARCHAR(15)" & ")"
            OleDbCommand1.CommandText = SQlCreateJournalNumber
            OleDbCommand1.ExecuteNonQuery()

            '**************
            Dim SqlCreateDownloadJournalNumber As String = "INSERT INTO Voucher (" _
            & "Voucher, Description" & ") VALUES (" _
            & "NULL, NULL)"
            OleDbCommand1.CommandText = SqlCreateDownloadJournalNumber
            ' The same INSERT is run three times in a row, which leaves three blank Voucher rows.
            OleDbCommand1.ExecuteNonQuery()

            OleDbCommand1.ExecuteNonQuery()
            OleDbCommand1.ExecuteNonQuery()


            ' Create Currency definition table
            '*******************************************************
            Dim SQlCreateForCurDefinition As String = "CREATE TABLE ForCurDefinition (" _
                      & "ID AUTOINCREMENT, " _
                      & "PRIMARY KEY (ID), " _
                      & "FCName VARCHAR(30), " _
                      & "FCSymbol VARCHAR(10), " _
                      & "Decimals SHORT, " _
                      & "ExchangeRate DOUBLE, " _
                      & "RateDate DATE, " _
                      & "FCProfitAccount VARCHAR(15), " _
                      & "FCLossAccount VARCHAR(15), " _
                      & "Tag VARCHAR(15)" & ")"

            OleDbCommand1.CommandText = SQlCreateForCurDefinition
            OleDbCommand1.ExecuteNonQuery()

            Dim SqlCreateDownloadCurDef As String = "INSERT INTO ForCurDefinition " _
                       & "(FCName) VALUES " _
                       & "(NULL)"
            OleDbCommand1.CommandText = SqlCreateDownloadCurDef
            ' The same INSERT is run three times in a row, which leaves three blank currency
            ' definition rows.
            OleDbCommand1.ExecuteNonQuery()

            OleDbCommand1.ExecuteNonQuery()
            OleDbCommand1.ExecuteNonQuery()


            'Create currency accounts table
            '*******************************************************
            Dim SQLCreateCurAccounts As String = "CREATE TABLE ForCurAccounts (" _
            & "ID AUTOINCREMENT, " _
            & "PRIMARY KEY (ID), " _
            & "FCSymbol VARCHAR(10), " _
            & "AccountNumber VARCHAR(15), " _
            & "AccountName VARCHAR(50), " _
            & "Tag VARCHAR(15)" & ")"

            OleDbCommand1.CommandText = SQLCreateCurAccounts
            OleDbCommand1.ExecuteNonQuery()


            ' Create CostCenters table
            '*******************************************************
            Dim SQLCreateCC As String = "CREATE TABLE CostCenters (" _
            & "AutoID AUTOINCREMENT, " _
            & "PRIMARY KEY (AutoID), " _
            & "RowIndex LONG, " _
            & "CCNumber VARCHAR(20), " _
            & "Description VARCHAR(50), " _
            & "StartDate DATE, " _
            & "EndDate DATE, " _
            & "Status VARCHAR(50), " _
            & "Tag VARCHAR(15)" & ")"

            OleDbCommand1.CommandText = SQLCreateCC
            OleDbCommand1.ExecuteNonQuery()

            '**********************
            Dim SQLCreateCC_1st As String = "INSERT INTO CostCenters (" _
            & "CCNumber" & ") VALUES (NULL)"
            OleDbCommand1.CommandText = SQLCreateCC_1st

            ' Three runs of the same INSERT leave three cost center rows with NULL CCNumber and
            ' NULL Status. The CCNumber <> '' test in CreateAllCCAccounts and the Status filter in
            ' CloneAllTables both exclude them.
            OleDbCommand1.ExecuteNonQuery()
            OleDbCommand1.ExecuteNonQuery()
            OleDbCommand1.ExecuteNonQuery()


            ' Create VATReceivable
            '*******************************************************
            'File TABLE VATReceivable(VAT-Tax Receivable) 
            Dim SQLCreateVATRec As String = "CREATE TABLE VATReceivable (" _
            & "AutoID AUTOINCREMENT, " _
            & "PRIMARY KEY (AutoID), " _
            & "VATPercent SINGLE DEFAULT 0, " _
            & "VATAccNumber VARCHAR(15), " _
            & "Ctrl VARCHAR(3), " _
            & "TurnoverAccNumber VARCHAR(15), " _
            & "Linked BIT DEFAULT False, " _
            & "Tag VARCHAR(15), " _
            & "RowIndex INTEGER" & ")"

            OleDbCommand1.CommandText = SQLCreateVATRec
            OleDbCommand1.ExecuteNonQuery()


            ' Create VATPayable
            '*******************************************************
            'File TABLE VATPayable(VAT-Tax Payable) 
            Dim SQLCreateVATPayable As String = "CREATE TABLE VATPayable (" _
            & "AutoID AUTOINCREMENT, " _
            & "PRIMARY KEY (AutoID), " _
            & "VATPercent SINGLE DEFAULT 0, " _
            & "VATAccNumber VARCHAR(15), " _
            & "Ctrl VARCHAR(3), " _
            & "TurnoverAccNumber VARCHAR(15), " _
            & "Linked BIT DEFAULT False, " _
            & "Tag VARCHAR(15), " _
            & "RowIndex INTEGER" & ")"
            OleDbCommand1.CommandText = SQLCreateVATPayable
            OleDbCommand1.ExecuteNonQuery()


            ' Create CTRL Key definition table
            '*******************************************************
            'File TABLE Ctrl
            Dim SQLCreateTabStdKeys As String = "CREATE TABLE Ctrl (" _
                        & "AutoID AUTOINCREMENT, " _
                        & "PRIMARY KEY (AutoID), " _
                        & "KeyCode INTEGER, " _
                        & "KeyChar VARCHAR(3), " _
                        & "CharInUse BIT DEFAULT False, " _
                        & "WhereInUse VARCHAR(15), " _
                        & "Tag VARCHAR(15)" & ")"

            OleDbCommand1.CommandText = SQLCreateTabStdKeys
            OleDbCommand1.ExecuteNonQuery()


            'Prepare 26 Ctrl keycode (record) for writing into the database table
            For iKey = 65 To 90
                ' One row per uppercase letter. iKey runs from 65 to 90, and ChrW turns each code
                ' into its letter, so 65 is stored with 'A' and 90 with 'Z', 26 rows in all.
                Dim SQLCreateStoreStdKeys As String = "INSERT INTO Ctrl (" _
                & "KeyCode" & ", " _
                & "KeyChar" & ") VALUES (" _
                & iKey & ", " _
                & "'" & ChrW(iKey) & "'" & ")"

                OleDbCommand1.CommandText = SQLCreateStoreStdKeys
                OleDbCommand1.ExecuteNonQuery()
            Next


            ' Create Linked Accounts table
            '*******************************************************
            'File TABLE LinkedAccounts (links to bank, stock, etc.)
            Dim SQLCreateLinkedAccounts As String = "CREATE TABLE LinkedAccounts (" _
            & "AutoID AUTOINCREMENT, " _
            & "PRIMARY KEY (AutoID), " _
            & "AccountNumber VARCHAR(15), " _
            & "AccountName VARCHAR(50), " _
            & "Linked BIT DEFAULT False, " _
            & "LinkedWith VARCHAR(15), " _
            & "Tag VARCHAR(15)" & ")"

            OleDbCommand1.CommandText = SQLCreateLinkedAccounts
            OleDbCommand1.ExecuteNonQuery()


            ' Create StdTrans table using the standard keys.
            '*******************************************************
            Dim SQLCreateStdTrans As String = "CREATE TABLE StdTrans (" _
                      & "AutoID AUTOINCREMENT, " _
                     & "PRIMARY KEY (AutoID), " _
                      & "TransDate DATE, " _
                      & "Description VARCHAR(70), " _
                      & "Amount DOUBLE DEFAULT 0, " _
                      & "DebitAccount VARCHAR(15), " _
                      & "CreditAccount VARCHAR(15), " _
                      & "CostCenter VARCHAR(30), " _
                      & "Ctrl VARCHAR(3), " _
                      & "Tag VARCHAR(15), " _
                      & "RowIndex INTEGER" & ")"

            OleDbCommand1.CommandText = SQLCreateStdTrans
            OleDbCommand1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("'CreateAllEmptyTables' failed" & vbLf & vbLf & ex.Message)
            ' Throw passes the original exception on after the message, so CreateNewEmptySystem
            ' can report that the system was not created.
            Throw
        Finally
            OleDbConnection1.Close()
        End Try
    End Sub

    '*********************'Cancel button clicked ************************
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Reports Cancel to a caller that used ShowDialog, then closes.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub RadioButtonCloneSystem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonCloneSystem.CheckedChanged

        ' The list is shown only while the clone option is checked, so a user cannot pick a source
        ' for an empty system.
        If RadioButtonCloneSystem.Checked = True Then
            ListBoxAccSystems.Visible = True
        Else
            ListBoxAccSystems.Visible = False
        End If

    End Sub

    Private Sub RadioButtonCloneSystem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonCloneSystem.Click
        ' The list is rebuilt on every click of the clone option, so files added to the folder
        ' since the last click appear.
        ShowAccSystems()
    End Sub

    '**************************Show Accounting Systems ***************************
    Private Sub ShowAccSystems()

        ' Clearing first keeps repeated clicks from adding duplicate entries.
        ListBoxAccSystems.Items.Clear()
        Dim strDirectoryPath As String

        strDirectoryPath = My.Settings.SelectedDBPath

        'Get all accounting systems  to be shown in a list box.
        Try

            Dim dir As New System.IO.DirectoryInfo(strDirectoryPath)

            Dim files() As System.IO.FileInfo
            Dim xcount As Integer
            ' Lists only the top level of the settings folder. If the folder is missing or
            ' unreadable, the empty Catch leaves the list empty.
            files = dir.GetFiles("*.mdb", System.IO.SearchOption.TopDirectoryOnly)
            For xcount = 0 To files.Length - 1
                Dim strName As String
                strName = files(xcount).Name
                ' These two files are skipped. The = comparison is case-sensitive under Visual
                ' Basic's default binary comparison, so a differently cased spelling of either
                ' name would still be listed.
                If strName = "SystemMetaData.mdb" Then
                ElseIf strName = "MyReports.mdb" Then
                Else
                    ' Entries show the file name without the extension, so Books.mdb appears as
                    ' Books. CreateNewCloneSystem and CloneAllTables add ".mdb" back to rebuild
                    ' the path.
                    ListBoxAccSystems.Items.Add(files(xcount).Name.Replace(".mdb", ""))
                End If
            Next

        Catch ex As Exception
        End Try
    End Sub

    '*********************** Building connection string 
    Public Function BuildConnectionString(ByVal DBPathAndName)
        '**** Modification Beginn ****
        '****************************

        Dim builder As New OleDb.OleDbConnectionStringBuilder

        ' The builder quotes values as needed, so a path containing spaces or semicolons still
        ' yields a valid connection string.
        With builder
            .Add("Provider", "Microsoft.Jet.OLEDB.4.0")
            .Add("Data Source", DBPathAndName)
            .Add("User ID", "Admin")
            .Add("Password", "")
            ' For Jet, "Password" is the user password for the Admin account, while "Jet
            ' OLEDB:Database Password" is the password on the database file itself.
            .Add("Jet OLEDB:Database Password", "YOUR_DB_PASSWORD")
        End With

        ' The result is assigned to ConnectionString as well as returned.
        ConnectionString = builder.ConnectionString

        Return ConnectionString

        '**************************
        '**** Modification Ende ****
    End Function


    Private Function getDatStr(ByVal dat As Date) As String
        ' Formats the date with the en-US short date pattern and wraps it in #. The result is
        ' #M/d/yyyy#, which Jet SQL reads as month/day whatever the machine's culture, so the
        ' fifth of March comes out as #3/5/ followed by the year. The time of day is dropped.
        Return "#" & dat.ToString("d", New System.Globalization.CultureInfo("en-US")) & "#"
    End Function

    '*************************** Validating System Name **********************************
    ' only A-Z, a-z, 0-9 allowed. No other characters
    Private Sub TextBoxSystemName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBoxSystemName.Validating
        ' Spaces are stripped before the check, so the text box then agrees with LabelSystemName.
        ' An empty result skips the loop and passes here, and ButtonOK_Click then reports the
        ' missing name.
        Me.TextBoxSystemName.Text = Trim(Me.TextBoxSystemName.Text).Replace(" ", "").ToString
        Dim isStringOK As Boolean
        Dim newstring As String = ""
        Dim x As Integer
        For x = 0 To Me.TextBoxSystemName.Text.Length - 1

            ' Only A-Z, a-z, 0-9 allowed. No other characters
            isStringOK = Me.TextBoxSystemName.Text(x) Like "[A-Z]" _
                         Or Me.TextBoxSystemName.Text(x) Like "[a-z]" _
                         Or Me.TextBoxSystemName.Text(x) Like "#"

            If isStringOK = True Then
                Me.TextBoxSystemName.Text = Me.TextBoxSystemName.Text
                newstring = Me.TextBoxSystemName.Text
                Me.TextBoxSystemName.Text = newstring
            Else
                Select Case FORM_MAIN.CurrentLanguage
                    Case Is = "en", "en-EN"
                        MsgBox("Use only characters A-Z, a-z, and 1-9", MsgBoxStyle.Information)

                    Case Is = "de", "de-DE"
                        MsgBox("Der Systemname kann aus folgenden Zeichen zusammengesetzt werden: A-Z, a-z und 1-9", MsgBoxStyle.Information)

                    Case Else
                        MsgBox("Use only characters A-Z, a-z, and 1-9", MsgBoxStyle.Information)

                End Select

                ' Cancelling validation keeps focus in the name box. Exit For stops at the first
                ' bad character so only one message appears.
                e.Cancel = True
                Exit For
            End If
        Next
    End Sub

    Private Sub DateTimePickerFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePickerFrom.ValueChanged
        Dim PeriodEndDate As Date

        Try
            ' Each new start date moves the end to one year later minus one day. Errors are
            ' swallowed, such as an end beyond the picker's allowed range, which leaves the old
            ' end date in place.
            PeriodEndDate = DateAdd(DateInterval.Year, 1, DateTimePickerFrom.Value)
            PeriodEndDate = DateAdd(DateInterval.Day, -1, PeriodEndDate)  ' minus one day
            DateTimePickerTo.Value = PeriodEndDate
        Catch ex As Exception
        End Try
    End Sub

End Class
