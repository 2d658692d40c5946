Imports AccountPro3000

''' <summary>
''' Brings the program to a state a user reaches by hand: started, a system created with
''' File > New and opened. Runs on the test's UI thread (inside Ui.Run).
''' </summary>
Friend Module Fixture

    Public ReadOnly Property Forms As AccountPro3000.My.MyProject.MyForms
        Get
            Return AccountPro3000.My.MyProject.Forms
        End Get
    End Property

    Private Counter As Integer

    ''' <summary>A new system name (letters only, as DialogNewSystem accepts).</summary>
    Public Function NewName(ByVal prefix As String) As String
        Counter += 1
        Dim tag As String = ""
        Dim n As Long = (DateTime.Now.Ticks \ 10000) Mod 100000000 + Counter
        Do
            tag &= ChrW(AscW("a"c) + CInt(n Mod 26))
            n \= 26
        Loop While n > 0
        Return prefix & tag
    End Function

    ''' <summary>
    ''' Starts the main window; in the system dialog it opens the named system, creating it first
    ''' with File > New (empty system) when it is not in the list.
    ''' </summary>
    Public Sub StartWithSystem(ByVal name As String)
        Dim previous = Ui.OnDialog
        Ui.OnDialog = Function(f As Form)
                          If TypeOf f Is DialogNewSystem Then
                              Dim d = CType(f, DialogNewSystem)
                              d.TextBoxSystemName.Text = name
                              d.ButtonCreate.PerformClick()
                              Return True
                          End If
                          If TypeOf f Is DialogSelectAccSystem Then
                              Dim s = CType(f, DialogSelectAccSystem)
                              Dim item = s.ListView1.Items.Cast(Of ListViewItem)().FirstOrDefault(Function(i) i.Text.Trim() = name)
                              If item Is Nothing Then
                                  s.ButtonNewSystem.PerformClick()
                              Else
                                  item.Selected = True
                                  s.ButtonOpen.PerformClick()
                              End If
                              Return True
                          End If
                          Return If(previous IsNot Nothing, previous(f), False)
                      End Function
        Forms.FORM_MAIN.Show()
        Ui.Pump(300)
        Ui.OnDialog = previous
    End Sub

    ''' <summary>Path of the open system's database file.</summary>
    Public Function SystemFile(ByVal name As String) As String
        Return Path.Combine(Ui.DataFolder, name & ".mdb")
    End Function

End Module
