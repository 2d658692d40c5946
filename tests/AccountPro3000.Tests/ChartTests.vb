Imports AccountPro3000

Public Class ChartTests

    ''' <summary>Rows of a query on a system's database file.</summary>
    Friend Shared Function Query(ByVal system As String, ByVal sql As String) As DataTable
        Dim t As New DataTable
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & SystemFile(system) & ";Version=3")
            cn.Open()
            Using da As New Mono.Data.Sqlite.SqliteDataAdapter(sql, cn)
                da.Fill(t)
            End Using
        End Using
        Return t
    End Function

    ' J5: the chart defined through the chart dialog is saved, each detail account gets its AC table,
    ' and the complete chart leaves no chart error.
    <Fact>
    Public Sub ChartDefinedInTheDialogIsSaved()
        Ui.Run(Sub()
                   Dim name As String = NewName("Chart")
                   StartWithSystem(name)
                   DefineChart()
                   Dim t = Query(name, "SELECT AccountNumber, AccountLevel FROM TableChartAccounts WHERE AccountName <> '' ORDER BY RowIndex")
                   Assert.Equal(ChartAccounts.GetLength(0), t.Rows.Count)
                   For i As Integer = 0 To t.Rows.Count - 1
                       Assert.Equal(ChartAccounts(i, 0), t.Rows(i)(0).ToString)
                       Assert.Equal(ChartAccounts(i, 2), t.Rows(i)(1).ToString)
                       If ChartAccounts(i, 2) = "3" Then Assert.Equal(0, Query(name, "SELECT * FROM AC" & ChartAccounts(i, 0)).Rows.Count)
                   Next
                   Assert.Equal("Current assets", Query(name, "SELECT L2GroupName FROM TableChartAccounts WHERE AccountNumber = '1000'").Rows(0)(0).ToString)
                   Assert.False(Forms.FORM_MAIN.ChartHasError(), String.Join(" / ", Ui.Messages))
               End Sub)
    End Sub

End Class
