Imports AccountPro3000

Public Class MyReportsTests

    ' The report the shipped MyReports.mdb holds.
    Private Const Report As String = "Account Balances"

    ''' <summary>Opens Reports > My reports, lets "work" drive the dialog, and closes it.</summary>
    Private Shared Sub WithMyReports(ByVal work As Action(Of DialogMyReportsAccess))
        Ui.OnDialog = Function(f As Form)
                          If Not TypeOf f Is DialogMyReportsAccess Then Return False
                          Dim d = CType(f, DialogMyReportsAccess)
                          Try
                              work(d)
                          Finally
                              d.TabControl1.SelectedTab = d.TabPage1
                              d.ButtonClose.PerformClick()
                          End Try
                          Return True
                      End Function
        Forms.FORM_MAIN.CToolStripMenuItem.PerformClick()
        Ui.OnDialog = Nothing
    End Sub

    ''' <summary>On the second tab, selects the report in one of the lists and clicks Add or Remove.</summary>
    Private Shared Sub Assign(ByVal d As DialogMyReportsAccess, ByVal list As ListBox, ByVal button As Button)
        d.TabControl1.SelectedTab = d.TabPage2
        list.SelectedItem = Report
        button.PerformClick()
    End Sub

    ''' <summary>Runs the report for the date; the balances DataMatrix then holds, by account number.</summary>
    Private Shared Function RunReport(ByVal d As DialogMyReportsAccess, ByVal day As Date) As Dictionary(Of String, Double)
        d.TabControl1.SelectedTab = d.TabPage1
        d.ListBox1.SelectedItem = Report
        d.DateTimePicker1.Value = day
        d.ButtonReport.PerformClick()
        Return Query("MyReports", "SELECT AccountNumber, Balance FROM DataMatrix").Rows.Cast(Of DataRow).ToDictionary(Function(r) r(0).ToString, Function(r) CDbl(r(1)))
    End Function

    ' J29: with the client directory created, My reports lists the report of MyReports.mdb; Add keeps
    ' it for the system in SystemMetaData.mdb, Report builds DataMatrix and REPORTINFO from the
    ' balances on the chosen date, Remove drops the system's row again.
    <Fact>
    Public Sub MyReportIsAddedRunAndRemoved()
        Ui.Run(Sub()
                   Dim name As String = NewName("Rep")
                   StartWithSystem(name)
                   Forms.FORM_MAIN.CreateToolStripMenuItem.PerformClick()
                   DefineChart()
                   Dim day As Date = Forms.FORM_MAIN.PeriodStartDate.AddDays(9)
                   Post("1000", "3000", "1500.00", day, "Capital paid in")
                   Dim listed As New List(Of String)
                   Dim balances As Dictionary(Of String, Double) = Nothing
                   Dim added, info, removed As DataTable
                   Dim assigned As String = "SELECT AccessReport FROM SystemsAccessReports WHERE AccSystemName = '" & name & "'"
                   WithMyReports(Sub(d)
                                     listed.AddRange(d.ListBoxAllReports.Items.Cast(Of String))
                                     Assign(d, d.ListBoxAllReports, d.ButtonAdd)
                                     added = Query("SystemMetaData", assigned)
                                     balances = RunReport(d, day)
                                     info = Query("MyReports", "SELECT PeriodStartDate, ReportDate FROM REPORTINFO")
                                     Assign(d, d.ListBoxSystemReports, d.ButtonRemove)
                                     removed = Query("SystemMetaData", assigned)
                                 End Sub)
                   Assert.Equal({Report}, listed)
                   Assert.Equal(Report, added.Rows(0)(0).ToString)
                   Assert.Equal(Forms.FORM_MAIN.PeriodStartDate, CDate(info.Rows(0)(0)).Date)
                   Assert.Equal(day, CDate(info.Rows(0)(1)).Date)
                   Assert.Equal(1500.0, balances("1000"))
                   Assert.Equal(-1500.0, balances("3000"))
                   Assert.Equal(0, removed.Rows.Count)
               End Sub)
    End Sub

    ' The balance on the report date is that of the account's last entry on or before it: later
    ' postings are left out, a date before the first posting gives 0. The profit and loss account
    ' (class 80) is not reported; BALANCES1 holds the same balances as DataMatrix.
    <Fact>
    Public Sub ReportTakesTheBalancesOnTheChosenDate()
        Ui.Run(Sub()
                   StartWithSystem(NewName("Rep"))
                   If Not File.Exists(Path.Combine(Ui.DataFolder, "SystemMetaData.mdb")) Then Forms.FORM_MAIN.CreateToolStripMenuItem.PerformClick()
                   DefineChart()
                   Dim day As Date = Forms.FORM_MAIN.PeriodStartDate.AddDays(9)
                   Post("1000", "3000", "1500.00", day, "Capital paid in")
                   Post("5000", "1000", "200.00", day.AddDays(10), "Paper")
                   Dim before, first, both As Dictionary(Of String, Double)
                   Dim balances1 As DataTable
                   WithMyReports(Sub(d)
                                     Assign(d, d.ListBoxAllReports, d.ButtonAdd)
                                     before = RunReport(d, day.AddDays(-1))
                                     first = RunReport(d, day)
                                     both = RunReport(d, day.AddDays(10))
                                     balances1 = Query("MyReports", "SELECT [1000], [5000] FROM BALANCES1")
                                 End Sub)
                   Assert.All(before.Values, Sub(v) Assert.Equal(0.0, v))
                   Assert.Equal({1500.0, 0.0}, {first("1000"), first("5000")})
                   Assert.Equal({1300.0, 200.0}, {both("1000"), both("5000")})
                   Assert.False(both.ContainsKey("9100"))
                   Assert.Equal({1300.0, 200.0}, {CDbl(balances1.Rows(0)(0)), CDbl(balances1.Rows(0)(1))})
               End Sub)
    End Sub

End Class
