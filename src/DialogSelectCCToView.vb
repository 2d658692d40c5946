' Lets the user pick a cost center and a period (entire range, one month of a year, or a date
' range), then builds a per-account debit and credit summary and shows it in a report viewer. Cost
' center rows come from dsCostCenter table "Table1", where column 1 is the number, 2 the name, 3
' the start date, 4 the end date and 5 the status. The text box's TextChanged and LostFocus
' handlers use that table to fill the name and status labels. They also set the date pickers'
' bounds from the cost center's own dates and from its CC<number> transaction table. The RDL path
' writes summed rows into a per-user database table, fills in account names, and passes SQL and
' heading text to an RDL viewer. The RDLC path builds the same summary in the typed DataSetCCView
' in memory, and every path shares OleDbConnection1 and OleDbCommand1, opening and closing them
' around each use.
Imports System.Globalization
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Button
Imports Microsoft.Reporting.WinForms
Public Class DialogSelectCCToView
    ''' <summary>
    ''' Suffix for the per-user work table name: a ComputerUser of "u1" gives "tempCCViewu1".
    ''' </summary>
    Dim UniqueUser As String = Module1_DBInfo.ComputerUser
    ''' <summary>
    ''' Dropped and recreated on every RDL report build. Different ComputerUser values give
    ''' different table names, so runs under different users do not drop each other's table.
    ''' </summary>
    Dim tempCCView As String = "tempCCView" & UniqueUser
    ''' <summary>
    ''' Public, but not kept in sync with the text box: each action re-reads it from
    ''' TextBoxCCNumber.Text before use.
    ''' </summary>
    Public CCNumberToView As String = String.Empty
    Public CCNameToView As String = String.Empty
    Dim ViewCCFromID As Int32
    Dim ViewCCToID As Int32
    ''' <summary>
    ''' Raw value from column 5 of the matching cost center row. It is prefixed with "Status: " for
    ''' LabelStatus and translated again when the RDL sheet is built.
    ''' </summary>
    Dim CCStatus As String = String.Empty

    ''' <summary>
    ''' Set only when a Table1 row matches, so after an unknown or empty number both fields keep the
    ''' previous cost center's dates.
    ''' </summary>
    Dim CCStartDate As Date
    Dim CCEndDate As Date
    ''' <summary>
    ''' Used by ShowRDLCostCenterSheet for the month shown in the heading. CreateRDLCostCenterReport
    ''' declares its own local of the same name, which holds the month number instead.
    ''' </summary>
    Dim strMonthName As String = String.Empty
    ''' <summary>
    ''' Captured when the form is constructed and read again in Load, so a changed
    ''' Module1_DBInfo.strConnPW is picked up each time the dialog loads.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW
    ''' <summary>
    ''' Filled by SetSumExpense and SetSumRevenue, which reset them to zero before each summation.
    ''' </summary>
    Dim SumExpenses As Decimal = 0.0
    Dim SumRevenues As Decimal = 0.0
    ''' <summary>
    ''' Typed dataset for the RDLC report. dtCCViewD points at its CCTable and is reassigned after
    ''' every fill.
    ''' </summary>
    Dim dsCCViewD As New DataSetCCView
    Dim dtCCViewD As DataTable = dsCCViewD.CCTable
    ''' <summary>
    ''' Holds level-3 accounts in table "TableChart". dtChartAccounts stays Nothing until
    ''' LoadDataSetChartAccounts has run, so SetAccountNames must not run before it.
    ''' </summary>
    Dim dsChartAccounts As New DataSet
    Dim dtChartAccounts As DataTable

    ''' <summary>
    ''' Access date literals produced by getDatStr for the BETWEEN filters.
    ''' </summary>
    Dim strViewCCFromDate As String = String.Empty
    Dim strViewCCToDate As String = String.Empty


    ''' <summary>
    ''' F1 opens the help file at its contents and then at the keyword index for this dialog's
    ''' topic. Any language other than English or German falls back to the English file.
    ''' </summary>
    Private Sub DialogSelectCCToView_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Cost Centers")
                Case "de", "de-DE"
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Kostenstellen")
                Case Else
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                    Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Cost Centers")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' A location of (0,0) means no position was set, so the dialog is centered. Any other location
    ''' is left where the caller put it.
    ''' </summary>
    Private Sub DialogSelectCCToView_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim DefaultLocation As New Point(0, 0)
        If Me.Location = DefaultLocation Then
            Me.CenterToScreen()
        End If
        ' Both the connection and the command's connection receive the current connection string
        ' before anything is opened.
        strConnPW = Module1_DBInfo.strConnPW
        OleDbConnection1.ConnectionString = strConnPW
        OleDbCommand1.Connection.ConnectionString = strConnPW
        TextBoxCCNumber.Select()
        TextBoxCCNumber.Text = String.Empty
        LabelCCName.Text = String.Empty
        LabelStatus.Text = String.Empty
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            ' Runs before CreateCostCentersKeyList, which reads dsCostCenter to build the
            ' autocomplete list.
            ModuleDataSets.LoadModuleDataSetCostCenters()
        Catch ex As Exception
        Finally
            OleDbConnection1.Close()
        End Try

        CreateCostCentersKeyList()
        SetMonthNames()
        ' Setting Checked in code does not raise the radio button's Click event, so
        ' RadioButtonEntire_Click does not run here. The period label stays empty until a cost
        ' center number is entered.
        RadioButtonEntire.Checked = True
        LabelEntirePeriod.Text = String.Empty
    End Sub

    ''' <summary>
    ''' MonthName uses the current culture, so the combo shows localized names. List index 0 is
    ''' month 1, which lets CreateRDLCostCenterReport use SelectedIndex + 1 as the month number:
    ''' picking the third entry gives index 2, which becomes month 3.
    ''' </summary>
    Private Sub SetMonthNames()
        Dim Month1 As String = MonthName(1)
        Dim Month2 As String = MonthName(2)
        Dim Month3 As String = MonthName(3)
        Dim Month4 As String = MonthName(4)
        Dim Month5 As String = MonthName(5)
        Dim Month6 As String = MonthName(6)
        Dim Month7 As String = MonthName(7)
        Dim Month8 As String = MonthName(8)
        Dim Month9 As String = MonthName(9)
        Dim Month10 As String = MonthName(10)
        Dim Month11 As String = MonthName(11)
        Dim Month12 As String = MonthName(12)
        Dim MonthArray() As String = {Month1, Month2, Month3, Month4, Month5, Month6, Month7, Month8, Month9, Month10, Month11, Month12}
        ' Appends without clearing, so this relies on being called only once, from Load.
        ComboBoxMonth.Items.AddRange(MonthArray)
    End Sub

    Private Sub SetYears()
        ' Offers the current year and the three years before and after it, seven entries in all.
        ' The list is cleared first because this can run more than once from the month option or combo.
        Dim currentYear As Integer = Year(Now)
        ' Year numbers fit easily within Int16's maximum of 32767.
        Dim Year1 As Int16 = currentYear - 3
        Dim Year2 As Int16 = currentYear - 2
        Dim Year3 As Int16 = currentYear - 1
        Dim Year4 As Int16 = currentYear + 1
        Dim Year5 As Int16 = currentYear + 2
        Dim Year6 As Int16 = currentYear + 3
        ' The Int16 values become strings in the array through implicit conversion.
        Dim YearArray() As String = {Year1, Year2, Year3, currentYear, Year4, Year5, Year6}
        ComboBoxYear.Items.Clear()
        ComboBoxYear.Items.AddRange(YearArray)
        ' Pre-selects the current year in the combo.
        ComboBoxYear.Text = currentYear
    End Sub

    ''' <summary>
    ''' Sets the From and To pickers to the span of the chosen cost center. The span is the earliest
    ''' to the latest transaction date in its CC table, widened to include the cost center's own
    ''' start and end dates from Table1. Both pickers receive only a lower bound.
    ''' </summary>
    Private Sub SetDateTimePickerMinMaxDate()
        Dim minDate As Date, maxDate As Date

        CCNumberToView = TextBoxCCNumber.Text.ToString
        ' Finds the cost center's row to read its start and end dates. The values are converted
        ' from text by implicit Date conversion.
        For Each row As DataRow In dsCostCenter.Tables("Table1").Rows
            If CCNumberToView = row.Item(1).ToString Then
                CCStartDate = row.Item(3).ToString
                Try
                    ' An empty end date cannot be converted to Date and throws, so a cost center
                    ' with no end date is treated as ending today.
                    CCEndDate = row.Item(4).ToString
                Catch exx As Exception
                    CCEndDate = Today
                End Try

                Exit For
            End If
        Next
        If OleDbConnection1.State = ConnectionState.Closed Then
            Try
                OleDbConnection1.Open()
            Catch ex As Exception

            End Try
        End If
        ' The SQL below appends CCNumberToView to a table name. IsKnownCostCenter limits that to
        ' numbers listed in Table1, and no query runs for empty text.
        If TextBoxCCNumber.Text <> String.Empty AndAlso IsKnownCostCenter(CCNumberToView) Then
            Try
                Dim strMinDate As String = "SELECT MIN(TransDate) FROM CC" & CCNumberToView
                OleDbCommand1.CommandText = strMinDate
                ' If the CC table has no rows, MIN returns DBNull and the assignment throws. The
                ' catch closes the connection, and minDate and maxDate keep Date's default value.
                minDate = OleDbCommand1.ExecuteScalar
                Dim strMaxDate As String = "SELECT MAX(TransDate) FROM CC" & CCNumberToView
                OleDbCommand1.CommandText = strMaxDate
                maxDate = OleDbCommand1.ExecuteScalar
            Catch ex As Exception
                OleDbConnection1.Close()
            End Try
        End If
        OleDbConnection1.Close()
        ' Widens the range with the cost center's own dates. For example, if transactions start
        ' after the cost center's start date, the start date becomes the lower bound, and an end
        ' date later than the last transaction becomes the upper bound.
        If CCStartDate < minDate Then
            minDate = CCStartDate
        End If
        If CCEndDate > maxDate Then
            maxDate = CCEndDate
        End If
        Try
            ' A minDate below DateTimePicker's supported minimum, such as the default Date value
            ' left after an empty query, makes this setter throw. The outer catch then skips the
            ' value assignments below.
            DateTimePickerFrom.MinDate = minDate
            DateTimePickerTo.MinDate = minDate
            ' The inner Try keeps the new lower bounds even when setting Value fails.
            Try
                DateTimePickerFrom.Value = minDate
                DateTimePickerTo.Value = maxDate

            Catch ex As Exception

            End Try
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Adds two entries per cost center: "number  name", with two spaces between, and the name
    ''' alone. ConvertCCNameToNumber later reduces either form back to the number.
    ''' </summary>
    Private Sub CreateCostCentersKeyList()
        Dim AutoList As New AutoCompleteStringCollection()
        AutoList.Clear()

        For Each row As DataRow In dsCostCenter.Tables("Table1").Rows
            AutoList.Add(row.Item(1).ToString & "  " & row.Item(2).ToString)
            AutoList.Add(row.Item(2).ToString)
        Next
        TextBoxCCNumber.AutoCompleteCustomSource = AutoList
    End Sub

    Private Sub ButtonCCenters_Click(sender As Object, e As EventArgs) Handles ButtonCCenters.Click
        Try
            ' Disposes the default instance so that the next reference creates a fresh dialog
            ' instead of reusing a closed one.
            DialogSelectCostCenter.Dispose()
        Catch ex As Exception

        End Try

        ' The table adapter needs the current connection string before FillByRowIndex runs.
        DialogSelectCostCenter.CostCentersTableAdapter.Connection.ConnectionString = strConnPW
        DialogSelectCostCenter.CostCentersTableAdapter.FillByRowIndex(DialogSelectCostCenter.DataSetCostCenters.CostCenters)
        DialogSelectCostCenter.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copies account names from the chart of accounts into column 1 of each CCTable row, matching
    ''' account numbers as text. The inner loop keeps scanning after a match, so with duplicate
    ''' numbers the last chart row wins. Rows without a match keep the empty name produced by the
    ''' query.
    ''' </summary>
    Private Sub SetAccountNames()
        Dim accName As String
        Dim accNumberC As String = String.Empty
        Dim accNumberCht As String = String.Empty

        For Each rowC As DataRow In dtCCViewD.Rows
            accNumberC = rowC.Item(0).ToString
            accName = String.Empty
            For Each rowCht As DataRow In dtChartAccounts.Rows
                accNumberCht = rowCht.Item(0).ToString
                If accNumberCht = accNumberC Then
                    accName = rowCht.Item(1).ToString
                    rowC.Item(1) = accName
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Sums the Debit column (index 2) of CCTable, skipping rows whose text value is empty.
    ''' </summary>
    Private Sub SetSumExpense()
        SumExpenses = 0.0
        For Each rowC As DataRow In dtCCViewD.Rows
            If rowC.Item(2).ToString IsNot String.Empty Then
                SumExpenses = SumExpenses + CDec(rowC.Item(2).ToString)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sums the Credit column (index 3) of CCTable in the same way.
    ''' </summary>
    Private Sub SetSumRevenue()
        SumRevenues = 0.0
        For Each rowC As DataRow In dtCCViewD.Rows
            If rowC.Item(3).ToString IsNot String.Empty Then
                SumRevenues = SumRevenues + CDec(rowC.Item(3).ToString)
            End If
        Next
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Clear empties every table of the typed dataset before the fill. An OleDbDataAdapter opens a
    ''' closed connection itself and closes it afterwards, but leaves an already open connection
    ''' open.
    ''' </summary>
    Private Sub LoadDataSetCCViewD(ByVal strSQLCCView As String)
        dsCCViewD.Clear()
        Dim oleAdapterCCL As New OleDb.OleDbDataAdapter(strSQLCCView, OleDbConnection1)
        oleAdapterCCL.Fill(dsCCViewD.CCTable)
        dtCCViewD = dsCCViewD.CCTable
    End Sub

    Private Sub LoadDataSetChartAccounts()
        dsChartAccounts.Clear()
        ' AccountLevel is compared with the text '3', not a number.
        Dim strSQLChartAccounts As String = "SELECT AccountNumber, AccountName FROM TableChartAccounts WHERE AccountLevel = '3'"
        Dim adapterChart As New OleDb.OleDbDataAdapter(strSQLChartAccounts, OleDbConnection1)
        ' After Clear the "TableChart" table still exists, so repeated calls refill the same table
        ' instead of adding a new one.
        adapterChart.Fill(dsChartAccounts, "TableChart")
        dtChartAccounts = dsChartAccounts.Tables("TableChart")
    End Sub

    ''' <summary>
    ''' Builds the RDLC report fully in memory from DataSetCCView. It acts only when the
    ''' entire-period option is checked; with the month or period option selected it shows nothing.
    ''' </summary>
    Private Sub ButtonRDLReport_Click(sender As Object, e As EventArgs) Handles ButtonRDLCReport.Click
        FORM_MAIN.PleaseWait(True)
        Dim accSystem As String = DialogSelectAccSystem.GetAccountingSystemName

        CCNumberToView = TextBoxCCNumber.Text.ToString
        Try
            ' Disposing the default report form gives a new instance, so DataSources.Add below
            ' starts from an empty list instead of appending to the sources of an earlier run.
            FormRDLCCostCenter.Dispose()
        Catch ex As Exception

        End Try
        If TextBoxCCNumber.Text = String.Empty Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MessageBox.Show("Please select a Cost Center Number!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "de", "de-DE"
                    MessageBox.Show("Bitte wählen Sie eine Kostenstelle!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
                    MessageBox.Show("Please select a Cost Center Number!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select
            TextBoxCCNumber.Focus()
        Else
            Try
                If RadioButtonEntire.Checked = True Then
                    If OleDbConnection1.State = ConnectionState.Closed Then
                        OleDbConnection1.Open()
                    End If
                    ' Throwing here sends control to the catch below, which reports that there is
                    ' no data to display.
                    If Not IsKnownCostCenter(CCNumberToView) Then
                        Throw New ArgumentException("CCNumberToView")
                    End If
                    ' Sums Debit and Credit per account across the whole CC table with no date
                    ' filter. The empty AccountName column is filled afterwards by
                    ' SetAccountNames.
                    Dim strSQLCCView As String = "SELECT AccountNumber, '' AS AccountName, SUM(Debit) AS Debit, SUM(Credit) AS Credit FROM CC" & CCNumberToView & " GROUP BY AccountNumber, AccountName"
                    LoadDataSetCCViewD(strSQLCCView)
                    LoadDataSetChartAccounts()
                    ' The remaining steps work on in-memory tables only, so the connection can
                    ' close here.
                    OleDbConnection1.Close()
                    SetAccountNames()
                    Dim bs As New BindingSource
                    bs.DataSource = dsCCViewD
                    bs.DataMember = "CCTable"
                    ' The data source name must match the dataset name used inside the .rdlc file.
                    Dim RdsCCView As New ReportDataSource("DataSetCCView_CCTable")
                    RdsCCView.Value = dtCCViewD

                    FormRDLCCostCenter.ReportViewer1.LocalReport.DataSources.Add(RdsCCView)
                    ' A relative path, resolved against the process's working directory.
                    FormRDLCCostCenter.ReportViewer1.LocalReport.ReportPath = "RDLCCostCenterEN.rdlc"
                    ' In Visual Basic, (2) is the upper bound, so this array has three slots:
                    ' number, name and accounting system.
                    Dim RparameterView() As ReportParameter = New ReportParameter(2) {}
                    RparameterView(0) = New ReportParameter("CCNumber", TextBoxCCNumber.Text)
                    RparameterView(1) = New ReportParameter("CCName", LabelCCName.Text)
                    RparameterView(2) = New ReportParameter("AccSystem", accSystem)
                    FormRDLCCostCenter.ReportViewer1.LocalReport.SetParameters(RparameterView)
                    FormRDLCCostCenter.ReportViewer1.RefreshReport()
                    FormRDLCCostCenter.ShowDialog()

                    If OleDbConnection1.State = ConnectionState.Open Then
                        OleDbConnection1.Close()
                    End If
                End If
            Catch ex As Exception
                OleDbConnection1.Close()
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-US"
                        MessageBox.Show("No Cost Center data to display!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case "de", "de-DE"
                        MessageBox.Show("Keine Kostenstellendaten vorhanden!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case Else
                        MessageBox.Show("No Cost Center data to display!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs the RDL report path. Any exception from the build ends the click without a message.
    ''' </summary>
    Private Sub ButtonRDLReport_Click_1(sender As Object, e As EventArgs) Handles ButtonRDLReport.Click
        FORM_MAIN.PleaseWait(True)
        Try
            CreateRDLCostCenterReport()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Validates the number, then drops and recreates the per-user work table. It inserts
    ''' per-account sums for the chosen period, writes account names into the inserted rows one by
    ''' one, and hands the table to ShowRDLCostCenterSheet. The order matters because the sheet's
    ''' SQL reads this table directly.
    ''' </summary>
    Private Sub CreateRDLCostCenterReport()
        Dim accSystem As String = DialogSelectAccSystem.GetAccountingSystemName
        CCNumberToView = TextBoxCCNumber.Text.ToString
        If TextBoxCCNumber.Text = String.Empty Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MessageBox.Show("Please select a Cost Center!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "de", "de-DE"
                    MessageBox.Show("Bitte wählen Sie eine Kostenstelle!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
                    MessageBox.Show("Please select a Cost Center!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select

            TextBoxCCNumber.Focus()
            Exit Sub
        End If
        Dim DataFound As Boolean = False
        ' Repeats the check from SetCCNameToViewManually, because the report button can be clicked
        ' without the text box losing focus to a validated value.
        For Each rowCC As DataRow In dsCostCenter.Tables("Table1").Rows
            Try
                If rowCC.Item(1).ToString = CCNumberToView Then
                    DataFound = True
                    Exit For
                End If
            Catch exx As Exception

            End Try
        Next
        If DataFound = False Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MessageBox.Show("Please select a valid Cost Center!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "de", "de-DE"
                    MessageBox.Show("Bitte wählen Sie eine gültige Kostenstelle!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
                    MessageBox.Show("Please select a valid Cost Center!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select

            ' Clears the text and the labels, and the resulting TextChanged resets the picker
            ' bounds.
            ButtonCancelText.PerformClick()
            TextBoxCCNumber.Focus()
            Exit Sub
        End If

        ' A failure to open is only shown as a message. The next steps then fail and end in one of
        ' the catches below.
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            Dim strDropTempTable As String
            Try
                ' The drop fails when the table does not exist yet, as on a user's first run. That
                ' error is ignored so the create below still runs.
                strDropTempTable = "DROP TABLE " & tempCCView
                OleDbCommand1.CommandText = strDropTempTable
                OleDbCommand1.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                ' AutoID is an autoincrement key, so the inserted rows get consecutive IDs that
                ' the name-filling loop below walks through.
                Dim strCreateTempTable As String = "CREATE TABLE " & tempCCView & " (AutoID AUTOINCREMENT, PRIMARY KEY (AutoID), AccountNumber VARCHAR(50), AccountName VARCHAR(50), Debit DOUBLE, Credit DOUBLE)"
                OleDbCommand1.CommandText = strCreateTempTable
                OleDbCommand1.ExecuteNonQuery()

                Dim strMonthName As String
                Dim strYear As String
                Dim strSQLInsertTemp As String = String.Empty
                ' "Entire" uses the picker values, which SetDateTimePickerMinMaxDate set to the
                ' cost center's full span. It filters by date just like the period option; only
                ' the heading text differs.
                If RadioButtonEntire.Checked = True Then
                    strViewCCFromDate = getDatStr(Convert.ToDateTime(DateTimePickerFrom.Value))
                    strViewCCToDate = getDatStr(Convert.ToDateTime(DateTimePickerTo.Value))
                    strSQLInsertTemp = "INSERT INTO " & tempCCView & " (AccountNumber, Debit, Credit) SELECT AccountNumber, SUM(Debit) AS Debit, SUM(Credit) AS Credit FROM CC" & CCNumberToView & " WHERE TransDate BETWEEN " & strViewCCFromDate & " AND " & strViewCCToDate & " GROUP BY AccountNumber, AccountName"
                End If
                If RadioButtonMonth.Checked = True Then
                    ' SelectedIndex is -1 when no month is chosen, so this yields "0" and triggers
                    ' the message below. The third entry gives "3".
                    strMonthName = (ComboBoxMonth.SelectedIndex + 1).ToString
                    If CDbl(strMonthName) = 0 Then
                        Select Case FORM_MAIN.CurrentLanguage
                            Case "en", "en-US"
                                MessageBox.Show("Please select a month!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Case "de", "de-DE"
                                MessageBox.Show("Bitte Monat auswählen!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Case Else
                                MessageBox.Show("Please select a month!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End Select
                        ComboBoxMonth.Focus()
                        ' Each early exit closes the connection itself, because it skips the
                        ' cleanup further down.
                        OleDbConnection1.Close()
                        Exit Sub
                    End If
                    strYear = ComboBoxYear.Text.ToString
                    If (strYear = String.Empty) Then
                        Select Case FORM_MAIN.CurrentLanguage
                            Case "en", "en-US"
                                MessageBox.Show("Please select a year!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Case "de", "de-DE"
                                MessageBox.Show("Bitte Jahr auswählen!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Case Else
                                MessageBox.Show("Please select a year!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End Select
                        ComboBoxYear.Focus()
                        OleDbConnection1.Close()
                        Exit Sub
                    End If

                    ' The month number is placed in the SQL text, while the year is passed as a
                    ' positional ? parameter. OleDb matches parameters by position, not by the
                    ' "@Year" name. Text in the year combo that is not numeric makes CInt throw,
                    ' which is caught by the inner catch.
                    strSQLInsertTemp = "INSERT INTO " & tempCCView & " (AccountNumber, Debit, Credit) SELECT AccountNumber, SUM(Debit) AS Debit, SUM(Credit) AS Credit FROM CC" & CCNumberToView & " WHERE MONTH(TransDate) = " & strMonthName & " AND YEAR(TransDate) = ? GROUP BY AccountNumber, AccountName"
                    ' Clearing first keeps a parameter from an earlier command from being sent
                    ' with this one.
                    OleDbCommand1.Parameters.Clear()
                    OleDbCommand1.Parameters.AddWithValue("@Year", CInt(strYear))
                End If
                ' If no option is checked, strSQLInsertTemp stays empty and the insert throws. The
                ' inner catch then lets the sheet open on the empty table.
                If RadioButtonPeriod.Checked = True Then
                    strViewCCFromDate = getDatStr(Convert.ToDateTime(DateTimePickerFrom.Value))
                    strViewCCToDate = getDatStr(Convert.ToDateTime(DateTimePickerTo.Value))
                    strSQLInsertTemp = "INSERT INTO " & tempCCView & " (AccountNumber, Debit, Credit) SELECT AccountNumber, SUM(Debit) AS Debit, SUM(Credit) AS Credit FROM CC" & CCNumberToView & " WHERE TransDate BETWEEN " & strViewCCFromDate & " AND " & strViewCCToDate & " GROUP BY AccountNumber, AccountName"
                End If

                OleDbCommand1.CommandText = strSQLInsertTemp
                OleDbCommand1.ExecuteNonQuery()
                ' Removes the year parameter so the MIN, MAX and SELECT commands below run without
                ' it.
                OleDbCommand1.Parameters.Clear()

                Dim strSQLcheck1 As String = "SELECT MIN(AutoID) FROM " & tempCCView
                OleDbCommand1.CommandText = strSQLcheck1
                ' On an empty work table, MIN returns DBNull and the conversion to Int32 throws.
                ' The name-filling is then skipped and the sheet still opens.
                Dim AutoIDFromTemp As Int32 = OleDbCommand1.ExecuteScalar

                Dim strSQLcheck2 As String = "SELECT MAX(AutoID) FROM " & tempCCView
                OleDbCommand1.CommandText = strSQLcheck2
                Dim AutoIDToTemp As Int32 = OleDbCommand1.ExecuteScalar

                Dim accountName As String
                Dim accountNumber As String = String.Empty
                Dim accountNumberChart As String = String.Empty

                LoadDataSetChartAccounts()
                ' For each AutoID from the lowest to the highest, this reads the row's account
                ' number and scans the chart table for a name. Each match is written back with an
                ' UPDATE. That is one SELECT per row, plus one UPDATE per matching chart row.
                For AutoIDTemp As Int32 = AutoIDFromTemp To AutoIDToTemp
                    Dim strSQLcheck3 As String = "SELECT AccountNumber FROM " & tempCCView & " WHERE AutoID = " & AutoIDTemp
                    OleDbCommand1.CommandText = strSQLcheck3
                    accountNumber = OleDbCommand1.ExecuteScalar
                    accountName = String.Empty

                    For Each rowChart As DataRow In dtChartAccounts.Rows
                        accountNumberChart = rowChart.Item(0).ToString
                        If accountNumberChart = accountNumber Then
                            accountName = rowChart.Item(1).ToString
                            ' The account name goes in as a parameter, so quotes in a name do not
                            ' break the SQL. AutoID is an integer and is concatenated directly.
                            Dim strSQLcheck4 As String = "UPDATE " & tempCCView & " SET AccountName = ? WHERE AutoID = " & AutoIDTemp
                            OleDbCommand1.CommandText = strSQLcheck4
                            OleDbCommand1.Parameters.Clear()
                            OleDbCommand1.Parameters.AddWithValue("@AccountName", accountName)
                            OleDbCommand1.ExecuteNonQuery()
                            OleDbCommand1.Parameters.Clear()
                        End If
                    Next
                Next
            Catch ex As Exception

            End Try
            ' Runs even when a step inside the inner Try failed, so the sheet may show a partly
            ' filled or empty work table.
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
            ShowRDLCostCenterSheet()
        Catch ex As Exception
            OleDbConnection1.Close()
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MessageBox.Show("No Cost Center data to display!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "de", "de-DE"
                    MessageBox.Show("Keine Kostenstellendaten vorhanden!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
                    MessageBox.Show("No Cost Center data to display!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select

        End Try

    End Sub

    ''' <summary>
    ''' Builds the heading texts and the viewer parameters and then opens the RDL viewer modally.
    ''' Report language comes from My.Settings.ReportLanguage, not from FORM_MAIN.CurrentLanguage,
    ''' which the message boxes use. The SQL passed to the viewer reads the work table that
    ''' CreateRDLCostCenterReport filled.
    ''' </summary>
    Private Sub ShowRDLCostCenterSheet()
        Try
            FormRDLCostCenter.Close()
        Catch ex As Exception

        End Try

        CCNumberToView = TextBoxCCNumber.Text
        CCNameToView = LabelCCName.Text
        Dim strPeriod As String = String.Empty
        Dim accSystem As String = DialogSelectAccSystem.GetAccountingSystemName
        Dim strCostCenter As String
        ' English, German, and a fallback that repeats the English branch.
        Select Case My.Settings.ReportLanguage
            Case "en", "EN"
                strCostCenter = "Cost Center: " & CCNumberToView & " " & CCNameToView
                If RadioButtonEntire.Checked = True Then
                    Dim DateStartEN As Date = Convert.ToDateTime(DateTimePickerFrom.Value)
                    Dim DateEndEN As Date = Convert.ToDateTime(DateTimePickerTo.Value)
                    ' Format "d" under en-US gives month/day/year, whatever the machine's culture
                    ' is.
                    strPeriod = "Entire Period: " & DateStartEN.ToString("d", New CultureInfo("en-US")) & " - " & DateEndEN.ToString("d", New CultureInfo("en-US"))
                End If
                If RadioButtonMonth.Checked = True Then
                    ' The combo holds month names in the current culture, and MonthName returns
                    ' names in that same culture, so this match works under any culture. It
                    ' converts the name to fixed English text, and typed text that matches no
                    ' month becomes an empty name.
                    strMonthName = ComboBoxMonth.Text
                    Select Case strMonthName
                        Case MonthName(1)
                            strMonthName = "January"
                        Case MonthName(2)
                            strMonthName = "February"
                        Case MonthName(3)
                            strMonthName = "March"
                        Case MonthName(4)
                            strMonthName = "April"
                        Case MonthName(5)
                            strMonthName = "May"
                        Case MonthName(6)
                            strMonthName = "June"
                        Case MonthName(7)
                            strMonthName = "July"
                        Case MonthName(8)
                            strMonthName = "August"
                        Case MonthName(9)
                            strMonthName = "September"
                        Case MonthName(10)
                            strMonthName = "October"
                        Case MonthName(11)
                            strMonthName = "November"
                        Case MonthName(12)
                            strMonthName = "December"
                        Case Else
                            strMonthName = ""
                    End Select

                    strPeriod = "Month/Year: " & strMonthName & " " & ComboBoxYear.Text.ToString
                End If

                If RadioButtonPeriod.Checked = True Then
                    Dim DateStartEN As Date = Convert.ToDateTime(DateTimePickerFrom.Value)
                    Dim DateEndEN As Date = Convert.ToDateTime(DateTimePickerTo.Value)
                    strPeriod = "Period: " & DateStartEN.ToString("d", New CultureInfo("en-US")) & " - " & DateEndEN.ToString("d", New CultureInfo("en-US"))
                End If
            Case "de", "DE"
                strCostCenter = "Kostenstelle: " & CCNumberToView & " " & CCNameToView
                If RadioButtonEntire.Checked = True Then
                    Dim DateStartDE As Date = Convert.ToDateTime(DateTimePickerFrom.Value)
                    Dim DateEndDE As Date = Convert.ToDateTime(DateTimePickerTo.Value)
                    ' Format "d" under de-DE gives day.month.year.
                    strPeriod = "Ganze Periode: " & DateStartDE.ToString("d", New CultureInfo("de-DE")) & " - " & DateEndDE.ToString("d", New CultureInfo("de-DE"))
                End If
                If RadioButtonMonth.Checked = True Then
                    ' Same culture-independent matching as the English branch, producing German
                    ' month names.
                    strMonthName = ComboBoxMonth.Text
                    Select Case strMonthName
                        Case MonthName(1)
                            strMonthName = "Januar"
                        Case MonthName(2)
                            strMonthName = "Februar"
                        Case MonthName(3)
                            strMonthName = "März"
                        Case MonthName(4)
                            strMonthName = "April"
                        Case MonthName(5)
                            strMonthName = "Mai"
                        Case MonthName(6)
                            strMonthName = "Juni"
                        Case MonthName(7)
                            strMonthName = "Juli"
                        Case MonthName(8)
                            strMonthName = "August"
                        Case MonthName(9)
                            strMonthName = "September"
                        Case MonthName(10)
                            strMonthName = "Oktober"
                        Case MonthName(11)
                            strMonthName = "November"
                        Case MonthName(12)
                            strMonthName = "Dezember"
                        Case Else
                            strMonthName = ""
                    End Select

                    strPeriod = "Monat/Jahr: " & strMonthName & " " & ComboBoxYear.Text.ToString
                End If

                If RadioButtonPeriod.Checked = True Then
                    Dim DateStartDE As Date = Convert.ToDateTime(DateTimePickerFrom.Value)
                    Dim DateEndDE As Date = Convert.ToDateTime(DateTimePickerTo.Value)
                    strPeriod = "Periode: " & DateStartDE.ToString("d", New CultureInfo("de-DE")) & " - " & DateEndDE.ToString("d", New CultureInfo("de-DE"))
                End If
            Case Else
                strCostCenter = "Cost Center: " & CCNumberToView & " " & CCNameToView
                If RadioButtonEntire.Checked = True Then
                    Dim DateStartEN As Date = Convert.ToDateTime(DateTimePickerFrom.Value)
                    Dim DateEndEN As Date = Convert.ToDateTime(DateTimePickerTo.Value)
                    strPeriod = "Entire Period: " & DateStartEN.ToString("d", New CultureInfo("en-US")) & " - " & DateEndEN.ToString("d", New CultureInfo("en-US"))
                End If
                If RadioButtonMonth.Checked = True Then
                    strMonthName = ComboBoxMonth.Text
                    Select Case strMonthName
                        Case MonthName(1)
                            strMonthName = "January"
                        Case MonthName(2)
                            strMonthName = "February"
                        Case MonthName(3)
                            strMonthName = "March"
                        Case MonthName(4)
                            strMonthName = "April"
                        Case MonthName(5)
                            strMonthName = "May"
                        Case MonthName(6)
                            strMonthName = "June"
                        Case MonthName(7)
                            strMonthName = "July"
                        Case MonthName(8)
                            strMonthName = "August"
                        Case MonthName(9)
                            strMonthName = "September"
                        Case MonthName(10)
                            strMonthName = "October"
                        Case MonthName(11)
                            strMonthName = "November"
                        Case MonthName(12)
                            strMonthName = "December"
                        Case Else
                            strMonthName = ""
                    End Select

                    strPeriod = "Month/Year: " & strMonthName & " " & ComboBoxYear.Text.ToString
                End If

                If RadioButtonPeriod.Checked = True Then
                    Dim DateStartEN As Date = Convert.ToDateTime(DateTimePickerFrom.Value)
                    Dim DateEndEN As Date = Convert.ToDateTime(DateTimePickerTo.Value)
                    strPeriod = "Period: " & DateStartEN.ToString("d", New CultureInfo("en-US")) & " - " & DateEndEN.ToString("d", New CultureInfo("en-US"))
                End If
        End Select

        Dim strRDLCFileName As String = String.Empty
        Select Case My.Settings.ReportLanguage
            Case "en", "EN"
                ' The file is chosen by report language from My.Settings.RdlFolder. Every language
                ' other than German uses the English file.
                strRDLCFileName = My.Settings.RdlFolder & "\RDLCCEN.rdl"
            Case "de", "DE"
                strRDLCFileName = My.Settings.RdlFolder & "\RDLCCDE.rdl"
            Case Else
                strRDLCFileName = My.Settings.RdlFolder & "\RDLCCEN.rdl"
        End Select
        ' When this setting is on, the client name replaces the accounting system name in the
        ' report header.
        If My.Settings.ReportHeaderClient = True Then
            accSystem = FORM_MAIN.CurrentSystemClient
        End If
        Dim strRDLCConn As String = strConnPW
        FormRDLCostCenter.RdlViewerCC.SourceFile = strRDLCFileName

        Dim strSQL As String = "SELECT AutoID, AccountNumber, AccountName, Debit, Credit FROM " & tempCCView
        Dim strStatus As String = ""
        ' LabelStatus holds "Status: " plus the raw column 5 value. The English and German
        ' branches translate either language into the report language, and a status outside the
        ' three listed values leaves strStatus empty. The fallback passes the label through
        ' unchanged.
        Select Case My.Settings.ReportLanguage
            Case "en", "EN"
                Select Case LabelStatus.Text
                    Case "Status: Open", "Status: Offen"
                        strStatus = "Status: Open"
                    Case "Status: Closed", "Status: Geschlossen"
                        strStatus = "Status: Closed"
                    Case "Status: Reopened", "Status: Wiedereröffnet"
                        strStatus = "Status: Reopened"
                End Select
            Case "de", "DE"
                Select Case LabelStatus.Text
                    Case "Status: Open", "Status: Offen"
                        strStatus = "Status: Offen"
                    Case "Status: Closed", "Status: Geschlossen"
                        strStatus = "Status: Geschlossen"
                    Case "Status: Reopened", "Status: Wiedereröffnet"
                        strStatus = "Status: Wiedereröffnet"
                End Select
            Case Else
                strStatus = LabelStatus.Text
        End Select


        ' The viewer receives its parameters as one "name=value&name=value" string, carrying the
        ' connection string, the work-table SQL and the heading texts.
        FormRDLCostCenter.RdlViewerCC.Parameters = "strConn=" & strRDLCConn & "&strSQL=" & strSQL & "&strCostCenter=" & strCostCenter & "&strPeriod=" & strPeriod & "&AccSystem=" & accSystem & "&strStatus=" & strStatus

        FormRDLCostCenter.RdlViewerCC.ShowParameterPanel = False
        ' Refresh and Rebuild run after SourceFile and Parameters are set, so the report is
        ' rendered with the new values.
        FormRDLCostCenter.RdlViewerCC.Refresh()
        FormRDLCostCenter.RdlViewerCC.Rebuild()

        FormRDLCostCenter.ShowDialog()

    End Sub

    Private Sub ShowDialogSearch()

    End Sub

    ''' <summary>
    ''' Opens the month list right away and refills the year list, which also resets the year to the
    ''' current year on each click.
    ''' </summary>
    Private Sub RadioButtonMonth_Click(sender As Object, e As EventArgs) Handles RadioButtonMonth.Click
        LabelEntirePeriod.Text = String.Empty
        ComboBoxMonth.DroppedDown = True
        SetYears()
    End Sub

    ''' <summary>
    ''' Setting Checked in code does not raise RadioButtonMonth's Click event, so years are filled
    ''' here only if the year combo is still empty.
    ''' </summary>
    Private Sub ComboBoxMonth_Click(sender As Object, e As EventArgs) Handles ComboBoxMonth.Click
        RadioButtonMonth.Checked = True
        If ComboBoxYear.Text = String.Empty Then
            SetYears()
        End If
    End Sub

    ''' <summary>
    ''' Clears the month and year so they do not suggest a month filter that the period option will
    ''' not use.
    ''' </summary>
    Private Sub RadioButtonPeriod_Click(sender As Object, e As EventArgs) Handles RadioButtonPeriod.Click
        LabelEntirePeriod.Text = String.Empty
        ComboBoxMonth.ResetText()
        ComboBoxYear.ResetText()
    End Sub

    ''' <summary>
    ''' Focusing either picker switches to the period option, so editing a date always pairs with
    ''' the date-range filter.
    ''' </summary>
    Private Sub DateTimePickerFrom_GotFocus(sender As Object, e As EventArgs) Handles DateTimePickerFrom.GotFocus
        RadioButtonPeriod.Checked = True
    End Sub

    Private Sub DateTimePickerTo_GotFocus(sender As Object, e As EventArgs) Handles DateTimePickerTo.GotFocus
        RadioButtonPeriod.Checked = True
    End Sub

    ''' <summary>
    ''' Wraps a date in # signs in month/day/year order, the form Access reads as a date literal
    ''' regardless of the machine's culture.
    ''' </summary>
    Private Function getDatStr(ByVal dat As Date) As String
        Return "#" & dat.ToString("d", New CultureInfo("en-US")) & "#"
    End Function

    ''' <summary>
    ''' Linear search of Table1's number column, compared as text. Callers use it before putting a
    ''' number into a CC table name.
    ''' </summary>
    Private Function IsKnownCostCenter(ByVal ccNumber As String) As Boolean
        For Each row As DataRow In dsCostCenter.Tables("Table1").Rows
            If row.Item(1).ToString = ccNumber Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Clearing the text raises TextChanged, which already calls SetDateTimePickerMinMaxDate once.
    ''' The call below runs it a second time with empty text, so no query is made and the previous
    ''' cost center's start and end dates stay in use.
    ''' </summary>
    Private Sub ButtonCancelText_Click(sender As Object, e As EventArgs) Handles ButtonCancelText.Click
        TextBoxCCNumber.Text = String.Empty
        TextBoxCCNumber.Focus()
        LabelEntirePeriod.Text = String.Empty
        LabelCCName.Text = String.Empty
        LabelStatus.Text = String.Empty
        SetDateTimePickerMinMaxDate()

    End Sub

    ''' <summary>
    ''' Moving focus to the report button raises LostFocus on the text box, which turns a name into
    ''' a number and fills the labels.
    ''' </summary>
    Private Sub TextBoxCCNumber_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCCNumber.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonRDLReport.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The conversion must come first, because the lookup below matches only on the number column.
    ''' </summary>
    Private Sub TextBoxCCNumber_LostFocus(sender As Object, e As EventArgs) Handles TextBoxCCNumber.LostFocus
        ConvertCCNameToNumber()
        If TextBoxCCNumber.Text <> String.Empty Then
            SetCCNameToViewManually()
        End If
    End Sub

    ''' <summary>
    ''' An exact name match wins first, so names that contain spaces still resolve. Otherwise the
    ''' text is split at single spaces and the first token is kept. For example, "100  Sales" splits
    ''' into "100", "" and "Sales" and becomes "100", and a bare number stays unchanged.
    ''' </summary>
    Private Sub ConvertCCNameToNumber()
        Dim strKey As String = TextBoxCCNumber.Text.ToString
        If Not strKey = String.Empty Then
            For Each rowData As DataRow In dsCostCenter.Tables("Table1").Rows
                If rowData.Item(2).ToString = strKey Then
                    TextBoxCCNumber.Text = rowData.Item(1).ToString
                    Exit Sub
                End If
            Next
            ' The one-element declaration is replaced by the array that Split returns.
            Dim StringTokens(1) As String
            StringTokens = strKey.Split(New Char() {" "c})
            TextBoxCCNumber.Text = StringTokens(0)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the number in Table1 and shows its name and status. An unknown number, or a row
    ''' with an empty name, clears the input and all labels, shows a warning and returns focus to
    ''' the text box.
    ''' </summary>
    Private Sub SetCCNameToViewManually()
        If (Not TextBoxCCNumber.Text.ToString = String.Empty) Then
            CCNumberToView = TextBoxCCNumber.Text.ToString
            CCNameToView = String.Empty
            For Each row As DataRow In dsCostCenter.Tables("Table1").Rows
                If row.Item(1).ToString = CCNumberToView Then
                    CCNameToView = row.Item(2).ToString
                    CCStatus = row.Item(5).ToString
                    Exit For
                End If
            Next
            ' Case Is <> String.Empty catches every non-empty name. The empty case is the
            ' not-found path.
            Select Case CCNameToView
                Case Is <> String.Empty
                    LabelCCName.Text = CCNameToView
                    LabelStatus.Text = "Status: " & CCStatus
                Case String.Empty
                    TextBoxCCNumber.Text = String.Empty
                    LabelCCName.Text = String.Empty
                    LabelEntirePeriod.Text = String.Empty
                    LabelStatus.Text = String.Empty
                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-US"
                            MessageBox.Show("This Cost Center doesn't exist!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case "de", "de-DE"
                            MessageBox.Show("Diese Kostenstelle existiert nicht!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case Else
                            MessageBox.Show("This Cost Center doesn't exist!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Select
                    TextBoxCCNumber.Focus()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Runs on every keystroke. Each change recalculates the picker bounds and queries the CC table
    ''' whenever the text is a known number. The entire-period label then shows the pickers' updated
    ''' text.
    ''' </summary>
    Private Sub TextBoxCCNumber_TextChanged(sender As Object, e As EventArgs) Handles TextBoxCCNumber.TextChanged
        SetDateTimePickerMinMaxDate()
        If RadioButtonEntire.Checked = True Then
            LabelEntirePeriod.Text = DateTimePickerFrom.Text & " - " & DateTimePickerTo.Text
        End If

    End Sub

    ''' <summary>
    ''' Recalculates the bounds before showing them. It clears month and year because the entire
    ''' option does not use them.
    ''' </summary>
    Private Sub RadioButtonEntire_Click(sender As Object, e As EventArgs) Handles RadioButtonEntire.Click
        SetDateTimePickerMinMaxDate()
        If RadioButtonEntire.Checked = True And Not TextBoxCCNumber.Text = String.Empty Then
            LabelEntirePeriod.Text = DateTimePickerFrom.Text & " - " & DateTimePickerTo.Text
        End If
        ComboBoxMonth.ResetText()
        ComboBoxYear.ResetText()

    End Sub

    Private Sub LabelStatus_Click(sender As Object, e As EventArgs) Handles LabelStatus.Click

    End Sub

    ''' <summary>
    ''' Choosing a year implies the month option.
    ''' </summary>
    Private Sub ComboBoxYear_Click(sender As Object, e As EventArgs) Handles ComboBoxYear.Click
        RadioButtonMonth.Checked = True
    End Sub

    ''' <summary>
    ''' Runs the same empty and unknown-number checks as the report path, then opens DialogSearch
    ''' modally. ShowCCEntries is true only while the dialog is open, because ShowDialog blocks
    ''' until it closes, and the other Show flags are cleared beforehand.
    ''' </summary>
    Private Sub ButtonDetails_Click(sender As Object, e As EventArgs) Handles ButtonDetails.Click
        CCNumberToView = TextBoxCCNumber.Text.ToString
        If TextBoxCCNumber.Text = String.Empty Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MessageBox.Show("Please select a Cost Center!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "de", "de-DE"
                    MessageBox.Show("Bitte wählen Sie eine Kostenstelle!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
                    MessageBox.Show("Please select a Cost Center!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select
            TextBoxCCNumber.Focus()
            Exit Sub
        End If
        Dim DataFound As Boolean = False
        For Each rowCC As DataRow In dsCostCenter.Tables("Table1").Rows
            Try
                If rowCC.Item(1).ToString = CCNumberToView Then
                    DataFound = True
                    Exit For
                End If
            Catch exx As Exception

            End Try
        Next
        If DataFound = False Then
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-US"
                    MessageBox.Show("Please select a valid Cost Center!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "de", "de-DE"
                    MessageBox.Show("Bitte wählen Sie eine gültige Kostenstelle!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
                    MessageBox.Show("Please select a valid Cost Center!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select
            ButtonCancelText.PerformClick()
            TextBoxCCNumber.Focus()
            Exit Sub
        End If
        CCNameToView = LabelCCName.Text

        Try
            ' Disposing the default instance makes the ShowDialog below create a fresh
            ' DialogSearch.
            DialogSearch.Dispose()
        Catch ex As Exception

        End Try
        Try
            FORM_MAIN.ShowOpenReceivableItems = False
            FORM_MAIN.ShowOpenPayableItems = False
            FORM_MAIN.ShowOtherOpenItems = False
            FORM_MAIN.ShowReversedEntries = False
            FORM_MAIN.ShowCCEntries = True
            DialogSearch.ShowDialog()
            FORM_MAIN.ShowCCEntries = False
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Hovering over Details runs RadioButtonEntire's Click handler, which resets the bounds and
    ''' clears month and year. It also locks the other two options until the pointer leaves.
    ''' </summary>
    Private Sub ButtonDetails_MouseEnter(sender As Object, e As EventArgs) Handles ButtonDetails.MouseEnter
        RadioButtonEntire.PerformClick()
        RadioButtonMonth.Enabled = False
        RadioButtonPeriod.Enabled = False
    End Sub

    Private Sub ButtonDetails_MouseLeave(sender As Object, e As EventArgs) Handles ButtonDetails.MouseLeave
        RadioButtonMonth.Enabled = True
        RadioButtonPeriod.Enabled = True
    End Sub

End Class
