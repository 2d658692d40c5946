Imports System.IO

Public Class DialogBackUp

    'Weiterleitungen von Backup aus für Abbrechen und OK_Button
    'OK_Button
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' The backup runs before ConfirmBackup. No DialogResult is set here, so the dialog stays
        ' open.
        FORM_MAIN.BackUp()

        FORM_MAIN.ConfirmBackup()

    End Sub

    'Cancel_Button
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        'Setzt DialogResult = Cancel
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        'Schließt Formular DialogBackUp
        Me.Close()

    End Sub

    'Hilfe aufrufen
    Private Sub DialogBackUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F1 Then

            ' The language is matched as an exact string, so "de-AT" or "fr" falls through to the
            ' English help.
            Dim CurrentCulture As String = FORM_MAIN.CurrentLanguage

            Select Case CurrentCulture

                'Englische Hilfedateien
                Case "en", "en-US"

                    'English Helpfiles
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    ' The table of contents opens first, then the keyword index jumps to the
                    ' backup topic in the same file.
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Data Backup")

                    'Deutsche Hilfedateien
                Case "de", "de-DE"

                    'German Helpfiles
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Datensicherung")

                Case Else
                    'English Helpfiles
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Data Backup")

            End Select

        End If

    End Sub

    'Neu in V1.6. Jetzt auch AutoBackup. 
    'Verwendet Filenamen von entsprechendem Dateinamen
    Private Sub DialogBackUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LabelSystemName.Text = IO.Path.GetFileNameWithoutExtension(My.Settings.DBPathAndName)

        'Verwendet Automatische Backup Infos
        Try
            ' A listing error is ignored so the dialog still opens.
            Call ShowAutomaticBackupInfo()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ShowAutomaticBackupInfo()

        Dim CurrentPath As String

        Try
            'Define CurrentPath as LOCAL APP DATA FOLDER
            CurrentPath = Application.LocalUserAppDataPath

            TextBoxPath.Text = CurrentPath

            'name a new DirectoryInfo object to the current path.
            Dim di As New IO.DirectoryInfo(CurrentPath)

            'clear out whatever used to be in the listbox
            ListBoxBackup.Items.Clear()

            'add all of the files to the listbox
            ListBoxBackup.Items.AddRange(di.GetFiles)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ButtonBackUpFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBackupDirectory.Click

        ' The shared folder browser starts at the current BackupFolder setting before
        ' DefineBackUpFolder runs.
        FORM_MAIN.FolderBrowserDialogBackup.SelectedPath = TextBoxDirectoryPath.Text

        FORM_MAIN.DefineBackUpFolder()

    End Sub

    'Überschreiben der alten Backup. Radio Button
    Private Sub RadioButtonOverwrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonOverwrite.Click

        'Overwrite

        RadioButtonOverwrite.Checked = True

    End Sub

    'Hinzufügen einer Backup. Radio Button
    Private Sub RadioButtonInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAddNew.Click

        'ADD

        RadioButtonAddNew.Checked = True

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click

        'ListBox selection
        'List is refreshed after selected file has been deleted

        Try
            ' With no selected item, ToString throws and the Catch swallows it, so nothing is
            ' deleted and the list is only reloaded.
            System.IO.File.Delete(Application.LocalUserAppDataPath & "\" & ListBoxBackup.SelectedItem.Name) ' Mono's FileInfo.ToString is the full path

        Catch ex As Exception
            'no action
        End Try

        Try
            Call ShowAutomaticBackupInfo()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ButtonDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteAll.Click

        'Deletes all files saved in the backup-Folder

        Try
            ' The list, the single delete and this loop must all use LocalUserAppDataPath, or the
            ' shown files and the deleted files differ.
            Dim CurrentPath As String = Application.LocalUserAppDataPath

            Dim di As New IO.DirectoryInfo(CurrentPath)
            Dim aryFi As IO.FileInfo() = di.GetFiles()
            Dim i As Integer

            For i = 0 To aryFi.Length - 1
                ' Every file in the folder is deleted, whatever its name. The first file that
                ' cannot be deleted ends the loop and leaves the rest.
                File.Delete(Application.LocalUserAppDataPath & "\" & aryFi(i).Name)
            Next i

        Catch ex As Exception

        End Try

        Try
            Call ShowAutomaticBackupInfo()
        Catch ex As Exception
        End Try

    End Sub

End Class
