''' <summary>
''' Shows a screenshot image held in PictureBox1 and lets the user print, preview, copy or save it.
''' Load sets FileName from FORM_MAIN.CurrentLanguage, and the print, preview and save handlers
''' reuse that name as the document name or default file name, so Load has to run first. Printing
''' goes through PrintDocument1, whose PrintPage handler draws a heading with the system label and
''' current time, then the image inside a border, placed according to page orientation. The
''' clipboard and save handlers act on PictureBox1.Image directly.
''' </summary>
Public Class DialogSearchScreenShot
    ''' <summary>
    ''' Base name with no extension, set once in Load and reused as the print document name and the
    ''' save dialog's suggested name.
    ''' </summary>
    Dim FileName As String
    'Print Methods
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim BoolangwuerdePortrait As Boolean = True
        Dim DTSCreen As DateTime
        Dim bLandscape As Boolean
        Dim sTheSystem As String = String.Empty
        sTheSystem = FORM_MAIN.LabelAccSystem.Text
        ' The font size is given in millimetres, so the heading keeps a 4 mm height whatever the
        ' printer resolution; the font and the pen are disposed at the end of the handler.
        Dim fHeading As New Font("Arial", 4, FontStyle.Regular, GraphicsUnit.Millimeter)
        Dim pBorder As New Pen(Color.LightSteelBlue, 0.1)
        ' Taken once per page and appended on its own line after the system label, so the printout
        ' shows when that page was rendered.
        DTSCreen = Now
        bLandscape = e.PageSettings.Landscape
        ' Portrait layout: heading at (55,60) and the image stretched into a 710 by 330 box at
        ' (55,180), in the page's default hundredths of an inch, so about 7.1 by 3.3 inches
        ' regardless of the image's own aspect ratio.
        If Not bLandscape Then
            ' Any language other than German gets the English heading.
            Select Case FORM_MAIN.CurrentLanguage
                Case "en", "en-EN"
                    e.Graphics.DrawString("SEARCH RESULTS" & Chr(10) & Chr(10) & "System:  " & sTheSystem & Chr(10) & DTSCreen, fHeading, Brushes.Black, 55, 60)
                Case "de", "de-DE"
                    e.Graphics.DrawString("SUCHERGEBNISSE" & Chr(10) & Chr(10) & "System:  " & sTheSystem & Chr(10) & DTSCreen, fHeading, Brushes.Black, 55, 60)
                Case Else
                    e.Graphics.DrawString("SEARCH RESULTS" & Chr(10) & Chr(10) & "System:  " & sTheSystem & Chr(10) & DTSCreen, fHeading, Brushes.Black, 55, 60)
            End Select
            e.Graphics.DrawImage(PictureBox1.Image, (55), (180), (710), (330))
            ' Same coordinates as the image, so the border frames it exactly.
            e.Graphics.DrawRectangle(pBorder, (55), (180), (710), (330))
        Else
            If bLandscape = BoolangwuerdePortrait Then
                Select Case FORM_MAIN.CurrentLanguage
                    Case "en", "en-EN"
                        e.Graphics.DrawString("SEARCH RESULTS" & Chr(10) & Chr(10) & "System:  " & sTheSystem & Chr(10) & DTSCreen, fHeading, Brushes.Black, 55, 40)
                    Case "de", "de-DE"
                        e.Graphics.DrawString("SUCHERGEBNISSE" & Chr(10) & Chr(10) & "System:  " & sTheSystem & Chr(10) & DTSCreen, fHeading, Brushes.Black, 55, 40)
                    Case Else
                        e.Graphics.DrawString("SEARCH RESULTS" & Chr(10) & Chr(10) & "System:  " & sTheSystem & Chr(10) & DTSCreen, fHeading, Brushes.Black, 55, 40)
                End Select
                ' Landscape layout uses a wider 1000 by 465 box at (60,140), with the heading
                ' moved up to y=40.
                e.Graphics.DrawImage(PictureBox1.Image, (60), (140), (1000), (465))
                e.Graphics.DrawRectangle(pBorder, (60), (140), (1000), (465))
            End If
        End If
        fHeading.Dispose()
        pBorder.Dispose()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Opens the default mail client through a mailto URI; the body only names a path as text
        ' and attaches nothing.
        System.Diagnostics.Process.Start("mailto:support@mail.example?subject=Screenshot&Body=d:\SearchResults.png")
    End Sub
    Private Sub PageSetupToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem1.Click
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub PrintDialogToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintDialogToolStripMenuItem1.Click
        ' Printing happens only when the dialog returns OK; Cancel prints nothing.
        If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
            PrintDocument1.DocumentName = FileName
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        ' Names whatever document the preview dialog holds before showing it.
        PrintPreviewDialog1.Document.DocumentName = FileName
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        PrintDocument1.DocumentName = FileName
        ' Prints immediately with the document's current settings, without showing a print dialog.
        PrintDocument1.Print()
    End Sub

    Private Sub DruckenToolStripButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckenToolStripButton.ButtonClick
        'Printdocument
        PrintDocument1.DocumentName = FileName
        PrintDocument1.Print()
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                Me.PictureBox1.Image.Save(SaveFileDialog1.FileName)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    Private Sub ButtonPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonPreview.Click
        PrintPreviewDialog1.Document.DocumentName = FileName
        PrintPreviewDialog1.ShowDialog()

    End Sub
    Private Sub ButtonClipboard_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonClipboard.Click
        Clipboard.SetImage(PictureBox1.Image)
        ' Background mode lets the handler return while the sound is still playing.
        My.Computer.Audio.Play(My.Resources.SoundCopytoClipboard, AudioPlayMode.Background)
    End Sub

    Private Sub ToolStripButtonSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonSave.Click
        ' Prefills the dialog with the language-dependent name; failures from Image.Save, such as
        ' an unwritable path, are shown in a message box instead of propagating.
        SaveFileDialog1.FileName = FileName

        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                Me.PictureBox1.Image.Save(SaveFileDialog1.FileName)
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub DialogSearchScreenShot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Languages other than German fall back to the English file name.
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                Me.FileName = "SearchResults"
            Case "de", "de-DE"
                Me.FileName = "Suchergebnisse"
            Case Else
                Me.FileName = "SearchResults"
        End Select

    End Sub
End Class
