''' <summary>
''' Help for the report designer (Reports > Report designer): where the program's report files are,
''' which report each file is, and the parameters the program passes to it.
''' </summary>
Public Class DialogRDLDesignerHelp

    ''' <summary>
    ''' Load builds the whole help text in one pass. It first reads the report folder, the data file
    ''' and the user suffix, then picks the German or the English block by the screen language, so
    ''' both blocks show the same three values. Any language value other than "de" or "de-DE",
    ''' including "de-AT" or "de-CH", gets the English text.
    ''' </summary>
    Private Sub DialogRDLDesignerHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' My.Settings.RdlFolder may hold a relative path. GetFullPath resolves it against the
        ' process's current directory at the moment the dialog loads, so the folder shown follows
        ' that directory and not the location of this form.
        Dim strRdlFolder As String = My.Settings.RdlFolder
        ' The empty Catch keeps the setting exactly as stored when GetFullPath cannot turn it into
        ' a path, for example because of illegal path characters. The dialog still opens and shows
        ' the raw value instead of failing.
        Try
            ' A relative folder is shown as the full path it stands for.
            strRdlFolder = IO.Path.GetFullPath(strRdlFolder)
        Catch ex As Exception
        End Try
        ' The data file setting is shown as stored, without resolving it, so the user sees the
        ' same value the program uses to find the data of the current system.
        Dim strDataFile As String = My.Settings.DBPathAndName
        ' ComputerUser() gives the suffix of the temporary table names shown below. With a result
        ' X, the account sheet text names table tempAccX and the cost center text names table
        ' tempCCViewX.
        Dim strUser As String = ComputerUser()

        ' The two blocks below are the only language branches. Adding a language means adding a
        ' Case with its own complete Lines array, because no line is shared between the blocks.
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                Me.Text = "Hilfe zum Berichtsdesigner"
                ButtonClose.Text = "Schließen"
                ' Lines takes one array element per text line, and the empty strings give the
                ' blank lines between sections. The file and parameter names here are plain text
                ' only: nothing in this dialog checks them against the actual report files, so a
                ' renamed report or parameter must be changed here by hand.
                TextBoxHelp.Lines = New String() { _
                    "BERICHTSDESIGNER", _
                    "", _
                    "Berichte > RDL-Berichtsdesigner öffnet den Designer (RdlDesigner.exe im Programmverzeichnis) im Berichtsverzeichnis:", _
                    "    " & strRdlFolder, _
                    "Vor dem Start erneuert das Programm die Tabelle AccountBalances im aktuellen Buchhaltungssystem", _
                    "(alle Konten der Ebene 3 des Kontenplans mit ihrem Saldo, Spalte AccountBalance), damit eigene Berichte aktuelle Salden lesen können.", _
                    "Datendatei des aktuellen Systems: " & strDataFile, _
                    "", _
                    "BERICHTSDATEIEN (EN = englisch, DE = deutsch; P = Hochformat, ohne P = Querformat)", _
                    "", _
                    "  RDLAccountPEN.rdl, RDLAccountPDE.rdl, RDLAccountEN.rdl, RDLAccountDE.rdl  -  Kontoblatt", _
                    "      Parameter: strConn, strSQL, strAccount, strPeriod, AccSystem, strCurrency", _
                    "      Daten: Tabelle tempAcc" & strUser & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter)", _
                    "  RDLJournalPEN.rdl, RDLJournalPDE.rdl, RdlJournalEN.rdl, RdlJournalDE.rdl  -  Journal", _
                    "      Parameter: strConn, strSQL, strPeriod, AccSystem", _
                    "      Daten: Tabelle JournalTable", _
                    "  RdlSearchEN.rdl, RdlSearchDE.rdl  -  Suchergebnisse", _
                    "      Parameter: strConn, strSQL, strPeriod, strSearchFor, AccSystem, strReportTitle", _
                    "  RDLIncomeEN.rdl, RDLIncomeDE.rdl  -  Erfolgsrechnung", _
                    "      Parameter: ConnectionString, IncomePeriod, DSExpenses, DSRevenues, Level, AccSystem", _
                    "  RDLCCEN.rdl, RDLCCDE.rdl  -  Kostenstelle", _
                    "      Parameter: strConn, strSQL, strCostCenter, strPeriod, AccSystem, strStatus", _
                    "      Daten: Tabelle tempCCView" & strUser & " (AutoID, AccountNumber, AccountName, Debit, Credit)", _
                    "  AllAccountsPEN.rdlc, AllAccountsLEN.rdlc, AllAccountsPDE.rdlc, AllAccountsLDE.rdlc  -  Alle Konten in einem Bericht", _
                    "      Client-Bericht (.rdlc), Datenquelle DataSetAllAccInOne_tempAcc, Parameter: prmPeriod, prmAccSystem", _
                    "  RDLCCostCenterEN.rdlc (im Programmverzeichnis)  -  Kostenstelle als Client-Bericht", _
                    "      Datenquelle DataSetCCView_CCTable, Parameter: CCNumber, CCName, AccSystem", _
                    "", _
                    "HINWEISE", _
                    "", _
                    "  - Das Programm übergibt Verbindung (strConn bzw. ConnectionString) und Abfrage (strSQL bzw. DSExpenses/DSRevenues)", _
                    "    als Berichtsparameter. Behalten Sie die Parameternamen bei und lassen Sie die Datenquelle des Berichts diese", _
                    "    Parameter als Verbindung und Abfrage verwenden; die Abfrage liefert die oben genannten Spalten.", _
                    "  - Die Texte strAccount, strPeriod, AccSystem usw. sind fertige Überschriften in der Berichtssprache.", _
                    "  - Sichern Sie eine Kopie der Originaldatei, bevor Sie sie ändern. Speichern Sie unter demselben Namen im", _
                    "    Berichtsverzeichnis; das Programm verwendet die geänderte Datei beim nächsten Aufruf des Berichts.", _
                    "  - Die Dateinamen müssen genau so geschrieben sein wie oben (Groß-/Kleinschreibung).", _
                    "  - Für eine Vorschau im Designer geben Sie die Parameter von Hand ein (Verbindung zur Datendatei oben).", _
                    "  - In den AllAccounts*.rdlc-Dateien muss das Element PageBreakAtEnd an seiner Stelle bleiben: das Programm schaltet", _
                    "    damit zwischen fortlaufendem Druck und neuer Seite je Konto um.", _
                    "  - Die Kontoblatt-Berichte folgen der Sprache der Bildschirme, die übrigen der Berichtssprache (Berichte > Berichtssprache)."}
            ' The English block mirrors the German one line by line. When a report file, parameter
            ' or note is added or changed, both arrays need the same change, or the two languages
            ' will describe different reports.
            Case Else
                Me.Text = "Report Designer Help"
                ButtonClose.Text = "Close"
                TextBoxHelp.Lines = New String() { _
                    "REPORT DESIGNER", _
                    "", _
                    "Reports > RDL report designer opens the designer (RdlDesigner.exe in the program folder) in the report folder:", _
                    "    " & strRdlFolder, _
                    "Before it starts, the program refreshes the table AccountBalances in the current accounting system", _
                    "(all level-3 accounts of the chart with their balance, column AccountBalance), so your own reports can read current balances.", _
                    "Data file of the current system: " & strDataFile, _
                    "", _
                    "REPORT FILES (EN = English, DE = German; P = portrait, without P = landscape)", _
                    "", _
                    "  RDLAccountPEN.rdl, RDLAccountPDE.rdl, RDLAccountEN.rdl, RDLAccountDE.rdl  -  account sheet", _
                    "      parameters: strConn, strSQL, strAccount, strPeriod, AccSystem, strCurrency", _
                    "      data: table tempAcc" & strUser & " (TransDate, Description, Memorandum, CounterAcc, Debit, Credit, Balance, JournalDataID, Voucher, CCenter)", _
                    "  RDLJournalPEN.rdl, RDLJournalPDE.rdl, RdlJournalEN.rdl, RdlJournalDE.rdl  -  journal", _
                    "      parameters: strConn, strSQL, strPeriod, AccSystem", _
                    "      data: table JournalTable", _
                    "  RdlSearchEN.rdl, RdlSearchDE.rdl  -  search results", _
                    "      parameters: strConn, strSQL, strPeriod, strSearchFor, AccSystem, strReportTitle", _
                    "  RDLIncomeEN.rdl, RDLIncomeDE.rdl  -  income statement", _
                    "      parameters: ConnectionString, IncomePeriod, DSExpenses, DSRevenues, Level, AccSystem", _
                    "  RDLCCEN.rdl, RDLCCDE.rdl  -  cost center", _
                    "      parameters: strConn, strSQL, strCostCenter, strPeriod, AccSystem, strStatus", _
                    "      data: table tempCCView" & strUser & " (AutoID, AccountNumber, AccountName, Debit, Credit)", _
                    "  AllAccountsPEN.rdlc, AllAccountsLEN.rdlc, AllAccountsPDE.rdlc, AllAccountsLDE.rdlc  -  all accounts in one report", _
                    "      client report (.rdlc), data source DataSetAllAccInOne_tempAcc, parameters: prmPeriod, prmAccSystem", _
                    "  RDLCCostCenterEN.rdlc (in the program folder)  -  cost center as client report", _
                    "      data source DataSetCCView_CCTable, parameters: CCNumber, CCName, AccSystem", _
                    "", _
                    "NOTES", _
                    "", _
                    "  - The program passes the connection (strConn or ConnectionString) and the query (strSQL or DSExpenses/DSRevenues)", _
                    "    as report parameters. Keep the parameter names and let the report's data source use these parameters as its", _
                    "    connection and query; the query returns the columns listed above.", _
                    "  - strAccount, strPeriod, AccSystem etc. are ready-made headings in the report language.", _
                    "  - Keep a copy of the original file before you change it. Save under the same name in the report folder;", _
                    "    the program uses the changed file the next time the report is shown.", _
                    "  - File names must be written exactly as above (upper and lower case).", _
                    "  - For a preview in the designer enter the parameters by hand (connection to the data file above).", _
                    "  - In the AllAccounts*.rdlc files the element PageBreakAtEnd must stay in its place: the program uses it to switch", _
                    "    between continuous printing and a new page per account.", _
                    "  - The account sheet reports follow the language of the screens, the others the report language (Reports > Report language)."}
        End Select

        ' Moving the caret to the start with nothing selected makes the help open at its first
        ' line, rather than with its text highlighted or scrolled elsewhere.
        TextBoxHelp.SelectionStart = 0
        TextBoxHelp.SelectionLength = 0

    End Sub

    ''' <summary>
    ''' Close is the only action here, because the dialog reads settings but keeps no state and
    ''' writes nothing back.
    ''' </summary>
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

End Class
