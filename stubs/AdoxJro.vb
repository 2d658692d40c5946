' Replacement of the COM libraries ADOX (Microsoft ADO Ext. for DDL: Catalog, CatalogClass) and JRO
' (Jet and Replication Objects: JetEngine, JetEngineClass) for the SQLite databases of the OleDb
' replacement (OleDb.vb): Catalog.Create makes a new empty database file, JetEngine.CompactDatabase
' writes a compacted copy. Provider, passwords and engine type in the connection strings are ignored.
Imports System.Data.OleDb
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.ADOX

    Public Class Catalog
        ''' <summary>The connection string of the database last created (Nothing releases it).</summary>
        Public Property ActiveConnection As Object

        ''' <summary>Creates the empty database named by "Data Source"; fails when the file exists.</summary>
        Public Function Create(ByVal ConnectString As String) As Object
            Dim source As String = OleDbConnection.DataSourceOf(ConnectString)
            If source = String.Empty Then Throw New ArgumentException("The connection string names no 'Data Source'.")
            Dim f As String = OleDbConnection.RealPath(source)
            If File.Exists(f) Then Throw New IOException("Database already exists.")
            If Not Directory.Exists(Path.GetDirectoryName(Path.GetFullPath(f))) Then Throw New DirectoryNotFoundException("Could not find a part of the path '" & source & "'.")
            Using cn As SqliteConnection = OleDbConnection.OpenFile(f)
                Using c As SqliteCommand = cn.CreateCommand()
                    c.CommandText = "PRAGMA user_version = 1" ' writes the file header
                    c.ExecuteNonQuery()
                End Using
            End Using
            ActiveConnection = ConnectString
            Return ActiveConnection
        End Function
    End Class

    Public Class CatalogClass
        Inherits Catalog
    End Class

End Namespace

Namespace Global.JRO

    Public Class JetEngine
        ''' <summary>Writes a compacted copy of the source database to the destination, which must not exist.</summary>
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            Dim source As String = OleDbConnection.RealPath(OleDbConnection.DataSourceOf(SourceConnection))
            Dim target As String = OleDbConnection.DataSourceOf(Destconnection)
            If Not File.Exists(source) Then Throw New FileNotFoundException("Could not find file '" & OleDbConnection.DataSourceOf(SourceConnection) & "'.")
            If target = String.Empty OrElse File.Exists(OleDbConnection.RealPath(target)) Then Throw New IOException("Database already exists.")
            Using cn As SqliteConnection = OleDbConnection.OpenFile(source)
                Using c As SqliteCommand = cn.CreateCommand()
                    c.CommandText = "VACUUM INTO '" & OleDbConnection.RealPath(target).Replace("'", "''") & "'"
                    c.ExecuteNonQuery()
                End Using
            End Using
        End Sub
    End Class

    Public Class JetEngineClass
        Inherits JetEngine
    End Class

End Namespace
