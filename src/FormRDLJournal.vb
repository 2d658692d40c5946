' Shows the journal report in an RdlViewer control and lets the user zoom, search, export and
' print it. Load restores the window size that Deactivate saves to My.Settings, centers the form
' if it sits at the screen origin, and sets the zoom combo's text; that text change then sets the
' viewer's zoom through ToolStripComboBox1_TextChanged. Every export handler reuses
' SaveFileDialog1, resetting its filter and file name, and passes a format string to the viewer's
' SaveAs. The print handlers build a throwaway landscape PrintDocument and hand it to the viewer's
' Print.
Imports System.IO

Public Class FormRDLJournal

    ''' <summary>
    ''' Schließt das Fenster
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ButtonQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub FormRDLJournal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires on every return to this window, not just the first showing, so this call
        ' repeats each time; FormClosed makes the same call.
        FORM_MAIN.PleaseWait(False)
    End Sub

    ''' <summary>
    ''' Damit die Größe und Position gespeichert wird
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FormRDLJournal_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Only height and width are stored, and Load reads them back on the next open; CShort
        ' raises an OverflowException for a size above 32767.
        My.Settings.JournalHeight = CShort(Me.Height)
        My.Settings.JournalWidth = CShort(Me.Width)
    End Sub


    Private Sub FormRDLJournal_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FORM_MAIN.PleaseWait(False)
    End Sub
    Public Sub FormRDLJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The origin point is the marker for a form that has not been placed anywhere yet.
        Dim loc As Drawing.Point = New Drawing.Point(0, 0)

        ' The saved size is applied before centering, so CenterToScreen works from the saved
        ' size.
        Me.Height = My.Settings.JournalHeight
        Me.Width = My.Settings.JournalWidth

        ' The form is centered only when it sits exactly at (0,0); any other location, such as one
        ' set by the designer, is kept as it is.
        If Me.Location = loc Then
            Me.CenterToScreen()
        End If


        ' Setting the Text raises TextChanged, so the zoom handler runs at once and switches the
        ' viewer to page-width zoom. For example, "de" sets "Seitenbreite", which matches the
        ' page-width case. Any other language falls back to the English label.
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                Me.ToolStripComboBox1.Text = "Page Width"
            Case "de", "de-DE"
                Me.ToolStripComboBox1.Text = "Seitenbreite"
            Case Else
                Me.ToolStripComboBox1.Text = "Page Width"
        End Select

        ' Refresh and Rebuild run after the zoom text is set, so the rebuilt report uses the
        ' page-width zoom chosen just above.
        RdlViewerJournal.Refresh()
        RdlViewerJournal.Rebuild()
        Me.TopMost = False



    End Sub

    ''' <summary>
    ''' Both the English and the German label strings are matched, so either language's combo
    ''' entries work. Text that matches no case leaves the zoom unchanged.
    ''' </summary>
    Private Sub ToolStripComboBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.TextChanged
        Select Case Me.ToolStripComboBox1.Text
            Case "Page Width", "Seitenbreite"

                ' Page Width and Whole Page set ZoomMode so the viewer fits the page itself. The
                ' percentage cases below set Zoom directly as a factor, so "500%" becomes 5 and
                ' "25%" becomes 0.25.
                RdlViewerJournal.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.PageWidth
            Case "Whole Page", "Gesamte Seite"

                RdlViewerJournal.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.FullPage
            Case "500%"

                RdlViewerJournal.Zoom = 5
            Case "200%"

                RdlViewerJournal.Zoom = 2

            Case "150%"

                ' The ! suffix makes 1.5 a Single literal.
                RdlViewerJournal.Zoom = 1.5!
            Case "100%"

                RdlViewerJournal.Zoom = 1
            Case "75%"

                RdlViewerJournal.Zoom = 0.75!
            Case "50%"

                RdlViewerJournal.Zoom = 0.5!
            Case "25%"

                RdlViewerJournal.Zoom = 0.25!

        End Select
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.SaveFileDialog1.FileName = "Journal.csv"

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                RdlViewerJournal.SaveAs(SaveFileDialog1.FileName, "csv")
            Catch ex As Exception

            End Try
        Else

        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.SaveFileDialog1.FileName = "Journal.csv"

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            Try
                RdlViewerJournal.SaveAs(SaveFileDialog1.FileName, "csv")
            Catch ex As Exception

            End Try

        Else

        End If
    End Sub
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Me.SaveFileDialog1.Filter = "PDF-File (*.pdf)|*.pdf"
        Me.SaveFileDialog1.AddExtension = True
        Me.SaveFileDialog1.FileName = "Journal"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            Try
                RdlViewerJournal.SaveAs(SaveFileDialog1.FileName, "pdf")
            Catch ex As Exception

            End Try


        Else

        End If
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        ' Each click flips the find panel between shown and hidden.
        If Me.RdlViewerJournal.ShowFindPanel = False Then
            Me.RdlViewerJournal.ShowFindPanel = True
        Else
            Me.RdlViewerJournal.ShowFindPanel = False
        End If
    End Sub

    ''' <summary>
    ''' Filter, AddExtension and FileName are set on every export because SaveFileDialog1 is shared,
    ''' and another handler may have left a different filter. AddExtension appends ".html" to the
    ''' default name "Journal". If the user cancels, nothing is written. A failure in SaveAs is
    ''' shown as a message box.
    ''' </summary>
    Private Sub HTMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HTMLToolStripMenuItem.Click
        Me.SaveFileDialog1.Filter = "HTML-File (*.html)|*.html"
        Me.SaveFileDialog1.AddExtension = True
        Me.SaveFileDialog1.FileName = "Journal"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            Try
                RdlViewerJournal.SaveAs(SaveFileDialog1.FileName, "html")
            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try


        Else

        End If
    End Sub

    Private Sub CSVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSVToolStripMenuItem.Click
        ' The same pattern as the HTML export, with "csv" as both the filter extension and the
        ' SaveAs format.
        Me.SaveFileDialog1.Filter = "CSV-File (*.csv)|*.csv"
        Me.SaveFileDialog1.AddExtension = True
        Me.SaveFileDialog1.FileName = "Journal"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            Try
                RdlViewerJournal.SaveAs(SaveFileDialog1.FileName, "csv")
            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try

        Else

        End If
    End Sub

    Private Sub PDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDFToolStripMenuItem.Click
        ' The same pattern, with the PDF filter and the "pdf" format.
        Me.SaveFileDialog1.Filter = "PDF-File (*.pdf)|*.pdf"
        Me.SaveFileDialog1.AddExtension = True
        Me.SaveFileDialog1.FileName = "Journal"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            Try
                RdlViewerJournal.SaveAs(SaveFileDialog1.FileName, "pdf")
            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try


        Else

        End If
    End Sub

    Private Sub XMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XMLToolStripMenuItem.Click
        ' The same pattern, with the XML filter and the "xml" format.
        Me.SaveFileDialog1.Filter = "XML-File (*.xml)|*.xml"
        Me.SaveFileDialog1.AddExtension = True
        Me.SaveFileDialog1.FileName = "Journal"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            Try
                RdlViewerJournal.SaveAs(SaveFileDialog1.FileName, "xml")
            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try

        Else

        End If
    End Sub

    ''' <summary>
    ''' Close runs the FormClosed handler before Dispose releases the form.
    ''' </summary>
    Private Sub ToolStripButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The PrintDocument is attached to the dialog before it is shown, so the user's choices go
    ''' into its PrinterSettings. Landscape is set beforehand, so it is the starting page
    ''' orientation. The document is disposed whether or not the user confirmed.
    ''' </summary>
    Private Sub PrintDialogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintDialogToolStripMenuItem.Click
        Dim doc As New Printing.PrintDocument
        doc.DocumentName = "Journal"
        PrintDialog1.Document = doc

        doc.DefaultPageSettings.Landscape = True


        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            RdlViewerJournal.Print(doc)
        End If

        doc.Dispose()

    End Sub

    ''' <summary>
    ''' Clicking the split button prints straight away in landscape, with no dialog, using the new
    ''' PrintDocument's default printer settings.
    ''' </summary>
    Private Sub SplitButtonPrint_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplitButtonPrint.ButtonClick
        Dim doc As New Printing.PrintDocument
        doc.DocumentName = "Journal"


        doc.DefaultPageSettings.Landscape = True


        RdlViewerJournal.Print(doc)


        doc.Dispose()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Prints the same way as the split button, without a dialog.
        Dim doc As New Printing.PrintDocument
        doc.DocumentName = "Journal"


        doc.DefaultPageSettings.Landscape = True

        RdlViewerJournal.Print(doc)

        doc.Dispose()
    End Sub

    Private Sub XPSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XPSToolStripMenuItem.Click

        Try
            ' The printer name is preset to the XPS writer, but the dialog is still shown, so the
            ' user can pick another printer. Unlike the other print paths, no DocumentName is set
            ' here. Any exception raised while setting up or printing is shown as a message box.
            Dim doc As New Printing.PrintDocument
            PrintDialog1.Document = doc
            doc.PrinterSettings.PrinterName = "Microsoft XPS Document Writer"


            doc.DefaultPageSettings.Landscape = True

            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                RdlViewerJournal.Print(doc)
            End If

            doc.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try


    End Sub

    Private Sub XLSXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XLSXToolStripMenuItem.Click
        ' The same export pattern, with the XLSX filter and the "xlsx" format.
        Me.SaveFileDialog1.Filter = "XLSX-File (*.xlsx)|*.xlsx"
        Me.SaveFileDialog1.AddExtension = True
        Me.SaveFileDialog1.FileName = "Journal"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            Try
                RdlViewerJournal.SaveAs(SaveFileDialog1.FileName, "xlsx")
            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try

        Else

        End If
    End Sub

    Private Sub RTFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTFToolStripMenuItem.Click
        ' The same export pattern, with the RTF filter and the "rtf" format.
        Me.SaveFileDialog1.Filter = "RTF-File (*.rtf)|*.rtf"
        Me.SaveFileDialog1.AddExtension = True
        Me.SaveFileDialog1.FileName = "Journal"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            Try
                RdlViewerJournal.SaveAs(SaveFileDialog1.FileName, "rtf")
            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try

        Else

        End If
    End Sub
End Class
