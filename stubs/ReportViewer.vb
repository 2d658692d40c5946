' Stand-in for Microsoft.Reporting.WinForms (ReportViewer, LocalReport, ReportDataSource,
' ReportParameter, ZoomMode, DisplayMode), the RDLC viewer that DialogPrintAllAccInOne and
' FormRDLCCostCenter host; the real library cannot be had here. Only the members the program uses.
' RefreshReport reads LocalReport.ReportPath, takes the rows of the data sources the program
' added (DataTable or BindingSource, matched to the file's data sets by name) and the parameters
' set with SetParameters, and shows them plainly (stubs/ReportStandIn.vb). Its small toolbar
' exports the shown rows to a file. PrintDialog shows the print dialog and prints as RdlViewer does.

Namespace Global.Microsoft.Reporting.WinForms

    Public Enum ZoomMode
        FullPage
        PageWidth
        Percent
    End Enum

    Public Enum DisplayMode
        Normal
        PrintLayout
    End Enum

    Public Class ReportParameter
        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Values.Add(value)
        End Sub

        Public Property Name As String
        Public ReadOnly Property Values As New System.Collections.Specialized.StringCollection
    End Class

    Public Class ReportDataSource
        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public Sub New(ByVal name As String, ByVal dataSourceValue As Object)
            Me.Name = name
            Value = dataSourceValue
        End Sub

        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class ReportDataSourceCollection
        Inherits System.Collections.ObjectModel.Collection(Of ReportDataSource)
    End Class

    Public Class LocalReport
        Friend ReadOnly ParameterValues As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Property ReportPath As String
        Public Property DisplayName As String
        ''' <summary>
        ''' The stub only stores ReportEmbeddedResource, and RefreshReport reads ReportPath alone.
        ''' The real LocalReport can load its definition from this embedded resource.
        ''' </summary>
        Public Property ReportEmbeddedResource As String
        Public ReadOnly Property DataSources As New ReportDataSourceCollection

        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            For Each p As ReportParameter In parameters
                ' The stub keeps only the first value of each parameter and stores any name
                ' without a check. The real LocalReport keeps every value and rejects a parameter
                ' that the report does not define.
                ParameterValues(p.Name) = If(p.Values.Count > 0, p.Values(0), String.Empty)
            Next
        End Sub

        Public Sub SetParameters(ByVal parameter As ReportParameter)
            SetParameters(New ReportParameter() {parameter})
        End Sub
    End Class

    Public Class ReportViewer
        Inherits System.Windows.Forms.Control

        Private ReadOnly pane As New Global.ReportStandIn.ReportPane
        Private ReadOnly toolbar As New ToolStrip
        Private rendered As Global.ReportStandIn.RenderedReport
        Private _zoomMode As ZoomMode = ZoomMode.PageWidth

        Public ReadOnly Property LocalReport As New LocalReport
        Public Property ZoomPercent As Integer = 100
        Public Property DisplayMode As DisplayMode = DisplayMode.Normal

        Public Sub New()
            toolbar.GripStyle = ToolStripGripStyle.Hidden
            toolbar.Items.Add(New ToolStripButton("Print", Nothing, Sub(s, e) PrintDialog()))
            toolbar.Items.Add(New ToolStripButton("Export", Nothing, AddressOf ExportClick))
            Controls.Add(pane)
            Controls.Add(toolbar)
        End Sub

        Public Property ZoomMode As ZoomMode
            Get
                Return _zoomMode
            End Get
            Set(value As ZoomMode)
                _zoomMode = value
                pane.SetZoom(ZoomPercent / 100.0!, value <> ZoomMode.Percent)
            End Set
        End Property

        ''' <summary>
        ''' The stub only records the mode and draws nothing differently. The real viewer switches
        ''' its display to print layout.
        ''' </summary>
        Public Sub SetDisplayMode(ByVal mode As DisplayMode)
            DisplayMode = mode
        End Sub

        ''' <summary>Reads the report file and shows the rows of the data sources with the parameters.</summary>
        Public Sub RefreshReport()
            Dim def As Global.ReportStandIn.ReportDefinition
            Dim path As String = Global.ReportStandIn.ReportEngine.ResolvePath(LocalReport.ReportPath)
            If path Is Nothing Then
                rendered = Nothing
                pane.ShowMessage("A local processing error occurred." & vbCrLf & "Could not find the report definition '" & LocalReport.ReportPath & "'.")
                Return
            End If
            Try
                def = Global.ReportStandIn.ReportDefinition.FromFile(path)
            Catch ex As Exception
                rendered = Nothing
                pane.ShowMessage("A local processing error occurred." & vbCrLf & ex.Message)
                Return
            End Try
            Dim errors As New List(Of String)
            Dim data As New Dictionary(Of String, DataTable)(StringComparer.OrdinalIgnoreCase)
            For Each ds As Global.ReportStandIn.ReportDataSetDef In def.DataSets
                Dim source As ReportDataSource = LocalReport.DataSources.FirstOrDefault(Function(s) String.Equals(s.Name, ds.Name, StringComparison.OrdinalIgnoreCase))
                If source Is Nothing Then
                    errors.Add("A data source instance has not been supplied for the data source '" & ds.Name & "'.")
                Else
                    data(ds.Name) = Global.ReportStandIn.ReportEngine.ToDataTable(source.Value)
                End If
            Next
            rendered = Global.ReportStandIn.ReportEngine.Render(def, New Dictionary(Of String, String)(LocalReport.ParameterValues, StringComparer.OrdinalIgnoreCase), data, errors)
            pane.ShowReport(rendered)
        End Sub

        Public Sub Clear()
            rendered = Nothing
            pane.ShowReport(Nothing)
        End Sub

        Public Function CancelRendering(ByVal millisecondsTimeout As Integer) As Boolean
            Return True
        End Function

        ''' <summary>Shows the print dialog; on OK prints the shown report with its document.</summary>
        Public Function PrintDialog() As DialogResult
            If rendered Is Nothing Then Return DialogResult.Cancel
            Using doc As New System.Drawing.Printing.PrintDocument, dialog As New System.Windows.Forms.PrintDialog
                doc.DocumentName = LocalReport.DisplayName
                dialog.Document = doc
                Dim result As DialogResult = dialog.ShowDialog
                If result = DialogResult.OK Then Global.ReportStandIn.ReportEngine.PrintReport(rendered, doc)
                Return result
            End Using
        End Function

        Private Sub ExportClick(sender As Object, e As EventArgs)
            If rendered Is Nothing Then Return
            Using dialog As New SaveFileDialog
                dialog.Filter = "CSV (*.csv)|*.csv|HTML (*.html)|*.html|XML (*.xml)|*.xml|Text (*.txt)|*.txt"
                dialog.AddExtension = True
                dialog.FileName = If(LocalReport.DisplayName, "Report")
                If dialog.ShowDialog = DialogResult.OK Then
                    Dim types As String() = {"csv", "html", "xml", "txt"}
                    Global.ReportStandIn.ReportEngine.Export(rendered, dialog.FileName, types(Math.Max(0, dialog.FilterIndex - 1)))
                End If
            End Using
        End Sub

    End Class

End Namespace
