Imports AccountPro3000

Public Class StartTests

    ' J1, J2: the start shows the system dialog; File > New creates an empty system there and Open unlocks the main window.
    ' Cancel at File > New's question creates nothing and leaves the open system's info as it was.
    <Fact>
    Public Sub NewSystemIsCreatedAndOpenedFromTheStart()
        Ui.Run(Sub()
                   Dim name As String = NewName("Start")
                   StartWithSystem(name)
                   Assert.True(Forms.FORM_MAIN.ToolStripButtonTrans.Enabled, String.Join(" / ", Ui.Messages))
                   Assert.Equal(name, Forms.FORM_MAIN.LabelAccSystem.Text)
                   Assert.True(File.Exists(SystemFile(name)))
                   InDialog(Of DialogNewSystem)(Sub(d)
                                                    d.TextBoxSystemName.Text = name & "b"
                                                    Ui.Answers.Enqueue(DialogResult.Cancel)
                                                    d.ButtonCreate.PerformClick()
                                                End Sub, Forms.FORM_MAIN.ClientsToolStripMenuItem)
                   Assert.False(File.Exists(SystemFile(name & "b")))
                   Assert.Equal(1, Query(name, "SELECT * FROM SystemInfo").Rows.Count)
               End Sub)
    End Sub

End Class
