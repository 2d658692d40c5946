' Drives Microsoft Access through late-bound COM automation to list, preview and design the
' reports stored in MyReports.mdb next to the selected accounts database. Before a preview or a
' new report, it rebuilds the staging tables in that file over OleDb: it drops the old DataMatrix,
' REPORTINFO and BALANCES tables and recreates them. It then fills them from the chart of accounts
' and from each account's AC table as of the date in the picker. The Access instance in objAccess
' is shared by all handlers: each one closes the current database, runs DeleteTables, CreateTables
' and FillDataMatrixTable in that order, then reopens it exclusively. The SystemsAccessReports
' table in SystemMetaData.mdb holds which reports are assigned to the current accounting system,
' and both report list boxes are filled from it.
Option Explicit On

Imports System.IO
Imports System.Data.DataTable
Imports System.Data.DataColumn
Imports System.Data.DataRow
Imports System.Data.DataSet
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Windows
Imports System.Globalization
Imports ADOX

Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.Access

Public Class DialogMyReportsAccess

    ''' <summary>
    ''' Connection string for the accounts database. The chart adapter uses it, and the account
    ''' queries reassign it to OleDbConnectionAccounts before they run.
    ''' </summary>
    Private strConnPW As String = CStr(Module1_DBInfo.strConnPW())

    ''' <summary>
    ''' Late-bound Access.Application shared by every handler. It is replaced by GetObject or
    ''' CreateObject before each rebuild, and AccessCleanup quits it and sets it to Nothing, so
    ''' calls made on it afterwards throw into the surrounding empty Catch blocks.
    ''' </summary>
    Private objAccess As Object
    ''' <summary>
    ''' Full path of the reports database. Load sets it to MyReports.mdb, and
    ''' CreateMyReportsDatabase2007 switches it to MyReports.accdb for the rest of the session.
    ''' </summary>
    Private MyReportsMDBPathandName As String

    ''' <summary>
    ''' Set while ButtonReport_Click rebuilds and previews, so a second click exits early. The
    ''' Finally block of that handler clears it again.
    ''' </summary>
    Private ReportsInWork As Boolean
    ''' <summary>
    ''' Copied from the main form's system label at load. It is the key that filters, adds and
    ''' removes rows in SystemsAccessReports.
    ''' </summary>
    Private AccSystemName As String

    ''' <summary>
    ''' Chart of accounts. LoadDataSetChart fills it once at load, and CreateTables and
    ''' FillDataMatrixTable read its rows by column index.
    ''' </summary>
    Private dsChartAccounts As New DataSetChartAccounts
    Private dtChartAccounts As DataTable = dsChartAccounts.TableChartAccounts
    ''' <summary>
    ''' Rows with an empty AccountNumber are excluded, because each account number becomes part of a
    ''' table name (AC plus the number) and a column name.
    ''' </summary>
    Private daChartAccounts As New OleDbDataAdapter("SELECT * FROM TableChartAccounts WHERE AccountNumber <>''", strConnPW)

    ''' <summary>
    ''' ColumnZaehler counts the account columns added to the current BALANCES table, and
    ''' TableZaehler is the number of that table. Only CreateTables resets and advances them.
    ''' </summary>
    Private ColumnZaehler As Integer
    Private TableZaehler As Integer

    ''' <summary>
    ''' Period limits read from SystemInfo by SetDateTimePickerMinMaxDate. They bound the report
    ''' date in DateTimePicker1.
    ''' </summary>
    Private PeriodStartDate As Date
    Private PeriodEndDate As Date

    ''' <summary>
    ''' Holds the SystemsAccessReports rows for the current system. It is cleared and refilled on
    ''' every FillListBoxSystemReports call.
    ''' </summary>
    Private dsListBoxSystemReports As New DataSet
    Private dtSystemAccessReports As DataTable = dsListBoxSystemReports.Tables("SystemsAccessReports")

    ''' <summary>
    ''' Runs on every activation, not only the first, so the main form's wait indicator and both
    ''' cursors are reset each time the dialog comes to the front.
    ''' </summary>
    Private Sub DialogMyReportsAccess_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        FORM_MAIN.PleaseWait(False)
        FORM_MAIN.Cursor = Cursors.Default
        Me.Cursor = Cursors.Default

        ' In auditor mode, SetAuditorMode disables the editing controls. The False branch
        ' intentionally leaves the controls as they are.
        Select Case FORM_MAIN.AuditorMode
            Case False
            Case True
                SetAuditorMode()
        End Select

    End Sub

    ''' <summary>
    ''' Closing the dialog always ends the automation session.
    ''' </summary>
    Private Sub DialogMyReports_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Quits the Access instance and releases it. If that instance was attached with GetObject
        ' rather than started here, this is still the instance that gets quit.
        AccessCleanup()
        FORM_MAIN.Cursor = Cursors.Default
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' F1 opens the language-matching help file, first at its table of contents and then at the
    ''' report keyword in the index. Any language other than the listed ones falls back to the
    ''' English file.
    ''' </summary>
    Private Sub DialogMyReportsAccess_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.F1 Then

            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Access-Reports")
                Case "de", "de-DE"
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Access-Berichte")
                Case Else
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Access-Reports")
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Load order matters: Access is opened only to read the report names and then closed again.
    ''' AccSystemName is set before FillListBoxSystemReports uses it as a filter, and the picker
    ''' limits are set before its value.
    ''' </summary>
    Private Sub DialogMyReports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try      ' EXC01

            ' The reports database always sits in the same folder as the selected accounts
            ' database.
            MyReportsMDBPathandName = My.Settings.SelectedDBPath & "\MyReports.mdb"

            ' The connection string is stored in the settings and then applied, so the OleDb
            ' connection and later readers of the setting use the same value.
            Dim strConnMyReportsMDB As String = BuildMetaDataMDBConnectionString(MyReportsMDBPathandName)
            My.Settings.strConnMyReportsMDB = strConnMyReportsMDB
            OleDbConnectionMyReports.ConnectionString = My.Settings.strConnMyReportsMDB

            ' GetObject attaches to an Access instance that is already running. Only if none is
            ' running does it throw, and then CreateObject starts a new one.
            Try     'Inizialize Access
                objAccess = GetObject(, "Access.Application")
            Catch ex As System.Exception
                objAccess = CreateObject("Access.Application")
            End Try

            With objAccess
                ' Opened non-exclusively, because this step only reads the list of reports.
                .OpenCurrentDatabase(filepath:=MyReportsMDBPathandName, Exclusive:=False)
            End With

        Catch ex As System.Exception         ' EXC01

            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-EN"
                    MsgBox("Microsoft Access was not found!", MsgBoxStyle.Information, "AccountServer")
                Case "de", "de-DE"
                    MsgBox("Microsoft Access konnte nicht geöffnet werden!", MsgBoxStyle.Information, "AccountServer")
                Case Else
                    MsgBox("Microsoft Access was not found!", MsgBoxStyle.Information, "AccountServer")
            End Select

            ' If Access cannot be started or the file cannot be opened, the dialog stays open, but
            ' the report lists, the picker limits and the chart data are never loaded.
            AccessCleanup()

            FORM_MAIN.PleaseWait(False)
            Me.Cursor = Cursors.Default

            Exit Sub

        End Try

        ' Every report stored in the reports database is listed in ListBoxAllReports. On any error
        ' the list is left as cleared or partly filled.
        Try   ' Fill ListBox with AccessReports

            With objAccess

                Dim CurrentProject = .CurrentProject
                ListBoxAllReports.Items.Clear()

                Dim Report As AccessObject

                For Each Report In CurrentProject.AllReports

                    ListBoxAllReports.Items.Add(Report.Name)

                Next Report

            End With

        Catch ex As System.Exception
        End Try

        Try
            ' Closes the database right after listing, so that a later rebuild and exclusive open
            ' start from a closed file.
            objAccess.CloseCurrentDatabase()
        Catch ex As System.Exception
        End Try

        ' Set LabelAccSystem which contains AccSystemName
        AccSystemName = String.Empty
        ' Must run before FillListBoxSystemReports, which filters by this name.
        AccSystemName = FORM_MAIN.LabelAccSystem.Text
        LabelAccSystem.Text = AccSystemName

        ' Set DateTimePicker1
        Call SetDateTimePickerMinMaxDate()

        ' Setting Value throws when today lies outside the MinDate and MaxDate set just above. In
        ' that case the picker falls back to the period end date.
        Try
            DateTimePicker1.Value = Today
        Catch exc As Exception
            Try
                DateTimePicker1.Value = PeriodEndDate
            Catch
            End Try
        End Try

        ' Reset flag ReportsInWork
        ReportsInWork = False

        ' The connection is opened explicitly and closed in Finally. A failure, for example a
        ' missing chart table, is shown to the user and leaves the chart empty.
        Try
            If OleDbConnectionAccounts.State = ConnectionState.Closed Then
                OleDbConnectionAccounts.Open()
            End If
            Call LoadDataSetChart()
        Catch exc As Exception
            MsgBox(exc.Message)
        Finally
            OleDbConnectionAccounts.Close()
        End Try

        ' These button images are borrowed from the binding navigator of DialogDefineClients.
        Call FillListBoxSystemReports()
        ButtonAdd.Image = DialogDefineClients.ClientsBindingNavigator.MoveNextItem.Image
        ButtonRemove.Image = DialogDefineClients.ClientsBindingNavigator.DeleteItem.Image
    End Sub

    ''' <summary>
    ''' Fill adds rows to the same typed table on each call. Only Load calls it, so the chart is
    ''' read once for the life of the dialog.
    ''' </summary>
    Private Sub LoadDataSetChart()

        daChartAccounts.Fill(dsChartAccounts.TableChartAccounts)

    End Sub

    ''' <summary>
    ''' Creates an empty Jet 4.0 file at the MyReports.mdb path. Any error, such as an existing
    ''' file, is swallowed.
    ''' </summary>
    Private Sub CreateMyReportsDatabase()

        MyReportsMDBPathandName = My.Settings.SelectedDBPath & "\MyReports.mdb"

        Try
            Dim cat As New ADOX.Catalog()
            cat.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
            MyReportsMDBPathandName & _
            ";Password=;User ID=Admin;Jet OLEDB:Engine Type=5")
            ' Dropping the catalog's connection releases its hold on the new file.
            cat.ActiveConnection = Nothing
        Catch ex As System.Exception
        End Try

    End Sub

    ''' <summary>
    ''' Creates an empty ACE-format MyReports.accdb. The path, the stored setting and the OleDb
    ''' connection are pointed at it before the file is created.
    ''' </summary>
    Private Sub CreateMyReportsDatabase2007()

        MyReportsMDBPathandName = My.Settings.SelectedDBPath & "\MyReports.accdb"
        My.Settings.strConnMyReportsMDB = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & MyReportsMDBPathandName
        OleDbConnectionMyReports.ConnectionString = My.Settings.strConnMyReportsMDB

        Try
            Dim cat As New ADOX.Catalog()
            ' Throws if the file already exists. The message box is then the only result.
            cat.Create("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & MyReportsMDBPathandName)
            cat.ActiveConnection = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the staging tables for the picker date and opens the report selected in ListBox1 as
    ''' a maximized print preview.
    ''' </summary>
    Private Sub ButtonReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonReport.Click

        Dim AccessReport As String = String.Empty
        Try
            ' With nothing selected, SelectedItem is Nothing, ToString throws, and the handler
            ' exits without doing anything.
            AccessReport = ListBox1.SelectedItem.ToString
        Catch ex As Exception
            AccessReport = String.Empty
            Exit Sub
        End Try

        FORM_MAIN.PleaseWait(True)
        Me.Cursor = Cursors.WaitCursor

        ' Guards against a second click while a rebuild is running.
        If ReportsInWork = True Then Exit Sub
        ReportsInWork = True

        ' Access is made to release the file and hidden before the OleDb rebuild, because it will
        ' be reopened exclusively afterwards.
        Try
            objAccess.CloseCurrentDatabase()
            With objAccess.Application
                .Visible = False
            End With
        Catch ex As System.Exception
        End Try

        ' The three steps must run in this order. DeleteTables removes the previous run's tables,
        ' CreateTables creates the tables and the BALANCES columns, and FillDataMatrixTable
        ' inserts into the DataMatrix that CreateTables created.
        DeleteTables()

        CreateTables()

        FillDataMatrixTable()

        Try

            ' DeleteTables closes the database but keeps the instance, so GetObject normally finds
            ' it again here.
            Try     'Inizialize Access
                objAccess = GetObject(, "Access.Application")
            Catch ex As System.Exception
                objAccess = CreateObject("Access.Application")
            End Try

            Try
                With objAccess
                    ' Opened exclusively only after every OleDb write has finished and its
                    ' connection has been closed.
                    .OpenCurrentDatabase(filepath:=MyReportsMDBPathandName, Exclusive:=True)
                End With
            Catch ex As System.Exception
                ' If the exclusive open fails, the instance is released. The With block below then
                ' throws, and the outer Catch shows the message.
                AccessCleanup()
            End Try

            With objAccess
                .RunCommand(AcCommand.acCmdAppMaximize)
                .Application.Visible = True
                ' Opens the selected report in print preview against the freshly built tables. The
                ' maximize and fit-to-window steps follow so that the whole page is visible.
                .DoCmd.OpenReport(ReportName:=AccessReport, View:=AcView.acViewPreview, WindowMode:=AcWindowMode.acWindowNormal)
                .DoCmd.Maximize()
                .RunCommand(AcCommand.acCmdFitToWindow)
            End With

        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "AccountServer")
            AccessCleanup()
        Finally
            ' Clears the guard and the wait state whether the preview succeeded or not.
            ReportsInWork = False
            FORM_MAIN.PleaseWait(False)
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Adds one DataMatrix row per qualifying account with its balance as of the picker date. It
    ''' uses the same account filter and balance lookup as CreateTables, but stores rows instead of
    ''' columns.
    ''' </summary>
    Private Sub FillDataMatrixTable()

        Dim myAccount As String
        Dim myBez, myMkr, myKl3, myMkr3 As String
        ' The picker value goes through its short date text and back into a Date, both in the
        ' current culture. This drops the time part.
        Dim myDat As Date = DateTimePicker1.Value.ToShortDateString
        Dim myAutoID As Integer
        Dim myTmpTest As String
        Dim myBetrag As Double

        Dim AutoID As Integer = 0
        myTmpTest = ""
        Dim AccClass As String = ""
        Dim AccID1 As String = ""

        Dim myMasterSQL, mySumSQL, strDataMatrixALTER As String
        Dim myBetragStr As String = String.Empty
        Dim myDatStrDataMatrix As String

        ' Gives a Jet date literal such as #3/5/yyyy# for 5 March, whatever the UI culture is.
        myDatStrDataMatrix = getDatStr(myDat)
        OleDbConnectionAccounts.ConnectionString = strConnPW
        OleDbCommandAccounts.Connection.ConnectionString = strConnPW

        Try
            If OleDbConnectionAccounts.State = ConnectionState.Closed Then OleDbConnectionAccounts.Open()
        Catch exc As Exception
            MsgBox(exc.Message)
        End Try

        Try
            If OleDbConnectionMyReports.State = ConnectionState.Closed Then OleDbConnectionMyReports.Open()
        Catch exc As Exception
        End Try

        myAccount = String.Empty
        myBez = String.Empty
        myMkr = String.Empty
        myKl3 = String.Empty
        myMkr3 = String.Empty

        Dim DRDataMatrix As DataRow
        ' Each row's fields are cleared first, so values from a skipped row never carry over into
        ' the next one.
        For Each DRDataMatrix In dtChartAccounts.Rows

            myAccount = String.Empty
            myBez = String.Empty
            myMkr = String.Empty
            myKl3 = String.Empty
            myMkr3 = String.Empty

            myMkr = DRDataMatrix(4).ToString
            myMkr3 = DRDataMatrix(7).ToString

            ' Only rows with "3" in column 4 and a value other than "80" in column 7 become
            ' DataMatrix rows. Columns 2, 3, 6 and 7 supply the account number, name, class and
            ' class ID.
            If myMkr = "3" And myMkr3 <> "80" Then
                myAccount = DRDataMatrix(2).ToString
                myBez = DRDataMatrix(3).ToString
                myMkr = DRDataMatrix(4).ToString
                myKl3 = DRDataMatrix(6).ToString
                myMkr3 = DRDataMatrix(7).ToString

                Try
                    ' Finds the last row in the account's own AC table dated on or before the
                    ' report date. Its stored Balance is the balance as of that date.
                    myMasterSQL = "SELECT MAX(AutoID) FROM AC" & myAccount & " WHERE TransDate <= " & myDatStrDataMatrix
                    OleDbCommandAccounts.CommandText = myMasterSQL
                    ' If the account has no rows up to that date, MAX returns DBNull and the
                    ' conversion to Integer throws. A missing AC table also throws. Either way the
                    ' Catch records a balance of 0.
                    myAutoID = OleDbCommandAccounts.ExecuteScalar()

                    ' Assumes AutoID grows with posting order, so the highest AutoID up to the
                    ' date holds the latest running balance.
                    mySumSQL = "SELECT Balance FROM AC" & myAccount & " WHERE AutoID = " & myAutoID

                    OleDbCommandAccounts.CommandText = mySumSQL
                    myBetrag = OleDbCommandAccounts.ExecuteScalar()
                Catch
                    myBetrag = 0
                End Try

                ' The Double is passed to a Decimal parameter and rendered with two decimals and a
                ' dot separator, so it can be written straight into the SQL text.
                myBetragStr = getBetragStr(myBetrag)

                Try
                    ' OleDb binds ? placeholders by position, so the four parameters below must be
                    ' added in column order. Their names are ignored. Only the balance is written
                    ' into the SQL text.
                    strDataMatrixALTER = "INSERT INTO DataMatrix (AccountClass, AccountClassID, AccountNumber, AccountName, Balance) " & _
                    "VALUES (?, ?, ?, ?, " & myBetragStr & ")"

                    Using insertCommand As New OleDbCommand(strDataMatrixALTER, OleDbConnectionMyReports)
                        insertCommand.Parameters.AddWithValue("@AccountClass", myKl3)
                        insertCommand.Parameters.AddWithValue("@AccountClassID", myMkr3)
                        insertCommand.Parameters.AddWithValue("@AccountNumber", myAccount)
                        insertCommand.Parameters.AddWithValue("@AccountName", myBez)
                        insertCommand.ExecuteNonQuery()
                    End Using
                Catch
                End Try
            End If
        Next DRDataMatrix
        ' Both connections are closed here because the caller next opens the database exclusively
        ' in Access.
        OleDbConnectionAccounts.Close()
        OleDbConnectionMyReports.Close()

    End Sub

    ''' <summary>
    ''' Removes every staging table left by a previous run. Any table that does not exist is skipped
    ''' silently.
    ''' </summary>
    Private Sub DeleteTables()

        ' Run Access
        Try     'Inizialize Access

            Try
                objAccess = GetObject(, "Access.Application")
            Catch ex As System.Exception
                objAccess = CreateObject("Access.Application")
            End Try

            With objAccess
                ' Access is used here only to list the tables through CurrentData, because OleDb
                ' alone offers no such list in this code.
                .OpenCurrentDatabase(filepath:=MyReportsMDBPathandName, Exclusive:=False)
            End With

        Catch
        End Try

        Try
            If OleDbConnectionMyReports.State = ConnectionState.Closed Then OleDbConnectionMyReports.Open()

            Dim mySQLDataMatrix As String

            ' DataMatrix and REPORTINFO are dropped first. REPORTINFO holds a foreign key to
            ' BALANCES1, so BALANCES1 cannot be dropped while REPORTINFO exists.
            Try
                mySQLDataMatrix = "DROP TABLE DataMatrix"

                OleDbCommandMyReports.CommandText = mySQLDataMatrix
                OleDbCommandMyReports.ExecuteNonQuery()
            Catch
            End Try

            Try
                Dim mySQLReportInfo As String

                mySQLReportInfo = "DROP TABLE REPORTINFO"

                OleDbCommandMyReports.CommandText = mySQLReportInfo
                OleDbCommandMyReports.ExecuteNonQuery()
            Catch
            End Try

            ' Drops all BALANCES tables of the MDB file
            Dim cat As Object
            ' The loop drops tables from Access's list while Access has the file open shared, and
            ' OleDb runs the DROP statements.
            With objAccess
                cat = .CurrentData()

                Dim mySQLBalances, tableName As String
                Dim mytbl As AccessObject

                For Each mytbl In cat.AllTables

                    tableName = mytbl.Name.ToString

                    ' BALANCES2 and the tables after it reference BALANCES1. If BALANCES1 is
                    ' reached while one of them still exists, its drop fails silently.
                    If tableName.StartsWith("BALANCES") Then

                        Try
                            mySQLBalances = "DROP TABLE " & tableName

                            OleDbCommandMyReports.CommandText = mySQLBalances
                            OleDbCommandMyReports.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try
                    End If
                Next mytbl

                Dim mySQLBalances1 As String

                ' Retries BALANCES1 after the loop has removed the tables that reference it.
                Try
                    mySQLBalances1 = "DROP TABLE BALANCES1"

                    OleDbCommandMyReports.CommandText = mySQLBalances1
                    OleDbCommandMyReports.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            End With

        Catch ex As System.Exception
        Finally

            ' The OleDb connection is released before Access closes the database, so nothing holds
            ' the file when the caller reopens it.
            OleDbConnectionMyReports.Close()

        End Try

        Try
            objAccess.CloseCurrentDatabase()

        Catch ex As System.Exception     ' EXC02
        End Try

    End Sub

    ''' <summary>
    ''' Builds the REPORTINFO header row, the empty DataMatrix, and a single-row BALANCES table set
    ''' in which every qualifying account is a column holding its balance. A new table starts after
    ''' every 250 accounts.
    ''' </summary>
    Private Sub CreateTables()

        ColumnZaehler = 0    ' Column number in one table during column insert is incremented
        TableZaehler = 1     ' Actual table number
        ' Next line is needed to set column headers of the first table
        CreateFirstTable()

        Dim myAccount As String
        Dim myBez, myMkr, myKl3, myMkr3 As String
        Dim myDatStr As String
        Dim periodStartDateStr As String
        Dim periodEndDateStr As String
        Dim systemClient As String
        Dim myDat As Date = DateTimePicker1.Value.ToShortDateString
        Dim myAutoID As Integer
        Dim myTmpTest As String
        Dim myBetrag As Double

        Dim AutoID As Integer = 0
        myTmpTest = ""
        Dim AccClass As String = ""
        Dim AccID1 As String = ""

        Dim myMasterSQL, mySumSQL, strDataMatrixALTER, strREPORTINFOALTER As String
        Dim myBetragStr As String = String.Empty

        ' Fill used variables
        myDatStr = getDatStr(myDat)
        systemClient = String.Empty

        ' The report header shows either the current client or the accounting system name,
        ' depending on the user setting.
        If My.Settings.ReportHeaderClient = True Then
            systemClient = FORM_MAIN.CurrentSystemClient
        Else
            systemClient = FORM_MAIN.LabelAccSystem.Text
        End If

        ' The period comes from the main form, not from the SystemInfo values that limit the
        ' picker.
        periodStartDateStr = getDatStr(FORM_MAIN.PeriodStartDate)
        periodEndDateStr = getDatStr(FORM_MAIN.PeriodEndDate)
        OleDbConnectionAccounts.ConnectionString = strConnPW
        OleDbCommandAccounts.Connection.ConnectionString = strConnPW

        Try
            If OleDbConnectionAccounts.State = ConnectionState.Closed Then OleDbConnectionAccounts.Open()
        Catch exc As Exception
            MsgBox(exc.Message)
        End Try

        ' CreateFirstTable closes this connection in its Finally block, so it is reopened here.
        Try
            If OleDbConnectionMyReports.State = ConnectionState.Closed Then OleDbConnectionMyReports.Open()
        Catch exc As Exception
        End Try

        Try
            ' DataMatrix is recreated empty here. FillDataMatrixTable fills it later.
            Dim mySQLTable = "CREATE TABLE DataMatrix (AutoID AUTOINCREMENT, PRIMARY KEY (AutoID), AccountClass VARCHAR(20), AccountClassID VARCHAR(5), " & _
            "AccountNumber VARCHAR(15), AccountName VARCHAR(50), Balance DOUBLE DEFAULT 0) "

            OleDbCommandMyReports.CommandText = mySQLTable
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            ' REPORTINFO's AutoID is a foreign key to BALANCES1. Because the table was just
            ' dropped and recreated, its first AutoID is 1, which matches the single BALANCES1
            ' row.
            Dim mySQLTable = "CREATE TABLE REPORTINFO (AutoID AUTOINCREMENT, PRIMARY KEY (AutoID), CONSTRAINT LinkDate FOREIGN KEY (AutoID) REFERENCES " & _
                            "BALANCES1, SystemName VARCHAR(50), PeriodStartDate DATE, PeriodEndDate DATE, ReportDate DATE)"

            OleDbCommandMyReports.CommandText = mySQLTable
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            ' The three dates are written into the SQL text as Jet literals, and only the system
            ' name is bound as a parameter.
            strREPORTINFOALTER = "INSERT INTO REPORTINFO (SystemName, PeriodStartDate, PeriodEndDate, ReportDate) " & _
            "VALUES (?, " & periodStartDateStr & ", " & periodEndDateStr & ", " & myDatStr & ")"
            Using reportInfoCommand As New OleDbCommand(strREPORTINFOALTER, OleDbConnectionMyReports)
                reportInfoCommand.Parameters.AddWithValue("@SystemName", If(systemClient, String.Empty))
                reportInfoCommand.ExecuteNonQuery()
            End Using
        Catch
        End Try

        myAccount = String.Empty
        myBez = String.Empty
        myMkr = String.Empty
        myKl3 = String.Empty
        myMkr3 = String.Empty

        Dim DR As DataRow
        For Each DR In dtChartAccounts.Rows

            myAccount = String.Empty
            myBez = String.Empty
            myMkr = String.Empty
            myKl3 = String.Empty
            myMkr3 = String.Empty
            myMkr = DR(4).ToString
            myMkr3 = DR(7).ToString

            If myMkr = "3" And myMkr3 <> "80" Then
                ' The check runs before each account. With 600 qualifying accounts, BALANCES1 and
                ' BALANCES2 get 250 columns each and BALANCES3 gets 100. This keeps each table,
                ' AutoID included, under the well-known Access limit of 255 fields.
                If ColumnZaehler = 250 Then
                    TableZaehler = TableZaehler + 1
                    ColumnZaehler = 0
                    CreateOneMoreTable(TableZaehler)
                End If
                myAccount = DR(2).ToString
                myBez = DR(3).ToString
                myMkr = DR(4).ToString
                myKl3 = DR(6).ToString
                myMkr3 = DR(7).ToString

                Try
                    ' Same lookup as in FillDataMatrixTable: the balance on the last AC row dated
                    ' on or before the report date, or 0 when there is none.
                    myMasterSQL = "SELECT MAX(AutoID) FROM AC" & myAccount & " WHERE TransDate <= " & myDatStr

                    OleDbCommandAccounts.CommandText = myMasterSQL
                    myAutoID = OleDbCommandAccounts.ExecuteScalar()

                    mySumSQL = "SELECT Balance FROM AC" & myAccount & " WHERE AutoID = " & myAutoID

                    OleDbCommandAccounts.CommandText = mySumSQL
                    myBetrag = OleDbCommandAccounts.ExecuteScalar()
                Catch
                    myBetrag = 0
                End Try

                myBetragStr = getBetragStr(myBetrag)

                Try
                    ' The account number is used as the column name.
                    strDataMatrixALTER = "ALTER TABLE BALANCES" & TableZaehler & " ADD COLUMN " & myAccount & " DOUBLE"

                    OleDbCommandMyReports.CommandText = strDataMatrixALTER
                    OleDbCommandMyReports.ExecuteNonQuery()

                    ' Counts only columns that were actually added. A failed ALTER, for example a
                    ' duplicate account number, does not move the table toward its 250-column
                    ' limit.
                    ColumnZaehler = ColumnZaehler + 1
                Catch
                End Try

                Try
                    ' Every BALANCES table has exactly one row, AutoID 1, so each account's
                    ' balance goes into that row.
                    strDataMatrixALTER = "UPDATE BALANCES" & TableZaehler & " SET " & myAccount & " = " & myBetragStr & " WHERE AutoID = 1"

                    OleDbCommandMyReports.CommandText = strDataMatrixALTER
                    OleDbCommandMyReports.ExecuteNonQuery()
                Catch
                End Try
            End If
        Next DR
        OleDbConnectionAccounts.Close()
        OleDbConnectionMyReports.Close()

    End Sub

    ''' <summary>
    ''' Creates BALANCES1 with its single row, AutoID 1. Every UPDATE and the foreign keys of the
    ''' other staging tables depend on that row.
    ''' </summary>
    Private Sub CreateFirstTable()

        Try
            Try
                If OleDbConnectionMyReports.State = ConnectionState.Closed Then OleDbConnectionMyReports.Open()
            Catch exc As Exception
            End Try

            Try

                ' Starts with only the key column, and CreateTables adds the account columns
                ' later.
                Dim mySQLTable = "CREATE TABLE BALANCES1 (AutoID AUTOINCREMENT, PRIMARY KEY (AutoID))"
                OleDbCommandMyReports.CommandText = mySQLTable
                OleDbCommandMyReports.ExecuteNonQuery()
            Catch
            End Try

            Try

                ' An explicit value is written into the AUTOINCREMENT column, so the row's key is
                ' known to be 1.
                Dim mySQLInsert = "INSERT INTO BALANCES1 (AutoID) VALUES (1)"
                OleDbCommandMyReports.CommandText = mySQLInsert
                OleDbCommandMyReports.ExecuteNonQuery()
            Catch
            End Try

        Catch
        Finally
            ' Closes the connection even though the caller needs it. CreateTables reopens it.
            OleDbConnectionMyReports.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The parameter shadows the TableZaehler field. The table is named BALANCES followed by that
    ''' number, and so is its Link constraint.
    ''' </summary>
    Private Sub CreateOneMoreTable(ByVal TableZaehler As Integer)

        Try
            Try
                If OleDbConnectionMyReports.State = ConnectionState.Closed Then OleDbConnectionMyReports.Open()
            Catch exc As Exception
            End Try

            Try

                ' The foreign key to BALANCES1 ties every overflow table's row 1 to BALANCES1's
                ' row 1. That row must already exist for the insert below to succeed.
                Dim mySQLTable = "CREATE TABLE BALANCES" & TableZaehler & " (AutoID AUTOINCREMENT, PRIMARY KEY (AutoID), CONSTRAINT Link" & TableZaehler & _
                " FOREIGN KEY (AutoID) REFERENCES BALANCES1)"
                OleDbCommandMyReports.CommandText = mySQLTable
                OleDbCommandMyReports.ExecuteNonQuery()
            Catch
            End Try

            Try

                ' Unlike CreateFirstTable, this leaves the connection open, because CreateTables
                ' calls it in the middle of its loop and keeps adding columns right after.
                Dim mySQLInsert = "INSERT INTO BALANCES" & TableZaehler & " (AutoID) VALUES (1)"
                OleDbCommandMyReports.CommandText = mySQLInsert
                OleDbCommandMyReports.ExecuteNonQuery()
            Catch
            End Try

        Catch
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' For each named table, drops the view and then recreates it. The drop comes first so the
    ''' CREATE does not fail on an existing view. Each statement runs in its own Try, so a missing
    ''' table or view only skips that one statement.
    ''' </summary>
    Private Sub CreateAccessViews()

        Try
            If OleDbConnectionMyReports.State = ConnectionState.Closed Then OleDbConnectionMyReports.Open()
        Catch exc As Exception
        End Try

        Try
            ' The object names are written into the SQL exactly as shown, without brackets.
            Dim mySQLDelete = "DROP VIEW 1_ASSETS_View"
            OleDbCommandMyReports.CommandText = mySQLDelete
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim mySQLCreate = "CREATE VIEW 1_ASSETS_View AS SELECT * FROM 1_ASSETS"
            OleDbCommandMyReports.CommandText = mySQLCreate
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim mySQLDelete = "DROP VIEW 1_AR_DEBTORS_View"
            OleDbCommandMyReports.CommandText = mySQLDelete
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim mySQLCreate = "CREATE VIEW 1_AR_DEBTORS_View AS SELECT * FROM 1_AR_DEBTORS"
            OleDbCommandMyReports.CommandText = mySQLCreate
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim mySQLDelete = "DROP VIEW 2_LIABILITIES_View"
            OleDbCommandMyReports.CommandText = mySQLDelete
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim mySQLCreate = "CREATE VIEW 2_LIABILITIES_View AS SELECT * FROM 2_LIABILITIES"
            OleDbCommandMyReports.CommandText = mySQLCreate
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim mySQLDelete = "DROP VIEW 2_AP_CREDITORS_View"
            OleDbCommandMyReports.CommandText = mySQLDelete
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim mySQLCreate = "CREATE VIEW 2_AP_CREDITORS_View AS SELECT * FROM 2_AP_CREDITORS"
            OleDbCommandMyReports.CommandText = mySQLCreate
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim mySQLDelete = "DROP VIEW 3_NET_View"
            OleDbCommandMyReports.CommandText = mySQLDelete
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim mySQLCreate = "CREATE VIEW 3_NET_View AS SELECT * FROM 3_NET"
            OleDbCommandMyReports.CommandText = mySQLCreate
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim mySQLDelete = "DROP VIEW 4_REVENUES_View"
            OleDbCommandMyReports.CommandText = mySQLDelete
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim mySQLCreate = "CREATE VIEW 4_REVENUES_View AS SELECT * FROM 4_REVENUES"
            OleDbCommandMyReports.CommandText = mySQLCreate
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim mySQLDelete = "DROP VIEW 5_EXPENSES_View"
            OleDbCommandMyReports.CommandText = mySQLDelete
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim mySQLCreate = "CREATE VIEW 5_EXPENSES_View AS SELECT * FROM 5_EXPENSES"
            OleDbCommandMyReports.CommandText = mySQLCreate
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim mySQLDelete = "DROP VIEW DataMatrix_View"
            OleDbCommandMyReports.CommandText = mySQLDelete
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim mySQLCreate = "CREATE VIEW DataMatrix_View AS SELECT * FROM DataMatrix"
            OleDbCommandMyReports.CommandText = mySQLCreate
            OleDbCommandMyReports.ExecuteNonQuery()
        Catch
        End Try

        OleDbConnectionMyReports.Close()

    End Sub

    ''' <summary>
    ''' Each step has its own Try, so a failure in one, such as no database being open, does not
    ''' skip the later steps.
    ''' </summary>
    Private Sub AccessCleanup()

        'Cleanup    
        Try
            ' Closing the current database fails harmlessly when none is open.
            objAccess.CloseCurrentDatabase()
        Catch
        End Try

        Try
            ' Quits without saving, so design changes that were not saved in Access are discarded.
            objAccess.Quit(AcQuitOption.acQuitSaveNone)
        Catch
        End Try

        Try
            ' Releases the COM reference and clears the field. The next handler then gets an
            ' instance from GetObject or CreateObject.
            Marshal.ReleaseComObject(objAccess)
            objAccess = Nothing
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Closing goes through FormClosing, which ends the Access session.
    ''' </summary>
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Opens the selected report in Access's design view against the existing tables. No rebuild
    ''' happens here, so the data is whatever the last run left.
    ''' </summary>
    Private Sub ButtonDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDesign.Click

        Dim AccessReport As String = String.Empty
        Try
            ' With no selection, the handler exits silently.
            AccessReport = ListBox1.SelectedItem.ToString
        Catch ex As Exception
            AccessReport = String.Empty
            Exit Sub
        End Try

        Try
            objAccess.CloseCurrentDatabase()
            With objAccess.Application
                .Visible = False
            End With
        Catch ex As System.Exception
        End Try

        Try
            Try
                objAccess = GetObject(, "Access.Application")
            Catch ex As System.Exception
                objAccess = CreateObject("Access.Application")
            End Try

            With objAccess
                ' Opened exclusively before the report is opened in design view. Any failure in
                ' this block ends the session with no message.
                .OpenCurrentDatabase(filepath:=MyReportsMDBPathandName, Exclusive:=True)

                .RunCommand(AcCommand.acCmdAppMaximize)
                .DoCmd.OpenReport(ReportName:=AccessReport, View:=AcView.acViewDesign, WindowMode:=AcWindowMode.acWindowNormal)
                .DoCmd.Maximize()
                .Application.Visible = True
            End With

        Catch ex As System.Exception
            ' Releases the Access instance on failure without telling the user.
            AccessCleanup()
        End Try

    End Sub

    ''' <summary>
    ''' Limits the picker to the accounting period stored in SystemInfo. On failure it shows the
    ''' error and leaves the picker's limits unchanged.
    ''' </summary>
    Private Sub SetDateTimePickerMinMaxDate()

        Try
            OleDbConnectionAccounts.ConnectionString = strConnPW
            If OleDbConnectionAccounts.State = ConnectionState.Closed Then OleDbConnectionAccounts.Open()

            Dim myPeriodStartSQL As String
            myPeriodStartSQL = "SELECT PeriodStartDate FROM SystemInfo"
            OleDbCommandAccounts.CommandText = myPeriodStartSQL
            ' ExecuteScalar returns the first column of the first row, so only the first
            ' SystemInfo row counts.
            PeriodStartDate = CDate(OleDbCommandAccounts.ExecuteScalar())

            Dim myPeriodEndSQL As String
            myPeriodEndSQL = "SELECT PeriodEndDate FROM SystemInfo"
            OleDbCommandAccounts.CommandText = myPeriodEndSQL
            PeriodEndDate = CDate(OleDbCommandAccounts.ExecuteScalar())

            OleDbConnectionAccounts.Close()

            ' MinDate is set before MaxDate. On a freshly loaded picker the default MaxDate is far
            ' in the future, so the first assignment cannot fall above it.
            DateTimePicker1.MinDate = PeriodStartDate
            DateTimePicker1.MaxDate = PeriodEndDate

        Catch ex As System.Exception
            MsgBox(ex.Message)
        Finally
            OleDbConnectionAccounts.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Errors from creating the database are already shown inside CreateMyReportsDatabase2007. This
    ''' outer Try catches anything else.
    ''' </summary>
    Private Sub ButtonCreateDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCreateDB.Click

        Try
            CreateMyReportsDatabase2007()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Builds a Jet date literal for embedding in SQL text.
    ''' </summary>
    Public Function getDatStr(ByVal dat As Date) As String

        ' Konvertierung des Datums von "dat" in einen String für 
        ' Such- und Einfügebefehle für eine MDB-Datei

        Dim datStr As String

        ' The en-US short date pattern is month/day/year, so 5 March becomes #3/5/ followed by the
        ' year and #, even under a German UI where the date would read 05.03.
        datStr = "#" & dat.ToString("d", New CultureInfo("en-US")) & "#"

        Return datStr

    End Function

    ''' <summary>
    ''' Builds a numeric literal for embedding in SQL text.
    ''' </summary>
    Public Function getBetragStr(ByVal Betrag As Decimal) As String

        ' Konvertierung des Dezimalwertes "Betrag" in einen 
        ' Stringwert für Such- und Einfügebefehle für eine MDB-Datei

        Dim BetragStr As String
        ' F2 with en-US always uses a dot and two decimals, with no grouping, so 1234.567 becomes
        ' 1234.57 and -5 becomes -5.00. Under a German culture a comma would break the SQL.
        BetragStr = Betrag.ToString("F2", New CultureInfo("en-US"))
        Return BetragStr

    End Function

    ''' <summary>
    ''' Reloads the reports assigned to AccSystemName into two lists. ListBoxSystemReports is the
    ''' one the assignment buttons edit, and ListBox1 is the one the preview and design buttons
    ''' read.
    ''' </summary>
    Private Sub FillListBoxSystemReports()
        Dim BuildSystemMetaDataDatabasePathAndName As String = My.Settings.SelectedDBPath & "\SystemMetaData.mdb"
        Dim strConnMetaDataMDB As String = BuildMetaDataMDBConnectionString(BuildSystemMetaDataDatabasePathAndName)
        ' The metadata connection string is saved in the settings and applied to this dialog's
        ' connection before each query.
        My.Settings.strConnMetaDataMDB = strConnMetaDataMDB
        OleDbConnectionSystemMetaData.ConnectionString = My.Settings.strConnMetaDataMDB

        ' Clear removes the rows but keeps the table, so the Fill below replaces the earlier
        ' results instead of adding to them.
        dsListBoxSystemReports.Clear()

        Dim strSelectSystemsAccessReports = "SELECT * FROM SystemsAccessReports WHERE AccSystemName = ? "

        ' The adapter opens its own command with a single positional parameter for the system
        ' name.
        Dim daSystemsAccessReports As New OleDbDataAdapter(strSelectSystemsAccessReports, OleDbConnectionSystemMetaData)
        daSystemsAccessReports.SelectCommand.Parameters.AddWithValue("@AccSystemName", If(AccSystemName, String.Empty))
        Try
            OleDbConnectionSystemMetaData.Open()
            daSystemsAccessReports.Fill(dsListBoxSystemReports, "SystemsAccessReports")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbConnectionSystemMetaData.Close()
        End Try

        ' Both lists are rebuilt from the same rows, so they always show the same reports in the
        ' same order.
        ListBoxSystemReports.Items.Clear()
        ListBox1.Items.Clear()

        Dim DRListBoxSystemReports As DataRow
        ' Only the AccessReport column is shown. Duplicate rows would show up as duplicate
        ' entries.
        For Each DRListBoxSystemReports In dsListBoxSystemReports.Tables("SystemsAccessReports").Rows
            ListBoxSystemReports.Items.Add(DRListBoxSystemReports("AccessReport").ToString)
            ListBox1.Items.Add(DRListBoxSystemReports("AccessReport").ToString)
        Next DRListBoxSystemReports
    End Sub

    ''' <summary>
    ''' Assigns the report selected in ListBoxAllReports to the current system, unless it is already
    ''' assigned.
    ''' </summary>
    Private Sub ButtonAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click

        Dim AccessReport As String = String.Empty
        AccSystemName = AccSystemName
        Try
            ' With nothing selected, Item(0) throws and the handler exits.
            AccessReport = Trim(ListBoxAllReports.SelectedItems.Item(0).ToString)
        Catch ex As Exception
            Exit Sub
        End Try

        Try
            Try
                If OleDbConnectionSystemMetaData.State = ConnectionState.Closed Then OleDbConnectionSystemMetaData.Open()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            Dim RDExistCount As Integer = 0
            ' The shared command's parameter list is cleared and then refilled in placeholder
            ' order.
            Dim strSelectSystemsAccessReports As String = "SELECT ID FROM SystemsAccessReports " & _
            "WHERE AccSystemName = ? AND AccessReport = ? "
            OleDbCommandSystemMetaData.CommandText = strSelectSystemsAccessReports
            OleDbCommandSystemMetaData.Parameters.Clear()
            OleDbCommandSystemMetaData.Parameters.AddWithValue("@AccSystemName", If(AccSystemName, String.Empty))
            OleDbCommandSystemMetaData.Parameters.AddWithValue("@AccessReport", AccessReport)
            ' ExecuteScalar returns the first matching ID, or Nothing when there is no match. CInt
            ' turns Nothing into 0, so the value is an ID rather than a count.
            RDExistCount = CInt(OleDbCommandSystemMetaData.ExecuteScalar)

            ' Only the no-match case inserts. Any existing ID leaves the table unchanged.
            Select Case RDExistCount
                Case 0 'Insert new Record

                    Dim insertSystemsAccessReports
                    insertSystemsAccessReports = "INSERT INTO SystemsAccessReports (AccSystemName, AccessReport) " & _
                    "VALUES (?, ?)"

                    ' The insert reuses the two parameters already bound for the lookup, and they
                    ' are in the same order as the VALUES placeholders.
                    OleDbCommandSystemMetaData.CommandText = CStr(insertSystemsAccessReports)
                    OleDbCommandSystemMetaData.ExecuteNonQuery()

                Case 1

                Case Is > 1

            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbConnectionSystemMetaData.Close()
        End Try

        ' The lists are refreshed even when the insert failed, so they always show what the
        ' database actually holds.
        Call FillListBoxSystemReports()

        ButtonAdd.Enabled = False
        ListBoxAllReports.ClearSelected()

    End Sub

    ''' <summary>
    ''' Selecting in one list clears the other and enables only the button that acts on it.
    ''' </summary>
    Private Sub ListBoxAllReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxAllReports.Click
        ListBoxSystemReports.ClearSelected()
        ButtonRemove.Enabled = False
        ButtonAdd.Enabled = True
    End Sub

    ''' <summary>
    ''' Deletes every row for the current system with the selected report name. Duplicates are
    ''' removed together.
    ''' </summary>
    Private Sub ButtonRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRemove.Click

        Dim AccessReport As String = String.Empty
        AccSystemName = AccSystemName
        Try
            AccessReport = Trim(ListBoxSystemReports.SelectedItems.Item(0).ToString)
        Catch ex As Exception
            Exit Sub
        End Try

        Try
            Try
                If OleDbConnectionSystemMetaData.State = ConnectionState.Closed Then OleDbConnectionSystemMetaData.Open()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' Both values are bound as positional parameters in the order of the WHERE
            ' placeholders.
            Dim strSelectSystemsAccessReports As String = "DELETE FROM SystemsAccessReports " & _
            "WHERE AccSystemName = ? AND AccessReport = ? "

            OleDbCommandSystemMetaData.CommandText = strSelectSystemsAccessReports
            OleDbCommandSystemMetaData.Parameters.Clear()
            OleDbCommandSystemMetaData.Parameters.AddWithValue("@AccSystemName", If(AccSystemName, String.Empty))
            OleDbCommandSystemMetaData.Parameters.AddWithValue("@AccessReport", AccessReport)
            OleDbCommandSystemMetaData.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("'ButtonRemove_Click' failed!" & vbLf & ex.Message)
        Finally
            OleDbConnectionSystemMetaData.Close()
        End Try

        Call FillListBoxSystemReports()

        ButtonRemove.Enabled = False
        ListBoxSystemReports.ClearSelected()

    End Sub

    ''' <summary>
    ''' Mirror of ListBoxAllReports_Click: the selection moves to the assigned list and Remove
    ''' becomes the active button.
    ''' </summary>
    Private Sub ListBoxSystemReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxSystemReports.Click
        ListBoxAllReports.ClearSelected()
        ButtonRemove.Enabled = True
        ButtonAdd.Enabled = False
    End Sub

    ''' <summary>
    ''' Rebuilds the staging tables and leaves Access open on them so the user can build a new
    ''' report. Unlike ButtonReport_Click, it has no ReportsInWork guard and no wait cursor.
    ''' </summary>
    Private Sub ButtonNewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNewReport.Click

        Try
            objAccess.CloseCurrentDatabase()
            With objAccess.Application
                .Visible = False
            End With
        Catch ex As System.Exception
        End Try

        ' Same order as in ButtonReport_Click: delete, create, then fill.
        DeleteTables()

        CreateTables()

        FillDataMatrixTable()

        Try

            Try     'Inizialize Access
                objAccess = GetObject(, "Access.Application")
            Catch ex As System.Exception
                objAccess = CreateObject("Access.Application")
            End Try

            With objAccess
                ' Opened exclusively once all OleDb writes are finished. A failure ends the Access
                ' session silently.
                .OpenCurrentDatabase(filepath:=MyReportsMDBPathandName, Exclusive:=True)

                .RunCommand(AcCommand.acCmdAppMaximize)
                .DoCmd.Maximize()
                .Application.Visible = True
            End With

        Catch ex As System.Exception
            AccessCleanup()
        End Try

    End Sub

    ''' <summary>
    ''' Switches to the second tab page.
    ''' </summary>
    Private Sub ButtonGoToNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGoToNew.Click
        TabControl1.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Re-reads the report names from the reports database, for example after new reports have been
    ''' saved in Access.
    ''' </summary>
    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click

        Try     'Inizialize Access

            With objAccess

                ' Uses the current objAccess without attaching first. If AccessCleanup has already
                ' run, this and the calls below throw and the list stays as it was.
                .OpenCurrentDatabase(filepath:=MyReportsMDBPathandName, Exclusive:=False)

            End With

        Catch ex As System.Exception
        End Try

        Try


            ' The same listing as in Load, followed by closing the database, so the next rebuild
            ' starts from a closed file.
            With objAccess
                Dim CurrentProject = .CurrentProject
                ListBoxAllReports.Items.Clear()

                Dim Report As AccessObject

                For Each Report In CurrentProject.AllReports

                    ListBoxAllReports.Items.Add(Report.Name)

                Next Report

            End With
        Catch ex As System.Exception
        End Try

        Try
            objAccess.CloseCurrentDatabase()
        Catch ex As System.Exception
        End Try

    End Sub

    ''' <summary>
    ''' Disables designing, creating and assigning reports. ButtonReport stays enabled, so previews
    ''' still work in auditor mode.
    ''' </summary>
    Private Sub SetAuditorMode()

        ' Activated calls this on every activation, so the controls are disabled again each time.
        ButtonDesign.Enabled = False
        ButtonGoToNew.Enabled = False
        ButtonNewReport.Enabled = False

        ButtonAdd.Enabled = False
        ButtonRemove.Enabled = False

        ListBoxAllReports.Enabled = False
        ListBoxSystemReports.Enabled = False

    End Sub

End Class
