Imports AccountPro3000

Public Class StartTests

    <Fact>
    Public Sub NewSystemIsCreatedAndOpenedFromTheStart()
        Ui.Run(Sub()
                   Dim forms = AccountPro3000.My.MyProject.Forms
                   Dim name As String = "Start" & DateTime.Now.Ticks Mod 100000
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
                                     Return False
                                 End Function
                   forms.FORM_MAIN.Show()
                   Ui.Pump(500)
                   Assert.True(forms.FORM_MAIN.ToolStripButtonTrans.Enabled, String.Join(" / ", Ui.Messages))
                   Assert.Equal(name, forms.FORM_MAIN.LabelAccSystem.Text)
               End Sub)
    End Sub

End Class
