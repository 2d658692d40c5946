Imports AccountPro3000

Public Class TransactionTests

    ' J7: a transaction entered and posted in Transactions > Enter lands in the journal and on both
    ' account sheets; a line without credit account is refused with the form's message.
    <Fact>
    Public Sub TransactionIsEnteredAndPosted()
        Ui.Run(Sub()
                   Dim name As String = NewName("Trans")
                   StartWithSystem(name)
                   DefineChart()
                   Dim day As New Date(Today.Year, 3, 15)
                   Post("5100", "", "99", day, "No credit account")
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("Please enter Credit Account!"))
                   Post("5100", "1000", "1234.50", day, "Office rent")
                   Dim j = ChartTests.Query(name, "SELECT [Date], Description, DebitAccount, CreditAccount, Amount, Voucher, Tag FROM JournalTable")
                   Assert.Equal(1, j.Rows.Count)
                   Assert.Equal("Office rent|5100|1000|1234.5|1|3CD", String.Join("|", j.Rows(0).ItemArray.Skip(1)))
                   Assert.Equal(day, CDate(j.Rows(0)(0)))
                   Assert.Equal(1234.5, CDbl(ChartTests.Query(name, "SELECT Balance FROM AC5100").Rows(0)(0)))
                   Assert.Equal(-1234.5, CDbl(ChartTests.Query(name, "SELECT Balance FROM AC1000").Rows(0)(0)))
               End Sub)
    End Sub

End Class
