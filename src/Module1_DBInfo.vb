Imports System.Data.OleDb
Imports System.IO
Imports JRO
Module Module1_DBInfo
    ''' <summary>
    ''' Shared result of BuildConnectionString and BuildConnectionStringVarPath; whichever ran last
    ''' decides its value.
    ''' </summary>
    Public ConnectionString As String
    Public DBPathAndName As String
    ''' <summary>
    ''' Filled by strConnPW; the password subs take a parameter of the same name that hides it.
    ''' </summary>
    Dim strConn As String
    Public connNextYear As String
    Public strConnSystemDataMDB As String
    ' the standard data root (on Windows c:\BeltaVikData), in the user's home directory here
    Public ReadOnly BeltaVikDataRoot As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "/BeltaVikData"

    ''' <summary>
    ''' Builds a Jet 4.0 connection string for the module's DBPathAndName, which must be set first,
    ''' without a database password, and stores it in ConnectionString as well as returning it.
    ''' </summary>
    Public Function BuildConnectionString()
        Dim str As New OleDbConnectionStringBuilder
        With str
            .Add("Provider", "Microsoft.Jet.OLEDB.4.0")
            .Add("Data Source", DBPathAndName)
            .Add("User ID", "Admin")
            .Add("Password", "")
        End With
        ConnectionString = str.ConnectionString
        Return ConnectionString
    End Function

    Public Function strConnPW()
        ' Appends the Jet database password to the stored setting with a semicolon, giving a
        ' string that opens the protected file.
        strConn = My.Settings.RendaToConnectionStringConfig & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        Return strConn
    End Function


    ''' <summary>
    ''' The parameter hides the module's DBPathAndName, so only ConnectionString changes here;
    ''' unlike BuildConnectionString, the result carries the database password.
    ''' </summary>
    Public Function BuildConnectionStringVarPath(ByVal DBPathAndName As String) As Object
        Dim str As New OleDbConnectionStringBuilder
        With str
            .Add("Provider", "Microsoft.Jet.OLEDB.4.0")
            .Add("Data Source", DBPathAndName)
            .Add("User ID", "Admin")
            .Add("Password", "")
            .Add("Jet OLEDB:Database Password", "DB_PASSWORD_PLACEHOLDER")
        End With
        ConnectionString = str.ConnectionString
        Return ConnectionString
    End Function

    Public Function BuildNextYearConnectionString(ByVal NextYearDBPathAndName As String) As Object
        Dim str As New OleDbConnectionStringBuilder
        With str
            .Add("Provider", "Microsoft.Jet.OLEDB.4.0")
            .Add("Data Source", NextYearDBPathAndName)
            .Add("User ID", "Admin")
            .Add("Password", "")
            .Add("Jet OLEDB:Database Password", "DB_PASSWORD_PLACEHOLDER")
        End With
        ' Kept in connNextYear, so building it leaves ConnectionString untouched.
        connNextYear = str.ConnectionString
        Return connNextYear
    End Function

    Public Function BuildMetaDataMDBConnectionString(ByVal SystemDataMDBPathandName As String) As Object
        Dim str As New OleDbConnectionStringBuilder
        With str
            .Add("Provider", "Microsoft.Jet.OLEDB.4.0")
            .Add("Data Source", SystemDataMDBPathandName)
            .Add("User ID", "Admin")
            .Add("Password", "")
        End With
        ' No database password is added, and the result goes to strConnSystemDataMDB only.
        strConnSystemDataMDB = str.ConnectionString
        Return strConnSystemDataMDB
    End Function

    ''================================================================================================================
    Public Sub DeleteDBPWVarConn(ByVal strConn As String)
        Dim cmdPW As OleDbCommand
        Dim connAccSvrMDB As OleDbConnection
        connAccSvrMDB = New OleDbConnection

        ' Jet only changes a database password on an exclusively opened file, hence the appended
        ' Mode; any other open connection to the file makes Open fail.
        connAccSvrMDB.ConnectionString = strConn & ";Mode=Share Exclusive"


        cmdPW = New OleDbCommand
        cmdPW.Connection = connAccSvrMDB
        ' ALTER DATABASE PASSWORD takes the new password first and the current one second, so this
        ' removes the password; strConn must already carry the current one, as from strConnPW or
        ' BuildConnectionStringVarPath.
        cmdPW.CommandText = "ALTER DATABASE PASSWORD Null [DB_PASSWORD_PLACEHOLDER]"

        Try
            connAccSvrMDB.Close()
        Catch ex As Exception

        End Try

        Try
            ' Errors here are shown to the user; the Finally then closes and disposes the
            ' connection either way.
            connAccSvrMDB.Open()
            cmdPW.ExecuteNonQuery()
        Catch ex As Exception
            connAccSvrMDB.Close()

            MsgBox("DeleteDBPWVarConn failed! " & vbLf & vbLf & ex.Message)
        Finally

            'close Connection
            connAccSvrMDB.Close()
            connAccSvrMDB.Dispose()

        End Try

        Try
            'Close Connection
            connAccSvrMDB.Close()
            connAccSvrMDB.Dispose()
        Catch ex As Exception

        End Try

    End Sub

    Public Sub SetDBPWVarConn(ByVal strConn As String)
        Dim cmdPW As OleDbCommand
        Dim connAccSvrMDB As OleDbConnection
        connAccSvrMDB = New OleDbConnection

        connAccSvrMDB.ConnectionString = strConn & ";Mode=Share Exclusive"


        cmdPW = New OleDbCommand
        cmdPW.Connection = connAccSvrMDB
        ' The reverse of the delete statement: Null is the current password, so strConn must open
        ' the file without one, as from BuildConnectionString or BuildMetaDataMDBConnectionString.
        cmdPW.CommandText = "ALTER DATABASE PASSWORD [DB_PASSWORD_PLACEHOLDER] Null"
        Try
            connAccSvrMDB.Close()
        Catch ex As Exception

        End Try
        Try
            ' Unlike DeleteDBPWVarConn, a failure is swallowed silently, so the caller cannot tell
            ' whether the password was set.
            connAccSvrMDB.Open()
            cmdPW.ExecuteNonQuery()

        Catch ex As Exception
        Finally

            'close Connection
            connAccSvrMDB.Close()
            connAccSvrMDB.Dispose()
        End Try

        Try
            'Close Connection
            connAccSvrMDB.Close()
            connAccSvrMDB.Dispose()
        Catch ex As Exception

        End Try


    End Sub
    ''================================================================================================================
    Public Function ComputerUser()
        ' Keeps only the digits and letters A to Z of the Windows user name and uppercases them;
        ' for example DOMAIN\j.doe-2 becomes DOMAINJDOE2, and a name with none of them gives an
        ' empty string.
        Dim Username As String = My.User.Name
        Dim CleanString As String
        Dim TempString As String
        Dim sCharacter As String
        Dim bCharacterIsValid As Boolean

        TempString = ""

        For intStringPosition As Integer = 0 To Username.Length - 1

            sCharacter = Username.Chars(intStringPosition)

            bCharacterIsValid = sCharacter Like "#" _
             Or sCharacter Like "[A-Z]" _
             Or sCharacter Like "[a-z]"

            If bCharacterIsValid Then

                ' Yes, so add it to the TempString

                TempString = TempString & sCharacter

            End If

        Next

        CleanString = TempString

        Return CleanString.ToUpper

    End Function

    ' Function to check if a data file is in use
    Public Function DatabaseInUse(ByVal SystemPathandName As String) As Boolean
        ' Only existence is tested: an existing file returns True, a missing one False, and an
        ' exception such as a malformed path leaves the initial False.
        DatabaseInUse = False
        Dim _SystemInfo As String
        Dim FinfoSystem As FileInfo
        Dim exist As Boolean


        Try
            ' Set the address
            _SystemInfo = SystemPathandName
            FinfoSystem = New FileInfo(_SystemInfo)
            ' Check file
            exist = FinfoSystem.Exists

            ' No file then no chance it is in use!
            If exist = False Then
                DatabaseInUse = False
                Exit Function
            Else
                DatabaseInUse = True
            End If

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Sets Posting on row ID 1 of SystemInfo from 0 to 1 in one statement. Returns True only when
    ''' this call changed the row; a busy flag or any error returns False.
    ''' </summary>
    Public Function ClaimPosting() As Boolean
        ' Opens with the password-carrying string from strConnPW. Because the WHERE clause also
        ' requires Posting = 0, a second caller while the flag is 1 updates no row and gets False.
        Dim connPosting As New OleDbConnection(CStr(strConnPW()))
        Try
            connPosting.Open()
            Dim cmdPosting As New OleDbCommand("UPDATE SystemInfo SET Posting = 1 WHERE ID = 1 AND Posting = 0", connPosting)
            ' ExecuteNonQuery returns the affected row count, 1 on a claim and 0 when the flag was
            ' already set or row 1 is absent.
            ClaimPosting = (cmdPosting.ExecuteNonQuery() = 1)
        Catch ex As Exception
            ClaimPosting = False
        Finally
            connPosting.Close()
        End Try
    End Function
End Module
