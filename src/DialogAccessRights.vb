Imports System.IO

''' <summary>
''' Shows the data folder (My.Settings.SelectedDBPath), the current user and whether the user has
''' the rights FORM_MAIN.FullControlAllowed looks for, with what to change when not. Opened from
''' DialogSelectAccSystem.ButtonRights.
''' </summary>
Public Class DialogAccessRights

    ''' <summary>
    ''' Sets German captions for "de" and "de-DE" and English for any other code, then runs the
    ''' first check. ButtonCheck repeats the same check, so rights changed outside the program show
    ''' up without reopening the dialog.
    ''' </summary>
    Private Sub DialogAccessRights_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                Me.Text = "Zugriffsrechte"
                Label1.Text = "Datenverzeichnis:"
                Label2.Text = "Benutzer:"
                ButtonCheck.Text = "Erneut prüfen"
            Case Else
                Me.Text = "Access Rights"
                Label1.Text = "Data folder:"
                Label2.Text = "User:"
                ButtonCheck.Text = "Check again"
        End Select

        CheckRights()

    End Sub

    Private Sub ButtonCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCheck.Click
        CheckRights()
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ends in one of four results, tested in a fixed order, each setting LabelRights and
    ''' TextBoxInfo: folder missing (red), FullControlAllowed true (green), folder writable by test
    ''' (orange), otherwise red.
    ''' </summary>
    Private Sub CheckRights()

        Dim strFolder As String = My.Settings.SelectedDBPath
        ' An unset setting becomes empty, so the single test below covers both Nothing and an
        ' empty path, and the text box never receives Nothing.
        If strFolder Is Nothing Then strFolder = String.Empty
        TextBoxFolder.Text = strFolder
        LabelUser.Text = My.User.Name

        Dim blnGerman As Boolean = False
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                blnGerman = True
        End Select

        ' Exit Sub keeps both rights tests from running when there is no folder to test.
        If strFolder = String.Empty OrElse Directory.Exists(strFolder) = False Then
            LabelRights.ForeColor = Color.Firebrick
            If blnGerman Then
                LabelRights.Text = "Das Datenverzeichnis existiert nicht."
                TextBoxInfo.Text = "Bitte wählen Sie unter 'Ordner für Buchhaltungsdaten' ein vorhandenes Verzeichnis."
            Else
                LabelRights.Text = "The data folder does not exist."
                TextBoxInfo.Text = "Please choose an existing folder for the accounting data ('Folder for accounting data')."
            End If
            Exit Sub
        End If

        ' The same test the program makes at start and before a new system is created (with the
        ' option 'Check access rights at start').
        Dim blnFullControl As Boolean = FORM_MAIN.FullControlAllowed()

        If blnFullControl = True Then
            LabelRights.ForeColor = Color.DarkGreen
            If blnGerman Then
                LabelRights.Text = "Sie haben die nötigen Rechte (Vollzugriff bzw. Schreibrechte) für das Datenverzeichnis."
                TextBoxInfo.Text = "Es ist nichts zu ändern."
            Else
                LabelRights.Text = "You have the rights needed (full control or write) for the data folder."
                TextBoxInfo.Text = "Nothing needs to be changed."
            End If
            Exit Sub
        End If

        ' Reached only when FullControlAllowed returned False. The real write test then tells a
        ' folder that is usable anyway apart from one that is blocked.
        Dim blnWritable As Boolean = FolderWritable(strFolder)

        ' The same advice serves the orange and red outcomes. The folder path sits in double
        ' quotes in the chmod example, so a path with spaces stays one argument.
        Dim strChange As String
        If blnGerman Then
            strChange = "Das Programm braucht für dieses Verzeichnis Schreibrechte: eine 'Zulassen'-Regel für Ihren Benutzer oder die Gruppe 'Benutzer' mit 'Vollzugriff', 'Ändern' oder 'Schreiben'." & vbCrLf & vbCrLf & _
                "So ändern Sie das: Rechtsklick auf das Verzeichnis > Eigenschaften > Sicherheit > Bearbeiten, Ihren Benutzer (oder 'Benutzer') wählen und 'Vollzugriff' zulassen. Ohne Administratorrechte bitten Sie Ihren Administrator darum." & vbCrLf & _
                "Unter Linux oder macOS muss das Verzeichnis für Ihren Benutzer beschreibbar sein (z. B. chmod u+rwx """ & strFolder & """)."
        Else
            strChange = "The program needs write rights for this folder: an 'Allow' rule for your user or the 'Users' group with 'Full control', 'Modify' or 'Write'." & vbCrLf & vbCrLf & _
                "To change this: right-click the folder > Properties > Security > Edit, select your user (or 'Users') and allow 'Full control'. Without administrator rights, ask your administrator to do it." & vbCrLf & _
                "On Linux or macOS the folder must be writable for your user (e.g. chmod u+rwx """ & strFolder & """)."
        End If

        ' Orange marks a folder that accepts writes although full control is not confirmed. Red
        ' means even the write test failed. TextBoxInfo gets the same advice in both cases.
        If blnWritable = True Then
            LabelRights.ForeColor = Color.DarkOrange
            If blnGerman Then
                LabelRights.Text = "Schreiben im Datenverzeichnis ist möglich, die Sicherheitseinstellungen bestätigen aber keinen Vollzugriff für Sie."
            Else
                LabelRights.Text = "Writing to the data folder works, but the security settings do not confirm full control for you."
            End If
            TextBoxInfo.Text = strChange
        Else
            LabelRights.ForeColor = Color.Firebrick
            If blnGerman Then
                LabelRights.Text = "Ihre Zugriffsrechte für das Datenverzeichnis sind nicht ausreichend!"
            Else
                LabelRights.Text = "Your access rights for the data folder are not sufficient!"
            End If
            TextBoxInfo.Text = strChange
        End If

    End Sub

    ''' <summary>
    ''' Creates and deletes a small file in the folder; True when both work.
    ''' </summary>
    Friend Shared Function FolderWritable(ByVal strFolder As String) As Boolean
        ' The file sits directly in the folder, and adding ComputerUser() gives each distinct
        ' value its own file name. For example, folder C:\Data and value X give
        ' C:\Data\~AccessCheckX.tmp.
        Dim strTestFile As String = strFolder & "\~AccessCheck" & ComputerUser() & ".tmp"
        Try
            ' WriteAllText with empty content creates or overwrites a zero-length file. Any
            ' exception from the write or the delete gives False. A file that was written but
            ' could not be deleted is left behind and still counts as not writable.
            File.WriteAllText(strTestFile, String.Empty)
            File.Delete(strTestFile)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
