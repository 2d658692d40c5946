' Shows a captured image of the transactions in PictureBox1 and lets the user save it, copy it to
' the clipboard, print it or preview it. The Load handler picks a language-specific FileName from
' FORM_MAIN.CurrentLanguage, and the save and print handlers then reuse it as the suggested file
' name and the print job's DocumentName. All the printing routes end in PrintDocument1_PrintPage,
' which draws a header and the image for one page.
Imports System.Drawing.Printing
Public Class DialogTransScreenShot
    ''' <summary>
    ''' Set only in the Load handler, so the other handlers read the value chosen there.
    ''' </summary>
    Dim FileName As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Hands OK back to whoever opened the dialog with ShowDialog; the Cancel handler below
        ' does the same with Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws one page, since HasMorePages is never set. Printer graphics default to hundredths of
    ''' an inch, so in portrait the image box at (55,180) sized 710×400 is 7.1 by 4.0 inches,
    ''' starting 0.55 inch from the left. DrawImage stretches the image to fill that box whatever
    ''' its own aspect ratio.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim DocumentText As String
        Dim Breaker As Boolean = True
        Dim SystemSelected As String = String.Empty
        ' Read at print time, so the header shows the system currently displayed on the main form.
        SystemSelected = FORM_MAIN.LabelAccSystem.Text
        ' Concatenating with & turns the date into text using the current culture's format.
        Dim CurrentDate As Date = Now
        ' The size is given in millimetres, so the text height does not depend on the page unit.
        Dim HeaderFont As New Font("Arial", 4, FontStyle.Regular, GraphicsUnit.Millimeter)
        Dim FramePen As New Pen(Color.LightSteelBlue, 0.1)
        ' The orientation of the page being drawn decides the layout; the Landscape branch applies
        ' whenever it is True, since Breaker never changes.
        Dim LandscapeValue As Boolean = e.PageSettings.Landscape
        Dim CultureSwitcher As String
        If LandscapeValue = False Then
            CultureSwitcher = FORM_MAIN.CurrentLanguage
            ' Only exact codes match; for example "de-AT" falls to Case Else and gets the English
            ' title.
            Select Case CultureSwitcher
                Case "en", "en-EN"
                    ' The line feeds give four lines: the title, a blank line, the system name and
                    ' the date.
                    DocumentText = "TRANSACTIONS" & ChrW(10) & ChrW(10) & "System:  " & SystemSelected & ChrW(10) & CurrentDate
                    e.Graphics.DrawString(DocumentText, HeaderFont, Brushes.Black, 55, 60)
                Case "de", "de-DE"
                    DocumentText = "BUCHUNGEN" & ChrW(10) & ChrW(10) & "System:  " & SystemSelected & ChrW(10) & CurrentDate
                    e.Graphics.DrawString(DocumentText, HeaderFont, Brushes.Black, 55, 60)
                Case Else
                    DocumentText = "TRANSACTIONS" & ChrW(10) & ChrW(10) & "System:  " & SystemSelected & ChrW(10) & CurrentDate
                    e.Graphics.DrawString(DocumentText, HeaderFont, Brushes.Black, 55, 60)
            End Select
            e.Graphics.DrawImage(PictureBox1.Image, 55, 180, 710, 400)
            ' The frame uses the same rectangle as the image and is drawn after it, so the border
            ' sits on top of the image edges.
            e.Graphics.DrawRectangle(FramePen, 55, 180, 710, 400)
        ElseIf LandscapeValue = Breaker Then
            CultureSwitcher = FORM_MAIN.CurrentLanguage
            Select Case CultureSwitcher
                Case "en", "en-EN"
                    DocumentText = "TRANSACTIONS" & ChrW(10) & ChrW(10) & "System:  " & SystemSelected & ChrW(10) & CurrentDate
                    e.Graphics.DrawString(DocumentText, HeaderFont, Brushes.Black, 55, 40)
                Case "de", "de-DE"
                    DocumentText = "BUCHUNGEN" & ChrW(10) & ChrW(10) & "System:  " & SystemSelected & ChrW(10) & CurrentDate
                    e.Graphics.DrawString(DocumentText, HeaderFont, Brushes.Black, 55, 40)
                Case Else
                    DocumentText = "TRANSACTIONS" & ChrW(10) & ChrW(10) & "System:  " & SystemSelected & ChrW(10) & CurrentDate
                    e.Graphics.DrawString(DocumentText, HeaderFont, Brushes.Black, 55, 40)
            End Select
            ' In landscape the box grows to 10 by 6 inches, and the header moves up to y=40.
            e.Graphics.DrawImage(PictureBox1.Image, 60, 140, 1000, 600)
            e.Graphics.DrawRectangle(FramePen, 60, 140, 1000, 600)
        End If
        ' Font and pen are created on every page, so they are released here each time.
        HeaderFont.Dispose()
        FramePen.Dispose()

    End Sub

    Private Sub ToolStripButtonSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonSave.Click
        ' Presets the dialog with the language-specific name.
        SaveFileDialog1.FileName = FileName
        Dim resultSave As DialogResult = SaveFileDialog1.ShowDialog()
        If resultSave = Windows.Forms.DialogResult.OK Then
            Try
                ' The file format is not taken from the chosen extension. Any failure while saving
                ' is shown to the user.
                PictureBox1.Image.Save(SaveFileDialog1.FileName)
            Catch ex As Exception
                ' Shows the exception message and leaves the dialog open.
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub ToolStripSplitButton1_ButtonClick(sender As System.Object, e As System.EventArgs) Handles ToolStripSplitButton1.ButtonClick
        ' Prints straight away with PrintDocument1's current settings, without asking the user
        ' anything.
        PrintDocument1.DocumentName = FileName
        PrintDocument1.Print()
    End Sub

    Private Sub ButtonPreview_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPreview.Click
        PrintPreviewDialog1.Document.DocumentName = FileName
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub PrintDialogToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintDialogToolStripMenuItem.Click
        ' Prints only when the user confirms with OK; Cancel prints nothing.
        Dim resultPrint As DialogResult = PrintDialog1.ShowDialog()
        If resultPrint = Windows.Forms.DialogResult.OK Then
            PrintDocument1.DocumentName = FileName
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        PrintPreviewDialog1.Document.DocumentName = FileName
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        PrintDocument1.DocumentName = FileName
        PrintDocument1.Print()
    End Sub

    Private Sub ButtonClipboard_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClipboard.Click
        ' Replaces the clipboard contents with the image. The sound plays in the background, so
        ' the handler returns without waiting for it to finish.
        Clipboard.SetImage(PictureBox1.Image)
        My.Computer.Audio.Play(My.Resources.SoundCopytoClipboard, AudioPlayMode.Background)
    End Sub

    Private Sub DialogTransScreenShot_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Uses the same language codes as PrintPage; any other code falls back to the English
        ' name.
        Dim CultureSwitcher As String = FORM_MAIN.CurrentLanguage
        Select Case CultureSwitcher
            Case "en", "en-EN"
                FileName = "Transactions"
            Case "de", "de-DE"
                FileName = "Buchungen"
            Case Else
                FileName = "Transactions"
        End Select
    End Sub
End Class
