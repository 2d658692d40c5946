' Carries the open accounting year's state into the already-registered next-year database before
' that year's opening balances are rebuilt. The button handler checks the inputs, the database
' lock files and the profit and loss balance, then calls AllowUpdate to compare the level-3
' accounts of both charts. After that it points the settings and the shared connection string at
' the new-year file, reopens the selection dialog, and runs the cost-center and balance steps in
' order. CreateAddedCostCenters copies cost centers missing in the new year, each with its own CC
' table. AllowUpdate adds at most one missing AC table per run through
' CreateExtraAccountInNextYear.
Imports System.Data.OleDb

Partial Public Class DialogCloseOpenBooks
    Inherits System.Windows.Forms.Form

#Region " Old Year Loosing Balances "

    ''' <summary>
    ''' Each early exit below resets the wait indicator and cursor before returning, so the UI never
    ''' stays busy. Once AllowUpdate and the P&amp;L prompt pass, the handler switches the active
    ''' database and runs the copy steps even after Close.
    ''' </summary>
    Private Sub ButtonUpdateNewYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdateNewYear.Click

        FORM_MAIN.PleaseWait(True)
        Cursor = Cursors.WaitCursor
        ' The balance is read before the texts are built because Msg07 and Msg08 embed it with
        ' format N2. A positive value is reported as a credit balance (profit), a negative one as
        ' a debit balance (loss).
        dblPLAccBalance = GetPLAccountBalance()
        '===============================================================================================================
        Dim Msg01 As String = String.Empty
        Dim Msg02 As String = String.Empty
        Dim Msg03 As String = String.Empty
        Dim Msg04 As String = String.Empty
        Dim Msg05 As String = String.Empty
        Dim Msg06 As String = String.Empty

        Dim Msg07 As String = String.Empty
        Dim Msg08 As String = String.Empty
        Dim Msg09 As String = String.Empty
        Dim Msg10 As String = String.Empty
        ' The English branch also accepts "en-US". The fallback branch uses the German texts for
        ' Msg01 to Msg06 and the English texts for Msg07 to Msg10.
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN", "en-US"
                Msg01 = "Please enter a system name!"
                Msg02 = "Please select Database Server Directory Path!"
                Msg03 = "This system is not available to update!"
                Msg04 = "System not found"
                Msg05 = "This Accounting System is currently in use by another user." & vbLf & _
                        "Update procedure not possible at the moment!"
                Msg06 = "The Accounting System to update is currently in use by another user." & vbLf & _
                        "Update procedure not possible at the moment!"

                Msg07 = "The Profit+Loss-Account has a credit balance of " & Format(dblPLAccBalance, "N2") & " (Profit)," & vbLf & _
                             "that has not yet been added to Equity." & vbLf & vbLf & _
                        "Anyway, update the new financial year balances now and enter the YearEnd-Closing-Entry later?"

                Msg08 = "The Profit+Loss-Account has a debit balance of " & Format(dblPLAccBalance, "N2") & " (Loss)," & vbLf & _
                             "that has not yet been booked to Equity." & vbLf & vbLf & _
                        "Anyway, update the new financial year balances now and enter the YearEnd-Closing-Entry later?"

                Msg09 = "Profit+Loss-Account not balanced!"

                Msg10 = "INFORMATION:  You can enter the YearEnd-Closing-Entry later. The annual income " & _
                        "on the Profit+Loss-Account must be added to Equity. Afterwards the opening balances of " & _
                        "the new financial year must be updated again. As long as the Profit+Loss-Account is " & _
                        "not balanced at the end of the year, the balance is brought forward to the Profit+Loss-Account in the new year."

            Case "de", "de-DE"
                Msg01 = "Bitte geben Sie einen Systemnamen ein!"
                Msg02 = "Bitte geben Sie den Verzeichnispfad zum Datenbankserver an!"
                Msg03 = "Dieses Rechnungssystem kann nicht aktualisiert werden!"
                Msg04 = "Rechnungssystem nicht gefunden"
                Msg05 = "Dieses Rechnungssystem wird derzeit auch von einem anderen 'User' benützt." & vbLf & _
                        "Aktualisierung momentan nicht möglich!"
                Msg06 = "Das zu aktualisierende Rechnungssystem wird derzeit auch von einem anderen 'User' benützt." & vbLf & _
                        "Aktualisierung momentan nicht möglich!"

                Msg07 = "Das GuV-Konto ergibt einen Habensaldo von " & Format(dblPLAccBalance, "N2") & " (Gewinn)," & vbLf & _
                             "der noch nicht auf das Eigenkapital umgebucht wurde." & vbLf & vbLf & _
                        "Möchten Sie die Eröffnungssalden im neuen Rechnungssystem jetzt dennoch aktualisieren und " & _
                        "die Jahresabschlussbuchung später durchführen?"

                Msg08 = "Das GuV-Konto ergibt einen Sollsaldo von " & Format(dblPLAccBalance, "N2") & " (Verlust)," & vbLf & _
                             "der noch nicht auf das Eigenkapital umgebucht wurde." & vbLf & vbLf & _
                        "Möchten Sie die Eröffnungssalden im neuen Rechnungssystem jetzt dennoch aktualisieren und " & _
                        "die Jahresabschlussbuchung später durchführen?"

                Msg09 = "GuV-Konto noch nicht abgeschlossen!"

                Msg10 = "INFORMATION:  Sie können die Jahresabschlussbuchung später nachholen. Das Jahresergebnis " & _
                        "muss dazu vom GuV-Konto auf das entsprechende Eigenkapitalkonto umgebucht werden. " & _
                        "Anschließend müssen die Eröffnungssalden im neuen Geschäftsjahr nochmals aktualisiert werden." & vbLf & _
                        vbLf & _
                        "Solange das GuV-Konto am Jahresende nicht ausgeglichen ist, wird der Saldo auf das " & _
                        "GuV-Konto im neuen Jahr übertragen."

            Case Else
                Msg01 = "Bitte geben Sie einen Systemnamen ein!"
                Msg02 = "Bitte geben Sie den Verzeichnispfad zum Datenbankserver an!"
                Msg03 = "Dieses Rechnungssystem kann nicht aktualisiert werden!"
                Msg04 = "Rechnungssystem nicht gefunden"
                Msg05 = "Dieses Rechnungssystem wird derzeit auch von einem anderen 'User' benützt." & vbLf & _
                        "Aktualisierung momentan nicht möglich!"
                Msg06 = "Das zu aktualisierende Rechnungssystem wird derzeit auch von einem anderen 'User' benützt." & vbLf & _
                        "Aktualisierung momentan nicht möglich!"

                Msg07 = "The Profit+Loss-Account has a credit balance of " & Format(dblPLAccBalance, "N2") & " (Profit)," & vbLf & _
                             "that has not yet been added to Equity." & vbLf & vbLf & _
                        "Anyway, update the new financial year balances now and enter the YearEnd-Closing-Entry later?"

                Msg08 = "The Profit+Loss-Account has a debit balance of " & Format(dblPLAccBalance, "N2") & " (Loss)," & vbLf & _
                             "that has not yet been booked to Equity." & vbLf & vbLf & _
                        "Anyway, update the new financial year balances now and enter the YearEnd-Closing-Entry later?"

                Msg09 = "Profit+Loss-Account not balanced!"

                Msg10 = "INFORMATION:  You can enter the YearEnd-Closing-Entry later. The annual income " & _
                        "on the Profit+Loss-Account must be added to Equity. Afterwards the opening balances of " & _
                        "the new financial year must be updated again. As long as the Profit+Loss-Account is " & _
                        "not balanced at the end of the year, the balance is brought forward to the Profit+Loss-Account in the new year."
        End Select
        '===============================================================================================================

        TextBoxSystemNameValidating()

        'Check required input fields
        If TextBoxSystemName.Text = String.Empty Then
            MsgBox(Msg01, MsgBoxStyle.Information)
            TextBoxSystemName.Focus()
            FORM_MAIN.PleaseWait(False)
            Cursor = Cursors.Default
            Return
        End If

        If TextBoxDataDirectory.Text = String.Empty Then
            MsgBox(Msg02, MsgBoxStyle.Information)
            FORM_MAIN.PleaseWait(False)
            Cursor = Cursors.Default
            Return
        End If

        'Check whether the new year is already existing
        'Has to be like this, because otherwise the update procedure could be
        'carried out several times. This would alter the content of the futural next year!
        'Please note that this is not necessary on creating the new year
        'because the already copyed system has to be registered in AccountPro3000.mdb!
        If Not SystemAlreadyExists() Then
            MessageBox.Show(Msg03, Msg04, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            FORM_MAIN.PleaseWait(False)
            Cursor = Cursors.Default
            Return
        End If

        'Check whether the current Accounting System is currently in use by another user!
        Dim packageDB As String = My.Settings.SelectedDBPath & "\" & Trim(FORM_MAIN.LabelAccSystem.Text.ToString) & ".ldb"

        ' Jet keeps a .ldb lock file next to an open .mdb, so DatabaseInUse is given that file's
        ' path. It checks the system named on the main form here and the target system named in
        ' the text box below; either lock stops the update.
        If DatabaseInUse(packageDB) Then
            MsgBox(Msg05, MsgBoxStyle.Exclamation)
            FORM_MAIN.PleaseWait(False)
            Cursor = Cursors.Default
            Return
        End If

        'Check whether the Accounting System to update is currently in use by another user!
        Dim packageDBNY As String = My.Settings.SelectedDBPath & "\" & Trim(TextBoxSystemName.Text.ToString) & ".ldb"

        If DatabaseInUse(packageDBNY) Then
            MsgBox(Msg06, MsgBoxStyle.Exclamation)
            FORM_MAIN.PleaseWait(False)
            Cursor = Cursors.Default
            Return
        End If

        '==================================================================================================
        Select Case FORM_MAIN.CurrentLanguage
            ' BALANCEFORWARD has to be set before AllowUpdate runs, because
            ' CreateExtraAccountInNextYear writes it as the description of the opening-balance
            ' row. "en-US" falls through to Case Else, which gives the same English text.
            Case "en", "en-EN"
                BALANCEFORWARD = "Opening Balance"
            Case "de", "de-DE"
                BALANCEFORWARD = "EBK Saldovortrag"
            Case Else
                BALANCEFORWARD = "Opening Balance"
        End Select

        '===================================================================
        If Not AllowUpdate() Then
            ' AllowUpdate has already shown its own message, or the connection error, so only the
            ' UI is reset here.
            FORM_MAIN.PleaseWait(False)
            Cursor = Cursors.Default
            Return
        End If

        ' For example, a balance of 1250.5 shows Msg07 reading "credit balance of 1,250.50
        ' (Profit)" (the digit grouping follows the current culture), and -300 shows Msg08.
        ' Exactly 0 runs on with no prompt.
        Select Case dblPLAccBalance
            'GuV-Konto mit Habensaldo
            Case Is > 0
                ' Yes shows the information text and then continues with the update. No returns
                ' and leaves this dialog open for another choice. Cancel closes the dialog and
                ' returns.
                Select Case MessageBox.Show(Msg07, Msg09, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case System.Windows.Forms.DialogResult.Yes
                        'Proceed
                        MessageBox.Show(Msg10, Msg09, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Case System.Windows.Forms.DialogResult.No
                        'Go back to select year dialog
                        FORM_MAIN.PleaseWait(False)
                        Cursor = Cursors.Default
                        Return

                    Case System.Windows.Forms.DialogResult.Cancel
                        'Abort year update
                        Close()
                        FORM_MAIN.PleaseWait(False)
                        Cursor = Cursors.Default
                        Return
                End Select

                'GuV-Konto mit Sollsaldo
            Case Is < 0
                Select Case MessageBox.Show(Msg08, Msg09, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case System.Windows.Forms.DialogResult.Yes
                        'Proceed
                        MessageBox.Show(Msg10, Msg09, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Case System.Windows.Forms.DialogResult.No
                        'Go back to year select dialog
                        FORM_MAIN.PleaseWait(False)
                        Cursor = Cursors.Default
                        Return

                    Case System.Windows.Forms.DialogResult.Cancel
                        'Abort year update
                        Close()
                        FORM_MAIN.PleaseWait(False)
                        Cursor = Cursors.Default
                        Return
                End Select

            ' A balance of exactly zero means the year-end entry is already booked, so the update
            ' proceeds directly.
            Case Is = 0
                'No warning required! 
        End Select

        'Create connection object to the selected database
        Try
            '============================================
            'Create DB-connection to current year
            strConnOldYear = strConnPW
            ' The old-year connection string is copied from strConnPW here, before strConnPW is
            ' reassigned below. From then on the two connections point at different databases.
            OleDbConnectionOldYear.ConnectionString = strConnOldYear

            'Set Active.config
            Dim mdbPath As String = My.Settings.SelectedDBPath & "\" & Trim(TextBoxSystemName.Text.ToString) & ".mdb"
            ' The new-year path is built from My.Settings.SelectedDBPath plus the trimmed system
            ' name. It is stored in DBPathAndName and in the settings, and the stored connection
            ' string is rebuilt from it.
            DBPathAndName = mdbPath

            My.Settings.DBPathAndName = mdbPath
            My.Settings.RendaToConnectionStringConfig = BuildConnectionString()

        Catch ex As Exception
            ' A failure here ends the handler before the other dialog, the cost centers or the
            ' balances are touched.
            MsgBox(Err.Description)
            FORM_MAIN.PleaseWait(False)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        '============================================
        'Set DB-path and TextBoxInhalt on OpenDBForm, that is behind this 'Select Year' (modal) Form
        Try
            DialogSelectAccSystem.TextBoxDBPathAndName.Text = DBPathAndName

            ' strConnPW is read again after the settings change. CreateAddedCostCenters then uses
            ' it as the new-year connection string.
            strConnPW = Module1_DBInfo.strConnPW()

        Catch ex As Exception
            ' The numeric prefixes 1 to 5 on these messages tell which step failed. Each step has
            ' its own Try, so a failure in one does not stop the later steps.
            MsgBox("1 " & ex.Message)
        End Try

        'Set Accounting System-Label on mainform
        DialogSelectAccSystem.LabelAccountingSystem.Text = DialogSelectAccSystem.GetAccountingSystemName()

        'Close this modal 'SelectYear' Form => activate PW Form!
        Close()

        '============================================
        'Open Password_Form
        Try
            ' Close does not end this handler. LoadProcedure and the copy steps below still run
            ' after the dialog has been asked to close.
            DialogSelectAccSystem.LoadProcedure()
        Catch ex As Exception
            MsgBox("2 " & ex.Message)
        End Try

        '============================================
        'Create new Costcenters in new year

        Try
            ' Errors here are reported, and the balance steps still run.
            CreateAddedCostCenters()

        Catch ex As Exception
            MsgBox("5 " & ex.Message)
        End Try
        '-------------------------------------------------------------------------
        Try
            ' Cost centers are created first so that the CC tables exist before
            ' UpdateCostCenterAccounts runs.
            UpdateCostCenterAccounts()

        Catch ex As Exception
            MsgBox("3 " & ex.Message)
        End Try
        '-------------------------------------------------------------------------
        Try
            ' Balances are carried over last, after the chart check in AllowUpdate has confirmed
            ' that every level-3 account has a matching account in the new year.
            UpdateAccBalancesInNewYear()
        Catch ex As Exception
            MsgBox("4 " & vbLf & vbLf & ex.Message)
        End Try

        ' Both shared connections are closed at the end, whatever the three steps left open.
        OleDbConnectionNewYear.Close()
        OleDbConnectionOldYear.Close()

        FORM_MAIN.PleaseWait(False)
        Cursor = Cursors.Default
    End Sub
    '/****************************************************************************************************************/
    Private Sub CreateAddedCostCenters()

        'This function checks the extra CostCenters, existing in the actual year, to the CostCenters in the new year
        '(If existing it does nothing [no error message and CC will be omitted !!!!], if it doesn't find a CostCenter 
        ' it generates it in the new year taking the Startdate of the actual year)

        OleDbConnectionNewYear.ConnectionString = strConnPW

        ' Copies to the new year each cost center that exists only in the old year, taking its
        ' description, dates and status with it. Cost centers already in the new year are left
        ' untouched. An open failure is only shown, and the method carries on with the fills
        ' below.
        Try
            If OleDbConnectionOldYear.State = ConnectionState.Closed Then
                OleDbConnectionOldYear.Open()
            End If
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

        Try
            If OleDbConnectionNewYear.State = ConnectionState.Closed Then
                OleDbConnectionNewYear.Open()
            End If
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

        '############ Build CostCenters-DataSet (SourceData, FROM)          'existing in the new year
        Dim ds As New DataSetCostCenters
        ' ds holds only the cost-center numbers already in the new year, and serves as the lookup
        ' list.
        ds.Clear()

        Dim dt As DataTable
        dt = ds.CostCenters

        'Use a DataAdapter to populate ds.
        Dim da As New OleDbDataAdapter("SELECT CCNumber" & _
                                       " FROM CostCenters" & _
                                       " WHERE CCNumber" & " <>''", OleDbConnectionNewYear)

        'Fill DataSet
        da.Fill(ds.CostCenters)

        '############ Build CompareCostCenters-DataSet (DestinationData, TO)          'existing in the current year
        Dim ds2 As New DataSetCostCenters
        ' ds2 holds the full old-year rows, because missing cost centers are copied from them.
        ds2.Clear()

        Dim dt2 As DataTable
        dt2 = ds2.CostCenters

        'Use a DataAdapter to populate ds2.
        Dim da2 As New OleDbDataAdapter("SELECT CCNumber, Description, StartDate, EndDate, Status" & _
                                        " FROM CostCenters" & _
                                        " WHERE CCNumber" & " <>''", OleDbConnectionOldYear)

        'Fill DataSet
        da2.Fill(ds2.CostCenters)
        '##############################################################################################
        Dim CC_Account_Number As String

        Dim blnFound As Boolean = False

        ' Each old-year row is compared against every new-year row by a linear scan, so the cost
        ' grows with the product of both row counts. A match stops the inner scan.
        For Each drxCompareCC As DataRow In ds2.Tables("CostCenters").Rows                  'in the current year
            blnFound = False

            'Get CC_Account_Number from first row.
            CC_Account_Number = String.Empty
            Try
                ' The same column index is used for both tables, so the two values compared always
                ' come from the same typed column. If the item cannot be read, the number becomes
                ' an empty string.
                CC_Account_Number = drxCompareCC.Item(2).ToString     'CCNumber (3rd Item)
            Catch ex As Exception
                CC_Account_Number = String.Empty
            End Try

            For Each drx As DataRow In ds.Tables("CostCenters").Rows                        'in the new year
                'Get CC_Account_Number from first row.
                Dim CCountNumber As String = String.Empty
                Try
                    CCountNumber = drx.Item(2).ToString            'CCNumber (3rd Item)
                Catch ex As Exception
                    CCountNumber = String.Empty
                End Try

                If CC_Account_Number = CCountNumber Then
                    'The Account was found
                    blnFound = True
                    Exit For
                End If
            Next

            ' A cost center missing from the new year gets its CC table first, then its row in
            ' CostCenters.
            If blnFound = False Then
                CreateCCInNewYear(CC_Account_Number)

                Dim CCDescription As String = drxCompareCC.Item(3).ToString                 'Description (4th Item)
                Dim CCStartDate As String = ""                                              'StartDate (5th Item)
                Dim CCEndDate As String = ""                                                'EndDate (6th Item)

                Dim cmdStartDate As String = ""
                Dim cmdEndDate As String = ""

                Try
                    CCStartDate = drxCompareCC.Item(4).ToString
                    ' The date is parsed and turned into a literal by getDatStr, and that literal
                    ' is spliced into the SQL text rather than bound as a parameter.
                    cmdStartDate = getDatStr(Convert.ToDateTime(CCStartDate))
                Catch ex As Exception
                    ' Any value that will not convert, such as an empty cell, becomes the SQL
                    ' keyword NULL, so the column is stored empty.
                    cmdStartDate = "NULL"
                End Try

                Try
                    CCEndDate = drxCompareCC.Item(5).ToString
                    cmdEndDate = getDatStr(Convert.ToDateTime(CCEndDate))
                Catch ex As Exception
                    cmdEndDate = "NULL"
                End Try

                Dim CCStatus As String = drxCompareCC.Item(6).ToString                      'Status (7th Item)

                Dim RowIndex As Integer = 0
                Dim cmdText As String = "SELECT MAX(RowIndex) FROM CostCenters"
                OleDbCommandNewYear.CommandText = cmdText
                ' ExecuteScalar returns Nothing or DBNull when the table has no rows; both cases
                ' start from 0.
                Dim maxRowIndex As Object = OleDbCommandNewYear.ExecuteScalar
                If maxRowIndex Is Nothing OrElse IsDBNull(maxRowIndex) Then
                    RowIndex = 0
                Else
                    RowIndex = CInt(maxRowIndex)
                End If
                ' If the highest RowIndex is 7, the new row gets 8. An empty table gives a new row
                ' of 1.
                RowIndex += 1       'Increment the RowIndex

                Try

                    ' OLE DB binds the ? markers by position, not by name. The dates are literals,
                    ' so the four parameters must be added in the order RowIndex, CCNumber,
                    ' Description, Status, and Status binds to the fourth ?.
                    cmdText = "INSERT INTO CostCenters (RowIndex, CCNumber, " & _
                                                                "Description, " & _
                                                                "StartDate, " & _
                                                                "EndDate, " & _
                                                                "Status) VALUES (?, ?, ?, " & _
                                                                                    cmdStartDate & ", " & _
                                                                                    cmdEndDate & ", ?)"
                    OleDbCommandNewYear.CommandText = cmdText
                    OleDbCommandNewYear.Parameters.Clear()
                    OleDbCommandNewYear.Parameters.AddWithValue("@RowIndex", RowIndex)
                    OleDbCommandNewYear.Parameters.AddWithValue("@CCNumber", CC_Account_Number)
                    OleDbCommandNewYear.Parameters.AddWithValue("@Description", CCDescription)
                    OleDbCommandNewYear.Parameters.AddWithValue("@Status", CCStatus)
                    OleDbCommandNewYear.ExecuteNonQuery()

                Catch ex As Exception
                    MsgBox(ex.Message & vbLf & vbLf & "'SQLInsertCC' failed!")
                Finally
                    ' The command object is shared, so its parameters are cleared after every
                    ' insert, including failed ones, before the next use.
                    OleDbCommandNewYear.Parameters.Clear()
                End Try

            End If
        Next

        ' Both connections are closed here, so any later step that needs them must open them
        ' again.
        OleDbConnectionOldYear.Close()
        OleDbConnectionNewYear.Close()
    End Sub
    '/****************************************************************************************************************/
    Private Sub CreateCCInNewYear(ByVal CCAccountNumber As String)
        ' Creates an empty per-cost-center table named CC plus the number; for example, number 100
        ' gives table CC100. Every exception is discarded, so a failed create shows nothing and
        ' the caller still inserts the CostCenters row.
        Try
            'Insert new table into DB in Designview
            Dim cmdText As String = "CREATE TABLE CC" & CCAccountNumber & "(" & _
                                    "AutoID AUTOINCREMENT, " & _
                                    "PRIMARY KEY (AutoID), " & _
                                    "TransDate DATE, " & _
                                    "AccountNumber VARCHAR(10), " & _
                                    "AccountName VARCHAR(10), " & _
                                    "Debit DOUBLE DEFAULT 0, " & _
                                    "Credit DOUBLE DEFAULT 0, " & _
                                    "Tag VARCHAR(15))"
            ' This uses the shared new-year command and depends on the connection that
            ' CreateAddedCostCenters opened before the loop.
            OleDbCommandNewYear.CommandText = cmdText
            OleDbCommandNewYear.ExecuteNonQuery()

        Catch ex As Exception

        End Try
    End Sub
    '/****************************************************************************************************************/
    Private Function AllowUpdate() As Boolean

        ' The default is True, so an empty current-year chart allows the update.
        AllowUpdate = True

        If True Then
            Dim LinkFalse As String = False
            dsCurrentYearChart.Clear()

            ' strConnPW still points at the current year here, because AllowUpdate runs before the
            ' handler reassigns it.
            Dim OleDbConnectionInCurrentYear As OleDbConnection = New OleDbConnection(strConnPW)
            Dim strSQLCurrentYearChartTable As String = "SELECT AccountNumber, AccountName, AccountClassID " & _
                                            "FROM TableChartAccounts " & _
                                            "WHERE AccountNumber <>'' AND AccountLevel = '3'"

            Dim dacCurrentYearChart As OleDbDataAdapter = New OleDbDataAdapter(strSQLCurrentYearChartTable, OleDbConnectionInCurrentYear)

            If OleDbConnectionInCurrentYear.State = ConnectionState.Closed Then OleDbConnectionInCurrentYear.Open()
            dacCurrentYearChart.Fill(dsCurrentYearChart, "CurrentYearChartTable")
            OleDbConnectionInCurrentYear.Close()

            '==============================================================================================================================
            dsNextYearChart.Clear()

            Dim strPathAndNameOfNextYear As String
            Dim OleDbConnectionInNextYear As OleDbConnection = New OleDbConnection
            ' The next-year file is found through the data-directory text box. The handler later
            ' builds its path from My.Settings.SelectedDBPath instead.
            strPathAndNameOfNextYear = TextBoxDataDirectory.Text & "\" & Trim(TextBoxSystemName.Text.ToString) & ".mdb"
            OleDbConnectionInNextYear.ConnectionString = BuildNextYearConnectionString(strPathAndNameOfNextYear)

            Dim strSQLNextYearChartTable As String = "SELECT AccountNumber, AccountName, AccountClassID " & _
                                             "FROM TableChartAccounts " & _
                                             "WHERE AccountNumber <>'' AND AccountLevel = '3'"

            Dim dacNextYearChart As OleDbDataAdapter = New OleDbDataAdapter(strSQLNextYearChartTable, OleDbConnectionInNextYear)

            Try
                ' If the next-year database cannot be opened or read, the error is shown and the
                ' update is refused.
                If OleDbConnectionInNextYear.State = ConnectionState.Closed Then OleDbConnectionInNextYear.Open()
                dacNextYearChart.Fill(dsNextYearChart, "NextYearChartTable")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                OleDbConnectionInNextYear.Close()
                Return False
            End Try
            OleDbConnectionInNextYear.Close()

            Dim CurrentYearChartAccNumber As String = String.Empty
            Dim CurrentYearChartAccClass As String = String.Empty
            Dim NextYearChartAccNumber As String = String.Empty
            Dim NextYearChartAccClass As String = String.Empty

            ' Each level-3 account of the current chart must appear in the next chart with the
            ' same number and the same AccountClassID. For example, account 1000 with class 1 does
            ' not match 1000 with class 2, so 1000 counts as missing.
            For Each recCurrentYearName As DataRow In dsCurrentYearChart.Tables("CurrentYearChartTable").Rows
                LinkFalse = False
                CurrentYearChartAccNumber = recCurrentYearName.Item(0).ToString
                CurrentYearChartAccClass = recCurrentYearName.Item(2).ToString

                For Each recNextYearName As DataRow In dsNextYearChart.Tables("NextYearChartTable").Rows

                    NextYearChartAccNumber = recNextYearName.Item(0).ToString
                    NextYearChartAccClass = recNextYearName.Item(2).ToString

                    ' A match needs both the number and the class, so an account moved to another
                    ' class counts as missing.
                    If (NextYearChartAccNumber = CurrentYearChartAccNumber) And (NextYearChartAccClass = CurrentYearChartAccClass) Then
                        'the account number is already existing in new chart of accounts
                        LinkFalse = True
                        Exit For
                    End If
                Next

                If LinkFalse = False Then

                    Select Case FORM_MAIN.CurrentLanguage
                        Case "en", "en-EN"

                            Dim MsgPart01 As String = "Account '" & CurrentYearChartAccNumber & "' does not exist in the proper account class in the chart of the new financial year!"
                            Dim MsgPart02 As String = vbLf & vbLf & "Please enter account '" & CurrentYearChartAccNumber & "' in the new financial year's chart of accounts and then repeat the update procedure!" & _
                                                      vbLf & vbLf & "Update of Opening Balances was NOT performed!"

                            MessageBox.Show(MsgPart01 & MsgPart02, "Account '" & CurrentYearChartAccNumber & "' not found!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        Case "de", "de-DE"
                            Dim MsgPart01 As String = "Das Konto '" & CurrentYearChartAccNumber & "' existiert nicht in der entsprechenden Kontenklasse im Kontenplan des nachfolgenden Geschäftsjahres!"
                            Dim MsgPart02 As String = vbLf & vbLf & "Bitte ergänzen Sie Konto '" & CurrentYearChartAccNumber & "' im Kontenplan des neuen Geschäftsjahres und wiederholen Sie dann die automatische Aktualisierung der Eröffnungssalden!" & _
                                                      vbLf & vbLf & "Die Aktualisierung der Eröffnungssalden wurde NICHT durchgeführt!"

                            MessageBox.Show(MsgPart01 & MsgPart02, "Konto '" & CurrentYearChartAccNumber & "' nicht gefunden!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        Case Else

                            Dim MsgPart01 As String = "Account '" & CurrentYearChartAccNumber & "' does not exist in the proper account class in the chart of the new financial year!"
                            Dim MsgPart02 As String = vbLf & vbLf & "Please enter account '" & CurrentYearChartAccNumber & "' in the new financial year's chart of accounts and then repeat the update procedure!" & _
                                                      vbLf & vbLf & "Update of Opening Balances was NOT performed!"

                            MessageBox.Show(MsgPart01 & MsgPart02, "Account '" & CurrentYearChartAccNumber & "' not found!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Select

                    'Add missing account
                    CreateExtraAccountInNextYear(CurrentYearChartAccNumber)

                    'Close (and dispose) all resources before exiting the function!
                    dsNextYearChart.Dispose()
                    dsCurrentYearChart.Dispose()

                    ' Only the first missing account is reported and created per run. With several
                    ' gaps, the user must repeat the update once for each.
                    AllowUpdate = False
                    Exit Function

                End If
            Next

            'Close (and dispose) all resources
            dsNextYearChart.Dispose()
            dsCurrentYearChart.Dispose()

        End If

    End Function

    ''' <summary>
    ''' Builds the next-year database path from the same text boxes that AllowUpdate uses. It opens
    ''' its own connection there, independent of the shared new-year connection.
    ''' </summary>
    Private Sub CreateExtraAccountInNextYear(ByVal CurrentYearChartAccNumber As String)

        'Create new account table in the new year (Only if it is missing!)
        Dim OleDbConnectionNY As OleDbConnection = New OleDbConnection

        Dim strSelectedDBNameNY As String = TextBoxDataDirectory.Text & "\" & Trim(TextBoxSystemName.Text.ToString) & ".mdb"
        OleDbConnectionNY.ConnectionString = BuildNextYearConnectionString(strSelectedDBNameNY)

        'Create the AC-Table --> in the New Year-DB
        Dim OleDbCommandAC As OleDbCommand = New OleDbCommand
        ' The account number is appended to form the table name; for example, 4000 gives table
        ' AC4000.
        OleDbCommandAC.CommandText = "CREATE TABLE AC" & CurrentYearChartAccNumber & "(" & _
                                     "AutoID AUTOINCREMENT, " & _
                                     "PRIMARY KEY (AutoID), " & _
                                     "TransDate DATE, " & _
                                     "Description VARCHAR(50), " & _
                                     "Memorandum VARCHAR(3), " & _
                                     "CounterAcc VARCHAR(15), " & _
                                     "Debit DOUBLE DEFAULT 0, " & _
                                     "Credit DOUBLE DEFAULT 0, " & _
                                     "Balance DOUBLE DEFAULT 0, " & _
                                     "FCDebit DOUBLE DEFAULT 0, " & _
                                     "FCCredit DOUBLE DEFAULT 0, " & _
                                     "FCBalance DOUBLE DEFAULT 0, " & _
                                     "JournalDataID LONG, " & _
                                     "CCenter VARCHAR(30), " & _
                                     "Voucher VARCHAR(20), " & _
                                     "Tag VARCHAR(15), " & _
                                     "TagA VARCHAR(15), " & _
                                     "TagB VARCHAR(15), " & _
                                     "TagDate DATE)"
        OleDbCommandAC.Connection = OleDbConnectionNY

        'Fill the new AC-Table with an Opening Balance row
        Dim strOBCmdInsert As String = "INSERT INTO AC" & CurrentYearChartAccNumber & _
                                       "(Description, Memorandum, Tag)" & _
                                       " VALUES ('" & BALANCEFORWARD & "', 'M', '1OBINSERT')"

        ' The new table gets a single opening-balance row, marked with Memorandum 'M' and Tag
        ' '1OBINSERT'. Its description is the BALANCEFORWARD text chosen by the handler.
        Dim OleDbCommandOB As OleDbCommand = New OleDbCommand
        OleDbCommandOB.CommandText = strOBCmdInsert
        OleDbCommandOB.Connection = OleDbConnectionNY

        If OleDbConnectionNY.State = ConnectionState.Closed Then
            Try
                OleDbConnectionNY.Open()
            Catch ex As Exception
                MsgBox(Err.Description)
            End Try
        End If

        Try
            OleDbCommandAC.ExecuteNonQuery()
            ' Both commands share one Try. If the CREATE fails, for example because the table
            ' already exists, the opening-balance insert is skipped and no message is shown.
            OleDbCommandOB.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            ' The connection is closed in Finally, so it is released even when either command
            ' fails.
            OleDbConnectionNY.Close()
        End Try
    End Sub

#End Region

End Class
