''' <summary>
''' Shows an account report in an RDL viewer control and lets the user zoom, search, print it, or
''' export it to PDF, HTML, XML, CSV, XLSX or RTF. The Load handler picks English or German labels
''' from the main form's current language and stores the localized account word in strAccount. It
''' also restores the saved window size. Every export and print handler then reuses strAccount as
''' the default file or document name. Zoom choices arrive as combo-box text and are mapped to
''' viewer zoom settings, and labels in either language are accepted. The window size is written
''' back to the settings each time the form is deactivated, so the next Load restores it.
''' </summary>
Public Class FormRDLAccount

    ''' <summary>
    ''' Stays empty until Load sets the localized word, so any default file name or print document
    ''' name taken before Load would be blank.
    ''' </summary>
    Dim strAccount As String = String.Empty

    ''' <summary>
    ''' Deactivate fires every time the form loses focus, so the stored size tracks the last size
    ''' the user left the form at.
    ''' </summary>
    Private Sub FormRDLAccount_Deactivate(sender As Object, e As System.EventArgs) Handles Me.Deactivate

        ' CShort throws an OverflowException if a dimension is above 32767 pixels.
        My.Settings.FormRDLAccountHeight = CShort(Height)
        My.Settings.FormRDLAccountWidth = CShort(Width)

    End Sub

    Private Sub DialogRDLAccount_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles Me.Load

        ' Only "de" and "de-DE" give German; every other value, including the listed English ones,
        ' takes the same English branch. Setting the combo-box text here raises its TextChanged
        ' handler, so the viewer starts in fit-to-width zoom.
        Select Case My.Forms.FORM_MAIN.CurrentLanguage
            Case "en", "en-US"
                ToolStripComboBox1.Text = "Page Width"
                strAccount = "Account"
            Case "de", "de-DE"
                ToolStripComboBox1.Text = "Seitenbreite"
                strAccount = "Konto"
            Case Else
                ToolStripComboBox1.Text = "Page Width"
                strAccount = "Account"
        End Select

        ' The saved size is applied before centring, so centring uses the saved size.
        Height = My.Settings.FormRDLAccountHeight
        Width = My.Settings.FormRDLAccountWidth

        ' A location of (0,0) is taken to mean no position has been set yet, so the form is
        ' centred only in that case; any other location is kept.
        If Location = New Point(0, 0) Then
            CenterToScreen()
        End If

        RdlViewerAccount.Refresh()
        RdlViewerAccount.Rebuild()

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        ' Each click flips the find panel, so two clicks return it to its previous state.
        If RdlViewerAccount.ShowFindPanel = False Then
            RdlViewerAccount.ShowFindPanel = True
        Else
            RdlViewerAccount.ShowFindPanel = False
        End If

    End Sub

    Private Sub ToolStripComboBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.TextChanged

        ' Both the English and German labels are matched, so the zoom mode works whichever
        ' language Load chose. Percent entries become a zoom factor, for example "150%" gives 1.5.
        ' Text matching no case, such as a typed "120%", leaves the zoom unchanged.
        Select Case ToolStripComboBox1.Text

            Case "Page Width", "Seitenbreite"
                RdlViewerAccount.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.FitWidth
            Case "Whole Page", "Gesamte Seite"
                RdlViewerAccount.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.FitPage
            Case "500%"
                RdlViewerAccount.Zoom = 5.0!
            Case "200%"
                RdlViewerAccount.Zoom = 2.0!
            Case "150%"
                RdlViewerAccount.Zoom = 1.5!
            Case "100%"
                RdlViewerAccount.Zoom = 1.0!
            Case "75%"
                RdlViewerAccount.Zoom = 0.75!
            Case "50%"
                RdlViewerAccount.Zoom = 0.5!
            Case "25%"
                RdlViewerAccount.Zoom = 0.25!

        End Select

    End Sub

    Private Sub PDFToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PDFToolStripMenuItem.Click

        ' AddExtension appends the filter's extension when the user types a name without one.
        ' Cancelling the dialog skips the export, and a failed SaveAs is reported in a message box
        ' instead of being passed up.
        SaveFileDialog1.Filter = "PDF-File (*.pdf)|*.pdf"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = strAccount

        If (SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            Try
                Me.RdlViewerAccount.SaveAs(SaveFileDialog1.FileName, "pdf")

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If

    End Sub

    Private Sub HTMLToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HTMLToolStripMenuItem.Click

        SaveFileDialog1.Filter = "HTML-File (*.html)|*.html"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = strAccount

        If (SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            Try
                Me.RdlViewerAccount.SaveAs(SaveFileDialog1.FileName, "html")

            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try

        End If

    End Sub

    Private Sub XMLToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles XMLToolStripMenuItem.Click

        SaveFileDialog1.Filter = "xml-File (*.xml)|*.xml"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = strAccount

        If (SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            Try
                Me.RdlViewerAccount.SaveAs(SaveFileDialog1.FileName, "xml")

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If


    End Sub

    Private Sub CSVToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CSVToolStripMenuItem.Click

        SaveFileDialog1.Filter = "CSV-File (*.csv)|*.csv"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = strAccount

        If (SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            Try
                Me.RdlViewerAccount.SaveAs(SaveFileDialog1.FileName, "csv")

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If

    End Sub

    Private Sub ToolStripButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonClose.Click

        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub PrintDialogToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintDialogToolStripMenuItem.Click

        ' Landscape is set before the dialog is shown, so the dialog opens with that default. The
        ' document is disposed whether or not the user confirms.
        Dim myDoc As New System.Drawing.Printing.PrintDocument
        myDoc.DocumentName = strAccount
        PrintDialog1.Document = myDoc
        myDoc.DefaultPageSettings.Landscape = True

        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Me.RdlViewerAccount.Print(myDoc)
        End If

        myDoc.Dispose()

    End Sub

    Private Sub ToolStripSplitButton1_ButtonClick(sender As System.Object, e As System.EventArgs) Handles ToolStripSplitButton1.ButtonClick

        ' No dialog is shown, so the report goes to the printer already held in the new document's
        ' default settings.
        Dim myDoc As New System.Drawing.Printing.PrintDocument
        myDoc.DocumentName = strAccount
        myDoc.DefaultPageSettings.Landscape = True

        Me.RdlViewerAccount.Print(myDoc)
        myDoc.Dispose()

    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintToolStripMenuItem.Click

        Dim myDoc As New System.Drawing.Printing.PrintDocument
        myDoc.DocumentName = strAccount
        myDoc.DefaultPageSettings.Landscape = True
        Me.RdlViewerAccount.Print(myDoc)
        myDoc.Dispose()

    End Sub

    Private Sub XPSToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles XPSToolStripMenuItem.Click

        Dim myDoc As New System.Drawing.Printing.PrintDocument
        Try
            PrintDialog1.Document = myDoc
            ' The printer name is set before the dialog opens, so the XPS writer is the
            ' preselected printer. Unlike the other print paths, no document name is set here.
            myDoc.PrinterSettings.PrinterName = "Microsoft XPS Document Writer"
            myDoc.DefaultPageSettings.Landscape = True
            If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Me.RdlViewerAccount.Print(myDoc)
            End If
            myDoc.Dispose()
        Catch ex As Exception
            ' Disposal is repeated in the catch block because an exception thrown inside the Try
            ' skips the Dispose call above.
            myDoc.Dispose()
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub XLSXToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles XLSXToolStripMenuItem.Click

        ' The second filter entry lets the user choose any extension, but the format passed to
        ' SaveAs is still xlsx.
        SaveFileDialog1.Filter = "Excel files (*.xlsx)|*.xlsx|All files (*.*)|*.*"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = strAccount

        If (SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            Try
                Me.RdlViewerAccount.SaveAs(SaveFileDialog1.FileName, "xlsx")

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If

    End Sub

    Private Sub RTFToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RTFToolStripMenuItem.Click


        SaveFileDialog1.Filter = "RTF-File (*.rtf)|*.rtf"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = strAccount

        If (SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            Try
                Me.RdlViewerAccount.SaveAs(SaveFileDialog1.FileName, "rtf")

            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try

        End If

    End Sub
End Class
