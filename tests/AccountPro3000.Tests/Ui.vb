Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs a test body on its own STA thread, as the program's UI thread, and answers the message boxes
''' and modal dialogs the program shows on the way, the way a user would.
''' </summary>
Public Class Ui

    ''' <summary>Texts of every message box shown during the run, in order.</summary>
    Public Shared Messages As New List(Of String)
    ''' <summary>Answers for the next message boxes (OK/Yes when none is queued).</summary>
    Public Shared Answers As New Queue(Of DialogResult)
    ''' <summary>Called for a modal form other than a message box; returns True when it handled it.</summary>
    Public Shared OnDialog As Func(Of Form, Boolean)

    Private Shared WithEvents Ticker As System.Windows.Forms.Timer
    Private Shared Busy As Boolean
    Private Shared Trace As Boolean = Environment.GetEnvironmentVariable("UI_TRACE") <> ""
    Private Shared Handling As New HashSet(Of Form)

    ''' <summary>The standard data folder, made and filled with the shipped templates as ./start does.</summary>
    Public Shared ReadOnly Property DataFolder As String
        Get
            Dim folder As String = AccountPro3000.Module1_DBInfo.BeltaVikDataRoot & "/AccountServer/ClientReports/AccountServerData"
            If Not Directory.Exists(folder) Then
                Directory.CreateDirectory(folder)
                For Each f As String In Directory.GetFiles(Path.Combine(Path.GetDirectoryName(GetType(Ui).Assembly.Location), "Templates"))
                    File.Copy(f, Path.Combine(folder, Path.GetFileName(f)))
                Next
            End If
            Return folder
        End Get
    End Property

    Public Shared Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim unused As String = DataFolder
        Messages.Clear()
        Answers.Clear()
        Dim t As New Thread(Sub()
                                Ticker = New System.Windows.Forms.Timer With {.Interval = 150}
                                Ticker.Start()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    Ticker.Stop()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        Try
                                            f.Dispose()
                                        Catch
                                        End Try
                                    Next
                                    ' closed default instances too: Mono fails when the finalizer disposes them at exit
                                    Dim defaults As Object = AccountPro3000.My.MyProject.Forms
                                    For Each fld As FieldInfo In defaults.GetType().GetFields(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance)
                                        If GetType(Form).IsAssignableFrom(fld.FieldType) AndAlso fld.GetValue(defaults) IsNot Nothing Then
                                            Try
                                                CType(fld.GetValue(defaults), Form).Dispose()
                                            Catch
                                            End Try
                                        End If
                                    Next
                                    OnDialog = Nothing
                                End Try
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("UI test did not finish")
        If failure IsNot Nothing Then Throw New Exception(failure.Message & " | messages: " & String.Join(" / ", Messages), failure)
    End Sub

    ''' <summary>Lets the message loop run for a while (timers, pending events).</summary>
    Public Shared Sub Pump(Optional ByVal ms As Integer = 300)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do While Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    Private Shared Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        If Busy Then Return
        Dim act As Action = Nothing
        Dim target As Form = Nothing
        Busy = True
        Try
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If Trace Then Console.WriteLine("UI: " & f.GetType().Name & " visible=" & f.Visible & " modal=" & f.Modal & " enabled=" & f.Enabled)
                If Not f.Visible Then Continue For
                If f.GetType().Name = "MessageBoxForm" Then
                    Dim fld As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    Messages.Add(f.Text & ": " & If(fld Is Nothing, "", CStr(fld.GetValue(f))))
                    If Trace Then Console.WriteLine("MSG: " & Messages.Last())
                    Dim wanted As DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.None)
                    Dim buttons = f.Controls.OfType(Of Button)().ToList()
                    Dim b As Button = buttons.FirstOrDefault(Function(x) x.DialogResult = wanted)
                    If b Is Nothing Then b = buttons.FirstOrDefault(Function(x) x.DialogResult = DialogResult.Yes OrElse x.DialogResult = DialogResult.OK)
                    If b Is Nothing Then b = buttons.FirstOrDefault()
                    Dim box As Form = f
                    act = Sub() If b IsNot Nothing Then b.PerformClick() Else box.Close()
                    target = box
                    Exit For
                ElseIf f.Modal AndAlso f.Enabled AndAlso OnDialog IsNot Nothing AndAlso Not Handling.Contains(f) Then
                    Dim dlg As Form = f
                    Dim handler = OnDialog
                    target = dlg
                    Handling.Add(dlg)
                    act = Sub()
                              Try
                                  handler(dlg)
                              Finally
                                  Handling.Remove(dlg)
                              End Try
                          End Sub
                End If
            Next
        Catch
        Finally
            Busy = False
        End Try
        ' posted, not run inside the tick: Mono fires no tick while one is running
        If act IsNot Nothing Then target.BeginInvoke(act)
    End Sub

End Class
