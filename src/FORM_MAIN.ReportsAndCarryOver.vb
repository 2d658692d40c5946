' These FORM_MAIN handlers open the report, journal, search, transaction and year-end dialogs,
' start the external asset program, and rebuild a table of closing balances.
' CreateAccountBalancesTable and the carry-over handlers share OleDbConnection1 and OleDbCommand1:
' each step sets CommandText and then executes it, and each method opens the connection only when
' it is closed. Most dialog handlers dispose the form's default instance and then call ShowDialog,
' so a fresh form is built each time. Both year-end handlers first require ChartAccountsIsOK to
' pass and ToolStripStatusLabelChart to be hidden, then fill DialogCloseOpenBooks and show either
' its open button or its update button.
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.IO

Partial Public Class FORM_MAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds AccountBalances as a copy of the level-3 chart accounts plus an AccountBalance
    ''' column, filled with each account's last Balance value. The connection string comes from
    ''' strConnPW, and the connection is closed again at the end.
    ''' </summary>
    Public Sub CreateAccountBalancesTable()

        Dim amountofentries As Integer
        Dim endAccountBalance As Decimal
        Dim newamount As String
        Dim ChartDataIDMax As Integer
        Dim ChartDataIDMin As Integer
        Dim strCountEntries As String
        Dim RowCount As Integer
        Dim ComputerUserName As String

        'NOTE: THE NEW TABLE HAS A NEW COLUMN "AccountBalance" !!!!
        ComputerUserName = ComputerUser()

        ' Each loop pass sets this again, either from the query or to 0 on failure, so no value
        ' carries over from one account to the next.
        endAccountBalance = 0.0

        Dim strCreatePWDB As String = Module1_DBInfo.strConnPW()

        'Connection-Information  für Open-File-Dialog to open Access-Dtbase
        OleDbConnection1.ConnectionString = strCreatePWDB

        ' Opening an OleDbConnection that is already open throws, so Open is called only when the
        ' state is Closed.
        If OleDbConnection1.State = ConnectionState.Closed Then
            OleDbConnection1.Open()
        End If

        ' SELECT INTO below fails if the target table exists, so any earlier copy is dropped
        ' first. When there is nothing to drop, the exception is ignored.
        Try 'Drop any already (wrongly) created table AccountBalances
            Dim dropAccountBalancesTable = "DROP TABLE AccountBalances"
            OleDbCommand1.CommandText = dropAccountBalancesTable
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            'If no wrongly created table, will catch error
            'Error is not shown, because no errormessage appears
        End Try


        ' SELECT INTO copies both the columns and the rows of the level-3 accounts, compared as
        ' the text '3'. ALTER sits in the same Try, so if the copy fails the column is not added.
        Try 'Create empty AccountBalances table from Chart Coll.Accounts, add new row "AccountBalance" and data type 
            Dim strSqlNewTable = "SELECT * INTO AccountBalances FROM TableChartAccounts WHERE AccountLevel = '3'"
            OleDbCommand1.CommandText = strSqlNewTable
            OleDbCommand1.ExecuteNonQuery()

            Dim addColumnToAccountBalances = "ALTER TABLE AccountBalances ADD COLUMN AccountBalance DOUBLE"
            OleDbCommand1.CommandText = addColumnToAccountBalances
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            'If the wrongly created table is already correctly created this will catch an error
            'Error is not shown, because no errormessage appears

        End Try

        ' MIN and MAX give the loop bounds, not a row count. On an empty table both return DBNull,
        ' the Integer assignment throws, and both stay 0, so the loop runs once for ID 0.
        Try 'Get count of rows from new created AccountBalances table
            strCountEntries = "SELECT MIN(ChartDataID) FROM AccountBalances"
            OleDbCommand1.CommandText = strCountEntries
            ChartDataIDMin = OleDbCommand1.ExecuteScalar()

            strCountEntries = "SELECT MAX(ChartDataID) FROM AccountBalances"
            OleDbCommand1.CommandText = strCountEntries
            ChartDataIDMax = OleDbCommand1.ExecuteScalar()
        Catch ex As Exception
            'If there is no database table
        End Try

        ' Any exception that escapes the inner Try ends the loop silently, and rows not yet
        ' reached keep the null AccountBalance that the new column starts with.
        Try

            Dim Trans_SubLedgerAccountName As String
            Dim strFindAccountNumber As String
            Dim strGetAutoIdLastEntry As String
            Dim strUpdateAccBalanceInAccBalTable As String
            Dim strGetColumnNameFirstRow As String

            ' IDs are walked one by one, so gaps are visited too. With IDs 5 and 7, ID 6 finds no
            ' AccountNumber, gets Nothing, the Replace in the inner Try throws, the balance
            ' becomes 0, and the UPDATE matches no row.
            For RowCount = ChartDataIDMin To ChartDataIDMax
                'Get specific field name from AccountBalances Table depending on ChartDataID
                strFindAccountNumber = "SELECT AccountNumber FROM AccountBalances WHERE ChartDataID = " & RowCount
                OleDbCommand1.CommandText = strFindAccountNumber
                Trans_SubLedgerAccountName = OleDbCommand1.ExecuteScalar() ' specific AccountNumber is in variable

                Try
                    'Get the highest (last) AutoID (row number of database), put it into the available account number table (e.g. "310000")
                    'This gives us the total number of entries in a table
                    strGetColumnNameFirstRow = "SELECT MAX(AutoID) FROM [AC" & Trans_SubLedgerAccountName.Replace("]", "") & "]"
                    OleDbCommand1.CommandText = strGetColumnNameFirstRow
                    ' The row with the highest AutoID is taken as the latest entry, and its
                    ' Balance becomes the account's end balance.
                    amountofentries = OleDbCommand1.ExecuteScalar()

                    'get data from last entry in table
                    strGetAutoIdLastEntry = "SELECT Balance FROM [AC" & Trans_SubLedgerAccountName.Replace("]", "") & "] WHERE AutoID = " & amountofentries
                    OleDbCommand1.CommandText = strGetAutoIdLastEntry
                    endAccountBalance = OleDbCommand1.ExecuteScalar()
                    ' = endAccountBalance that is take to be entered into AccountBalance in table AccountBalances

                Catch ex As Exception
                    ' A missing account table, an empty table (MAX returns DBNull) or a missing
                    ' Balance all end here and write 0 for the account.
                    endAccountBalance = 0
                End Try

                ' The text is joined unquoted into the UPDATE below, so it has to be a numeric
                ' literal the database accepts as a DOUBLE.
                newamount = FormTransactions.getBetragStr(endAccountBalance) 'Format endAccountBalance as a String with Decimals DOUBLE
                strUpdateAccBalanceInAccBalTable = "UPDATE AccountBalances SET AccountBalance = " & newamount & " WHERE ChartDataID = " & RowCount
                OleDbCommand1.CommandText = strUpdateAccBalanceInAccBalTable
                OleDbCommand1.ExecuteNonQuery()
            Next

        Catch ex As Exception
        End Try

        ' Not in a Finally block, so an exception before this point (for example from Open) leaves
        ' the connection open.
        OleDbConnection1.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds the status-bar date and time on each tick. The English branches use
    ''' DayOfWeek.ToString, which always gives the English day name. The German branch formats with
    ''' "dddd", which follows the current thread culture, so the name is German only when that
    ''' culture is German.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        'Set Currrent Time in Statusbar
        Dim thetoday As Date = Today()
        ' Every Case branch below overwrites this value.
        Dim theday As String = String.Format("{0:dddd}", thetoday)

        ' Only "en"/"en-US" and "de"/"de-DE" are matched exactly; any other code, such as "en-GB",
        ' falls to the English layout.
        Select Case CurrentLanguage

            Case "en", "en-US"
                theday = thetoday.DayOfWeek.ToString
                LabelDateTime.Text = theday & ", " & Date.Today.ToString("d", New System.Globalization.CultureInfo("en-US")) & vbLf & "Time:  " & My.Computer.Clock.LocalTime.ToShortTimeString
            Case "de", "de-DE"
                theday = String.Format("{0:dddd}", thetoday)
                LabelDateTime.Text = theday & ", " & Date.Today.ToString("d", New System.Globalization.CultureInfo("de-DE")) & vbLf & "Zeit:  " & My.Computer.Clock.LocalTime.ToShortTimeString
            Case Else
                theday = thetoday.DayOfWeek.ToString
                LabelDateTime.Text = theday & ", " & Date.Today.ToString("d", New System.Globalization.CultureInfo("en-US")) & vbLf & "Time:  " & My.Computer.Clock.LocalTime.ToShortTimeString
        End Select

    End Sub

    ''' <summary>
    ''' Disposing the default instance first makes the next ShowDialog build a new journal form.
    ''' PleaseWait(False) is not called on any path in this handler.
    ''' </summary>
    Private Sub ToolStripButtonJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonJournal.Click

        PleaseWait(True)

        Try
            FormJournal.Dispose()
        Catch ex As Exception
        End Try

        Try
            FormJournal.ShowDialog()
        Catch ex As ArgumentOutOfRangeException
            ' Only this exception type disposes the other form, FormRDLJournal; any other
            ' exception is ignored.
            FormRDLJournal.Dispose() 'Dialog has been changed an reopenen automatically, so the old one may be deleted
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Same dispose-then-show pattern. Only the error path clears the wait indicator before the
    ''' message is shown.
    ''' </summary>
    Private Sub ToolStripButtonBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonBalance.Click

        PleaseWait(True)

        Try
            FormRDLBalanceSheet.Dispose()
        Catch ex As Exception
        End Try

        Try
            FormRDLBalanceSheet.ShowDialog()
        Catch ex As Exception
            PleaseWait(False)
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as the balance sheet: a fresh instance each time, and the wait indicator is
    ''' cleared only on error.
    ''' </summary>
    Private Sub ToolStripButtonIncome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonIncome.Click

        PleaseWait(True)

        Try
            FormRDLIncomeStatement.Dispose()
        Catch ex As Exception
        End Try

        Try
            FormRDLIncomeStatement.ShowDialog()
        Catch ex As Exception
            PleaseWait(False)
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Show is modeless, so the help window stays open beside the main form.
    ''' </summary>
    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
        DialogRDLDesignerHelp.Show()
    End Sub

    ''' <summary>
    ''' The Refresh calls repaint the tool strip and status labels at once, before the wait
    ''' indicator and the modal dialog block the form.
    ''' </summary>
    Private Sub SumsAndBalancesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SumsAndBalancesToolStripMenuItem.Click

        ToolStrip1.Refresh()
        LabelCurrentClient.Refresh()
        LabelAccSystem.Refresh()
        LabelPeriod.Refresh()
        LabelDateTime.Refresh()

        PleaseWait(True)

        Try
            FormRDLAccountSums.Dispose()
        Catch ex As Exception

        End Try

        Try
            FormRDLAccountSums.ShowDialog()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Kill is wrapped because it throws when ProcessAssetServer is not running or has never been
    ''' started.
    ''' </summary>
    Private Sub ToolStripButtonAssets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAssets.Click


        Dim FAUseConfigSettingsPath As Boolean = True

        Try
            ProcessAssetServer.Kill()
        Catch ex As Exception
        End Try

        Try
            ' Any failure from here on, in reading the setting, building the path or starting the
            ' process, is reported as "not installed".
            FAUseConfigSettingsPath = My.Settings.FAUseConfigSettingsPath

            If FAUseConfigSettingsPath = False Then
                Dim stringtrim As String
                ' Replace removes every occurrence of "AccountServer". A startup path of
                ' X:\Apps\AccountServer becomes X:\Apps\, so the program is looked for at
                ' X:\Apps\AssetServer\AssetServer.exe.
                stringtrim = Application.StartupPath.Replace("AccountServer", "")
                ProcessAssetServer.StartInfo.WorkingDirectory = stringtrim & "AssetServer\"
                ProcessAssetServer.StartInfo.FileName = stringtrim & "AssetServer\" & "AssetServer" & ".exe"
            ElseIf FAUseConfigSettingsPath = True Then
                ' On this branch only FileName is set, and WorkingDirectory keeps whatever value
                ' it had before.
                ProcessAssetServer.StartInfo.FileName = My.Settings.AssetServerProgramPath.ToString
            End If

            ProcessAssetServer.Start()

        Catch ex As Exception
            ' This Select matches "en-EN", not "en-US", but "en-US" still reaches Case Else, which
            ' shows the same English text.
            Select Case CurrentLanguage
                Case "en", "en-EN"
                    MessageBox.Show("AssetServer has not been installed!", "AssetServer - Fixed Assets Management", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "de", "de-DE"
                    MessageBox.Show("Das Modul AssetServer ist nicht installiert!", "AssetServer - Anlagenbuchhaltung", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
                    MessageBox.Show("AssetServer has not been installed!", "AssetServer - Fixed Assets Management", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select
        End Try

    End Sub

    Private Sub ToolStripButtonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSearch.Click

        Try
            ' Disposing here makes ShowDialog below create a new search dialog.
            DialogSearch.Dispose() 'Make sure, it is closed if object (globally) existed
        Catch ex As Exception
        End Try

        'Setting boolean values to false
        ShowOpenPayableItems = False
        ' These five flags are cleared so that none of these options carries over from a previous
        ' search into the new dialog.
        ShowOpenReceivableItems = False
        ShowOtherOpenItems = False
        ShowReversedEntries = False
        ShowCCEntries = False

        Try
            DialogSearch.ShowDialog()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Opens the year-end dialog in "open new year" mode, but only when both chart checks pass. The
    ''' dialog is prefilled with the data directory and a proposed system name.
    ''' </summary>
    Private Sub CarryOverToNextAccountingPeriodToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CarryOverToNextAccountingPeriodToolStripMenuItem.Click

        ToolStrip1.Refresh()

        Try
            DialogCloseOpenBooks.Dispose()
        Catch ex As Exception
        End Try

        'Run this procedure only if the chart is ok
        If Not ChartAccountsIsOK() Then

            Select Case CurrentLanguage
                Case "en", "en-EN"
                    MsgBox("The chart of accounts is not complete!" & ControlChars.Lf & "The automatic year-end procedure cannot be run.", vbExclamation)
                Case "de", "de-DE"
                    MsgBox("Der Kontenplan ist nicht vollständig!" & ControlChars.Lf & "Der automatische Jahresabschluss kann nicht durchgeführt werden.", vbExclamation)
                Case Else
                    MsgBox("The chart of accounts is not complete!" & ControlChars.Lf & "The automatic year-end procedure cannot be run.", vbExclamation)
            End Select
            ' Without a complete chart, the dialog is never configured or shown.
            Exit Sub

        End If

        'Run this procedure only if Chart of Accounts is correct
        'If Chart is not OK the Statuslabel in FORM_MAIN will be Visible = True
        If ToolStripStatusLabelChart.Visible Then

            Select Case CurrentLanguage
                Case "en", "en-EN"
                    MsgBox("There is an error in the chart of accounts!" & ControlChars.Lf & "Please correct the chart before running the year-end procedure.", vbExclamation)
                Case "de", "de-DE"
                    MsgBox("Der Kontenplan ist fehlerhaft!" & ControlChars.Lf & "Bitte korrigieren Sie den Kontenplan bevor der automatische Jahresabschluss durchgeführt wird.", vbExclamation)
                Case Else
                    MsgBox("There is an error in the chart of accounts!" & ControlChars.Lf & "Please correct the chart before running the year-end procedure.", vbExclamation)
            End Select
            Exit Sub

        End If

        ' The dialog was just disposed, so these settings apply to a new default instance.
        DialogCloseOpenBooks.LabelSystemName.Text = ""
        DialogCloseOpenBooks.TextBoxDataDirectory.Text = My.Settings.SelectedDBPath
        DialogCloseOpenBooks.TextBoxSystemName.Focus()
        ' The current database's file name is offered with a trailing " ?", for example Books.mdb
        ' becomes "Books ?", and the field stays editable.
        DialogCloseOpenBooks.TextBoxSystemName.Text = Path.GetFileNameWithoutExtension(My.Settings.DBPathAndName) & " ?"
        DialogCloseOpenBooks.TextBoxSystemName.Enabled = True
        DialogCloseOpenBooks.DateTimePickerFrom.Enabled = True
        DialogCloseOpenBooks.DateTimePickerTo.Enabled = True
        ' Which of the two buttons is visible decides whether the dialog opens a new year or
        ' updates an existing one.
        DialogCloseOpenBooks.ButtonUpdateNewYear.Visible = False
        DialogCloseOpenBooks.ButtonOpenNewYear.Visible = True
        DialogCloseOpenBooks.ShowDialog()

    End Sub

    ''' <summary>
    ''' Returns True only when the chart has at least one row of each account type 1, 2, 3, 70 and
    ''' 80. An empty chart returns False.
    ''' </summary>
    Private Function ChartAccountsIsOK() As Boolean

        Dim str As String
        Dim AccType As Integer
        Dim HasType1 As Boolean
        Dim HasType2 As Boolean
        Dim HasType3 As Boolean
        Dim HasType70 As Boolean
        Dim HasType80 As Boolean

        Try
            If Me.OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            ' The Finally block closes the connection whether or not loading succeeds. A failed
            ' load only shows the message, and the check below still reads dsChart1.
            LoadModuleDataSetChart1()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            OleDbConnection1.Close()
        End Try


        AccType = 0
        HasType1 = False
        HasType2 = False
        HasType3 = False
        HasType70 = False
        HasType80 = False

        For Each dr As DataRow In dsChart1.Tables("Table1").Rows
            ' The account type is read by position, as the tenth column (index 9) of Table1.
            str = dr(9).ToString
            ' A blank or non-numeric type makes CInt throw here; such a chart is not complete.
            Try
                AccType = CInt(str)
            Catch ex As Exception
                Return False
            End Try

            If AccType = 1 Then
                HasType1 = True
            End If

            If AccType = 2 Then
                HasType2 = True
            End If

            If AccType = 3 Then
                HasType3 = True
            End If

            If AccType = 70 Then
                HasType70 = True
            End If

            If AccType = 80 Then
                HasType80 = True
            End If
        Next

        ' Each flag is set once the type is seen and never cleared, so duplicates of a type change
        ' nothing.
        If (HasType1 = True And HasType2 = True And HasType3 = True And HasType70 = True And HasType80 = True) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Opens the year-end dialog in "update" mode. It runs the same chart checks, then fills the
    ''' name and dates from SystemInfo row 1 and locks each field that was read successfully.
    ''' </summary>
    Private Sub RefreshAccountBalancesInNextPeriodToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshAccountBalancesInNextPeriodToolStripMenuItem.Click

        ToolStrip1.Refresh()

        Try
            DialogCloseOpenBooks.Dispose()
        Catch ex As Exception
        End Try

        'Run this procedure only if the chart is ok
        If Not ChartAccountsIsOK() Then

            Select Case CurrentLanguage
                Case "en", "en-EN"
                    MsgBox("The chart of accounts is not complete!" & ControlChars.Lf & "The automatic update procedure cannot be run.", vbExclamation)
                Case "de", "de-DE"
                    MsgBox("Der Kontenplan ist nicht vollständig!" & ControlChars.Lf & "Die automatische Aktualisierung kann nicht durchgeführt werden.", vbExclamation)
                Case Else
                    MsgBox("The chart of accounts is not complete!" & ControlChars.Lf & "The automatic update procedure cannot be run.", vbExclamation)
            End Select
            Exit Sub
        End If

        'Run this procedure only if Chart of Accounts is correct
        'If Chart is not OK the Statuslabel in FORM_MAIN will be Visible = True
        If ToolStripStatusLabelChart.Visible Then

            Select Case CurrentLanguage
                Case "en", "en-EN"
                    MsgBox("There is an error in the chart of accounts!" & ControlChars.Lf & "Please correct the chart before running the update procedure.", vbExclamation)
                Case "de", "de-DE"
                    MsgBox("Der Kontenplan ist fehlerhaft!" & ControlChars.Lf & "Bitte korrigieren Sie den Kontenplan bevor die automatische Aktualisierung durchgeführt wird.", vbExclamation)
                Case Else
                    MsgBox("There is an error in the chart of accounts!" & ControlChars.Lf & "Please correct the chart before running the update procedure.", vbExclamation)
            End Select
            Exit Sub

        End If

        Dim strSql As String
        Dim NextSystemName As String
        Dim NextPeriodStartDate As Date
        Dim NextPeriodEndDate As Date
        Dim ErrMsg As String       'Used to show a message depending on language

        NextSystemName = ""

        ' The icon and the title set below mark the update mode of the shared dialog.
        DialogCloseOpenBooks.Icon = My.Resources.SychronizeListHS1
        DialogCloseOpenBooks.TextBoxDataDirectory.Text = My.Settings.SelectedDBPath
        DialogCloseOpenBooks.TextBoxSystemName.Focus()

        'Connection-Information  für Open-File-Dialog to open Access-Dtbase
        OleDbConnection1.ConnectionString = Module1_DBInfo.strConnPW()
        ' Opened here because ChartAccountsIsOK closed the connection in its Finally block.
        If OleDbConnection1.State = ConnectionState.Closed Then
            OleDbConnection1.Open()
        End If

        Try
            strSql = "SELECT NextSystemName FROM SystemInfo WHERE ID = 1"
            OleDbCommand1.CommandText = strSql
            ' If row 1 is absent, ExecuteScalar returns Nothing, nothing throws, and the field is
            ' locked with an empty name. A DBNull value fails the String conversion and goes to
            ' the Catch.
            NextSystemName = OleDbCommand1.ExecuteScalar()
            DialogCloseOpenBooks.TextBoxSystemName.Enabled = False

        Catch ex As Exception
            ' The connection is closed here because Exit Sub below skips the Close further down.
            OleDbConnection1.Close()
            NextSystemName = ""
            DialogCloseOpenBooks.TextBoxSystemName.Enabled = True

            Select Case CurrentLanguage
                Case "en", "en-US"
                    ErrMsg = "No subsequent accounting system (financial year) to update found!"
                Case "de", "de-DE"
                    ErrMsg = "Kein nachfolgendes Rechnungssystem (Geschäftsjahr) zum automatischen Aktualisieren gefunden!"
                Case Else
                    ErrMsg = "No subsequent accounting system (financial year) to update found!"
            End Select

            MsgBox(ErrMsg, vbExclamation)

            Exit Sub
        End Try

        Try
            strSql = "SELECT NextPeriodStartDate FROM SystemInfo WHERE ID = 1"
            OleDbCommand1.CommandText = strSql
            ' When this read fails, the start date falls back to today and the picker is left
            ' editable.
            NextPeriodStartDate = OleDbCommand1.ExecuteScalar()
            DialogCloseOpenBooks.DateTimePickerFrom.Enabled = False
        Catch ex As Exception
            NextPeriodStartDate = Today
            DialogCloseOpenBooks.DateTimePickerFrom.Enabled = True
        End Try

        Try
            strSql = "SELECT NextPeriodEndDate FROM SystemInfo WHERE ID = 1"
            OleDbCommand1.CommandText = strSql
            ' The end date follows the same rule: today and editable on failure, locked when read.
            NextPeriodEndDate = OleDbCommand1.ExecuteScalar()
            DialogCloseOpenBooks.DateTimePickerTo.Enabled = False
        Catch ex As Exception
            NextPeriodEndDate = Today
            DialogCloseOpenBooks.DateTimePickerTo.Enabled = True
        End Try

        OleDbConnection1.Close()

        DialogCloseOpenBooks.TextBoxSystemName.Text = NextSystemName
        DialogCloseOpenBooks.DateTimePickerFrom.Value = NextPeriodStartDate
        DialogCloseOpenBooks.DateTimePickerTo.Value = NextPeriodEndDate
        DialogCloseOpenBooks.ButtonOpenNewYear.Visible = False
        DialogCloseOpenBooks.ButtonUpdateNewYear.Visible = True

        ' The title is matched against "en-US"; "en-EN" falls to Case Else, which gives the same
        ' English text.
        Select Case CurrentLanguage
            Case "en", "en-US"
                DialogCloseOpenBooks.Text = "Update..."
            Case "de", "de-DE"
                DialogCloseOpenBooks.Text = "Aktualisieren..."
            Case Else
                DialogCloseOpenBooks.Text = "Update..."
        End Select

        DialogCloseOpenBooks.ShowDialog()

    End Sub

    ''' <summary>
    ''' A new transaction form is built on each click. Errors from the dialog are ignored.
    ''' </summary>
    Private Sub ToolStripButtonTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTrans.Click

        PleaseWait(True)

        Try
            FormTransactions.Dispose()
        Catch ex As Exception
        End Try

        Try
            FormTransactions.ShowDialog()
        Catch ex As Exception
        End Try


    End Sub


    ''' <summary>
    ''' Each change of the system label reloads the period dates. A blank label also clears the
    ''' window title and the client label, and NoValidSystem is called.
    ''' </summary>
    Private Sub LabelAccSystem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAccSystem.TextChanged

        GetPeriodStartEndDate()

        If LabelAccSystem.Text = "" Then
            Me.Text = ""
            LabelCurrentClient.Text = ""
            NoValidSystem()
        End If

    End Sub

End Class
