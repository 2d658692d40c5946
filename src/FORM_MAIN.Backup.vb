' Backs up, restores daily snapshots of, and compacts the program's main database and two
' companion files, and switches the main form's commands on or off. BackUp and ConfirmBackup share
' the fields OriginalDBPathAndFileNameToSave, TargetDBPathAndFileName and BackupCopySucceeded, so
' ConfirmBackup only reports correctly after BackUp has run. AutoBackupTodayTemp writes one daily
' copy per day of the month into the local user app-data folder, and DeleteOldBackups later
' removes such .temp files by creation date. GetPeriodStartEndDate reads the financial period from
' the SystemInfo table and shows it as a localized label.
#Region "Imports"

Imports Microsoft.VisualBasic.PowerPacks
Imports System.Security
Imports Microsoft.Win32
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.IO.Path
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Globalization
Imports System.ComponentModel
Imports System.Text

Imports JRO
Imports ADOX
Imports Microsoft.Reporting.WinForms

#End Region

Partial Public Class FORM_MAIN
    Inherits System.Windows.Forms.Form

#Region "Defs. Backup, Reorganize and System Info"

    ''' <summary>
    ''' Both dates come from the first row of SystemInfo through two ExecuteScalar calls on the
    ''' shared OleDbCommand1, so the command text is overwritten between them.
    ''' </summary>
    Private Sub GetPeriodStartEndDate()
        Try
            'STARTDATE
            OleDbConnection1.ConnectionString = Module1_DBInfo.strConnPW()
            ' The shared connection may already be open from another caller; opening it again
            ' would throw, hence the state check.
            If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
            Dim strSQL As String = "SELECT PeriodStartDate FROM SystemInfo"
            OleDbCommand1.CommandText = strSQL
            ' ExecuteScalar returns the first column of the first row, so with several SystemInfo
            ' rows only the first one is used.
            PeriodStartDate = OleDbCommand1.ExecuteScalar

            'ENDDATE
            Dim strSQL2 As String = "SELECT PeriodEndDate FROM SystemInfo"
            OleDbCommand1.CommandText = strSQL2
            PeriodEndDate = OleDbCommand1.ExecuteScalar
            ' The connection is closed here after both reads and again in Finally, which also
            ' covers the error path.
            OleDbConnection1.Close()

            'SET PERIOD STRING
            PeriodLabelText = ""
            ' Only German gets its own text; every other language, including an unlisted one,
            ' falls back to the English label.
            Select Case CurrentLanguage
                Case "en", "en-EN"
                    ' The "d" format gives the culture's short date, month first for en-US and day
                    ' first with dots for de-DE.
                    PeriodLabelText = "Financial Year:  " & PeriodStartDate.ToString("d", New System.Globalization.CultureInfo("en-US")) & " - " & PeriodEndDate.ToString("d", New System.Globalization.CultureInfo("en-US"))
                Case "de", "de-DE"
                    PeriodLabelText = "Geschäftsjahr:  " & PeriodStartDate.ToString("d", New System.Globalization.CultureInfo("de-DE")) & " - " & PeriodEndDate.ToString("d", New System.Globalization.CultureInfo("de-DE"))
                Case Else
                    PeriodLabelText = "Financial Year:  " & PeriodStartDate.ToString("d", New System.Globalization.CultureInfo("en-US")) & " - " & PeriodEndDate.ToString("d", New System.Globalization.CultureInfo("en-US"))
            End Select
            LabelPeriod.Text = PeriodLabelText
        Catch ex As Exception
            ' Any failure, such as a missing table or a null date, leaves the period label blank
            ' and shows no error message.
            LabelPeriod.Text = String.Empty
        Finally
            ' Closing an already closed OleDbConnection does not throw, so this repeated Close is
            ' harmless.
            OleDbConnection1.Close()
        End Try
    End Sub

    'BACKUP DB
    Private Sub ToolStripButtonBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonBackup.Click
        Try
            ' The previous dialog instance is disposed first so that the next reference to
            ' DialogBackUp opens a freshly built dialog; a failed Dispose is ignored so the dialog
            ' still opens.
            DialogBackUp.Dispose()
        Catch ex As Exception
        End Try
        DialogBackUp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Set only by BackUp after the main database copy completes, and read by ConfirmBackup to
    ''' decide which message to show.
    ''' </summary>
    Private BackupCopySucceeded As Boolean

    ''' <summary>
    ''' Copies the main database to the backup folder, and the reports and metadata databases from
    ''' the selected folder, taking the target name from the radio buttons on DialogBackUp.
    ''' </summary>
    Public Sub BackUp()
        ' Reset before any early exit, so a run that stops at the missing-path check is later
        ' reported as failed by ConfirmBackup.
        BackupCopySucceeded = False

        'FILE TO BACK UP OD ACC DB AND REPORTS DB:
        OriginalDBPathAndFileNameToSave = My.Settings.DBPathAndName

        'FILENAME TARGET PATH
        TargetPath = My.Settings.BackupFolder

        'FILENAME ONLY
        FileName = System.IO.Path.GetFileName(My.Settings.DBPathAndName)

        'TARGET FILENAME + PATH
        TargetDBPathAndFileName = TargetPath & "\BackUp_" & FileName

        '****************************************************************************************
        'BACKUP PRIMARY DB

        'ROUTINE FOR BACKUP WITH NEW FILENAME
        Dim OverwriteExistingDBBackup As Boolean
        ' The check reads the dialog's text box, while the copy target itself comes from
        ' My.Settings.BackupFolder.
        If DialogBackUp.TextBoxDirectoryPath.Text = String.Empty Then
            Select Case CurrentLanguage
                Case "en", "en-US"
                    MsgBox("Please select a Backup Directory Path!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                Case "de", "de-DE"
                    MsgBox("Bitte wählen Sie ein Verzeichnis für die Datenbanksicherung!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                Case Else
                    MsgBox("Please select a Backup Directory Path!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            End Select

            DialogBackUp.ButtonBackupDirectory.Focus()
            Exit Sub
        Else
            ' If neither radio button is checked, the overwrite flag stays False and the target
            ' keeps the plain BackUp_ name set above.
            If DialogBackUp.RadioButtonOverwrite.Checked Then
                'overwriting existing file:
                OverwriteExistingDBBackup = True

                'backupfile:
                TargetDBPathAndFileName = TargetPath & "\BackUp_" & FileName
            End If
            ' A new file gets a timestamp in its name so each run creates a separate backup
            ' instead of replacing the last one.
            If DialogBackUp.RadioButtonAddNew.Checked Then
                'not overwriting existing file:
                OverwriteExistingDBBackup = False

                ' The parts are not zero padded, so a time of 9:05:03 becomes 9_5_3, and the names
                ' do not sort by time.
                Dim BackupDate As String = Now.Year & "_" & Now.Month & "_" & Now.Day & "_" & Now.Hour & "_" & Now.Minute & "_" & Now.Second
                TargetDBPathAndFileName = TargetPath & "\BackUp_" & BackupDate & "_" & FileName
            End If
        End If

        ' With an empty database path no main copy is attempted and BackupCopySucceeded stays
        ' False.
        If OriginalDBPathAndFileNameToSave <> String.Empty Then
            'copy files
            Try
                'STANDARD PROGRAM
                System.IO.File.Copy(OriginalDBPathAndFileNameToSave, TargetDBPathAndFileName, OverwriteExistingDBBackup)
                ' Reached only when File.Copy returned without error; with overwrite False an
                ' existing target makes File.Copy throw and this line is skipped.
                BackupCopySucceeded = True
            Catch ex As Exception
                ' Only the main database copy shows its error; the two companion copies below fail
                ' silently.
                MsgBox(ex.Message)
            End Try
        End If

        '****************************************************************************************
        'BACKUP REPORTS DB

        Try
            ' The reports database always goes to one fixed name and is overwritten each time,
            ' whichever naming mode the user chose for the main database.
            Dim OriginalDirectoryPath As String = My.Settings.SelectedDBPath & "\MyReports.mdb"
            Dim TargetDirectoryPathAndFilename As String = My.Settings.BackupFolder & "\BackUp_MyReports.mdb"
            If OriginalDirectoryPath <> String.Empty Then
                'copy files
                Try
                    ' Failures here are swallowed and do not affect BackupCopySucceeded, so
                    ' ConfirmBackup can report success even if this copy failed.
                    System.IO.File.Copy(OriginalDirectoryPath, TargetDirectoryPathAndFilename, True)
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try

        '****************************************************************************************
        'BACKUP SYSTEMMETADATA DB

        Try
            ' Same fixed-name, overwrite-always pattern as the reports database, with the same
            ' silent handling of errors.
            Dim OriginalDirectoryPath As String = My.Settings.SelectedDBPath & "\SystemMetaData.mdb"
            Dim TargetDirectoryPathAndFilename As String = My.Settings.BackupFolder & "\BackUp_SystemMetaData.mdb"
            If OriginalDirectoryPath <> String.Empty Then
                'copy files
                Try
                    System.IO.File.Copy(OriginalDirectoryPath, TargetDirectoryPathAndFilename, True)
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Keeps at most one copy of the main database per day of the month in the local app-data
    ''' folder, and refreshes single copies of the reports and metadata databases there on every
    ''' call.
    ''' </summary>
    Public Sub AutoBackupTodayTemp()
        'DATABASE FILES ORIGINAL STORAGE PATH IS IN TOOLS MENU AND MUST BE DEFINED, OTHERWISE NO AUTOBACKUP:

        FileName = System.IO.Path.GetFileName(My.Settings.DBPathAndName)

        '***************************************************************************************
        '***************************************************************************************
        '1. ACC DB DAILY BACKUP

        'Location/Filename of Backup
        Dim OutputPathAndFilenameTemp As String = Application.LocalUserAppDataPath & "\" & FileName & "." & Now.Day & ".temp"

        'DELETE FILES FROM OTHER DAYS:
        Try
            ' The file name carries only the day of the month, so on the 14th the copy is
            ' <db>.14.temp; these deletes clear the 15th to 19th, and the later block clears the
            ' 7th to 11th.
            System.IO.File.Delete(Application.LocalUserAppDataPath & "\" & FileName & "." & Now.Day + 1 & ".temp")
            System.IO.File.Delete(Application.LocalUserAppDataPath & "\" & FileName & "." & Now.Day + 2 & ".temp")
            System.IO.File.Delete(Application.LocalUserAppDataPath & "\" & FileName & "." & Now.Day + 3 & ".temp")
            System.IO.File.Delete(Application.LocalUserAppDataPath & "\" & FileName & "." & Now.Day + 4 & ".temp")
            System.IO.File.Delete(Application.LocalUserAppDataPath & "\" & FileName & "." & Now.Day + 5 & ".temp")
        Catch ex As Exception
        End Try

        'COPY TODAYS DB:
        If My.Settings.DBPathAndName <> String.Empty Then
            'COPY TEMP DB: FILE EXISTS CHECK:
            Dim fitemp As New FileInfo(OutputPathAndFilenameTemp)
            ' An existing file for today is kept, so only the first call of a day takes the
            ' snapshot.
            If Not fitemp.Exists Then
                'COPY:
                Try
                    ' Overwrite False plus the existence check above means today's snapshot is
                    ' never replaced within the same day.
                    System.IO.File.Copy(My.Settings.DBPathAndName, OutputPathAndFilenameTemp, False)

                    'SET ARCHIVE FILE ATTRIBUTE:
                    System.IO.File.SetAttributes(OutputPathAndFilenameTemp, IO.FileAttributes.Archive)

                Catch ex As Exception
                End Try
            End If
        End If

        'DELETE FILES FROM OTHER DAYS:
        Try
            ' Days 12 and 13 are not in either delete list, so on the 14th the two previous daily
            ' copies survive next to today's.
            System.IO.File.Delete(Application.LocalUserAppDataPath & "\" & FileName & "." & Now.Day - 3 & ".temp")
            System.IO.File.Delete(Application.LocalUserAppDataPath & "\" & FileName & "." & Now.Day - 4 & ".temp")
            System.IO.File.Delete(Application.LocalUserAppDataPath & "\" & FileName & "." & Now.Day - 5 & ".temp")

            System.IO.File.Delete(Application.LocalUserAppDataPath & "\" & FileName & "." & Now.Day - 6 & ".temp")
            System.IO.File.Delete(Application.LocalUserAppDataPath & "\" & FileName & "." & Now.Day - 7 & ".temp")
        Catch ex As Exception
        End Try

        '***************************************************************************************
        '2. REPORTS DB DAILY AUTOBACKUP

        Try
            Dim ReportsAccDB As String
            Dim ReportsTempDB As String
            ReportsAccDB = My.Settings.SelectedDBPath & "\MyReports.mdb"
            ReportsTempDB = Application.LocalUserAppDataPath & "\MyReports.mdb.temp"
            ' Unlike the daily main copy, the reports and metadata temp files have no day in their
            ' name and are replaced on every call.
            If ReportsAccDB <> String.Empty Then
                'copy files
                Try
                    System.IO.File.Copy(ReportsAccDB, ReportsTempDB, True)
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try

        '***************************************************************************************
        '3. SYSTEMMETADATA DB DAILY AUTOBACKUP

        Try
            ' Same single-file, overwrite-always copy as the reports database, with errors
            ' ignored.
            Dim MetaDataAccDB As String
            Dim MetaDataTempDB As String
            MetaDataAccDB = My.Settings.SelectedDBPath & "\SystemMetaData.mdb"
            MetaDataTempDB = Application.LocalUserAppDataPath & "\SystemMetaData.mdb.temp"
            If MetaDataAccDB <> String.Empty Then
                'copy files
                Try
                    System.IO.File.Copy(MetaDataAccDB, MetaDataTempDB, True)
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Scans the app-data folder for .temp files and deletes those created on or before the cutoff
    ''' day whose attributes match the values checked below.
    ''' </summary>
    Private Sub DeleteOldBackups()
        'BACKUPS OLDER THAN THE BACKUP DAYS (DEFAULT 7) ARE DELETED:
        Dim DeleteDate As DateTime
        Dim tempfile As FileInfo
        Dim dir As DirectoryInfo
        Dim ReverseBackupDays As Integer

        Try
            ' The stored day count is negated so that AddDays moves back in time; 7 days gives -7.
            ReverseBackupDays = Convert.ToInt32(-My.Settings.BackupDays)
        Catch ex As Exception
            ' Used when the setting cannot be converted to an Int32, giving the same seven-day
            ' window as the default.
            ReverseBackupDays = -7
        End Try

        DeleteDate = Today
        ' Round-tripping through the short date string drops the time of day so the cutoff is
        ' midnight; for example, with 7 days on the 14th the cutoff is the 7th.
        DeleteDate = CDate(DeleteDate.AddDays(ReverseBackupDays).ToShortDateString)

        ' Only the top level of the folder is searched, and the pattern matches the daily main
        ' copies as well as the reports and metadata temp files.
        dir = New DirectoryInfo(Application.LocalUserAppDataPath)
        For Each tempfile In dir.GetFiles("*.temp")
            Dim DBPathAndName As String = tempfile.FullName
            ' The creation time is cut to its date in the same way, so a file created at any hour
            ' on the cutoff day counts as old.
            Dim FileCreationDate As Date = CDate(tempfile.CreationTime.ToShortDateString)

            Dim FileAttribute As String = CStr(tempfile.Attributes)
            'deleting old .temp files which carry only the archive attribute:
            If FileCreationDate <= DeleteDate Then
                ' Only a .temp file whose attributes are exactly Archive (32) is removed.
                ' AutoBackupTodayTemp sets this value alone on the daily copy, and a file with any
                ' other flag set is kept.
                ' Mono sets no Archive flag: there the daily copy reads Normal (128).
                If FileAttribute = 32 Or FileAttribute = 128 Then
                    Try
                        System.IO.File.Delete(Application.LocalUserAppDataPath & "\" & tempfile.Name) ' Mono's ToString is the full path
                    Catch ex As Exception
                    End Try
                End If
            End If
        Next
    End Sub

    'CONFIRMATION MESSAGE AND BACKUP FILE CHECK
    Public Sub ConfirmBackup()
        'CONFIRMATION OF BACKUP, CHECKS IF ACC DB BACKUP FILE WAS CREATED AND SHOWS MESSAGE

        If OriginalDBPathAndFileNameToSave = String.Empty Then Exit Sub

        ' Success needs both a completed copy in the last BackUp run and a file at the target path.
        Dim fb As New FileInfo(TargetDBPathAndFileName)
        ' Checking BackupCopySucceeded as well as fb.Exists keeps an older file that was left at
        ' the same target path from counting as a new backup.
        Dim BackupOk As Boolean = BackupCopySucceeded AndAlso fb.Exists
        ' The database file name without extension is used as the caption of the message box.
        Dim DBAppName As String = System.IO.Path.GetFileNameWithoutExtension(My.Settings.DBPathAndName)
        Select Case CurrentLanguage
            Case "en", "en-US"
                If Not BackupOk Then
                    MessageBox.Show("Backup not created!", DBAppName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    MessageBox.Show("Backup has been created.", DBAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case "de", "de-DE"
                If Not BackupOk Then
                    MessageBox.Show("Datensicherung fehlgeschlagen!", DBAppName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    MessageBox.Show("Datensicherung erfolgreich durchgeführt.", DBAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case Else
                If Not BackupOk Then
                    MessageBox.Show("Backup not created!", DBAppName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    MessageBox.Show("Backup has been created.", DBAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Compacts the main database with the JRO Jet engine into a side file and then moves it over
    ''' the original path.
    ''' </summary>
    Public Sub RepairAndCompact()
        'REPAIR AND COMPACT DB
        Try
            Dim OriginalDB As String = My.Settings.DBPathAndName
            Dim objJetEngine As JRO.JetEngine = New JRO.JetEngineClass
            ' CompactDatabase fails if its destination already exists, so any .BAK left by an
            ' earlier run is removed first.
            If File.Exists(OriginalDB & ".BAK") Then
                File.Delete(OriginalDB & ".BAK")
            End If
            ' Compaction writes into OriginalDB & ".BAK" and only that copy is swapped in. The
            ' original is deleted only once the compacted file exists, so a failed compaction
            ' leaves it untouched. Every error is shown as a message.
            objJetEngine.CompactDatabase("Data Source=" & OriginalDB & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD", "Data Source=" & OriginalDB & ".BAK" & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
            If File.Exists(OriginalDB & ".BAK") Then
                File.Delete(OriginalDB)
            End If
            ' File.Move needs the destination to be free, which the delete above provides once the
            ' compacted file exists.
            File.Move(OriginalDB & ".BAK", OriginalDB)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The menu and tool strip are repainted before the modal dialog opens, so the just-closed menu
    ''' does not stay drawn behind it.
    ''' </summary>
    Private Sub DefineForeignCurrenciesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefineForeignCurrenciesToolStripMenuItem1.Click
        MenuStrip1.Refresh()
        ToolStrip1.Refresh()
        Try
            ' The same dispose-then-show pattern as the backup dialog, so the currency dialog
            ' opens with fresh state.
            DialogForeignCurrencies.Dispose()
        Catch ex As Exception
        End Try

        DialogForeignCurrencies.ShowDialog()
    End Sub


    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DialogBackUp.ShowDialog()
    End Sub

#End Region ' Defs. Backup, Reorganize and System Info

#Region "folder etc"

    ''' <summary>
    ''' Lets the user pick the backup folder and stores it in My.Settings.BackupFolder, which BackUp
    ''' reads as its target path.
    ''' </summary>
    Public Sub DefineBackUpFolder()

        'BROWSE DIALOG SETTINGS
        FolderBrowserDialogBackup.RootFolder = Environment.SpecialFolder.MyComputer
        FolderBrowserDialogBackup.Description = rm.GetString("String19")
        Try
            ' Preselects the current folder; an invalid stored path is ignored and the dialog
            ' opens at its default location.
            FolderBrowserDialogBackup.SelectedPath = My.Settings.BackupFolder
        Catch ex As Exception
        End Try

        Try
            'EXECUTE BROWSE DIALOG
            If FolderBrowserDialogBackup.ShowDialog() = DialogResult.OK Then
                ' The choice is written to the settings only when the user confirms with OK;
                ' Cancel keeps the old folder.
                My.Settings.BackupFolder = FolderBrowserDialogBackup.SelectedPath
                ' Focus returns to the backup dialog's OK button so the user can start the backup
                ' at once.
                DialogBackUp.OK_Button.Focus()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripButtonHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHELP.Click
        ShowHELP()
    End Sub

    ''' <summary>
    ''' The help file names are relative, and any language other than German opens the English help.
    ''' </summary>
    Private Sub ShowHELP()
        Select Case CurrentLanguage
            Case "en", "en-EN"
                Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
            Case "de", "de-DE"
                Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
            Case Else
                Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
        End Select
    End Sub

    Private Sub UsersManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsersManualToolStripMenuItem.Click
        ToolStrip1.Refresh()
        ShowHELP()
    End Sub


    Private Sub BackUpFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackUpFolderToolStripMenuItem.Click
        ToolStrip1.Refresh()
        LabelAccSystem.Refresh()
        LabelCurrentClient.Refresh()
        LabelPeriod.Refresh()

        DefineBackUpFolder()
    End Sub


    Private Sub FolderForAccountingDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FolderForAccountingDataToolStripMenuItem.Click
        ToolStrip1.Refresh()
        LabelAccSystem.Refresh()
        LabelCurrentClient.Refresh()
        LabelPeriod.Refresh()

        'UserSelects Folder with multiple Accounting Systems:
        Try
            DialogSelectAccSystem.Dispose()
        Catch ex As Exception
        End Try

        Try
            ' The index is stored in a shared variable before ShowDialog so the dialog can read it
            ' while it loads.
            SelectedIndexDialogSelectAccSystem = 2
            DialogSelectAccSystem.ShowDialog()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub SetPasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'LOGIN etc FOR PASSWORD
        LoginFormStart.ShowDialog()
    End Sub

    Private Sub EnterRegistrationCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterRegistrationCodeToolStripMenuItem.Click
        ToolStrip1.Refresh()
        Try
            DialogLicense.Dispose()
        Catch ex As Exception
        End Try

        DialogLicense.ShowDialog()
    End Sub

    ''' <summary>
    ''' Enables the main work commands and shows the chart warning label only when ChartHasError
    ''' returns True.
    ''' </summary>
    Public Sub ValidSystem()
        Dim False1 As Boolean
        False1 = True
        ToolStripButtonTrans.Enabled = True
        ToolStripButtonAccounts.Enabled = True
        ToolStripButtonJournal.Enabled = True
        ToolStripButtonBalance.Enabled = True
        ToolStripButtonIncome.Enabled = True
        ToolStripButtonChart.Enabled = True
        ToolStripButtonAssets.Enabled = True
        ToolStripButtonSearch.Enabled = True
        ToolStripButtonBackup.Enabled = True
        TransactionsToolStripMenuItem.Enabled = True
        BackupToolStripMenuItem.Enabled = True
        BackUpFolderToolStripMenuItem.Enabled = True
        BackupCurrentAccountingSystemToolStripMenuItem.Enabled = True
        ViewToolStripMenuItem.Enabled = True
        StructureToolStripMenuItem.Enabled = True
        CostCenterToolStripMenuItem1.Enabled = True
        OptionsToolStripMenuItem.Enabled = True
        CarryOverToolStripMenuItem.Enabled = True
        ReportsToolStripMenuItem.Enabled = True

        'SET STATUS MESSAGE IF CHARTS AREN'T VALID
        Dim ChartError As Boolean = ChartHasError()
        ' False1 is always True here, so the ElseIf branch runs exactly when ChartError is True.
        If ChartError = False Then
            ToolStripStatusLabelChart.Visible = False
        ElseIf ChartError = False1 Then
            ToolStripStatusLabelChart.Visible = True
        Else
            ToolStripStatusLabelChart.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Disables the same nineteen commands that ValidSystem enables; the chart warning label keeps
    ''' its current visibility.
    ''' </summary>
    Public Sub NoValidSystem()
        ToolStripButtonTrans.Enabled = False
        ToolStripButtonAccounts.Enabled = False
        ToolStripButtonJournal.Enabled = False
        ToolStripButtonBalance.Enabled = False
        ToolStripButtonIncome.Enabled = False
        ToolStripButtonChart.Enabled = False
        ToolStripButtonAssets.Enabled = False
        ToolStripButtonSearch.Enabled = False
        ToolStripButtonBackup.Enabled = False
        TransactionsToolStripMenuItem.Enabled = False
        BackupToolStripMenuItem.Enabled = False
        BackUpFolderToolStripMenuItem.Enabled = False
        BackupCurrentAccountingSystemToolStripMenuItem.Enabled = False
        ViewToolStripMenuItem.Enabled = False
        StructureToolStripMenuItem.Enabled = False
        CostCenterToolStripMenuItem1.Enabled = False
        OptionsToolStripMenuItem.Enabled = False
        CarryOverToolStripMenuItem.Enabled = False
        ReportsToolStripMenuItem.Enabled = False
    End Sub

#End Region ' folder etc

End Class
