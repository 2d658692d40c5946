Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Imports System.Threading
Imports ADOX ' Microsoft ADO Ext. 2.8 for DDL and Security, for AccessControl

Partial Public Class FORM_MAIN
  Inherits System.Windows.Forms.Form

#Region "Form Events"

  Private Sub FORM_MAIN_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    ' Auditor mode is reapplied on every activation, so the restrictions are restored after
    ' returning from other windows.
    Select Case AuditorMode
      Case True
        SetAuditorMode()
      Case Else
    End Select
  End Sub

  Private Sub FORM_MAIN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
    ' Either dialog may not be open or may already be disposed. The exception is swallowed so a
    ' click on the main form never fails.
    Try : DialogSelectAccSystem.Activate() : Catch ex As Exception : End Try
    Try : DialogDefineClients.Activate() : Catch ex As Exception : End Try
  End Sub

  Private Sub Form1_MAIN_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    ' Kill throws if the process was never started or has already exited. Each Kill has its own
    ' Try so the backup steps below still run.
    Try : ProcessRDLDesigner.Kill() : Catch ex As Exception : End Try 'werden meist schon vorher geschlossn wenn am Projekt gearbeitet wurde. aber exception schließt auch nicht offene EXE(also wenn anderes Acc_System aktiv)
    Try : ProcessCalculator.Kill() : Catch ex As Exception : End Try 'wird beendet wenn Progdialog geschlossen wurde

    'Sicherung des aktuellen AccountingSystem
    If My.Settings.BackupASClosed = True Then
      BackUp()
      If My.Settings.ConfirmAutobackup = True Then ConfirmBackup() 'Zeigt Pfad und Global Backup History an.
    End If

    'Sicherung des aktuellen AccountingSystem nach 7 Tagen in eigenes Backup-File
    If My.Settings.EnableSecondaryBackup = True Then
      ' These two steps are wrapped separately so that a failed temporary backup does not prevent
      ' old backups from being deleted.
      Try : AutoBackupTodayTemp() : Catch ex As Exception : End Try 'BackuP_DBname_#.mdb -> BackuP_DBname_#.mdb.SEC.bak
      Try : DeleteOldBackups() : Catch ex As Exception : End Try 'nach x Tagen die Backups löschen
    End If

    'Compact & Repair tunlichst nach dem BACK-UP ausführen
    Select Case My.Settings.CompactDB
      Case False
      Case True : Try : RepairAndCompact() : Catch ex As Exception : End Try
      Case Else
    End Select

  End Sub

  Private Sub FORM_MAIN_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Mono's Application.Exit (File > Exit, toolbar Exit) raises FormClosing but no FormClosed.
    If e.CloseReason = CloseReason.ApplicationExitCall Then Form1_MAIN_FormClosed(sender, New FormClosedEventArgs(e.CloseReason))
  End Sub

#End Region

#Region "Form Initialization"

  Private Sub FirstInitialization()
    'reg-key "Software\BeltaVik\AccountServer'
    'value name: "InstInit"
    'value type: "REG_SZ" (string)
    'value data: "5379" or "7341".

    Dim strInstInit As String
    Dim objInstInit As Object
    Dim ObjReg As Microsoft.Win32.RegistryKey

    Try
      ' The key is opened read-only. If it does not exist, ObjReg is Nothing, and GetValue throws
      ' into the Catch below.
      ObjReg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\BeltaVik\AccountServer", False)
      objInstInit = ObjReg.GetValue("InstInit")
      strInstInit = CStr(objInstInit)
      ObjReg.Close()
    Catch ex As Exception
      strInstInit = "5379"
    End Try

    ' A missing key or a failed read falls back to "5379", so first-run defaults and the install
    ' date get written. "7341" leaves everything as it is. Any other value only writes "7341",
    ' without defaults or install date.
    Select Case strInstInit
      Case "5379"
        '1. Create Default Settings
        Try
          My.Settings.DBPathAndName = BeltaVikDataRoot & "\AccountServer\ClientReports\AccountServerData\SuccessInc20xx.mdb"
          My.Settings.RendaToConnectionStringConfig = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & BeltaVikDataRoot & "\AccountServer\ClientReports\AccountServerData\SuccessInc20xx.mdb;Password=;User ID=Admin"
          My.Settings.SelectedDBPath = BeltaVikDataRoot & "\AccountServer\ClientReports\AccountServerData"
        Catch ex As Exception
        End Try
        '2. Set New Install Information to NEW_INSTALLATION_DATE -> Demonstration Period
        Try
          SetInstallDate()
        Catch ex As Exception
        End Try
        '3.Tag this event, so no repetition of inst.init. and date
        InstInitAus()
      Case "7341"
      Case Else
        'e.g. reg-key noUse
        InstInitAus()
    End Select
  End Sub

  Private Sub SetInstallDate()
    ' Registry key benötigt nur Read, bei einem RootKey = REG_CURRENT_USER geht das auch ohne Admin-Rights
    Try
      Dim ObjReg As Microsoft.Win32.RegistryKey
      Dim myKey As Microsoft.Win32.RegistryKey
      myKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True)
      ObjReg = myKey.CreateSubKey("Pelnorix\Security")
      ' Today.ToString uses the current culture's date format, so whatever reads "Ind" back must
      ' parse it in the same culture.
      ObjReg.SetValue("Ind", Encrypt(Today.ToString))
      ObjReg.SetValue("Stat", Encrypt("AccountServerTestPeriod"))
      myKey.Close()
      ObjReg.Close()
    Catch ex As Exception
    End Try
  End Sub

  Private Sub InstInitAus()
    'reg-key "Software\BeltaVik\AccountServer'
    'value name: "InstInit"
    'value type: "REG_SZ" (string)
    'value data: "7341".
    ' Registry key benötigt nur Read, bei einem RootKey = REG_CURRENT_USER geht das auch ohne Admin-Rights

    Try
      Dim ObjReg As Microsoft.Win32.RegistryKey
      Dim myKey As Microsoft.Win32.RegistryKey
      myKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True)
      ObjReg = myKey.CreateSubKey("BeltaVik\AccountServer")
      ObjReg.SetValue("InstInit", "7341")
      myKey.Close()
      ObjReg.Close()
    Catch ex As Exception
    End Try
  End Sub

  Private Function App_PrevInstance() As Boolean
    'Stellt fest ob Applikation schon ausgeführt/(oder besser oft geöffnet) wird
    Dim intCopies As Integer = UBound(Process.GetProcessesByName _
    (Process.GetCurrentProcess.ProcessName))
    ' Mono lists the other copies as "mono-sgen"; their command line names the program
    For Each p As Process In Process.GetProcessesByName("mono-sgen")
      Try
        If IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(IO.Path.GetFileName(Application.ExecutablePath)) Then intCopies += 1
      Catch ex As Exception
      End Try
    Next
    If intCopies > 0 Then
      Return True
    Else
      Return False
    End If
  End Function

  Private Function StartUpPasswordRequired() As Boolean 'FORM_MAIN.vb, Module1_APGeneral.vb
    ' Registry key benötigt nur Read, bei einem RootKey = REG_CURRENT_USER geht das auch ohne Admin-Rights

    Dim strRegParameter As Object = ""
    ' The value name is the current Windows user name, so each user on the machine has a separate
    ' entry under the same key.
    Dim strValueName As String = My.User.Name.ToString

    Try
      Try
        Dim ObjReg As Microsoft.Win32.RegistryKey
        ObjReg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Pelnorix\Security", False)
        strRegParameter = ObjReg.GetValue(strValueName)
        ObjReg.Close()
      Catch ex As Exception
      End Try
    Catch ex As Exception
    End Try

    ' With Option Strict Off, a missing value (Nothing) compares equal to String.Empty, so an
    ' absent key or value means no password is required.
    If strRegParameter <> String.Empty Then
      Return True
    Else
      Return False
    End If
  End Function

  Private Function AuditorPasswordRequired() As Boolean 'FORM_MAIN.vb, Module1_APGeneral.vb
    ' Registry key benötigt nur Read, bei einem RootKey = REG_CURRENT_USER geht das auch ohne Admin-Rights

    Dim strRegParameter As Object = ""
    Dim strValueName As String = My.User.Name.ToString

    Try
      Try
        Dim ObjReg As Microsoft.Win32.RegistryKey
        ObjReg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Pelnorix\SecurityASAuditor", False)
        strRegParameter = ObjReg.GetValue(strValueName)
        ObjReg.Close()
      Catch ex As Exception
      End Try
    Catch ex As Exception
    End Try

    If strRegParameter <> String.Empty Then
      Return True
    Else
      Return False
    End If
  End Function

#End Region

  Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonEXIT.Click
    Application.Exit() 'EXIT APPLICATION
  End Sub

#Region "Create SystemData Files (mdb, jmf)"

#Region "Security"

  Public Sub AccessControlCheck()
    'Überprüft ob der aktuelle user die Zugriffsrechte für das DB-Verzeichnis hat

    Dim strDirectoryPath As String = My.Settings.SelectedDBPath

    Try
      If FullControlAllowed() = False Then
        ' Any language other than German falls back to the English message.
        Select Case CurrentLanguage
          Case "en", "en-EN"
            MsgBox("Access control rights for the Databasefolder '" & strDirectoryPath & _
                    "' are not sufficient!" & vbLf & vbLf & _
                    "The system needs rights to 'Write' to the Databasefolder." & vbLf & vbLf & _
                    "Please change the security settings for the Databasefolder to 'FullControl'!", MsgBoxStyle.Exclamation, "Access Rights Required!")
          Case "de", "de-DE"
            MsgBox("Die Zugriffsrechte für das Datenbankverzeichnis '" & strDirectoryPath & _
                    "' sind nicht ausreichend!" & vbLf & vbLf & _
                    "Das System benötigt Schreibrechte ('Write') für das Datenbankverzeichnis." & vbLf & vbLf & _
                    "Bitte ändern Sie die Sicherheitseinstellung für das Datenbankverzeichnis auf 'Vollzugriff'!", MsgBoxStyle.Exclamation, "Zugriffsrechte erforderlich!")
          Case Else
            MsgBox("Access control rights for the Databasefolder '" & strDirectoryPath & _
                    "' are not sufficient!" & vbLf & vbLf & _
                    "The system needs rights to 'Write' to the Databasefolder." & vbLf & vbLf & _
                    "Please change the security settings for the Databasefolder to 'FullControl'!", MsgBoxStyle.Exclamation, "Access Rights Required!")
        End Select
      End If
    Catch ex As Exception
    End Try

  End Sub

  Public Function FullControlAllowed() As Boolean
    ' Für ein Directory

    Dim directoryAccessRules As System.Security.AccessControl.AuthorizationRuleCollection
    Dim strSelectedDB As String
    Dim strUserLogon As String  'benutzer logon name
    Dim oDirAC As System.Security.AccessControl.DirectorySecurity
    Dim oFAC As System.Security.AccessControl.FileSystemAccessRule

    Try
      strSelectedDB = My.Settings.SelectedDBPath

      oDirAC = System.IO.Directory.GetAccessControl(strSelectedDB)
      'Give me all the rules for this directory, including inherited ones.
      directoryAccessRules = oDirAC.GetAccessRules(True, True, Type.GetType("System.Security.Principal.NTAccount"))
      strUserLogon = (My.User.Name.ToString)

      For Each oFAC In directoryAccessRules
        Select Case oFAC.IdentityReference.ToString

          ' Identities are matched as plain strings, so the German-localized and English names of
          ' the built-in users group are both listed. Any other group or account never grants
          ' access here.
          Case "VORDEFINIERT\Benutzer", "BUILTIN\Users", strUserLogon
            Select Case oFAC.FileSystemRights.ToString

              ' FileSystemRights.ToString yields the comma-joined flag names, so only these exact
              ' combinations count. A rule carrying an extra flag gives a different string and is
              ' skipped.
              Case "FullControl", "Modify, Synchronize", "Write, ReadAndExecute, Synchronize", "Write, Synchronize"
                ' The first Allow rule with a matching identity and rights returns True; later
                ' rules are not examined.
                If oFAC.AccessControlType.ToString = "Allow" Then
                  Return True
                End If
            End Select

          Case Else
        End Select
      Next

      ' If any step throws, the function falls out of the Catch without a Return and yields False,
      ' the Boolean default.
      Return False

    Catch ex As Exception
      ' Mono cannot read the access rules: there the folder must be writable
      If TypeOf ex Is NotSupportedException Then Return DialogAccessRights.FolderWritable(My.Settings.SelectedDBPath)
    End Try
  End Function

#End Region

#Region "SystemDataMDB"

  Private Sub CreateNewSystemDataMDB()

    Dim strStoragePath As String = My.Settings.SelectedDBPath & "\" & "SystemMetaData.mdb"

    Dim strConnection As String

    Try
      'Create a CatalogClass:
      Dim Catalog As ADOX.Catalog = New ADOX.CatalogClass
      'Create database

      Catalog.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strStoragePath & _
           ";Password=;User ID=Admin")

      ' The catalog's connection is dropped before the OLE DB connection below opens the same
      ' file. If Create failed, for example because the file already exists, execution still
      ' continues and the table creation runs against whatever file is there.
      Catalog.ActiveConnection = Nothing
      Catalog = Nothing

    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

    'set global connection string:
    strConnection = BuildMetaDataMDBConnectionString(strStoragePath)
    ' The connection string is saved to settings even when creating the file failed.
    My.Settings.strConnMetaDataMDB = strConnection

    Try
      Try
        OleDbConnectionMetaDataMDB.ConnectionString = strConnection

        If OleDbConnectionMetaDataMDB.State = ConnectionState.Closed Then OleDbConnectionMetaDataMDB.Open()
      Catch ex As Exception
      End Try

      Try
        'Create Access Table "Clients" with "ClientNumber" and "ClientName"
        Dim strSql As String
        ' ClientNumber is the primary key, so client numbers must be unique. ID is auto-numbered
        ' but not the key.
        strSql = "CREATE TABLE Clients (ID AUTOINCREMENT UNIQUE, ClientNumber LONG, PRIMARY KEY (ClientNumber), ClientName VARCHAR(50), Street VARCHAR(200), City VARCHAR(200), Phone VARCHAR(200), Mobil VARCHAR(200), EMail VARCHAR(200), Comments VARCHAR(200), Tag VARCHAR(15))" 'Deutsch 080601

        OleDbCommandMetaDataMDB.CommandText = strSql
        OleDbCommandMetaDataMDB.ExecuteNonQuery()
      Catch ex As Exception
        MsgBox(ex.Message)
      End Try

      Try
        'Create Access Table "ClientSystems" with "ClientNumber" and "ClientName"
        Dim strSql As String
        ' Creating this table requires that Clients already exists, because of the foreign key on
        ' ClientNumber. Each CREATE has its own Try, so one failure does not stop the next table
        ' from being attempted.
        strSql = "CREATE TABLE ClientSystems (ID AUTOINCREMENT, PRIMARY KEY (ID), ClientNumber LONG, CONSTRAINT Beziehung1 FOREIGN KEY (ClientNumber) REFERENCES [Clients], ClientName VARCHAR(50), SystemName VARCHAR(50), Tag VARCHAR(15))" 'Deutsch 080601

        OleDbCommandMetaDataMDB.CommandText = strSql
        OleDbCommandMetaDataMDB.ExecuteNonQuery()
      Catch ex As Exception
        MsgBox(ex.Message)
      End Try

      Try
        'Create Access Table "SystemsAccessReports" with "AccSystemName" and "AccessReport"
        Dim strSql As String
        strSql = "CREATE TABLE SystemsAccessReports (ID AUTOINCREMENT UNIQUE, AccSystemName VARCHAR(50), AccessReport VARCHAR(50))" '080610

        OleDbCommandMetaDataMDB.CommandText = strSql
        OleDbCommandMetaDataMDB.ExecuteNonQuery()
      Catch ex As Exception
        MsgBox(ex.Message)
      Finally
        ' The connection is closed here after the last table, and closed again in the outer
        ' Finally for the case where an earlier step threw.
        OleDbConnectionMetaDataMDB.Close()
      End Try
    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      OleDbConnectionMetaDataMDB.Close()
    End Try

  End Sub

#End Region

#End Region

End Class
