Imports AccountPro3000

Public Class StartTests

    ' J1, J2: the start shows the system dialog; File > New creates an empty system there and Open unlocks the main window.
    <Fact>
    Public Sub NewSystemIsCreatedAndOpenedFromTheStart()
        Ui.Run(Sub()
                   Dim name As String = NewName("Start")
                   StartWithSystem(name)
                   Assert.True(Forms.FORM_MAIN.ToolStripButtonTrans.Enabled, String.Join(" / ", Ui.Messages))
                   Assert.Equal(name, Forms.FORM_MAIN.LabelAccSystem.Text)
                   Assert.True(File.Exists(SystemFile(name)))
               End Sub)
    End Sub

End Class
