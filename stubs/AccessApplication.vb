' Stand-in for Microsoft Access automation ("Access.Application"), which DialogMyReportsAccess
' drives late bound through GetObject/CreateObject. Access is a host program that cannot run here;
' this plain replacement is found by CreateObject through its ProgId. It opens the report database
' through the program's database layer (System.Data.OleDb), lists the database's tables, and takes
' the reports from the table ReportList (ReportName, RecordSource, HeaderSource) of that database.
' A report opens in a plain window: in preview the rows of its record source below the first row
' of its header source, in design view its name and sources. Only the members the program calls.

Namespace Global.Microsoft.Office.Interop.Access

    ''' <summary>
    ''' One report or table of the current database, as AllReports and AllTables list them.
    ''' </summary>
    Public Class AccessObject

        Private ReadOnly ObjectName As String

        Friend Sub New(ByVal name As String)
            ObjectName = name
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return ObjectName
            End Get
        End Property

    End Class

    Public Enum AcCommand
        acCmdAppMaximize
        acCmdFitToWindow
    End Enum

    ''' <summary>
    ''' The members are numbered from zero, so acViewDesign is 0 and acViewPreview is 1, unlike the
    ''' Access type library, where acViewNormal is 0, acViewDesign 1 and acViewPreview 2.
    ''' </summary>
    Public Enum AcView
        acViewDesign
        acViewPreview
    End Enum

    Public Enum AcWindowMode
        acWindowNormal
    End Enum

    ''' <summary>
    ''' acQuitSaveNone gets the value 0 here, while Access gives it 2 and uses 0 for acQuitPrompt.
    ''' </summary>
    Public Enum AcQuitOption
        acQuitSaveNone
    End Enum

End Namespace

''' <summary>
''' One running Access stand-in. Every CreateObject("Access.Application") makes a new one; GetObject
''' finds none. After Quit, or after the user closes its window, every call throws, as a
''' disconnected Access does.
''' </summary>
<System.Runtime.InteropServices.ProgId("Access.Application")>
Public Class AccessApplication

    ' The table of the report database that takes the place of the reports Access keeps.
    Friend Const ReportListTable As String = "ReportList"

    Private CurrentConnection As System.Data.OleDb.OleDbConnection
    Private CurrentDatabasePath As String
    Private HasQuit As Boolean
    Private IsVisible As Boolean
    Private WithEvents Window As AccessStandInWindow

    Public Sub OpenCurrentDatabase(ByVal filepath As String, Optional ByVal Exclusive As Boolean = False)

        CheckRunning()
        If CurrentConnection IsNot Nothing Then
            Throw New System.Runtime.InteropServices.COMException(Text("You already have the database open.", "Die Datenbank ist bereits geöffnet."))
        End If

        ' Exclusive is taken as given; the stand-in puts no lock of its own on the file.
        Dim connection As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & filepath)
        Try
            connection.Open()
        Catch
            connection.Dispose()
            Throw
        End Try

        CurrentConnection = connection
        CurrentDatabasePath = filepath
        If Window IsNot Nothing Then Window.ShowDatabase(DatabaseText())

    End Sub

    Public Sub CloseCurrentDatabase()

        CheckRunning()
        CloseDatabase()

    End Sub

    Public ReadOnly Property CurrentProject() As AccessCurrentProject
        Get
            CheckRunning()
            Return New AccessCurrentProject(Me)
        End Get
    End Property

    Public ReadOnly Property CurrentData() As AccessCurrentData
        Get
            CheckRunning()
            Return New AccessCurrentData(Me)
        End Get
    End Property

    Public ReadOnly Property Application() As AccessApplication
        Get
            CheckRunning()
            Return Me
        End Get
    End Property

    Public Property Visible() As Boolean
        Get
            CheckRunning()
            Return IsVisible
        End Get
        Set(ByVal value As Boolean)
            CheckRunning()
            IsVisible = value
            If value Then
                GetWindow().Show()
            ElseIf Window IsNot Nothing AndAlso CurrentConnection Is Nothing Then
                ' With no database open the window holds nothing; it is made anew when needed.
                Dim hidden As AccessStandInWindow = Window
                Window = Nothing
                hidden.Dispose()
            ElseIf Window IsNot Nothing Then
                Window.Hide()
            End If
        End Set
    End Property

    Public Sub RunCommand(ByVal Command As Global.Microsoft.Office.Interop.Access.AcCommand)

        CheckRunning()
        Select Case Command
            Case Global.Microsoft.Office.Interop.Access.AcCommand.acCmdAppMaximize
                GetWindow().WindowState = FormWindowState.Maximized
            Case Global.Microsoft.Office.Interop.Access.AcCommand.acCmdFitToWindow
                GetWindow().FitActiveReport()
        End Select

    End Sub

    Public ReadOnly Property DoCmd() As AccessDoCmd
        Get
            CheckRunning()
            Return New AccessDoCmd(Me)
        End Get
    End Property

    Public Sub Quit(ByVal [Option] As Global.Microsoft.Office.Interop.Access.AcQuitOption)

        CheckRunning()
        ShutDown()

    End Sub

    ''' <summary>
    ''' Report names from ReportList; a database without that table holds no reports.
    ''' </summary>
    Friend Function ReportNames() As List(Of Global.Microsoft.Office.Interop.Access.AccessObject)

        Dim reports As New List(Of Global.Microsoft.Office.Interop.Access.AccessObject)
        If Not HasReportList() Then Return reports
        For Each row As DataRow In Query("SELECT ReportName FROM " & ReportListTable & " ORDER BY ReportName", Nothing).Rows
            reports.Add(New Global.Microsoft.Office.Interop.Access.AccessObject(row(0).ToString))
        Next
        Return reports

    End Function

    Friend Function TableNames() As List(Of Global.Microsoft.Office.Interop.Access.AccessObject)

        Dim tables As New List(Of Global.Microsoft.Office.Interop.Access.AccessObject)
        ' The database layer keeps every database in SQLite, whose catalogue lists the tables;
        ' its own internal tables start with "sqlite_".
        For Each row As DataRow In Query("SELECT name FROM sqlite_master WHERE type = ? ORDER BY name", "table").Rows
            If Not row(0).ToString.StartsWith("sqlite_") Then
                tables.Add(New Global.Microsoft.Office.Interop.Access.AccessObject(row(0).ToString))
            End If
        Next
        Return tables

    End Function

    Friend Sub OpenReport(ByVal ReportName As String, ByVal View As Global.Microsoft.Office.Interop.Access.AcView)

        CheckRunning()
        If CurrentConnection Is Nothing Then
            Throw New System.Runtime.InteropServices.COMException(Text("The command 'OpenReport' isn't available now.", "Der Befehl 'OpenReport' ist momentan nicht verfügbar."))
        End If

        Dim definition As DataTable = Nothing
        If HasReportList() Then
            definition = Query("SELECT ReportName, RecordSource, HeaderSource FROM " & ReportListTable & " WHERE ReportName = ?", ReportName)
        End If
        If definition Is Nothing OrElse definition.Rows.Count = 0 Then
            Throw New System.Runtime.InteropServices.COMException(Text("The report name '" & ReportName & "' is misspelled or refers to a report that doesn't exist.",
                                                                        "Der Berichtsname '" & ReportName & "' ist falsch geschrieben oder verweist auf einen nicht vorhandenen Bericht."))
        End If

        Dim name As String = definition.Rows(0)("ReportName").ToString
        Dim recordSource As String = definition.Rows(0)("RecordSource").ToString
        Dim headerSource As String = definition.Rows(0)("HeaderSource").ToString

        Select Case View
            Case Global.Microsoft.Office.Interop.Access.AcView.acViewPreview
                Dim header As String = String.Empty
                If headerSource <> String.Empty Then
                    Dim headerRows As DataTable = Query("SELECT * FROM [" & headerSource & "]", Nothing)
                    If headerRows.Rows.Count > 0 Then
                        For Each column As DataColumn In headerRows.Columns
                            header = header & column.ColumnName & ": " & FieldText(headerRows.Rows(0)(column)) & "    "
                        Next
                    End If
                End If
                GetWindow().AddReport(name, header.Trim, Query("SELECT * FROM [" & recordSource & "]", Nothing))
            Case Global.Microsoft.Office.Interop.Access.AcView.acViewDesign
                GetWindow().AddDesign(name, Text("Report: ", "Bericht: ") & name & vbCrLf &
                                      Text("Record source: ", "Datensatzquelle: ") & recordSource & vbCrLf &
                                      Text("Header source: ", "Kopfquelle: ") & headerSource)
        End Select
        If IsVisible Then Window.Show()

    End Sub

    Friend Sub MaximizeActiveWindow()

        CheckRunning()
        GetWindow().WindowState = FormWindowState.Maximized

    End Sub

    Private Function HasReportList() As Boolean

        For Each table As Global.Microsoft.Office.Interop.Access.AccessObject In TableNames()
            If String.Compare(table.Name, ReportListTable, True) = 0 Then Return True
        Next
        Return False

    End Function

    ''' <summary>
    ''' Runs a SELECT on the current database; value, when given, fills its one ? placeholder.
    ''' </summary>
    Private Function Query(ByVal sql As String, ByVal value As String) As DataTable

        If CurrentConnection Is Nothing Then
            Throw New System.Runtime.InteropServices.COMException(Text("There is no current database.", "Es ist keine Datenbank geöffnet."))
        End If
        Dim result As New DataTable
        Using command As New System.Data.OleDb.OleDbCommand(sql, CurrentConnection)
            If value IsNot Nothing Then command.Parameters.AddWithValue("@Value", value)
            Using adapter As New System.Data.OleDb.OleDbDataAdapter
                adapter.SelectCommand = command
                adapter.Fill(result)
            End Using
        End Using
        Return result

    End Function

    Private Function DatabaseText() As String

        If CurrentConnection Is Nothing Then Return Text("No database is open.", "Keine Datenbank geöffnet.")
        Dim lines As String = CurrentDatabasePath & vbCrLf & vbCrLf & Text("Reports:", "Berichte:") & vbCrLf
        For Each report As Global.Microsoft.Office.Interop.Access.AccessObject In ReportNames()
            lines = lines & "    " & report.Name & vbCrLf
        Next
        lines = lines & vbCrLf & Text("Tables:", "Tabellen:") & vbCrLf
        For Each table As Global.Microsoft.Office.Interop.Access.AccessObject In TableNames()
            lines = lines & "    " & table.Name & vbCrLf
        Next
        Return lines

    End Function

    Private Shared Function FieldText(ByVal value As Object) As String

        If TypeOf value Is Date Then Return CDate(value).ToShortDateString
        Return value.ToString

    End Function

    Private Function GetWindow() As AccessStandInWindow

        If Window Is Nothing Then
            Window = New AccessStandInWindow
            Window.ShowDatabase(DatabaseText())
        End If
        Return Window

    End Function

    Private Sub CloseDatabase()

        If Window IsNot Nothing Then Window.CloseReports()
        If CurrentConnection IsNot Nothing Then
            CurrentConnection.Close()
            CurrentConnection.Dispose()
            CurrentConnection = Nothing
        End If
        CurrentDatabasePath = Nothing
        If Window IsNot Nothing Then Window.ShowDatabase(DatabaseText())

    End Sub

    Private Sub ShutDown()

        HasQuit = True
        CloseDatabase()
        If Window IsNot Nothing Then
            Dim closing As AccessStandInWindow = Window
            Window = Nothing
            closing.Dispose()
        End If

    End Sub

    ' Closing the window by hand ends this Access, as closing Access itself does. The closed
    ' window disposes itself.
    Private Sub Window_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Window.FormClosed

        Window = Nothing
        ShutDown()

    End Sub

    Private Sub CheckRunning()

        If HasQuit Then
            Throw New System.Runtime.InteropServices.COMException(Text("Microsoft Access has been closed.", "Microsoft Access wurde beendet."))
        End If

    End Sub

    Friend Shared Function Text(ByVal en As String, ByVal de As String) As String

        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                Return de
            Case Else
                Return en
        End Select

    End Function

End Class

Public Class AccessCurrentProject

    Private ReadOnly Owner As AccessApplication

    Friend Sub New(ByVal owner As AccessApplication)
        Me.Owner = owner
    End Sub

    Public ReadOnly Property AllReports() As List(Of Global.Microsoft.Office.Interop.Access.AccessObject)
        Get
            Return Owner.ReportNames()
        End Get
    End Property

End Class

Public Class AccessCurrentData

    Private ReadOnly Owner As AccessApplication

    Friend Sub New(ByVal owner As AccessApplication)
        Me.Owner = owner
    End Sub

    Public ReadOnly Property AllTables() As List(Of Global.Microsoft.Office.Interop.Access.AccessObject)
        Get
            Return Owner.TableNames()
        End Get
    End Property

End Class

Public Class AccessDoCmd

    Private ReadOnly Owner As AccessApplication

    Friend Sub New(ByVal owner As AccessApplication)
        Me.Owner = owner
    End Sub

    Public Sub OpenReport(ByVal ReportName As String, ByVal View As Global.Microsoft.Office.Interop.Access.AcView, ByVal WindowMode As Global.Microsoft.Office.Interop.Access.AcWindowMode)
        Owner.OpenReport(ReportName, View)
    End Sub

    Public Sub Maximize()
        Owner.MaximizeActiveWindow()
    End Sub

End Class

''' <summary>
''' The stand-in's window: a tab listing the open database, and one tab per opened report.
''' </summary>
Public Class AccessStandInWindow
    Inherits Form

    Private ReadOnly Tabs As New TabControl
    Private ReadOnly DatabasePage As New TabPage
    Private ReadOnly DatabaseBox As New TextBox

    Public Sub New()

        Text = "Access"
        Size = New Size(800, 600)
        Tabs.Dock = DockStyle.Fill
        DatabasePage.Text = AccessApplication.Text("Database", "Datenbank")
        DatabaseBox.Multiline = True
        DatabaseBox.ReadOnly = True
        DatabaseBox.ScrollBars = ScrollBars.Both
        DatabaseBox.Dock = DockStyle.Fill
        DatabasePage.Controls.Add(DatabaseBox)
        Tabs.TabPages.Add(DatabasePage)
        Controls.Add(Tabs)

    End Sub

    Friend Sub ShowDatabase(ByVal description As String)

        DatabaseBox.Text = description

    End Sub

    Friend Sub AddReport(ByVal name As String, ByVal header As String, ByVal rows As DataTable)

        Dim page As New TabPage(name)
        Dim grid As New DataGridView
        grid.Dock = DockStyle.Fill
        grid.ReadOnly = True
        grid.AllowUserToAddRows = False
        grid.AllowUserToDeleteRows = False
        grid.DataSource = rows
        page.Controls.Add(grid)
        Dim headerLabel As New Label
        headerLabel.Text = header
        headerLabel.Dock = DockStyle.Top
        headerLabel.AutoSize = False
        headerLabel.Height = 24
        page.Controls.Add(headerLabel)
        AddPage(page)

    End Sub

    Friend Sub AddDesign(ByVal name As String, ByVal description As String)

        Dim page As New TabPage(name)
        Dim box As New TextBox
        box.Multiline = True
        box.ReadOnly = True
        box.Dock = DockStyle.Fill
        box.Text = description
        page.Controls.Add(box)
        AddPage(page)

    End Sub

    Friend Sub FitActiveReport()

        For Each control As Control In Tabs.SelectedTab.Controls
            If TypeOf control Is DataGridView Then
                CType(control, DataGridView).AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End If
        Next

    End Sub

    Friend Sub CloseReports()

        For index As Integer = Tabs.TabPages.Count - 1 To 1 Step -1
            Dim page As TabPage = Tabs.TabPages(index)
            Tabs.TabPages.RemoveAt(index)
            page.Dispose()
        Next

    End Sub

    Private Sub AddPage(ByVal page As TabPage)

        Tabs.TabPages.Add(page)
        Tabs.SelectedTab = page

    End Sub

End Class
