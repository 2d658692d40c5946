''' <summary>
''' Viewer of the cost center report (RDL). DialogSelectCCToView.ShowRDLCostCenterSheet fills the
''' scratch table, sets SourceFile and Parameters of RdlViewerCC, rebuilds it and then shows this
''' form with ShowDialog; the form itself only offers zoom, find, save and print.
''' </summary>
Public Class FormRDLCostCenter

    ''' <summary>
    ''' Set by language in Load and used as the default file name and print document name.
    ''' </summary>
    Dim strCostCenter As String = String.Empty

    Private Sub FormRDLCostCenter_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The caller turned the wait indicator on before building the report.
        FORM_MAIN.PleaseWait(False)
    End Sub

    Private Sub FormRDLCostCenter_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FORM_MAIN.PleaseWait(False)
    End Sub

    Private Sub FormRDLCostCenter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The report was built by the caller before ShowDialog, so it is not rebuilt here. The
        ' caller reuses the closed form, so Load can run more than once.
        ToolStripComboBox1.Items.Clear()
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                Me.Text = "Kostenstellenbericht"
                strCostCenter = "Kostenstelle"
                ToolStripComboBox1.Items.AddRange(New Object() {"Seitenbreite", "Gesamte Seite", "500%", "200%", "150%", "100%", "75%", "50%", "25%"})
                ToolStripComboBox1.Text = "Seitenbreite"
                ToolStripDropDownButton1.ToolTipText = "Speichern unter"
                ToolStripButton1.ToolTipText = "Suchen"
                ToolStripSplitButton1.ToolTipText = "Drucken"
                PrintDialogToolStripMenuItem.Text = "Drucken mit Dialog..."
                PrintToolStripMenuItem.Text = "Drucken"
                ToolStripButtonClose.Text = "Schließen"
            Case Else
                Me.Text = "Cost Center Report"
                strCostCenter = "CostCenter"
                ToolStripComboBox1.Items.AddRange(New Object() {"Page Width", "Whole Page", "500%", "200%", "150%", "100%", "75%", "50%", "25%"})
                ToolStripComboBox1.Text = "Page Width"
                ToolStripDropDownButton1.ToolTipText = "Save as"
                ToolStripButton1.ToolTipText = "Find"
                ToolStripSplitButton1.ToolTipText = "Print"
                PrintDialogToolStripMenuItem.Text = "Print with dialog..."
                PrintToolStripMenuItem.Text = "Print"
                ToolStripButtonClose.Text = "Close"
        End Select

    End Sub

    Private Sub ToolStripComboBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.TextChanged

        Select Case ToolStripComboBox1.Text
            Case "Page Width", "Seitenbreite"
                RdlViewerCC.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.FitWidth
            Case "Whole Page", "Gesamte Seite"
                RdlViewerCC.ZoomMode = fyiReporting.RdlViewer.ZoomEnum.FitPage
            Case "500%"
                RdlViewerCC.Zoom = 5.0!
            Case "200%"
                RdlViewerCC.Zoom = 2.0!
            Case "150%"
                RdlViewerCC.Zoom = 1.5!
            Case "100%"
                RdlViewerCC.Zoom = 1.0!
            Case "75%"
                RdlViewerCC.Zoom = 0.75!
            Case "50%"
                RdlViewerCC.Zoom = 0.5!
            Case "25%"
                RdlViewerCC.Zoom = 0.25!
        End Select

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        RdlViewerCC.ShowFindPanel = Not RdlViewerCC.ShowFindPanel
    End Sub

    ''' <summary>
    ''' Asks for the file name (the filter gives the extension) and saves the report in that format.
    ''' </summary>
    Private Sub SaveReportAs(ByVal strFilter As String, ByVal strType As String)

        SaveFileDialog1.Filter = strFilter
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = strCostCenter

        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                RdlViewerCC.SaveAs(SaveFileDialog1.FileName, strType)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    Private Sub PDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDFToolStripMenuItem.Click
        SaveReportAs("PDF-File (*.pdf)|*.pdf", "pdf")
    End Sub

    Private Sub CSVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSVToolStripMenuItem.Click
        SaveReportAs("CSV-File (*.csv)|*.csv", "csv")
    End Sub

    Private Sub HTMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HTMLToolStripMenuItem.Click
        SaveReportAs("HTML-File (*.html)|*.html", "html")
    End Sub

    Private Sub XMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XMLToolStripMenuItem.Click
        SaveReportAs("xml-File (*.xml)|*.xml", "xml")
    End Sub

    Private Sub XLSXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XLSXToolStripMenuItem.Click
        SaveReportAs("Excel files (*.xlsx)|*.xlsx|All files (*.*)|*.*", "xlsx")
    End Sub

    Private Sub RTFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTFToolStripMenuItem.Click
        SaveReportAs("RTF-File (*.rtf)|*.rtf", "rtf")
    End Sub

    Private Sub XPSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XPSToolStripMenuItem.Click

        Try
            Dim myDoc As New System.Drawing.Printing.PrintDocument
            PrintDialog1.Document = myDoc
            ' Only the printer is preselected; the dialog still lets the user choose another one.
            myDoc.PrinterSettings.PrinterName = "Microsoft XPS Document Writer"
            If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                RdlViewerCC.Print(myDoc)
            End If
            myDoc.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub PrintDialogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintDialogToolStripMenuItem.Click

        Dim myDoc As New System.Drawing.Printing.PrintDocument
        myDoc.DocumentName = strCostCenter
        PrintDialog1.Document = myDoc

        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            RdlViewerCC.Print(myDoc)
        End If

        myDoc.Dispose()

    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click, ToolStripSplitButton1.ButtonClick

        ' No dialog: a new PrintDocument starts from the default printer settings.
        Dim myDoc As New System.Drawing.Printing.PrintDocument
        myDoc.DocumentName = strCostCenter
        RdlViewerCC.Print(myDoc)
        myDoc.Dispose()

    End Sub

    Private Sub ToolStripButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonClose.Click
        Me.Close()
    End Sub

End Class
