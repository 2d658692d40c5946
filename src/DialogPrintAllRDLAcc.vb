' Lets the user tick booked accounts in a checklist and prints an RDL account sheet for each
' ticked account, one after another. On load, the chart rows are filtered into dsChartBookedAcc,
' and the checklist is filled from it in the same order. For each account, a per-user scratch
' table is rebuilt from that account's AC table, with a blank row, a GRAND TOTAL row and another
' blank row appended. The RDL viewer is then pointed at the scratch table and printed. The
' EndPrint event of PrintDocument1 starts the next account. The StopPrinting flag and
' CurrentAccToPrintIndex are shared between the key handler, the print events and this chain, and
' they decide when it ends.
Imports Microsoft.Office.Interop
Public Class DialogPrintAllRDLAcc
  ''' <summary>
  ''' The scratch table name gets the ComputerUser() result appended, so each value of that call
  ''' works in its own table.
  ''' </summary>
  Dim UniqueUser As String = ComputerUser()
  Dim tempAccount As String = "tempAcc" & UniqueUser
  Dim ViewAccFromID As Integer
  Dim ViewAccToID As Integer
  Dim BalForwardFromID As Integer
  Dim BalForwardToID As Integer
  Dim BalForwardDebit As Double
  Dim BalForwardCredit As Double
  Dim BalForwardTotal As Double
  Dim TotalDebit As Double
  Dim TotalCredit As Double
  Dim TotalBalance As Double
  Dim TurnoverDebit As Double
  Dim TurnoverCredit As Double
  Dim TurnoverBalance As Double
  Dim strViewAccFromDate As String = String.Empty
  Dim strViewAccToDate As String = String.Empty
  Dim AccNumberToView As String = String.Empty
  Dim TurnoverDebitUni As String
  Dim TurnoverCreditUni As String
  Dim Period As String
  ''' <summary>
  ''' Set by the E key, by a failed sheet build or by a cancelled page. Only ButtonPrint_Click
  ''' clears it again.
  ''' </summary>
  Dim StopPrinting As Boolean
  Dim strConnPW As String = Module1_DBInfo.strConnPW()
  ''' <summary>
  ''' Holds only those ChartTable3 rows whose AC table has rows. Its row order equals the
  ''' CheckedListBox1 item order, so GetNextAccToPrintNo can read the account at the same index as
  ''' the checked item.
  ''' </summary>
  Dim dsChartBookedAcc As Data.DataSet
  Dim AccountIndexMax As Integer

  Dim AccountIndexMin As Integer = 0
  Dim CurrentAccountIndex As Integer = -1
  Dim CurrentAccountName As String = String.Empty
  Dim CurrentAccountNumber As String = String.Empty
  Dim CurrentAccountClass As String = String.Empty
  Dim AccToPrintIndexMax As Integer
  ''' <summary>
  ''' The next list position to examine. It moves past each printed account and is reset to 0 when a
  ''' run starts or the list is used up. PrintDocument1_PrintPage sets it to 7777 on cancel, and
  ''' StartPrintingNextAccount stops on that value.
  ''' </summary>
  Dim CurrentAccToPrintIndex As Integer = 0
  Dim CurrentAccToPrintNumber As String = String.Empty
  Dim CurrentAccToPrintName As String = String.Empty
  Dim CurrentAccToPrintClass As String = String.Empty
  Dim CheckedIndexMin As Integer
  Dim CheckedIndexMax As Integer

  Private Sub DialogPrintAllRDLAcc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    ' Only raises the flag. The account being printed finishes, and the next
    ' StartPrintingNextAccount call ends the chain.
    If e.KeyCode = Keys.E Then
      StopPrinting = True
    End If
  End Sub
  Private Sub DialogPrintAllRDLAcc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim pointOriginal As System.Drawing.Point = New Point(0, 0)
    ' The dialog is centred only while its location is still the origin; any other location is
    ' kept.
    If Me.Location = pointOriginal Then Me.CenterToScreen()
    Dim strAccViewOrient As String = My.Settings.AccViewOrient
    ' The stored orientation sets both the button highlight and the page setup. A value other than
    ' P or L leaves both unchanged.
    Select Case strAccViewOrient
      Case "P"
        ButtonP.BackColor = Color.LightSteelBlue
        ButtonL.BackColor = Color.WhiteSmoke
        PageSetupDialog1.PageSettings.Landscape = False
      Case "L"
        ButtonP.BackColor = Color.WhiteSmoke
        ButtonL.BackColor = Color.LightSteelBlue
        PageSetupDialog1.PageSettings.Landscape = True
    End Select
    ' The hidden textbox carries the current account number between GetNextAccToPrintNo,
    ' CreateTempAccENTIRESheetView and ShowRDLAccountSheet. An empty text means no account is
    ' left.
    TextBoxAccNumber.Visible = False
    strConnPW = Module1_DBInfo.strConnPW()
    OleDbConnection1.ConnectionString = strConnPW
    OleDbCommand1.Connection.ConnectionString = strConnPW
    Try
      If OleDbConnection1.State = ConnectionState.Closed Then
        OleDbConnection1.Open()
      End If
      FilldsChartAllAcc()
      ' FilldsChartBookedAcc reads dsChart3, so it runs after FilldsChartAllAcc.
      FilldsChartBookedAcc()
    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      ' FilldsChartBookedAcc already closes in its own Finally. This Close covers the path where
      ' an exception skips that.
      OleDbConnection1.Close()
    End Try
    ' With an empty accounting-system label, the checklist stays empty and nothing can be printed.
    ' Errors while listing are ignored.
    If FORM_MAIN.LabelAccSystem.Text = String.Empty Then
      Exit Sub
    Else
      Try
        CreateChartList()
      Catch ex As Exception
      End Try
    End If
  End Sub
  ''' <summary>
  ''' Keeps a chart row only when MAX(AutoID) of its AC table is not 0. For example, if AC1000 holds
  ''' AutoIDs 1 to 5, the result is 5 and the row is kept. If the table is empty, MAX returns
  ''' DBNull, assigning it to the Integer throws, the Catch sets 0 and the row is skipped. A missing
  ''' table is skipped the same way.
  ''' </summary>
  Private Sub FilldsChartBookedAcc()
    ' An open failure is ignored. Every ExecuteScalar then fails, and the list ends up empty.
    Try
      If OleDbConnection1.State = ConnectionState.Closed Then
        OleDbConnection1.Open()
      End If
    Catch ex As Exception
    End Try
    Try
      ' Clone copies only the schema, so the filtered table starts with the same columns and no
      ' rows.
      dsChartBookedAcc = dsChart3.Clone()
      Dim accToLoop As String = String.Empty
      Dim AccNumberMax As Integer = 0
      Dim dtChart1Bkd As Data.DataTable = dsChartBookedAcc.Tables("ChartTable3")
      For Each dr As Data.DataRow In dsChart3.Tables("ChartTable3").Rows
        accToLoop = dr.Item(0).ToString
        Dim strSQL As String = "SELECT MAX(AutoID) FROM AC" & accToLoop
        OleDbCommand1.CommandText = strSQL
        Try
          AccNumberMax = 0
          AccNumberMax = OleDbCommand1.ExecuteScalar()
        Catch ex As Exception
          AccNumberMax = 0
        End Try
        ' Case 0 is left empty on purpose; it skips the account.
        Select Case AccNumberMax
          Case 0
          Case Else
            Dim row As Data.DataRow = dtChart1Bkd.NewRow
            row.Item(0) = dr.Item(0).ToString
            row.Item(1) = dr.Item(1).ToString
            row.Item(2) = dr.Item(2).ToString
            dtChart1Bkd.Rows.Add(row)
        End Select
      Next
    Catch ex As Exception
      MsgBox("1: " & ex.Message)
    Finally
      OleDbConnection1.Close()
    End Try
  End Sub
  ''' <summary>
  ''' Any failure while building the scratch table is shown in a message box and sets StopPrinting,
  ''' so the print chain halts before this account is printed.
  ''' </summary>
  Sub CreateRDLAccountSheet()
    AccNumberToView = TextBoxAccNumber.Text
    ' Errors while building the temporary table are passed to the outer handler, which reports
    ' them, and the report is not shown.
    Try
      Try
        CreateTempAccENTIRESheetView()
      Catch ex As Exception
        Throw
      Finally
        OleDbConnection1.Close()
      End Try
      ShowRDLAccountSheet()
    Catch ex As Exception
      MsgBox(ex.Message)
      StopPrinting = True
    Finally
      OleDbConnection1.Close()
    End Try
  End Sub
  ''' <summary>
  ''' Rebuilds the scratch table for the account in TextBoxAccNumber in a fixed order. It drops the
  ''' old table, creates a new one, copies the account rows, and appends a blank row, the tagged
  ''' total row and a trailing blank row. It then fills the totals and blanks zero amounts. The
  ''' appended rows get AutoIDs after the copied rows.
  ''' </summary>
  Private Sub CreateTempAccENTIRESheetView()
    AccNumberToView = TextBoxAccNumber.Text
    Try
      OleDbConnection1.ConnectionString = strConnPW
      If OleDbConnection1.State = ConnectionState.Closed Then OleDbConnection1.Open()
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
    Try
      ' Dropping fails when no scratch table exists yet. That failure is ignored so that creation
      ' can go ahead.
      DeleteAccountSheetTemp()
    Catch ex As Exception
    End Try
    CreateAccountSheetTemp()
    Dim GrandTotal As String = String.Empty
    ' The total label follows the UI language, and any unknown language falls back to English.
    Select Case FORM_MAIN.CurrentLanguage
      Case "en", "en-US"
        GrandTotal = "GRAND TOTAL:"
      Case "de", "de-DE"
        GrandTotal = "GESAMTSUMME:"
      Case Else
        GrandTotal = "GRAND TOTAL:"
    End Select
    Try
      FillAccountSheetTemp()
      Dim strAccAddFirstRowIni As String
      strAccAddFirstRowIni = "INSERT INTO " & tempAccount & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter)" & _
      " VALUES(NULL, '', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL)"
      OleDbCommand1.CommandText = strAccAddFirstRowIni
      OleDbCommand1.ExecuteNonQuery()

      Dim strAccAddTotalRowAutoID As String
      ' The total row starts with Debit and Credit at 0. SUM in AddTOTALS therefore counts it
      ' without changing the result, and Tag = 'TOTAL' is how AddTOTALS finds it again.
      strAccAddTotalRowAutoID = "INSERT INTO " & tempAccount & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter, Tag)" & _
      " VALUES(NULL, '" & GrandTotal & "', NULL, NULL, 0, 0, NULL, NULL, NULL, NULL, 'TOTAL')"
      OleDbCommand1.CommandText = strAccAddTotalRowAutoID
      OleDbCommand1.ExecuteNonQuery()

      Dim strAccAddLastRowIni As String
      strAccAddLastRowIni = "INSERT INTO " & tempAccount & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter)" & _
      " VALUES(NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL)"
      OleDbCommand1.CommandText = strAccAddLastRowIni
      OleDbCommand1.ExecuteNonQuery()
    Catch ex As Exception
      Throw
    End Try
    ' AddTOTALS runs before DeleteZeroValues. Its row has a NULL TransDate, so DeleteZeroValues
    ' leaves zero totals on it untouched.
    AddTOTALS()
    DeleteZeroValues()
    OleDbConnection1.Close()
  End Sub
  ''' <summary>
  ''' The columns match those copied from the AC table, plus Tag. CREATE TABLE fails if the table
  ''' already exists, which is why DeleteAccountSheetTemp runs first.
  ''' </summary>
  Private Sub CreateAccountSheetTemp()
    Dim strAccTempCreate As String
    strAccTempCreate = "CREATE TABLE " & tempAccount & " (AutoID AUTOINCREMENT, " &
    "TransDate DATE, " &
    "Description VARCHAR(50), " &
    "Memorandum VARCHAR(3), " &
    "CounterAcc VARCHAR(15), " &
    "Debit DOUBLE, " &
    "Credit DOUBLE, " &
    "Balance DOUBLE, " &
    "JournalDataID LONG, " &
    "Voucher VARCHAR(20), " &
    "CCenter VARCHAR(50), " &
    "Tag VARCHAR(15))"
    OleDbCommand1.CommandText = strAccTempCreate
    OleDbCommand1.ExecuteNonQuery()

  End Sub
  Private Sub DeleteAccountSheetTemp()
    Dim strAccTempDelete As String
    strAccTempDelete = "DROP TABLE " & tempAccount
    OleDbCommand1.CommandText = strAccTempDelete
    OleDbCommand1.ExecuteNonQuery()
  End Sub
  ''' <summary>
  ''' Copies every row of the account's AC table with no filter. AccNumberToView must already hold
  ''' the account number.
  ''' </summary>
  Private Sub FillAccountSheetTemp()
    Dim strAccFillTemp As String = String.Empty
    strAccFillTemp = "INSERT INTO " & tempAccount &
    " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter)" &
    " SELECT TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter" &
    " FROM AC" & AccNumberToView
    OleDbCommand1.CommandText = strAccFillTemp
    OleDbCommand1.ExecuteNonQuery()
  End Sub
  ''' <summary>
  ''' Writes the column sums into the TOTAL row. Because that row holds 0, SUM always returns a
  ''' number even when all postings are NULL. For example, debits 100 and 250.5 with credit 80 give
  ''' 350.5, 80 and 270.5, written as "350.50", "80.00" and "270.50".
  ''' </summary>
  Private Sub AddTOTALS()
    Dim strGetSumDebits As String = "SELECT SUM(Debit) FROM " & tempAccount
    OleDbCommand1.CommandText = strGetSumDebits
    TotalDebit = OleDbCommand1.ExecuteScalar
    Dim TotalDebitStr As String = getBetragStr(TotalDebit)
    Dim strGetSumCredits As String = "SELECT SUM(Credit) FROM " & tempAccount
    OleDbCommand1.CommandText = strGetSumCredits
    TotalCredit = OleDbCommand1.ExecuteScalar
    Dim TotalCreditStr As String = getBetragStr(TotalCredit)
    ' Format produces an F2 string that is converted back to Double, which rounds the balance to
    ' two decimals.
    TotalBalance = Format(TotalDebit - TotalCredit, "F2")
    Dim TotalBalanceStr As String = getBetragStr(TotalBalance)
    Dim strAccAddTotalRowAutoID As String = "UPDATE " & tempAccount & " SET Debit = " & TotalDebitStr & ", Credit = " & TotalCreditStr & ", Balance = " & TotalBalanceStr & " WHERE Tag = 'TOTAL'"
    OleDbCommand1.CommandText = strAccAddTotalRowAutoID
    OleDbCommand1.ExecuteNonQuery()

  End Sub
  ''' <summary>
  ''' Chooses the RDL file by orientation and language, then passes the connection string, the
  ''' scratch-table query and the header texts to the viewer. Any orientation other than L or P
  ''' leaves the file name empty.
  ''' </summary>
  Private Sub ShowRDLAccountSheet()
    Dim strAC As String = String.Empty
    strAC = TextBoxAccNumber.Text
    Dim strAccName As String = String.Empty
    strAccName = CurrentAccToPrintName
    Dim strAccount As String
    Dim strPeriod As String = String.Empty
    Dim AccSystem As String = DialogSelectAccSystem.GetAccountingSystemName
    Dim strCurrency As String = String.Empty
    Select Case FORM_MAIN.CurrentLanguage
      Case "en", "en-US"
        strAccount = "Account: " & strAC & " " & strAccName
        strPeriod = "Period: " & "Financial Year"
      Case "de", "de-DE"
        strAccount = "Konto: " & strAC & " " & strAccName
        strPeriod = "Periode: " & "Geschäftsjahr"
        strCurrency = String.Empty
      Case Else
        strAccount = "Account: " & strAC & " " & strAccName
        strPeriod = "Period: " & "Financial Year"
        strCurrency = String.Empty
    End Select
    Dim rdlFileName As String = String.Empty
    Select Case My.Settings.AccViewOrient
      Case "L"
        Select Case FORM_MAIN.CurrentLanguage
          Case "en", "en-US"
            rdlFileName = My.Settings.RdlFolder & "\" & "RDLAccountEN" & ".rdl"
          Case "de", "de-DE"
            rdlFileName = My.Settings.RdlFolder & "\" & "RDLAccountDE" & ".rdl"
          Case Else
            rdlFileName = My.Settings.RdlFolder & "\" & "RDLAccountEN" & ".rdl"
        End Select
      Case "P"
        Select Case FORM_MAIN.CurrentLanguage
          Case "en", "en-US"
            rdlFileName = My.Settings.RdlFolder & "\" & "RDLAccountPEN" & ".rdl"
          Case "de", "de-DE"
            rdlFileName = My.Settings.RdlFolder & "\" & "RDLAccountPDE" & ".rdl"

          Case Else
            rdlFileName = My.Settings.RdlFolder & "\" & "RDLAccountPEN" & ".rdl"
        End Select


    End Select
    RdlViewer1.SourceFile = rdlFileName

    Dim MyQuery As String = "SELECT " & _
    "TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter" & _
    " FROM " & tempAccount
    ' All parameters go in one string of name=value pairs joined by &. The viewer runs MyQuery
    ' itself.
    RdlViewer1.Parameters = "strConn=" & strConnPW & "&strSQL=" & MyQuery & "&strAccount=" & strAccount & "&strPeriod=" & strPeriod & "&AccSystem=" & AccSystem & "&strCurrency=" & strCurrency
    Me.RdlViewer1.ShowParameterPanel = False
    Me.RdlViewer1.Refresh()
    Me.RdlViewer1.Rebuild()

  End Sub
  ''' <summary>
  ''' Produces an Access date literal wrapped in #, with the month/day/year order of en-US
  ''' regardless of the UI culture.
  ''' </summary>
  Private Function getDatStr(ByVal dat As DateTime) As String
    Return "#" & dat.ToString("d", New System.Globalization.CultureInfo("en-US")) & "#"
  End Function
  ''' <summary>
  ''' The en-US culture makes the decimal separator a period, as the SQL text needs. Double
  ''' arguments are widened to Decimal on the call.
  ''' </summary>
  Private Function getBetragStr(ByVal Betrag As Decimal) As String
    Return Betrag.ToString("F2", New System.Globalization.CultureInfo("en-US"))
  End Function
  ''' <summary>
  ''' Only rows with a TransDate are changed, so zero amounts on postings print as empty cells. The
  ''' blank rows and the total row keep their values.
  ''' </summary>
  Private Sub DeleteZeroValues()
    Dim strSQL As String = "UPDATE " & tempAccount & " SET Debit = NULL WHERE TransDate IS NOT NULL AND Debit = 0"
    OleDbCommand1.CommandText = strSQL
    OleDbCommand1.ExecuteNonQuery()
    Dim strSQL2 As String = "UPDATE " & tempAccount & " SET Credit = NULL WHERE TransDate IS NOT NULL AND Credit = 0"
    OleDbCommand1.CommandText = strSQL2
    OleDbCommand1.ExecuteNonQuery()
  End Sub
  Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
    ' Every run scans from the first list item. Cancelling the printer dialog prints nothing.
    CurrentAccToPrintIndex = 0
    If PrintDialog1.ShowDialog = DialogResult.OK Then
      Me.RdlViewer1.Show()
      StopPrinting = False
      StartPrintingNextAccount()
    End If
  End Sub
  ''' <summary>
  ''' One step of the print chain, entered from ButtonPrint_Click and again from EndPrint. When no
  ''' checked account is left, the viewer is cleared and nothing is printed, so no further EndPrint
  ''' follows and the chain ends.
  ''' </summary>
  Private Sub StartPrintingNextAccount()
    If CurrentAccToPrintIndex = 7777 OrElse StopPrinting Then
      TextBoxAccNumber.Text = String.Empty
      Exit Sub
    Else
      GetNextAccToPrintNo()
      If TextBoxAccNumber.Text = String.Empty Then
        RdlViewer1.SourceFile = Nothing
      Else
        ShowThisAccReport()
        If StopPrinting Then
          TextBoxAccNumber.Text = String.Empty
        Else
          PrintThisAccount()
        End If
      End If
    End If
  End Sub
  ''' <summary>
  ''' Scans forward from CurrentAccToPrintIndex to the next checked item. For example, with items 1
  ''' and 3 of 0 to 4 checked, successive calls give row 1, then row 3, and the index ends at 4. The
  ''' third call reads index 5, GetItemChecked throws, and the Catch clears all fields and resets
  ''' the index to 0.
  ''' </summary>
  Private Function GetNextAccToPrintNo()
    Try
      Do Until Me.CheckedListBox1.GetItemChecked(CurrentAccToPrintIndex) = True
        CurrentAccToPrintIndex += 1
      Loop
      CurrentAccToPrintNumber = dsChartBookedAcc.Tables("ChartTable3").Rows(CurrentAccToPrintIndex).Item(0).ToString
      CurrentAccToPrintName = dsChartBookedAcc.Tables("ChartTable3").Rows(CurrentAccToPrintIndex).Item(1).ToString
      CurrentAccToPrintClass = dsChartBookedAcc.Tables("ChartTable3").Rows(CurrentAccToPrintIndex).Item(2).ToString
      TextBoxAccNumber.Text = CurrentAccToPrintNumber
      CurrentAccToPrintIndex += 1
    Catch ex As Exception
      CurrentAccToPrintNumber = String.Empty
      CurrentAccToPrintName = String.Empty
      CurrentAccToPrintClass = String.Empty
      TextBoxAccNumber.Text = String.Empty
      CurrentAccToPrintIndex = 0
    End Try
    Return CurrentAccToPrintNumber
  End Function
  ''' <summary>
  ''' When the sheet build failed, the rebuild is skipped and StartPrintingNextAccount sees the
  ''' flag.
  ''' </summary>
  Private Sub ShowThisAccReport()
    CreateRDLAccountSheet()
    If StopPrinting Then Exit Sub
    Me.RdlViewer1.Refresh()
    Me.RdlViewer1.Rebuild()
  End Sub
  ''' <summary>
  ''' A fresh PrintDocument is made for each account. Because PrintDocument1 is bound with Handles,
  ''' assigning it moves the PrintPage and EndPrint handlers to the new instance. The printer comes
  ''' from PrintDialog1 and the orientation from PageSetupDialog1.
  ''' </summary>
  Private Sub PrintThisAccount()
    Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
    Me.PrintDocument1.DocumentName = "ACC" & Me.TextBoxAccNumber.Text
    Me.PrintDocument1.PrinterSettings = Me.PrintDialog1.PrinterSettings
    Me.PrintDocument1.DefaultPageSettings = Me.PageSetupDialog1.PageSettings
    RefreshAll()
    RdlViewer1.Print(PrintDocument1)
    RefreshAll()
    Me.PrintDocument1.Dispose()
  End Sub
  Private Sub ClearAllCheckedAccounts()
    For i As Integer = 0 To Me.CheckedListBox1.Items.Count - 1
      CheckedListBox1.SetItemChecked(i, False)
    Next
  End Sub
  Private Sub CreateChartList()
    CheckedListBox1.Items.Clear()
    CheckedListBox1.ClearSelected()
    Try
      For Each dr As DataRow In dsChartBookedAcc.Tables("ChartTable3").Rows
        CheckedListBox1.Items.Add(dr.Item(0).ToString & "  " & dr.Item(1).ToString)
      Next

    Catch ex As Exception
    End Try
  End Sub
  ''' <summary>
  ''' Checking All ticks every item, and unchecking it clears every item.
  ''' </summary>
  Private Sub RadioButtonPrintAllAcc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAll.CheckedChanged
    Select Case RadioButtonAll.Checked
      Case False
        For i As Integer = 0 To Me.CheckedListBox1.Items.Count - 1
          CheckedListBox1.SetItemChecked(i, False)
        Next
      Case True
        For i As Integer = 0 To Me.CheckedListBox1.Items.Count - 1
          CheckedListBox1.SetItemChecked(i, True)
        Next
    End Select
  End Sub
  Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
    Me.Close()
  End Sub
  ''' <summary>
  ''' CheckedIndices are read in ascending order, so the first one gives the minimum and the last
  ''' gives the maximum. Both stay -1 when nothing is checked.
  ''' </summary>
  Private Sub GetMinMaxIndex()
    CheckedIndexMin = -1
    CheckedIndexMax = -1
    Dim checkedIndex As Integer
    For Each checkedIndex In CheckedListBox1.CheckedIndices
      CheckedIndexMin = checkedIndex.ToString
      Exit For
    Next
    For Each checkedIndex In CheckedListBox1.CheckedIndices
      CheckedIndexMax = checkedIndex.ToString
    Next
  End Sub
  ''' <summary>
  ''' Ticks every item between the lowest and highest ticked ones; for example, ticks at 2 and 6 end
  ''' with 2 through 6 ticked. With nothing ticked, the loop runs at -1 and throws, and that error
  ''' is ignored.
  ''' </summary>
  Private Sub RadioButtonRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonRange.Click
    GetMinMaxIndex()
    Try
      Dim i As Integer = 0
      For i = CheckedIndexMin To CheckedIndexMax
        CheckedListBox1.SetItemChecked(i, True)
      Next
    Catch ex As Exception
    End Try
  End Sub
  ''' <summary>
  ''' Any manual click in the list unchecks the range option.
  ''' </summary>
  Private Sub CheckedListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.Click
    RadioButtonRange.Checked = False
  End Sub
  ''' <summary>
  ''' Continues the chain with the next account after a 300 ms pause on the form's thread.
  ''' </summary>
  Private Sub PrintDocument1_EndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
    System.Threading.Thread.Sleep(300)
    StartPrintingNextAccount()
  End Sub
  ''' <summary>
  ''' The dialog edits PageSetupDialog1.PageSettings directly, and PrintThisAccount copies those
  ''' settings, so nothing needs to happen on OK.
  ''' </summary>
  Private Sub ButtonPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPageSetup.Click
    If PageSetupDialog1.ShowDialog = DialogResult.OK Then
    End If
  End Sub
  ''' <summary>
  ''' Forces an immediate repaint of the list, the group boxes, the viewer and the form around each
  ''' print call.
  ''' </summary>
  Private Sub RefreshAll()
    CheckedListBox1.Refresh()
    GroupBoxOptions.Refresh()
    GroupBox1.Refresh()
    Me.RdlViewer1.Refresh()
    Me.Refresh()
  End Sub
  ''' <summary>
  ''' A cancelled page sets the flag and the 7777 index, so the chain stops even though EndPrint
  ''' still calls StartPrintingNextAccount.
  ''' </summary>
  Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
    If e.Cancel = True Then
      StopPrinting = True
      TextBoxAccNumber.Text = String.Empty
      CurrentAccToPrintIndex = 7777
    End If
  End Sub
  Private Sub ButtonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear.Click
    ' Clearing the radio buttons after unticking keeps their state in line with the empty list.
    ' The viewer file is dropped as well.
    ClearAllCheckedAccounts()
    RadioButtonAll.Checked = False
    RadioButtonRange.Checked = False
    RdlViewer1.SourceFile = Nothing
  End Sub
  Private Sub ButtonL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonL.Click
    ' The stored choice is read again by Load and by ShowRDLAccountSheet, which picks the
    ' landscape RDL file from it.
    My.Settings.AccViewOrient = "L"
    ButtonL.BackColor = Color.LightSteelBlue
    ButtonP.BackColor = Color.WhiteSmoke
    PageSetupDialog1.PageSettings.Landscape = True
  End Sub
  Private Sub ButtonP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonP.Click
    ' The stored choice is read again by Load and by ShowRDLAccountSheet, which picks the portrait
    ' RDL file from it.
    My.Settings.AccViewOrient = "P"
    ButtonP.BackColor = Color.LightSteelBlue
    ButtonL.BackColor = Color.WhiteSmoke
    PageSetupDialog1.PageSettings.Landscape = False
  End Sub
End Class
