Imports AccountPro3000
Imports Microsoft.Win32

''' <summary>
''' Start, passwords, licence, data folder, clients, carry-over, backups, global settings,
''' language and help (J1, J3, J4, J24-J28, J30, J31), and the rules they rest on.
''' </summary>
Public Class AdminTests

    ''' <summary>
    ''' Registry key under the current user that holds the full-control password, stored under the
    ''' user's name by SetPasswords and read by StoredPassword. LicenceKeyAndTrialRules also reads
    ''' and rewrites the install value "Ind" here.
    ''' </summary>
    Private Const SecurityKey As String = "Software\Pelnorix\Security"
    ''' <summary>
    ''' Key holding the auditor password, also stored under the user's name. Tests that fill either
    ''' key clear both in a Finally block, so later program starts are not met by a login.
    ''' </summary>
    Private Const AuditorKey As String = "Software\Pelnorix\SecurityASAuditor"

    ''' <summary>
    ''' Shortcut to the shared settings instance. Tests change its values directly and set them back
    ''' at the end, because every test running in the same process sees this same object.
    ''' </summary>
    Private Shared ReadOnly Property Settings As AccountPro3000.My.MySettings
        Get
            Return AccountPro3000.My.MySettings.Default
        End Get
    End Property

    ''' <summary>A path as the program writes it ("\" joins), in the form the file system uses.</summary>
    Private Shared Function Plain(ByVal p As String) As String
        ' For example, "C:\data\x.db" becomes "C:/data/x.db". Both sides of a path comparison go
        ' through this, so a path joined with backslashes matches the same path written with
        ' forward slashes.
        Return p.Replace("\", "/")
    End Function

    ''' <summary>
    ''' Starts the main window as a new program start: the login (if asked) gets the passwords in
    ''' turn, the system dialog opens the system named (the one remembered when Nothing).
    ''' </summary>
    Private Shared Sub Start(ByVal system As String, ByVal ParamArray passwords As String())
        ' Counts logins so that each LoginFormStart gets the next password, and the last password
        ' is repeated once the list runs out. With {"falsch", "geheim"} the prompts get falsch,
        ' geheim, geheim. With no passwords the index would be -1, so callers pass none only when
        ' no login is expected.
        Dim tries As Integer = 0
        ' The handler returns True only for the login and the system dialog it answers, and False
        ' for any other form.
        Ui.OnDialog = Function(f As Form)
                          If TypeOf f Is LoginFormStart Then
                              Dim l = CType(f, LoginFormStart)
                              l.PasswordTextBox.Text = passwords(Math.Min(tries, passwords.Length - 1))
                              tries += 1
                              l.OK.PerformClick()
                              Return True
                          End If
                          If TypeOf f Is DialogSelectAccSystem Then
                              Dim s = CType(f, DialogSelectAccSystem)
                              ' Read before ButtonOpen is pressed, while the dialog is still open.
                              ' This records whether the dialog let the user create a new system.
                              NewSystemOffered = s.ButtonNewSystem.Enabled
                              ' With system Nothing nothing is selected, so ButtonOpen opens
                              ' whatever the dialog itself shows as chosen. The first test relies
                              ' on this to find the remembered system. A name that is not listed
                              ' makes First throw and fails the test.
                              If system IsNot Nothing Then s.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text.Trim() = system).Selected = True
                              s.ButtonOpen.PerformClick()
                              Return True
                          End If
                          Return False
                      End Function
        ' The start-up dialogs appear while the handler above is installed. It is cleared only
        ' after Ui.Pump(500), so dialogs opened later by the test are never answered with
        ' passwords or a system choice.
        Forms.FORM_MAIN.Show()
        Ui.Pump(500)
        Ui.OnDialog = Nothing
    End Sub

    ''' <summary>Whether the system dialog Start answered offered New... (the auditor's does not).</summary>
    Private Shared NewSystemOffered As Boolean

    ''' <summary>Answers the next modal dialog of type T with the given action.</summary>
    Private Shared Sub Answer(Of T As Form)(ByVal act As Action(Of T))
        ' The handler stays installed until the next Answer, Start or assignment to Ui.OnDialog
        ' replaces it. A nested Answer inside an action, as in SystemIsOpenedAndTheFolderChosen,
        ' replaces the outer handler from that point on.
        Ui.OnDialog = Function(f As Form)
                          If TypeOf f Is T Then act(CType(f, T)) : Return True
                          If f.GetType().Name = "DialogForm" Then ' a folder browser: keeps the folder shown
                              ' Confirms a folder browser with its OK button so the folder already
                              ' shown is kept. First throws if the window has no button labelled
                              ' "OK".
                              f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                              Return True
                          End If
                          Return False
                      End Function
    End Sub

    ''' <summary>
    ''' The program runs on one thread, whose user My.Application sets when it is made; each test
    ''' run has a thread of its own, so it takes that user (the name the passwords are kept under).
    ''' </summary>
    Private Shared Sub AsProgramUser()
        ' CurrentPrincipal is kept per thread. Giving this thread the process's Windows identity
        ' makes My.User.Name give the same name the program reads, so registry values written
        ' below land under that name.
        Threading.Thread.CurrentPrincipal = New Security.Principal.WindowsPrincipal(Security.Principal.WindowsIdentity.GetCurrent())
        ' Must run before SetPasswords or StoredPassword, which both use this shared field.
        ' PasswordRules calls SetPasswords outside Ui.Run and depends on the name kept from the
        ' run before it.
        UserName = AccountPro3000.My.User.Name
    End Sub

    Private Shared UserName As String

    Private Shared Sub SetPasswords(ByVal full As String, ByVal auditor As String)
        ' CreateSubKey opens the key or makes it if absent, so the first run needs no existence
        ' check.
        Registry.CurrentUser.CreateSubKey(SecurityKey).SetValue(UserName, full)
        Registry.CurrentUser.CreateSubKey(AuditorKey).SetValue(UserName, auditor)
    End Sub

    Private Shared Function StoredPassword(ByVal key As String) As String
        ' A value that was never written gives "" through the default argument. A cleared password
        ' and a missing one therefore compare the same.
        Return CStr(Registry.CurrentUser.CreateSubKey(key).GetValue(UserName, ""))
    End Function

    ' J1: the first start runs in the trial; the system opened is remembered, so the next start
    ' opens it again from the system dialog.
    <Fact>
    Public Sub StartRunsTheTrialAndFindsTheSystemAgain()
        Dim name As String = NewName("Again")
        Ui.Run(Sub()
                   AsProgramUser()
                   StartWithSystem(name)
                   ' On a first start no licence is stored, so the trial label shows.
                   ' InstallTimeOut is false because the trial has only just begun.
                   Assert.Equal("Program Not Licensed!", Forms.FORM_MAIN.LabelLicense.Text)
                   Assert.False(ModuleLicense.InstallTimeOut)
                   ' The data folder in use must be the test's own folder, compared in the
                   ' joined-with-"/" form.
                   Assert.Equal(Plain(Ui.DataFolder), Plain(Settings.SelectedDBPath))
               End Sub)
        ' Second program start: Start(Nothing) selects nothing in the system dialog. The
        ' assertions then prove that the system created in the first run was opened and that
        ' posting is enabled.
        Ui.Run(Sub()
                   AsProgramUser()
                   Start(Nothing)
                   Assert.Equal(name, Forms.FORM_MAIN.LabelAccSystem.Text)
                   Assert.True(Forms.FORM_MAIN.ToolStripButtonTrans.Enabled)
                   Assert.Equal(SystemFile(name), Plain(Settings.DBPathAndName))
               End Sub)
    End Sub

    ' J27: a start-up password set in Options > Passwords (after a repeat that did not match) is asked
    ' for at the next start; a wrong one is refused, the right one opens the system.
    <Fact>
    Public Sub StartUpPasswordIsAskedAtTheNextStart()
        Dim name As String = NewName("Login")
        Try
            Ui.Run(Sub()
                       AsProgramUser()
                       StartWithSystem(name)
                       ' The first OK carries a repeat that differs ("geheim2"), which must give
                       ' the mismatch message. The second OK, with the repeat corrected, is the
                       ' one expected to store the password.
                       Answer(Of DialogLoginOptions)(Sub(d)
                                                         d.RadioButtonPWYes.PerformClick()
                                                         d.TextBoxPW.Text = "geheim"
                                                         d.TextBoxPWRepeat.Text = "geheim2"
                                                         d.OK_Button.PerformClick()
                                                         d.TextBoxPWRepeat.Text = "geheim"
                                                         d.OK_Button.PerformClick()
                                                     End Sub)
                       Forms.FORM_MAIN.FullControlPasswordToolStripMenuItem.PerformClick()
                       Assert.Contains("Password is not identical!", String.Join(" / ", Ui.Messages))
                       ' Only checks that something non-empty was stored, not in what form.
                       Assert.NotEqual("", StoredPassword(SecurityKey))
                   End Sub)
            Ui.Run(Sub()
                       AsProgramUser()
                       ' The first login prompt gets the wrong password and the next prompt the
                       ' right one. The assertions show the first was refused with a message and
                       ' the second opened the system in full mode, not auditor mode.
                       Start(name, "falsch", "geheim")
                       Assert.Contains("Invalid Password!", String.Join(" / ", Ui.Messages))
                       Assert.Equal(name, Forms.FORM_MAIN.LabelAccSystem.Text)
                       Assert.False(Forms.FORM_MAIN.AuditorMode)
                   End Sub)
        Finally
            ' Clears both passwords even when an assertion failed, so later tests start without a
            ' login.
            SetPasswords("", "")
        End Try
    End Sub

    ' J28: Help > Enter registration code shows the trial state and refuses an invalid code.
    <Fact>
    Public Sub InvalidRegistrationCodeIsRefused()
        Ui.Run(Sub()
                   AsProgramUser()
                   StartWithSystem(NewName("Licence"))
                   ' Captured inside the handler, because the dialog is modal and closed by the
                   ' time the menu click returns.
                   Dim status As String = ""
                   Answer(Of DialogLicense)(Sub(d)
                                                status = d.LabelStatus.Text
                                                d.TextBoxCompany.Text = "Muster GmbH"
                                                d.TextBoxKey1.Text = "ABCD"
                                                d.TextBoxKey2.Text = "EFGH"
                                                d.TextBoxKey3.Text = "IJKL"
                                                d.TextBoxKey4.Text = "1A2B3"
                                                ' Cancel follows OK so that the dialog is closed
                                                ' even when OK refuses the code and leaves it open.
                                                d.ButtonOK.PerformClick()
                                                d.ButtonCancel.PerformClick()
                                            End Sub)
                   Forms.FORM_MAIN.EnterRegistrationCodeToolStripMenuItem.PerformClick()
                   Assert.Equal("This program is not registered (trial version).", status)
                   Assert.Contains("Thiy is no valid product key!", String.Join(" / ", Ui.Messages))
                   Assert.Equal("Program Not Licensed!", Forms.FORM_MAIN.LabelLicense.Text)
                   ' No licence value may be written for a refused code.
                   Assert.Null(Registry.CurrentUser.CreateSubKey("Software\BeltaVik\AccountServer").GetValue("Seca"))
               End Sub)
    End Sub

    ' Licence rules: a code of the wrong form or with a wrong check sum is refused and stores
    ' nothing; the trial runs 60 days from the install date, after that posting is blocked.
    <Fact>
    Public Sub LicenceKeyAndTrialRules()
        ' Holds the install value written by the first start, so Finally can put back the date
        ' this test overwrites.
        Dim installed As Object = Nothing
        Dim name As String = NewName("Key")
        Try
            Ui.Run(Sub()
                       AsProgramUser()
                       StartWithSystem(name)
                       DefineChart()
                       ' Three bad codes: a fourth group that is too short, a full-length code
                       ' that fails the check, and an empty company with only a last group. Each
                       ' code gets its own handler, and Messages is cleared first, so each refusal
                       ' is asserted for that code alone.
                       For Each code As String() In {New String() {"Muster", "AB", "CD", "EF", "1A2"},
                                                      New String() {"Muster", "AB", "CD", "EF", "1A2B3"},
                                                      New String() {"", "", "", "", "JJJJ"}}
                           Answer(Of DialogLicense)(Sub(d)
                                                        d.TextBoxCompany.Text = code(0)
                                                        d.TextBoxKey1.Text = code(1)
                                                        d.TextBoxKey2.Text = code(2)
                                                        d.TextBoxKey3.Text = code(3)
                                                        d.TextBoxKey4.Text = code(4)
                                                        d.ButtonOK.PerformClick()
                                                        d.ButtonCancel.PerformClick()
                                                    End Sub)
                           Ui.Messages.Clear()
                           Forms.FORM_MAIN.EnterRegistrationCodeToolStripMenuItem.PerformClick()
                           Assert.Contains("Thiy is no valid product key!", String.Join(" / ", Ui.Messages))
                           Assert.Equal("Program Not Licensed!", Forms.FORM_MAIN.LabelLicense.Text)
                       Next
                       Assert.Null(Registry.CurrentUser.CreateSubKey("Software\BeltaVik\AccountServer").GetValue("Dif"))
                   End Sub)
            ' Read between runs, after the first start has written the value and before the loop
            ' replaces it.
            installed = Registry.CurrentUser.CreateSubKey(SecurityKey).GetValue("Ind") ' as the first start wrote it
            ' 59 and 61 days lie either side of the 60-day trial. At 59, InstallTimeOut is false,
            ' the description field is enabled and no expiry message appears. At 61 each of these
            ' is reversed.
            For Each days As Integer In {59, 61}
                ' Writes the install date in the form used here: today minus the days, as
                ' current-culture date text, passed through ModuleLicense.Encrypt.
                Registry.CurrentUser.CreateSubKey(SecurityKey).SetValue("Ind", ModuleLicense.Encrypt(Today.AddDays(-days).ToString))
                Ui.Run(Sub()
                           AsProgramUser()
                           Start(name)
                           Assert.Equal(days > 60, ModuleLicense.InstallTimeOut)
                           Dim entry As Boolean
                           ' The state of the description field is read before the form is closed,
                           ' because that enabled state is what tells whether posting is blocked.
                           Ui.OnDialog = Function(f As Form)
                                             If TypeOf f Is FormTransactions Then
                                                 entry = CType(f, FormTransactions).DescriptionTextBox.Enabled
                                                 f.Close()
                                                 Return True
                                             End If
                                             Return False
                                         End Function
                           Forms.FORM_MAIN.ToolStripButtonTrans.PerformClick()
                           Assert.Equal(days <= 60, entry)
                           Assert.Equal(days > 60, String.Join(" / ", Ui.Messages).Contains("The period of 60 days has expired!"))
                       End Sub)
            Next
        Finally
            If installed IsNot Nothing Then Registry.CurrentUser.CreateSubKey(SecurityKey).SetValue("Ind", installed)
        End Try
    End Sub

    ' Password rules: the auditor password opens the read-only auditor mode, whose system dialog
    ' offers no New...; it does not open the password settings; "No" there removes both passwords.
    <Fact>
    Public Sub PasswordRules()
        Dim name As String = NewName("Audit")
        ' This run only creates the system and sets UserName, which the SetPasswords call below
        ' needs.
        Ui.Run(Sub()
                   AsProgramUser()
                   StartWithSystem(name)
               End Sub)
        Try
            ' The registry gets the hash-code text of each password, not the text itself. The
            ' later starts check that typing "geheim" or "pruefer" in plain is accepted.
            SetPasswords("geheim".GetHashCode().ToString(), "pruefer".GetHashCode().ToString())
            Ui.Run(Sub()
                       AsProgramUser()
                       Dim systemsShown As Boolean = False
                       ' The login is closed with a wrong password instead of confirmed.
                       ' systemsShown records whether the program went on to the system dialog
                       ' anyway.
                       Ui.OnDialog = Function(f As Form)
                                         If TypeOf f Is LoginFormStart Then CType(f, LoginFormStart).PasswordTextBox.Text = "falsch" : f.Close() : Return True
                                         If TypeOf f Is DialogSelectAccSystem Then systemsShown = True : f.Close() : Return True
                                         Return False
                                     End Function
                       ' The instance is taken before Show, so m still refers to that window after
                       ' the program has ended.
                       Dim m = Forms.FORM_MAIN
                       Try
                           m.Show()
                       Catch ex As ObjectDisposedException ' the program ended while its window was opening
                       End Try
                       Ui.Pump(500)
                       Assert.False(systemsShown) ' closing the login with a wrong password ends the program
                       ' After the refused login the main window must not be visible, and no
                       ' restart message may have appeared.
                       Assert.False(m.Visible)
                       Assert.DoesNotContain("needs to be restarted", Messages())
                   End Sub)
            Ui.Run(Sub()
                       AsProgramUser()
                       ' The auditor password: the assertions expect auditor mode, its label, no
                       ' New... in the system dialog, and hidden posting and password menus.
                       Start(name, "pruefer")
                       Assert.True(Forms.FORM_MAIN.AuditorMode)
                       Assert.False(NewSystemOffered)
                       Assert.True(Forms.FORM_MAIN.AuditorModeLabel.Visible)
                       Assert.False(Forms.FORM_MAIN.TransactionsToolStripMenuItem.Visible)
                       Assert.False(Forms.FORM_MAIN.PasswordOptionsToolStripMenuItem.Visible)
                   End Sub)
            Ui.Run(Sub()
                       AsProgramUser()
                       Start(name, "geheim")
                       Assert.False(Forms.FORM_MAIN.AuditorMode)
                       ' With the full password the system dialog offered New..., so the auditor
                       ' restriction depends on the password, not on the system.
                       Assert.True(NewSystemOffered)
                       Assert.True(Forms.FORM_MAIN.TransactionsToolStripMenuItem.Visible)
                       Dim optionsShown As Boolean = False
                       ' The auditor-password menu first asks for a login. It is given the auditor
                       ' password, and Cancel follows OK in case the login stays open.
                       ' optionsShown records whether the options dialog was reached anyway.
                       Ui.OnDialog = Function(f As Form)
                                         If TypeOf f Is LoginFormStart Then
                                             Dim l = CType(f, LoginFormStart)
                                             l.PasswordTextBox.Text = "pruefer"
                                             l.OK.PerformClick()
                                             l.ButtonCancel.PerformClick()
                                             Return True
                                         End If
                                         If TypeOf f Is DialogLoginOptions Then optionsShown = True : f.Close() : Return True
                                         Return False
                                     End Function
                       Ui.Messages.Clear()
                       Forms.FORM_MAIN.AuditorPasswordToolStripMenuItem.PerformClick()
                       Assert.False(optionsShown)
                       ' The refusal is checked against resource text String24, so the test holds
                       ' in whichever language that resource is loaded.
                       Assert.Contains(Forms.FORM_MAIN.rm.GetString("String24"), String.Join(" / ", Ui.Messages))
                       ' Now the full password is entered, and the options dialog is answered with
                       ' "No" and OK.
                       Ui.OnDialog = Function(f As Form)
                                         If TypeOf f Is LoginFormStart Then
                                             Dim l = CType(f, LoginFormStart)
                                             l.PasswordTextBox.Text = "geheim"
                                             l.OK.PerformClick()
                                             Return True
                                         End If
                                         If TypeOf f Is DialogLoginOptions Then
                                             Dim d = CType(f, DialogLoginOptions)
                                             d.RadioButtonPWNo.PerformClick()
                                             d.OK_Button.PerformClick()
                                             Return True
                                         End If
                                         Return False
                                     End Function
                       Forms.FORM_MAIN.FullControlPasswordToolStripMenuItem.PerformClick()
                   End Sub)
            ' Checked after the run: choosing "No" has removed the auditor's password as well as
            ' the full one.
            Assert.Equal("", StoredPassword(SecurityKey))
            Assert.Equal("", StoredPassword(AuditorKey))
        Finally
            SetPasswords("", "")
        End Try
    End Sub

    ''' <summary>
    ''' Carry over > Carry over to the next period: types the name of the next year's system, first
    ''' one that exists already; the system dialog shown afterwards reopens the old year.
    ''' </summary>
    Private Shared Sub CarryOver(ByVal oldYear As String, ByVal nextYear As String)
        ' The open system's own name is typed first, so the refusal of an existing name can be
        ' asserted. The next year's name is typed after it. When the system dialog appears
        ' afterwards, the old year is selected again.
        Ui.OnDialog = Function(f As Form)
                          If TypeOf f Is DialogCloseOpenBooks Then
                              Dim d = CType(f, DialogCloseOpenBooks)
                              d.TextBoxSystemName.Text = oldYear
                              d.ButtonOpenNewYear.PerformClick()
                              d.TextBoxSystemName.Text = nextYear
                              d.ButtonOpenNewYear.PerformClick()
                              Return True
                          End If
                          If TypeOf f Is DialogSelectAccSystem Then
                              Dim s = CType(f, DialogSelectAccSystem)
                              s.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text.Trim() = oldYear).Selected = True
                              s.ButtonOpen.PerformClick()
                              Return True
                          End If
                          Return False
                      End Function
        Forms.FORM_MAIN.CarryOverToNextAccountingPeriodToolStripMenuItem.PerformClick()
        ' Cleared so that no later dialog gets carry-over answers.
        Ui.OnDialog = Nothing
    End Sub

    ''' <summary>Sum of Debit - Credit of the opening rows ('1OB') of an account in a system.</summary>
    Private Shared Function Opening(ByVal system As String, ByVal account As String) As Double
        ' SUM gives NULL when the account has no "1OB" rows, and that becomes 0. The COUNT column
        ' is not read. A credit balance comes out negative, for example -1250 for account 3000
        ' below. The account code is joined into the table name, so it must name an existing AC
        ' table.
        Dim t = Query(system, "SELECT SUM(Debit - Credit), COUNT(*) FROM AC" & account & " WHERE Tag = '1OB'")
        Return If(IsDBNull(t.Rows(0)(0)), 0, CDbl(t.Rows(0)(0)))
    End Function

    ' J24: the books are carried over into the next year's system (a name that exists already is
    ' refused); after a further posting in the old year, Refresh updates the opening balances.
    <Fact>
    Public Sub CarryOverAndRefreshTheNextYear()
        Dim name As String = NewName("Old")
        ' The next year's system name is the old name with "b" added, so each test run gets a
        ' fresh pair.
        Dim nextYear As String = name & "b"
        Ui.Run(Sub()
                   AsProgramUser()
                   StartWithSystem(name)
                   DefineChart()
                   Dim day As New Date(Today.Year, 3, 1)
                   ' Post takes the debit account, the credit account and the amount. This line
                   ' gives 1000 a balance of +1000 and 3000 a balance of -1000, which the opening
                   ' balances asserted below bear out.
                   Post("1000", "3000", "1000", day, "Capital paid in")
                   CarryOver(name, nextYear)
                   Assert.Contains("A system with this name already exists!", String.Join(" / ", Ui.Messages))
                   ' The collected messages are passed as the failure text, so a failed carry-over
                   ' shows what the program said.
                   Assert.True(File.Exists(SystemFile(nextYear)), String.Join(" / ", Ui.Messages))
                   Assert.Equal(New Date(Today.Year + 1, 1, 1), CDate(Query(nextYear, "SELECT PeriodStartDate FROM SystemInfo").Rows(0)(0)))
                   ' The old system records the next year's name in its SystemInfo row with ID 1.
                   Assert.Equal(nextYear, Query(name, "SELECT NextSystemName FROM SystemInfo WHERE ID = 1").Rows(0)(0).ToString)
                   Assert.Equal(1000, Opening(nextYear, "1000"))
                   ' CarryOver's system-dialog answer has reopened the old year, so the next
                   ' posting goes there.
                   Assert.Equal(name, Forms.FORM_MAIN.LabelAccSystem.Text)
                   Post("1000", "3000", "250", day.AddDays(1), "More capital")
                   ' Refresh is answered with the update button. The system dialog that follows is
                   ' confirmed without a selection.
                   Ui.OnDialog = Function(f As Form)
                                     If TypeOf f Is DialogCloseOpenBooks Then CType(f, DialogCloseOpenBooks).ButtonUpdateNewYear.PerformClick() : Return True
                                     If TypeOf f Is DialogSelectAccSystem Then CType(f, DialogSelectAccSystem).ButtonOpen.PerformClick() : Return True
                                     Return False
                                 End Function
                   Forms.FORM_MAIN.RefreshAccountBalancesInNextPeriodToolStripMenuItem.PerformClick()
                   ' 1000 carried over plus 250 posted afterwards gives 1250 on the debit side.
                   ' Account 3000 mirrors it at -1250.
                   Assert.Equal(1250, Opening(nextYear, "1000"))
                   Assert.Equal(-1250, Opening(nextYear, "3000"))
               End Sub)
    End Sub

    ' Carry-over rules: balance-sheet accounts (asset, liability, equity) and the P+L account start
    ' the next year with their closing balance on the same side, revenue and expense accounts start
    ' empty, and the opening-balance account takes the counter entries.
    <Fact>
    Public Sub CarryOverBalances()
        Dim name As String = NewName("Close")
        Ui.Run(Sub()
                   AsProgramUser()
                   StartWithSystem(name)
                   DefineChart()
                   Dim day As New Date(Today.Year, 5, 2)
                   Post("1000", "3000", "1000", day, "Capital paid in")
                   Post("1100", "2000", "500", day, "Loan")
                   Post("5100", "1000", "200", day, "Rent")
                   Post("1000", "4000", "300", day, "Sale")
                   CarryOver(name, name & "b")
                   ' Worked figures: account 1000 = +1000 capital - 200 rent + 300 sale = 1100;
                   ' loan +500 on 1100 and -500 on 2000; capital -1000 on 3000. Revenue 300 minus
                   ' expense 200 leaves a profit of 100, carried as a credit of -100 on 9100. The
                   ' counter entries on 9000 add up to 0, and the unposted 1200 and 2100 open at
                   ' 0.
                   Dim expected As New Dictionary(Of String, Double) From {{"1000", 1100}, {"1100", 500}, {"1200", 0}, {"2000", -500}, {"2100", 0}, {"3000", -1000}, {"9100", -100}, {"9000", 0}}
                   For Each a In expected
                       Assert.Equal(a.Value, Opening(name & "b", a.Key))
                   Next
                   ' Revenue 4000 and expense 5100 have no rows at all in the new year, not even a
                   ' zero opening row.
                   Assert.Equal(0, Query(name & "b", "SELECT * FROM AC4000").Rows.Count)
                   Assert.Equal(0, Query(name & "b", "SELECT * FROM AC5100").Rows.Count)
                   Assert.Equal(9, Query(name & "b", "SELECT * FROM JournalTable WHERE Tag = '1OB'").Rows.Count)
               End Sub)
    End Sub

    ''' <summary>
    ''' Joins every collected message with " / ", so one Contains or DoesNotContain covers all of
    ''' them.
    ''' </summary>
    Private Shared Function Messages() As String
        Return String.Join(" / ", Ui.Messages)
    End Function

    ' J3: File > Open opens another system of the folder; the data-folder tab goes back to the
    ' standard folder (after its question) and shows the access rights of the folder.
    <Fact>
    Public Sub SystemIsOpenedAndTheFolderChosen()
        Dim first As String = NewName("First")
        Dim second As String = NewName("Second")
        Ui.Run(Sub()
                   AsProgramUser()
                   StartWithSystem(first)
                   ' Creates a second system, so that File > Open has another system to switch to.
                   Answer(Of DialogNewSystem)(Sub(d)
                                                  d.TextBoxSystemName.Text = second
                                                  d.ButtonCreate.PerformClick()
                                              End Sub)
                   Forms.FORM_MAIN.ClientsToolStripMenuItem.PerformClick() ' File > New accounting system
                   ' Opens the first system again, and the assertions check that both the label
                   ' and the stored database path follow.
                   Answer(Of DialogSelectAccSystem)(Sub(d)
                                                        d.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text.Trim() = first).Selected = True
                                                        d.ButtonOpen.PerformClick()
                                                    End Sub)
                   Forms.FORM_MAIN.ÖffnenToolStripMenuItem.PerformClick()
                   Assert.Equal(first, Forms.FORM_MAIN.LabelAccSystem.Text)
                   Assert.Equal(SystemFile(first), Plain(Settings.DBPathAndName))
                   Dim rights As String = ""
                   ' The data-folder menu must open the dialog on its third tab (index 2).
                   ' ButtonStandardFolder is pressed while this handler is still installed, so any
                   ' folder browser it shows is confirmed by Answer. Only after that is the
                   ' handler replaced for the access-rights dialog, and the second system is then
                   ' opened from tab 0.
                   Answer(Of DialogSelectAccSystem)(Sub(d)
                                                        Assert.Equal(2, d.TabControl1.SelectedIndex)
                                                        d.ButtonStandardFolder.PerformClick()
                                                        Answer(Of DialogAccessRights)(Sub(r)
                                                                                          rights = r.LabelRights.Text
                                                                                          r.ButtonOK.PerformClick()
                                                                                      End Sub)
                                                        d.ButtonRights.PerformClick()
                                                        d.TabControl1.SelectedIndex = 0
                                                        d.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text.Trim() = second).Selected = True
                                                        d.ButtonOpen.PerformClick()
                                                    End Sub)
                   Forms.FORM_MAIN.FolderForAccountingDataToolStripMenuItem.PerformClick()
                   ' The question is checked against resource text String12 instead of literal
                   ' text.
                   Assert.Contains(Forms.FORM_MAIN.rm.GetString("String12"), Messages())
                   Assert.Equal(Plain(Ui.DataFolder), Plain(Settings.SelectedDBPath))
                   Assert.StartsWith("You have the rights needed", rights)
                   Assert.Equal(second, Forms.FORM_MAIN.LabelAccSystem.Text)
               End Sub)
    End Sub

    ' Access check on (Options > Global settings): a writable data folder lets File > New create a
    ' system; a folder that cannot be written is refused with the check's message.
    <Fact>
    Public Sub AccessCheckDecidesByWhetherTheFolderCanBeWritten()
        Dim name As String = NewName("Rights")
        Ui.Run(Sub()
                   AsProgramUser()
                   StartWithSystem(name)
                   ' With the access check on, the loop tries a writable folder and then a
                   ' subfolder, "Missing", that is never created. The new system is created in the
                   ' first. Exactly one "not sufficient" message is expected, from the second.
                   Settings.DataAccessCheck = True
                   Try
                       For Each folder In {Ui.DataFolder, Path.Combine(Ui.DataFolder, "Missing")}
                           Settings.SelectedDBPath = folder
                           Answer(Of DialogNewSystem)(Sub(d)
                                                          d.TextBoxSystemName.Text = name & "b"
                                                          d.ButtonCreate.PerformClick()
                                                          ' The dialog is closed if it is still open after
                                                          ' Create, so the modal call returns and the loop
                                                          ' goes on.
                                                          If d.Visible Then d.Close()
                                                      End Sub)
                           Forms.FORM_MAIN.ClientsToolStripMenuItem.PerformClick() ' File > New accounting system
                       Next
                   Finally
                       Settings.DataAccessCheck = False
                       Settings.SelectedDBPath = Ui.DataFolder
                   End Try
                   Assert.True(File.Exists(SystemFile(name & "b")), Messages())
                   Assert.Equal(1, Ui.Messages.Where(Function(m) m.Contains("are not sufficient!")).Count)
               End Sub)
    End Sub

    ' J4: File > Clients > Create makes the client directory; a client defined there (after a save
    ' without a name) gets the system, which its grid lists and removes (and is given again); a
    ' second client is added beside it; the first becomes the default client.
    <Fact>
    Public Sub ClientsAreDefinedAndGetTheirSystems()
        Dim name As String = NewName("Client")
        Dim meta As String = SystemFile("SystemMetaData")
        Ui.Run(Sub()
                   AsProgramUser()
                   ' Removing the client-directory file makes Create start from a folder that has
                   ' none. The assertion after Create shows that Create wrote it.
                   If File.Exists(meta) Then File.Delete(meta) ' a folder without client directory yet
                   StartWithSystem(name)
                   Forms.FORM_MAIN.CreateToolStripMenuItem.PerformClick()
                   Assert.True(File.Exists(meta), Messages())
                   Dim listed As String = "", removed As Integer = -1, shown As Integer
                   ' The first save has a number but no name and must be refused. The second, with
                   ' the name added, saves client 7. Focus is moved to the save button before each
                   ' save, taking it off the text box just typed into, as a user's click would.
                   Answer(Of DialogDefineClients)(Sub(d)
                                                      d.ButtonAddNew.PerformClick()
                                                      TypeInto(d.ClientNumberTextBox, "7")
                                                      d.ButtonSave.Focus()
                                                      d.ButtonSave.PerformClick()
                                                      TypeInto(d.ClientNameTextBox, "Muster")
                                                      d.ButtonSave.Focus()
                                                      d.ButtonSave.PerformClick()
                                                      d.TabControl1.SelectedIndex = 1
                                                      d.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text.Trim() = name).Selected = True
                                                      d.ButtonAdd.PerformClick()
                                                      Dim g = d.ClientSystemsDataGridView
                                                      ' Column 3 of each grid row holds the system name.
                                                      ' With one system added, the joined text must equal
                                                      ' exactly that name.
                                                      listed = String.Join(",", g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(3).Value)))
                                                      g.CurrentCell = g.Rows(0).Cells(3)
                                                      ' OnMouseClick is protected, so it is called through
                                                      ' reflection. This raises the grid's left click with
                                                      ' row 0 current, as a user's click would, before
                                                      ' Remove.
                                                      GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
                                                      d.ButtonRemove.PerformClick()
                                                      removed = g.Rows.Count
                                                      ' The system is added again after its removal, which
                                                      ' is why the ClientSystems table below still lists
                                                      ' it.
                                                      ClickOn(d.ListView1)
                                                      d.ButtonAdd.PerformClick()
                                                      d.TabControl1.SelectedIndex = 0
                                                      ' A second client, 8, is saved on the first tab, so
                                                      ' the binding source must then hold two clients.
                                                      d.ButtonAddNew.PerformClick()
                                                      TypeInto(d.ClientNumberTextBox, "8")
                                                      TypeInto(d.ClientNameTextBox, "Nordic Bakery")
                                                      d.ButtonSave.Focus()
                                                      d.ButtonSave.PerformClick()
                                                      shown = d.ClientsBindingSource.Count
                                                      d.ButtonClose.PerformClick()
                                                  End Sub)
                   Forms.FORM_MAIN.DefineClientsToolStripMenuItem.PerformClick()
                   Assert.Contains("Please enter a client name!", Messages())
                   Assert.Contains("Client 7 saved!", Messages())
                   Assert.Equal(name, listed)
                   Assert.Equal(0, removed)
                   Assert.Equal(2, shown)
                   ' Runs a query on the client-directory database and joins column 0 of its rows
                   ' with commas. Each query builds one text per row with SQLite's || operator,
                   ' for example "7 <client> <system>".
                   Dim rows = Function(sql As String) String.Join(",", Query("SystemMetaData", sql).Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString))
                   Assert.Equal("7 Muster " & name, rows("SELECT ClientNumber || ' ' || ClientName || ' ' || SystemName FROM ClientSystems"))
                   Assert.Equal("7 Muster,8 Nordic Bakery", rows("SELECT ClientNumber || ' ' || ClientName FROM Clients ORDER BY ClientNumber"))
                   ' Choosing the client in the combo box and opening from tab 0 is what makes
                   ' that client the default, which the assertions check in the settings and the
                   ' main window.
                   Answer(Of DialogSelectAccSystem)(Sub(d)
                                                        d.ClientNameComboBox.SelectedIndex = d.ClientNameComboBox.FindStringExact("Muster")
                                                        d.TabControl1.SelectedIndex = 0
                                                        d.ButtonOpen.PerformClick()
                                                    End Sub)
                   Forms.FORM_MAIN.SetDefaultClientToolStripMenuItem.PerformClick()
                   Assert.Equal("Muster", Settings.ClientNameSelected)
                   Assert.Contains("Muster", Forms.FORM_MAIN.LabelCurrentClient.Text)
               End Sub)
        Settings.ClientNameSelected = ""
    End Sub

    ' J25: a backup needs a folder first; Back up now then copies the system there; a daily copy is
    ' deleted from the list; leaving the program (File > Exit) keeps today's daily copy and drops
    ' copies older than the days to keep.
    <Fact>
    Public Sub BackupAndDailyCopies()
        Dim name As String = NewName("Backup")
        ' The backup folder sits beside the data folder and is named after the test's system, so
        ' parallel or repeated runs do not share it.
        Dim folder As String = Path.Combine(Path.GetDirectoryName(Ui.DataFolder), "Backups" & name)
        Directory.CreateDirectory(folder)
        Dim daily As String = Application.LocalUserAppDataPath
        ' A fake daily copy, ten days old, named like the program's daily copies
        ' (<system>.mdb.<day>.temp). Leaving the program is expected to delete it.
        Dim old As String = Path.Combine(daily, "Old" & name & ".mdb.1.temp")
        Try
            Ui.Run(Sub()
                       AsProgramUser()
                       StartWithSystem(name)
                       ' Emptying the backup folder makes the first OK refuse with the folder
                       ' message. The path is then set, the second OK writes the backup, and
                       ' Cancel closes the dialog.
                       Settings.BackupFolder = ""
                       Answer(Of DialogBackUp)(Sub(d)
                                                   d.RadioButtonAddNew.PerformClick()
                                                   d.OK_Button.PerformClick()
                                                   d.TextBoxDirectoryPath.Text = folder
                                                   d.ButtonBackupDirectory.PerformClick()
                                                   d.OK_Button.PerformClick()
                                                   d.Cancel_Button.PerformClick()
                                               End Sub)
                       Forms.FORM_MAIN.BackupCurrentAccountingSystemToolStripMenuItem.PerformClick()
                       Assert.Contains("Please select a Backup Directory Path!", Messages())
                       Assert.Contains("Backup has been created.", Messages())
                       ' Exactly one file may match BackUp_*_<system>.mdb, so the refused first OK
                       ' wrote nothing.
                       Assert.Single(Directory.GetFiles(folder, "BackUp_*_" & name & ".mdb"))
                       File.WriteAllText(old, "")
                       File.SetLastWriteTime(old, Today.AddDays(-10))
                       Dim listed As String = Path.Combine(daily, "Listed" & name & ".mdb.2.temp")
                       File.WriteAllText(listed, "")
                       Answer(Of DialogBackUp)(Sub(d)
                                                   d.TabControlBackup.SelectedIndex = 1
                                                   ' The list items are matched by file name alone, so
                                                   ' it does not matter whether an item holds a full
                                                   ' path.
                                                   d.ListBoxBackup.SelectedItem = d.ListBoxBackup.Items.Cast(Of Object)().First(Function(i) Path.GetFileName(i.ToString) = Path.GetFileName(listed))
                                                   d.ButtonDelete.PerformClick()
                                                   d.TabControlBackup.SelectedIndex = 0
                                                   d.Cancel_Button.PerformClick()
                                               End Sub)
                       Forms.FORM_MAIN.BackupCurrentAccountingSystemToolStripMenuItem.PerformClick()
                       Assert.False(File.Exists(listed))
                       ' Exit runs the program's shutdown inside this run. Ui.Pump(300) gives it
                       ' time before the files are checked.
                       Forms.FORM_MAIN.ExitToolStripMenuItem.PerformClick()
                       Ui.Pump(300)
                   End Sub)
            ' Today's daily copy is named by the day of the month. On the 7th, for example, it is
            ' <system>.mdb.7.temp.
            Assert.True(File.Exists(Path.Combine(daily, name & ".mdb." & Today.Day & ".temp")))
            Assert.False(File.Exists(old))
        Finally
            Settings.BackupFolder = ""
        End Try
    End Sub

    ' J26: Options > Global settings resets a lock left behind (a reset without a choice does
    ' nothing), compacts the database and keeps the AssetServer path.
    <Fact>
    Public Sub GlobalSettingsResetAndCompact()
        Dim name As String = NewName("Keep")
        Ui.Run(Sub()
                   AsProgramUser()
                   StartWithSystem(name)
                   ' Sets Posting = 1 directly in the system's SQLite file, leaving the lock that
                   ' a broken-off posting leaves.
                   Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & SystemFile(name) & ";Version=3")
                       cn.Open()
                       Using c = cn.CreateCommand()
                           c.CommandText = "UPDATE SystemInfo SET Posting = 1" ' a posting broken off
                           c.ExecuteNonQuery()
                       End Using
                   End Using
                   Dim before As Date = File.GetLastWriteTime(SystemFile(name))
                   ' Waits more than a second so that a write time after compacting can compare
                   ' later, even where file times are kept to whole seconds.
                   Threading.Thread.Sleep(1100)
                   ' The first OK has no reset choice and must do nothing. RadioButton2 and OK
                   ' then reset the lock, Compact rewrites the file, and the program path is set
                   ' before Cancel. The assertions show the path is kept all the same.
                   Answer(Of DialogMaintenance)(Sub(d)
                                                    d.OK_Button.PerformClick()
                                                    d.RadioButton2.PerformClick()
                                                    d.OK_Button.PerformClick()
                                                    d.ButtonCompact.PerformClick()
                                                    d.CheckBoxUseConfigSettings.Checked = True
                                                    d.TextBoxProgramPath.Text = "/opt/assets/AssetServer.exe"
                                                    d.Cancel_Button.PerformClick()
                                                End Sub)
                   Ui.Messages.Clear()
                   Forms.FORM_MAIN.GlobalSettingsToolStripMenuItem.PerformClick()
                   Assert.Equal(2, Ui.Messages.Count) ' the question and "Reset!", none for the reset without a choice
                   Assert.Contains("Reset!", Messages())
                   Assert.Equal(0L, CLng(Query(name, "SELECT Posting FROM SystemInfo").Rows(0)(0)))
                   ' Compacting has rewritten the file, left no .BAK copy behind and kept the
                   ' data, as the system name read back shows.
                   Assert.True(File.GetLastWriteTime(SystemFile(name)) > before)
                   Assert.False(File.Exists(SystemFile(name) & ".BAK"))
                   Assert.Equal(name, Query(name, "SELECT SystemName FROM SystemInfo").Rows(0)(0).ToString)
                   Assert.Equal("/opt/assets/AssetServer.exe", Settings.AssetServerProgramPath)
               End Sub)
        ' The settings changed through the dialog are set back outside the run, so later tests see
        ' an empty program path.
        Settings.FAUseConfigSettingsPath = False
        Settings.AssetServerProgramPath = ""
    End Sub

    ''' <summary>File > New, File > Clients > Create, the report designer's Help and Reset options.</summary>
    Private Shared Function Items(ByVal m As FORM_MAIN) As String
        ' The menu texts keep their & access-key marks, so the expected strings include them. They
        ' are joined with "|" into one comparable text.
        Return String.Join("|", {m.ClientsToolStripMenuItem, m.CreateToolStripMenuItem, m.HelpToolStripMenuItem1, m.ResetOptionsToolStripMenuItem}.Select(Function(i) i.Text))
    End Function

    ' J30: the screens switch to German and back, the report language, report header and colour
    ' scheme change, and the clock shows the date.
    <Fact>
    Public Sub LanguageReportSettingsAndColours()
        Ui.Run(Sub()
                   AsProgramUser()
                   StartWithSystem(NewName("Lang"))
                   Dim m = Forms.FORM_MAIN
                   ' The colour is saved so Finally can restore the scheme the GUI menu changed.
                   Dim colour As Color = Settings.BackColor
                   Try
                       m.GermanToolStripMenuItem.PerformClick()
                       Assert.Equal("&Datei", m.DateiToolStripMenuItem.Text)
                       Assert.Equal("&Neue Buchhaltung...|Mandantenverzeichnis &anlegen|&Hilfe|Optionen zurücksetzen", Items(m))
                       Assert.StartsWith("Geschäftsjahr", m.LabelPeriod.Text)
                       Assert.Equal("de", Settings.Language)
                       ' The second German item sets the report language, which is separate from
                       ' the screen language above.
                       m.GermanToolStripMenuItem1.PerformClick()
                       Assert.Equal("Berichtssprache: DE", m.ReportLanguageLabel.Text)
                       ' Choosing the system name as the report header turns off the client
                       ' header.
                       m.AccountingSystemToolStripMenuItem.PerformClick()
                       Assert.False(Settings.ReportHeaderClient)
                       ' Gives the clock time to rewrite its label in German before it is read.
                       Ui.Pump(400)
                       Assert.Contains("Zeit:", m.LabelDateTime.Text)
                       m.GUIToolStripMenuItem.PerformClick()
                       Assert.NotEqual(colour, Settings.BackColor)
                       ' The new colour in the settings must also be applied to the main window.
                       Assert.Equal(Settings.BackColor, m.BackColor)
                   Finally
                       ' The English items and the client-name header are chosen again even after
                       ' a failed assertion, so later tests run in English with the client header.
                       m.EnglishToolStripMenuItem.PerformClick()
                       m.EnglishToolStripMenuItem1.PerformClick()
                       m.ClientNameToolStripMenuItem.PerformClick()
                       Settings.BackColor = colour
                       ' Set to a fixed colour, because its earlier value was not saved.
                       Settings.LabelForeColor = Color.DarkSlateBlue
                   End Try
                   ' Checked after Finally: the menus, report language and header are back to
                   ' English and the client header.
                   Assert.Equal("&File", m.DateiToolStripMenuItem.Text)
                   Assert.Equal("&New accounting system...|&Create client directory|&Help|Reset options", Items(m))
                   Assert.Equal("Report Language: EN", m.ReportLanguageLabel.Text)
                   Assert.True(Settings.ReportHeaderClient)
               End Sub)
    End Sub

    ' J31: About, report designer help, and outside programs that are not installed here
    ' (calculator, report designer, e-mail, homepage, fixed assets) open or say so, without a crash.
    <Fact>
    Public Sub HelpAboutAndOutsidePrograms()
        Ui.Run(Sub()
                   AsProgramUser()
                   Dim name As String = NewName("Help")
                   StartWithSystem(name)
                   Dim m = Forms.FORM_MAIN
                   m.AboutAccountPro3000ToolStripMenuItem.PerformClick()
                   Assert.True(Forms.AboutBox1.Visible)
                   Assert.StartsWith("Version", Forms.AboutBox1.LabelVersion.Text)
                   Forms.AboutBox1.OKButton.PerformClick()
                   m.HelpToolStripMenuItem1.PerformClick()
                   Assert.True(Forms.DialogRDLDesignerHelp.Visible)
                   ' The designer help text must name the AccountBalances table that reports can
                   ' use.
                   Assert.Contains("AccountBalances", Forms.DialogRDLDesignerHelp.TextBoxHelp.Text)
                   Forms.DialogRDLDesignerHelp.ButtonClose.PerformClick()
                   m.RDLEportDesignerToolStripMenuItem.PerformClick()
                   ' After the report designer item, AccountBalances can be queried and is empty.
                   Assert.Equal(0, Query(name, "SELECT * FROM AccountBalances").Rows.Count)
                   m.ToolStripButtonCalculator.PerformClick()
                   m.WwwaccountserverorgToolStripMenuItem.PerformClick()
                   m.ContactUsToolStripMenuItem.PerformClick()
                   m.ToolStripButtonAssets.PerformClick()
                   ' Gives the outside programs, or the program's messages about them, time to
                   ' appear before the messages are checked.
                   Ui.Pump(300)
                   Assert.Contains("AssetServer has not been installed!", Messages())
                   ' None of the outside programs may lead to the restart message, which is how a
                   ' crash would show here.
                   Assert.DoesNotContain("needs to be restarted", Messages())
               End Sub)
    End Sub

End Class
