' Lets the user choose which accounting database the main form works with, browse and edit client
' records, and change or reset the data directory. An accounting database is an .mdb file in the
' saved data directory. The system list comes either from a scan of that directory or from the
' ClientSystems table, filtered by the chosen client. Selecting an entry writes its file path and
' connection string into My.Settings and copies the name into the main form's labels and title.
' Open goes ahead only when the main form's period label has text and the file exists; it then
' passes the connection password string to SetDBPWVarConn and closes. Most steps swallow
' exceptions, so a failing step leaves its controls or settings unchanged and later steps still
' run.
Imports System.Data.OleDb
Imports System.IO
Imports System.Text
Imports System.Data.Common

Public Class DialogSelectAccSystem

    ''' <summary>
    ''' Read when the form instance is built, then read again on load and on every list selection,
    ''' so it follows the current database choice.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW()
    ''' <summary>
    ''' Set as a side effect of GetAccountingSystemName, even when that function returns an empty
    ''' string.
    ''' </summary>
    Dim CurrentAccSystemName As String
    ''' <summary>
    ''' Name of the selected list entry without folder or extension; it keeps its last value when
    ''' the selection is cleared.
    ''' </summary>
    Dim DBFileName As String = String.Empty
    ''' <summary>
    ''' Scratch value for GetCurrentSystemClientName, reset at the start of each scan.
    ''' </summary>
    Dim CurrentDataSetSystemName As String = String.Empty

    ''' <summary>
    ''' The UI culture is set before InitializeComponent, so any culture-specific resources read
    ''' while the controls are built come from the saved language. The main form decides which tab
    ''' opens first.
    ''' </summary>
    Public Sub New()
        'damit wird in der voreingestellten Cultur (Language) gestartet
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(My.Settings.Language)
        InitializeComponent()
        TabControl1.SelectedIndex = FORM_MAIN.SelectedIndexDialogSelectAccSystem ' Index welches TabPage angezeigt werden soll
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the auditor restrictions are applied again each time the dialog
    ''' gets focus; SetAuditorMode only disables controls, so repeating it changes nothing further.
    ''' </summary>
    Private Sub DialogSelectAccSystem_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Select Case FORM_MAIN.AuditorMode
            Case True
                SetAuditorMode()
            Case False
        End Select
    End Sub

    ''' <summary>
    ''' Each stage has its own Try, so a failure such as an unreadable metadata database or a
    ''' missing data root folder skips only that stage. If the folder attributes cannot be read, the
    ''' hidden-state check box and picture keep their previous state.
    ''' </summary>
    Public Sub DialogSelectAccSystem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A location of (0,0) is treated as never positioned, and only then is the dialog centred.
        If Me.Location = New Point(0, 0) Then CenterToScreen()
        strConnPW = Module1_DBInfo.strConnPW()
        Try
            LoadProcedure()
        Catch ex As Exception
        End Try
        Try
            ClientsLoadProcedure()
        Catch ex As Exception
        End Try

        ButtonDefine.Image = ClientsBindingNavigator.AddNewItem.Image 'das Bild des AddNewItem Buttons übernehmen

        Try
            Select Case DirectoryHidden()
                Case False
                    CheckBoxHidden.Checked = False
                    PictureBox1.Image = My.Resources.notcertificate_gray_40x56
                Case True
                    CheckBoxHidden.Checked = True
                    PictureBox1.Image = My.Resources.notcertificate_40x56
            End Select
        Catch ex As Exception
        End Try

        TextBoxSelectedDirectory.Text = My.Settings.SelectedDBPath
        If FORM_MAIN.AuditorMode Then SetAuditorMode() ' Mono raises no Activated without a window manager

    End Sub

    ''' <summary>
    ''' Resets the main form to a "no system open" look, shows the system named by the saved
    ''' DBPathAndName setting and rebuilds the connection string setting from it.
    ''' </summary>
    Public Sub LoadProcedure()
        FORM_MAIN.LabelCurrentClient.Text = String.Empty
        FORM_MAIN.LabelAccSystem.Text = String.Empty
        FORM_MAIN.Text = "AccountServer"
        FORM_MAIN.LabelPeriod.Text = String.Empty
        ' GetAccountingSystemName returns empty while the path text box is empty, and the box is
        ' filled two steps later, so this label depends on what the box held before this call.
        LabelAccountingSystem.Text = GetAccountingSystemName()
        LabelMandantTextRefresh() 'damit der Name im Label "Mandant: ..." aktualisiert wird
        DBPathAndName = My.Settings.DBPathAndName
        TextBoxDBPathAndName.Text = DBPathAndName
        My.Settings.RendaToConnectionStringConfig = BuildConnectionString() 'damit ConnectionString in en App.Config aktualisiert und die momentane Ausprägung angzeigt wird 
        ListView1.Focus()
    End Sub

    ''' <summary>
    ''' Takes the file name without folder or extension from the saved path; for example
    ''' "D:\Acc\Shop2023.mdb" gives "Shop2023". The text box check makes the result empty whenever
    ''' no path is shown, and callers treat that as "no system selected".
    ''' </summary>
    Public Function GetAccountingSystemName() As String
        CurrentAccSystemName = System.IO.Path.GetFileNameWithoutExtension(My.Settings.DBPathAndName)
        If TextBoxDBPathAndName.Text = "" Then
            Return ""
        End If
        Return CurrentAccSystemName
    End Function

    ''' <summary>
    ''' The label text is the localized prefix from resource String1, a space and the saved client
    ''' name; an empty client name leaves only the prefix and the space.
    ''' </summary>
    Public Sub LabelMandantTextRefresh()
        LabelMandant.Text = FORM_MAIN.rm.GetString("String1") & " " & My.Settings.ClientNameSelected
    End Sub

    ''' <summary>
    ''' All three adapters are pointed at the metadata database from the settings before filling, so
    ''' they read from whatever directory is currently saved.
    ''' </summary>
    Public Sub ClientsLoadProcedure()
        TableAdapterManager.Connection.ConnectionString = My.Settings.strConnMetaDataMDB 'Daten werden an neuen Ort aktualisiert
        ClientsTableAdapter.Connection.ConnectionString = My.Settings.strConnMetaDataMDB
        ClientSystemsTableAdapter.Connection.ConnectionString = My.Settings.strConnMetaDataMDB
        ' If a fill throws, the remaining fills and the combo rebuild are skipped, and the tables
        ' keep the rows they already held.
        Try
            ClientsTableAdapter.Fill(Me.DataSetClientSystems.Clients)
            ClientSystemsTableAdapter.Fill(Me.DataSetClientSystems.ClientSystems)
            CreateClientsList()
        Catch ex As Exception
        End Try

        ' The list is rebuilt here directly because setting a radio button that is already checked
        ' raises no CheckedChanged. When the state does change, the CheckedChanged handlers also
        ' rebuild the list, so it may be filled twice.
        Select Case My.Settings.ShowClientSystems
            Case False
                RadioButtonAll.Checked = True
                RadioButtonClient.Checked = False
                ShowAllAccSystems()
            Case True
                RadioButtonClient.Checked = True
                RadioButtonAll.Checked = False
                ShowClientSystemsOnly()
        End Select

    End Sub

    ''' <summary>
    ''' Lists only the systems assigned to the saved client in ClientSystems, and only those whose
    ''' file exists. For example, client "ClientA" with SystemName "Shop2023" and directory "D:\Acc"
    ''' shows an entry when "D:\Acc\Shop2023.mdb" exists. Rows of other clients and rows whose file
    ''' is missing are skipped without notice.
    ''' </summary>
    Private Sub ShowClientSystemsOnly()
        Dim FileName As String
        Dim FilePathAndName As String
        ListView1.Items.Clear()
        ListView1.Columns.Clear()
        ListView1.Columns.Add("", 236, HorizontalAlignment.Left)
        ListView1.Scrollable = True

        For Each myRow As DataRow In DataSetClientSystems.ClientSystems.Rows
            FileName = String.Empty
            FilePathAndName = String.Empty

            If myRow("ClientName").ToString = My.Settings.ClientNameSelected Then
                Try
                    FileName = myRow("SystemName").ToString
                    ' The path is built from the saved directory, not stored in the table, so the
                    ' same rows can give a different list after the directory changes.
                    FilePathAndName = My.Settings.SelectedDBPath & "\" & FileName & ".mdb"
                    If File.Exists(FilePathAndName) Then
                        Dim ListItem1 As New ListViewItem()

                        '' Icon, Mandant-Text in das ListView-Item setzen
                        ListItem1.Text = " " & FileName
                        ' Image 0 is the same icon ShowAllAccSystems uses. The text carries a
                        ' leading space, which the selection handler removes with Trim before
                        ' building a path.
                        ListItem1.ImageIndex = 0

                        '' Fertiges Objekt an die ListView anhängen
                        ListView1.Items.Add(ListItem1)
                    End If
                Catch ex As Exception
                End Try
            End If
        Next myRow
    End Sub

    ''' <summary>
    ''' Scans only the top level of the saved directory for .mdb files and hides the two support
    ''' databases by exact name. A missing or unreadable directory leaves the list empty because the
    ''' error is swallowed.
    ''' </summary>
    Public Sub ShowAllAccSystems()
        Dim len As Integer
        ListView1.Items.Clear()
        ListView1.Columns.Clear()
        ListView1.Columns.Add("", 236, HorizontalAlignment.Left)
        ListView1.Scrollable = True
        Dim MainPathAccSys As String = My.Settings.SelectedDBPath
        Try
            Dim DI As New DirectoryInfo(MainPathAccSys)
            Dim MandantDirectory() As FileInfo
            MandantDirectory = DI.GetFiles("*.mdb", SearchOption.TopDirectoryOnly)

            For len = 0 To MandantDirectory.Length - 1
                ' String.Replace is case-sensitive and removes every ".mdb" in the name, so
                ' "Shop.mdb" shows as "Shop" while a file ending in ".MDB" keeps its extension.
                Dim item As New ListViewItem(" " & MandantDirectory(len).Name.Replace(".mdb", ""), 0)
                Select Case MandantDirectory(len).Name
                    Case "SystemMetaData.mdb"
                    Case "MyReports.mdb"
                    Case Else
                        ListView1.Items.Add(item)
                End Select

                Try
                    ' Selecting the entry of the current system through code raises
                    ' ListView1_SelectedIndexChanged just like a click, which rewrites the path
                    ' settings from that entry. A skipped support database may be marked selected
                    ' but is never in the list.
                    If MandantDirectory(len).Name.Replace(".mdb", "") = GetAccountingSystemName() Then
                        item.Selected = True
                    End If
                Catch ex As Exception
                End Try
            Next len
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The combo gets one entry per Clients row plus a trailing empty entry for "no client"; its
    ''' text is then set to the saved client name.
    ''' </summary>
    Private Sub CreateClientsList()
        ClientNameComboBox.Items.Clear()
        Dim xClientName As String
        For Each myRow As DataRow In DataSetClientSystems.Clients.Rows

            xClientName = myRow("ClientName").ToString
            ClientNameComboBox.Items.Add(xClientName)
        Next myRow
        ClientNameComboBox.Items.Add("")
        ClientNameComboBox.Text = My.Settings.ClientNameSelected
    End Sub

    Private Sub DialogSelectAccSystem_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If FORM_MAIN.ToolStripButtonTrans.Enabled = False And FORM_MAIN.Enabled Then ' Mono disables the main form while a dialog is modal
            FORM_MAIN.LabelCurrentClient.Text = String.Empty
            FORM_MAIN.LabelAccSystem.Text = String.Empty
            FORM_MAIN.LabelPeriod.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' F1 opens the help file for the current language, first at its table of contents and then at
    ''' the index keyword for the visible tab. Languages other than English or German fall back to
    ''' the English file, and tabs after the third get no help.
    ''' </summary>
    Private Sub DialogSelectAccSystem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Select Case TabControl1.SelectedIndex
                Case 0
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-US"
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "New Accounting System")
                        Case "de", "de-DE"
                            Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Buchhaltung neu eröffnen")
                        Case Else
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "New Accounting System")
                    End Select
                Case 1
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-US"
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Clients")
                        Case "de", "de-DE"
                            Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Mandanten")
                        Case Else
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Clients")
                    End Select
                Case 2
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-US"
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Database Path")
                        Case "de", "de-DE"
                            Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Datenbankverzeichnis")
                        Case Else
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Database Path")
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Turns the selected entry into the saved database path: item " Shop2023" with directory
    ''' "D:\Acc" becomes "D:\Acc\Shop2023.mdb". It then rebuilds the connection string and refreshes
    ''' the labels and title.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Dim FilePathAndName As String = String.Empty
        Dim mandantPath As String = My.Settings.SelectedDBPath
        Try
            ' With nothing selected, SelectedItems(0) throws, the path stays empty and DBFileName
            ' keeps its previous value. The empty path then blanks the setting and the text box,
            ' so GetAccountingSystemName below returns "".
            DBFileName = Trim(ListView1.SelectedItems(0).Text)

            FilePathAndName = mandantPath & "\" & DBFileName & ".mdb"
        Catch ex As Exception
            FORM_MAIN.Text = "AccountServer"
        End Try

        Try
            DBPathAndName = FilePathAndName

            My.Settings.DBPathAndName = FilePathAndName

            TextBoxDBPathAndName.Text = My.Settings.DBPathAndName
        Catch ex As Exception
        End Try
        My.Settings.RendaToConnectionStringConfig = BuildConnectionString() 'damit ConnectionString in en App.Config aktualisiert und die momentane Ausprägung angzeigt wird 
        strConnPW = Module1_DBInfo.strConnPW()
        LabelAccountingSystem.Text = GetAccountingSystemName()
        ShowSystemName()
        FORM_MAIN.LabelAccSystem.Text = GetAccountingSystemName()
        GetCurrentSystemClientName(DBFileName)
        FORM_MAIN.LabelCurrentClient.Text = FORM_MAIN.CurrentSystemClient
        ' Needed for the empty-selection case: the client lookup above ran with the stale
        ' DBFileName, so the client label is cleared once the system label is empty.
        If FORM_MAIN.LabelAccSystem.Text = "" Then
            FORM_MAIN.LabelCurrentClient.Text = ""
        End If
    End Sub

    Private Sub ListBoxAccSystems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ButtonOpen.PerformClick()
    End Sub

    ''' <summary>
    ''' The title shows the bare file name, for example "AccountServer - Shop2023"; an empty path
    ''' leaves "AccountServer - ".
    ''' </summary>
    Private Sub ShowSystemName()
        Dim AccSystemName As String = System.IO.Path.GetFileNameWithoutExtension(My.Settings.DBPathAndName)
        FORM_MAIN.Text = "AccountServer - " & AccSystemName
    End Sub

    ''' <summary>
    ''' Scans every ClientSystems row and keeps the client of the last row whose SystemName equals
    ''' the argument, so with duplicates the last row wins and with no match the result is empty.
    ''' The result is also stored in FORM_MAIN.CurrentSystemClient, which is what the caller reads.
    ''' </summary>
    Private Function GetCurrentSystemClientName(ByVal DBFileName As String) As String
        CurrentDataSetSystemName = String.Empty
        FORM_MAIN.CurrentSystemClient = String.Empty
        For Each myRow As DataRow In DataSetClientSystems.ClientSystems.Rows
            Try
                CurrentDataSetSystemName = myRow("SystemName").ToString
            Catch ex As Exception
                CurrentDataSetSystemName = String.Empty
            End Try
            If CurrentDataSetSystemName = DBFileName Then
                FORM_MAIN.CurrentSystemClient = myRow("ClientName").ToString
            End If
        Next myRow
        Return FORM_MAIN.CurrentSystemClient
    End Function

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        ButtonOpen.PerformClick()
    End Sub

    Private Sub ButtonOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOpen.Click
        ' Visual Basic names are case-insensitive, so this local hides the DBPathAndName variable
        ' used elsewhere in this class, and nothing in this method changes that variable.
        Dim DBPathandName As String
        Dim Ouput As String = String.Empty
        Dim strMsg As String = String.Empty
        Dim MsgFileNotExists As String = String.Empty
        Dim MsgFileNotBelongs As String = String.Empty
        Dim MsgFileNotExists1 As String = String.Empty
        Dim MsgFileNotExists2 As String = String.Empty
        Ouput = FORM_MAIN.rm.GetString("String2") & vbLf & FORM_MAIN.rm.GetString("String3")
        MsgFileNotBelongs = FORM_MAIN.rm.GetString("String4")
        MsgFileNotExists = FORM_MAIN.rm.GetString("String5")
        MsgFileNotExists1 = FORM_MAIN.rm.GetString("String6")
        ' Opening is allowed only when the main form's period label has text. With it empty, the
        ' method always exits inside this block: it either rejects the selected entry or, with
        ' nothing selected, shows MsgFileNotExists.
        If FORM_MAIN.LabelPeriod.Text = String.Empty Then 'dann wurde es gelöscht und muss alles neu gesetzt werden
            FORM_MAIN.NoValidSystem()
            FORM_MAIN.LabelAccSystem.Text = String.Empty
            FORM_MAIN.LabelCurrentClient.Text = String.Empty
            FORM_MAIN.Text = "AccountServer"
            ListView1.Focus()
            Try
                ' With an entry selected, the user is told it does not belong, and the entry is
                ' removed from the list only, not from disk. With nothing selected,
                ' SelectedItems(0) throws and control jumps to GoAway.
                Dim SelectListViewItem As ListViewItem = ListView1.SelectedItems(0)
                Dim MyFileName As String = Trim(ListView1.SelectedItems(0).Text)
                MsgBox("'" & MyFileName & Ouput & MyFileName & MsgFileNotBelongs, MsgBoxStyle.Exclamation)
                ListView1.Items.Remove(SelectListViewItem)
                FORM_MAIN.Text = "AccountServer"
            Catch ex As Exception
                FORM_MAIN.Text = "AccountServer"
                GoTo GoAway
            End Try

            Exit Sub 'braucht es hier, damit es nicht über die Folgenden condisionals gejagt wird
GoAway:
            MsgBox(MsgFileNotExists, MsgBoxStyle.Information) 'You have to select an accounting system that exists in current database path. - Sie müssen ein Buchhaltungssystem auswählen, das im aktuell eingestellten Datenbankpfad existiert.
            Exit Sub
        End If

        ' The file check uses the text box, not the settings. After a directory change the box
        ' holds only a folder, so the check fails until a system is picked.
        DBPathandName = TextBoxDBPathAndName.Text

        If Not File.Exists(DBPathandName) Then
            MsgBox(MsgFileNotExists1, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            ShowSystemName()

            FORM_MAIN.LabelAccSystem.Text = GetAccountingSystemName()
            ' Any non-empty name compares greater than the empty string, so ValidSystem runs
            ' exactly when a system name is shown.
            If FORM_MAIN.LabelAccSystem.Text > String.Empty Then
                FORM_MAIN.ValidSystem()
            End If

        Catch ex As Exception
        End Try
        Try
            ' A failure while passing on the connection password string is swallowed, and the
            ' dialog still closes.
            SetDBPWVarConn(Module1_DBInfo.strConnPW())
        Catch ex As Exception
        End Try
        Me.Close()

    End Sub

    ''' <summary>
    ''' Yes exits the application through the main form's exit button; No runs the Open logic, which
    ''' keeps the dialog open when no valid system is chosen.
    ''' </summary>
    Private Sub ButtonClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Dim strMsg As String = String.Empty
        strMsg = FORM_MAIN.rm.GetString("String7")
        Select Case MessageBox.Show(strMsg, "AccountServer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case Windows.Forms.DialogResult.Yes
                FORM_MAIN.ToolStripButtonEXIT.PerformClick()
            Case Windows.Forms.DialogResult.No
                ButtonOpen.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' Disposing the default instance first makes Visual Basic create a new DialogNewSystem on the
    ''' next access, so each opening starts from a fresh form.
    ''' </summary>
    Public Sub ButtonNewSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNewSystem.Click
        Try
            DialogNewSystem.Dispose()
        Catch ex As Exception
        End Try
        DialogNewSystem.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clicking the client option clears the system labels here and on the main form, even when the
    ''' option was already checked and no CheckedChanged follows.
    ''' </summary>
    Private Sub RadioButtonClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonClient.Click
        LabelAccountingSystem.Text = String.Empty
        FORM_MAIN.LabelPeriod.Text = String.Empty
        FORM_MAIN.LabelAccSystem.Text = String.Empty
        FORM_MAIN.LabelCurrentClient.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Raised both when this option gains its check and when it loses it. Only gaining it rebuilds
    ''' the list and refreshes the client label; losing it just records the setting.
    ''' </summary>
    Private Sub RadioClient_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonClient.CheckedChanged
        LabelAccountingSystem.Text = String.Empty
        FORM_MAIN.LabelPeriod.Text = String.Empty
        FORM_MAIN.LabelCurrentClient.Text = String.Empty
        FORM_MAIN.LabelAccSystem.Text = String.Empty
        If RadioButtonClient.Checked = True Then
            My.Settings.ShowClientSystems = True
            ShowClientSystemsOnly()
            LabelMandantTextRefresh() 'um Labelstext zu aktualisieren
        End If
        If RadioButtonClient.Checked = False Then
            My.Settings.ShowClientSystems = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the client option's handler: whichever option ends up checked, the two handlers
    ''' leave ShowClientSystems matching it, True for the client view and False for all systems.
    ''' </summary>
    Private Sub RadioButtonAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAll.CheckedChanged
        If RadioButtonAll.Checked = True Then
            My.Settings.ShowClientSystems = False
            ShowAllAccSystems()
            LabelMandant.Text = FORM_MAIN.rm.GetString("String8") 'Alle Buchhaltungssysteme
        End If
        If RadioButtonAll.Checked = False Then
            My.Settings.ShowClientSystems = True
            LabelMandantTextRefresh()
        End If
    End Sub

    ''' <summary>
    ''' The client data comes from SystemMetaData.mdb in the selected directory, so the editor opens
    ''' only when that file exists. The dialog is disposed first so a fresh instance is shown.
    ''' </summary>
    Private Sub ButtonDefine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDefine.Click
        Select Case SystemMetaDataMdbExists()
            Case False
                MsgBox(FORM_MAIN.rm.GetString("String9")) 'No ClientSystems present so far. - Bisher kein Mandantenverzeichnis vorhanden.
            Case True

                Try
                    DialogDefineClients.Dispose()
                Catch ex As Exception
                End Try
                Try
                    DialogDefineClients.ShowDialog()

                Catch ex As Exception

                End Try
        End Select
    End Sub

    ''' <summary>
    ''' If the Catch is reached, the function ends without a Return and yields False, the Boolean
    ''' default.
    ''' </summary>
    Public Function SystemMetaDataMdbExists() As Boolean
        Try
            If File.Exists(My.Settings.SelectedDBPath & "\SystemMetaData.mdb") Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Same check for the SuccessInc20xx database that the directory change offers to copy; it also
    ''' yields False if the Catch is reached.
    ''' </summary>
    Private Function SuccessInc20xxMdbExists() As Boolean
        Try
            If File.Exists(My.Settings.SelectedDBPath & "\SuccessInc20xx.mdb") Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Opens the drop-down on any click, so the client list shows without pressing the arrow.
    ''' </summary>
    Private Sub ClientNameComboBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClientNameComboBox.Click
        Try
            ClientNameComboBox.DroppedDown = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the trimmed client name and refills the Clients table using that name as a filter;
    ''' picking the trailing empty entry saves an empty name. In the client view the labels are also
    ''' cleared and the system list is rebuilt for the new client, because the previous selection
    ''' may not belong to it.
    ''' </summary>
    Private Sub ClientNameComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientNameComboBox.SelectedIndexChanged
        Try
            My.Settings.ClientNameSelected = Trim(ClientNameComboBox.Text)

            ClientsTableAdapter.Connection.ConnectionString = My.Settings.strConnMetaDataMDB
            ClientsTableAdapter.FillByClientName(Me.DataSetClientSystems.Clients, My.Settings.ClientNameSelected.ToString)
            'FillBy entspricht Where in Sql

            If My.Settings.ShowClientSystems = True Then
                LabelAccountingSystem.Text = String.Empty
                FORM_MAIN.LabelCurrentClient.Text = String.Empty
                FORM_MAIN.LabelAccSystem.Text = String.Empty
                FORM_MAIN.LabelPeriod.Text = String.Empty
                LabelMandantTextRefresh()
                ShowClientSystemsOnly()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Validate and EndEdit push any pending edit from the bound controls into the data set before
    ''' UpdateAll writes the changes to the metadata database. Without them the field being edited
    ''' may not be saved.
    ''' </summary>
    Private Sub ClientsBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientsBindingNavigatorSaveItem.Click
        Me.Validate()
        Me.ClientsBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.DataSetClientSystems)

    End Sub

    ''' <summary>
    ''' Builds a mailto link to the shown address. The subject is the company name (or
    ''' "AccountServer" when empty), resource String10 and the client name; only the company name is
    ''' URL-escaped. If starting the mail handler throws, a hint message is shown instead.
    ''' </summary>
    Private Sub LinkLabelEMail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelEMail.LinkClicked
        Dim EmailAddress = EMailTextBox.Text
        Dim ClientName = ClientNameComboBox.Text
        Dim CompanyName As String = String.Empty
        CompanyName = FORM_MAIN.strCompanyName
        If CompanyName = String.Empty Then
            CompanyName = "AccountServer"
        End If

        Try
            System.Diagnostics.Process.Start("mailto:" & EmailAddress & "?subject=" & Uri.EscapeDataString(CompanyName) & " " & FORM_MAIN.rm.GetString("String10") & " " & ClientName & "&Body=")
        Catch ex As Exception
            MsgBox(FORM_MAIN.rm.GetString("String20") & vbLf & FORM_MAIN.rm.GetString("String21"), MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Before switching the data directory, makes sure the chosen folder has SystemMetaData.mdb and
    ''' MyReports.mdb, offering to copy each from the default data folder. Cancelling either prompt
    ''' ends the method with no setting changed. Only after both checks are the directory and
    ''' metadata connection string saved, the main form reset and the clients reloaded.
    ''' </summary>
    Private Sub ButtonChangeDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChangeDirectory.Click

        Try
            FolderBrowserDialog1.SelectedPath = My.Settings.SelectedDBPath

            FolderBrowserDialog1.Description = FORM_MAIN.rm.GetString("String17")
            FolderBrowserDialog1.ShowNewFolderButton = True

            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' Static SystemMetaData.MDB
                Dim pathDefaultMetaDataMDB As String = BeltaVikDataRoot & "\AccountServer\ClientReports\AccountServerData\SystemMetaData.mdb"
                'Check whether the system file exists or not
                Dim pathMetaDataMDB As String = FolderBrowserDialog1.SelectedPath & "\SystemMetaData.mdb"

                ' The copy runs only when the template exists and never overwrites. If the
                ' template is missing, OK continues without the file, and the later client load
                ' fails without notice.
                If File.Exists(pathMetaDataMDB) = False Then
                    Select Case MessageBox.Show(FORM_MAIN.rm.GetString("String14"), "AccountServer", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                        Case Windows.Forms.DialogResult.OK
                            Try
                                If System.IO.File.Exists(pathDefaultMetaDataMDB) Then
                                    System.IO.File.Copy(pathDefaultMetaDataMDB, pathMetaDataMDB, False)
                                End If
                            Catch ex As Exception

                            End Try
                        Case Windows.Forms.DialogResult.Cancel
                            Exit Sub
                    End Select
                End If
                ' Copy the static MyReports.mdb to desired directory
                Dim pathDefaultMyReports As String = BeltaVikDataRoot & "\AccountServer\ClientReports\AccountServerData\MyReports.mdb"
                Dim pathMyReports As String = FolderBrowserDialog1.SelectedPath & "\MyReports.mdb"

                ' Same rule for MyReports.mdb: copy only from an existing template, never
                ' overwrite, and Cancel ends the method.
                If File.Exists(pathMyReports) = False Then
                    Select Case MessageBox.Show(FORM_MAIN.rm.GetString("String15"), "AccountServer", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                        Case Windows.Forms.DialogResult.OK
                            Try
                                If System.IO.File.Exists(pathDefaultMyReports) Then
                                    System.IO.File.Copy(pathDefaultMyReports, pathMyReports, False)
                                End If
                            Catch ex As Exception
                            End Try
                        Case Windows.Forms.DialogResult.Cancel
                            Exit Sub
                    End Select
                End If

                My.Settings.SelectedDBPath = FolderBrowserDialog1.SelectedPath
                ' The path box now holds a folder, not a file, so Open refuses until a system is
                ' picked from the list.
                TextBoxDBPathAndName.Text = My.Settings.SelectedDBPath
                TextBoxSelectedDirectory.Text = My.Settings.SelectedDBPath
                Dim DBPathandNameMetaData As String

                DBPathandNameMetaData = My.Settings.SelectedDBPath & "\SystemMetaData.mdb"
                Dim strConnMetaDataMDB As String = BuildMetaDataMDBConnectionString(DBPathandNameMetaData)
                My.Settings.strConnMetaDataMDB = strConnMetaDataMDB

                FORM_MAIN.LabelAccSystem.Text = String.Empty
                FORM_MAIN.LabelCurrentClient.Text = String.Empty
                FORM_MAIN.Text = "AccountServer"
                FORM_MAIN.LabelPeriod.Text = String.Empty
                LabelAccountingSystem.Text = String.Empty

                ' Clearing the stored connection string keeps it from pointing into the previous
                ' directory until a new system is selected.
                My.Settings.RendaToConnectionStringConfig = String.Empty

                If SuccessInc20xxMdbExists() = False Then
                    Select Case MessageBox.Show(FORM_MAIN.rm.GetString("String16"), "AccountServer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                        Case Windows.Forms.DialogResult.Yes

                            Try
                                CopySuccessInc20xxMdb()
                            Catch ex As Exception

                            End Try

                        Case Windows.Forms.DialogResult.No

                    End Select

                End If

                ' ClientsLoadProcedure reads the connection string saved above. Checking
                ' RadioButtonAll afterwards forces the all-systems view, whatever view was saved.
                Try
                    ClientsLoadProcedure()
                    RadioButtonAll.Checked = True
                Catch ex As Exception
                End Try

                OK_Message()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Resets the data directory after a confirmation whose default button is Cancel. Unlike
    ''' ButtonChangeDirectory_Click it copies no templates, and its folder browser cannot create new
    ''' folders.
    ''' </summary>
    Private Sub ButtonStandardFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStandardFolder.Click
        Dim strMsg As String = String.Empty
        strMsg = FORM_MAIN.rm.GetString("String11")
        Try
            Select Case MessageBox.Show(strMsg, "AccountServer", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                Case Windows.Forms.DialogResult.OK
                    FolderBrowserDialog1.SelectedPath = BeltaVikDataRoot & "\AccountServer\ClientReports\AccountServerData"

                    FolderBrowserDialog1.Description = FORM_MAIN.rm.GetString("String18")
                    FolderBrowserDialog1.ShowNewFolderButton = False
                    ' The browser only starts at the default data folder; whatever folder the user
                    ' confirms becomes the data directory.
                    If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                        My.Settings.SelectedDBPath = FolderBrowserDialog1.SelectedPath
                        Dim DBPathandNameMetaData As String
                        DBPathandNameMetaData = My.Settings.SelectedDBPath & "\SystemMetaData.mdb"
                        Dim strConnMetaDataMDB As String = BuildMetaDataMDBConnectionString(DBPathandNameMetaData)
                        My.Settings.strConnMetaDataMDB = strConnMetaDataMDB

                        TextBoxDBPathAndName.Text = My.Settings.SelectedDBPath
                        TextBoxSelectedDirectory.Text = My.Settings.SelectedDBPath
                        FORM_MAIN.LabelAccSystem.Text = String.Empty
                        FORM_MAIN.LabelCurrentClient.Text = String.Empty
                        FORM_MAIN.Text = "AccountServer"
                        FORM_MAIN.LabelPeriod.Text = String.Empty
                        LabelAccountingSystem.Text = String.Empty
                        My.Settings.RendaToConnectionStringConfig = String.Empty
                        Try
                            ClientsLoadProcedure()
                            RadioButtonAll.Checked = True
                        Catch ex As Exception
                        End Try

                        OK_Message()
                    End If

                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select

        Catch ex As Exception
        End Try
    End Sub

    Private Sub OK_Message()
        MsgBox(FORM_MAIN.rm.GetString("String12") & vbLf & vbLf & FORM_MAIN.rm.GetString("String13"), MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Disposing first makes the default instance be created again, so the rights dialog opens
    ''' fresh.
    ''' </summary>
    Private Sub ButtonRights_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRights.Click
        Try
            DialogAccessRights.Dispose()
        Catch ex As Exception

        End Try
        Try
            DialogAccessRights.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clicking the picture toggles the hidden state of the data root folder. Assigning Attributes
    ''' replaces all flags: hiding leaves Hidden as the only flag, and unhiding sets Normal, which
    ''' clears the rest. If the assignment throws, the check box and picture stay unchanged.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Try
            Select Case CheckBoxHidden.Checked
                Case False
                    Dim dir As New DirectoryInfo(BeltaVikDataRoot)
                    dir.Attributes = FileAttributes.Hidden
                    ' Setting Checked in code raises no Click, so CheckBoxHidden_Click does not
                    ' run and switch the folder back.
                    CheckBoxHidden.Checked = True
                    PictureBox1.Image = My.Resources.notcertificate_40x56
                Case True
                    Dim dir As New DirectoryInfo(BeltaVikDataRoot)
                    dir.Attributes = FileAttributes.Normal
                    CheckBoxHidden.Checked = False
                    PictureBox1.Image = My.Resources.notcertificate_gray_40x56

            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads the attributes of the data root folder and tests the Hidden bit. Directory plus Hidden
    ''' (16+2=18) Or Hidden stays 18, giving True; Directory alone (16) becomes 18, giving False. A
    ''' missing folder makes GetAttributes throw, and the callers catch that.
    ''' </summary>
    Public Function DirectoryHidden() As Boolean
        ' The local named FileAttributes hides the enum type, which is why the Hidden flag is
        ' written as IO.FileAttributes.Hidden.
        Dim FileAttributes As FileAttributes
        Dim DBFileName As String = BeltaVikDataRoot
        FileAttributes = File.GetAttributes(DBFileName)
        If FileAttributes = (FileAttributes Or IO.FileAttributes.Hidden) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' When Click is raised the check box has already toggled, so Checked holds the state the user
    ''' asked for. The folder attributes are then replaced to match, as in PictureBox1_Click.
    ''' </summary>
    Private Sub CheckBoxHidden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxHidden.Click
        Try
            Select Case CheckBoxHidden.Checked
                Case False
                    Dim dir As New DirectoryInfo(BeltaVikDataRoot)
                    dir.Attributes = FileAttributes.Normal
                    PictureBox1.Image = My.Resources.notcertificate_gray_40x56
                Case True
                    Dim dir As New DirectoryInfo(BeltaVikDataRoot)
                    dir.Attributes = FileAttributes.Hidden
                    PictureBox1.Image = My.Resources.notcertificate_40x56
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every repaint of the tab: while the client combo is empty, the client detail boxes
    ''' are blanked, so no details of a previous client stay visible.
    ''' </summary>
    Private Sub TabPage3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TabPage3.Paint
        If ClientNameComboBox.Text = "" Then
            ClientNumberTextBox.Text = ""
            StreetTextBox.Text = ""
            CityTextBox.Text = ""
            PhoneTextBox.Text = ""
            MobilTextBox.Text = ""
            EMailTextBox.Text = ""
            CommentsTextBox.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Copies the SuccessInc20xx template from the default data folder into the selected directory
    ''' only when the template exists and the target does not, so an existing database is never
    ''' overwritten. Failures are swallowed.
    ''' </summary>
    Private Sub CopySuccessInc20xxMdb()
        Dim pathDefaultSuccessInc20xxMDB As String
        Dim pathSuccessInc20xxMDB As String

        Try 'Check whether the static template system file exists
            pathDefaultSuccessInc20xxMDB = BeltaVikDataRoot & "\AccountServer\ClientReports\AccountServerData\SuccessInc20xx.mdb"
            pathSuccessInc20xxMDB = My.Settings.SelectedDBPath & "\SuccessInc20xx.mdb"
            'Copy a client template database file
            If File.Exists(pathDefaultSuccessInc20xxMDB) = True Then
                If File.Exists(pathSuccessInc20xxMDB) = False Then
                    System.IO.File.Copy(pathDefaultSuccessInc20xxMDB, pathSuccessInc20xxMDB, False)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Disables the directory, rights, hidden-folder, client-definition and new-system controls,
    ''' the path boxes and most client detail fields. The system list and Open stay usable, and
    ''' nothing in this class enables these controls again.
    ''' </summary>
    Private Sub SetAuditorMode()
        ButtonRights.Enabled = False
        ButtonChangeDirectory.Enabled = False
        ButtonStandardFolder.Enabled = False
        CheckBoxHidden.Enabled = False
        CheckBoxCheckRights.Enabled = False
        ButtonDefine.Enabled = False
        ButtonNewSystem.Enabled = False
        TextBoxSelectedDirectory.Enabled = False
        TextBoxDBPathAndName.Enabled = False
        StreetTextBox.Enabled = False
        CityTextBox.Enabled = False
        PhoneTextBox.Enabled = False
        MobilTextBox.Enabled = False
        EMailTextBox.Enabled = False
        CommentsTextBox.Enabled = False
        PictureBox1.Enabled = False
    End Sub

End Class
