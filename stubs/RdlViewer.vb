' Stand-in for fyiReporting.RdlViewer.RdlViewer, the RDL report viewer control the report forms
' host (the real library cannot be had here). Only the members the program uses. It takes the
' report file (SourceFile or SourceRdl) and the parameters ("name=value&name=value", split like
' the real one: at "&", then at the first "="); Rebuild loads the file (throwing when it cannot be
' loaded), runs each data set's query over the connection named in the file (both usually given
' as parameters) through the program's OleDb layer and shows the rows plainly
' (stubs/ReportStandIn.vb). SaveAs writes them to a file, Print raises the document's print events
' without needing a printer.

Namespace Global.fyiReporting.RdlViewer

    Public Enum ZoomEnum
        UseZoom
        FitPage
        FitWidth
        ' the names FormRDLJournal uses for the same modes
        PageWidth = FitWidth
        FullPage = FitPage
    End Enum

    Public Enum ScrollModeEnum
        SinglePage
        Continuous
        Facing
        ContinuousFacing
    End Enum

    Public Class RdlViewer
        Inherits System.Windows.Forms.Control

        Private ReadOnly pane As New Global.ReportStandIn.ReportPane
        Private rendered As Global.ReportStandIn.RenderedReport
        Private _sourceFile As String
        Private _sourceRdl As String
        Private _zoom As Single = 1.0!
        Private _zoomMode As ZoomEnum = ZoomEnum.FitWidth

        Public Sub New()
            Controls.Add(pane)
        End Sub

        Public Property SourceFile As String
            Get
                Return _sourceFile
            End Get
            Set(value As String)
                _sourceFile = value
                If value IsNot Nothing Then _sourceRdl = Nothing
                ClearReport()
            End Set
        End Property

        Public Property SourceRdl As String
            Get
                Return _sourceRdl
            End Get
            Set(value As String)
                _sourceRdl = value
                If value IsNot Nothing Then _sourceFile = Nothing
                ClearReport()
            End Set
        End Property

        Public Property Parameters As String
        Public Property Folder As String
        Public Property ReportName As String
        Public Property ShowParameterPanel As Boolean
        Public Property ShowWaitDialog As Boolean
        Public Property SelectTool As Boolean
        Public Property UseTrueMargins As Boolean = True
        Public Property ScrollMode As ScrollModeEnum = ScrollModeEnum.Continuous
        Public Property PageCurrent As Integer = 1
        Public Property HighlightText As String
        Public Property HighlightAll As Boolean
        Public Property HighlightAllColor As System.Drawing.Color = System.Drawing.Color.Black
        Public Property HighlightItemColor As System.Drawing.Color = System.Drawing.Color.DarkRed
        Public Property HighlightPageItem As Object

        Public Property HighlightCaseSensitive As Boolean
            Get
                Return pane.CaseSensitive
            End Get
            Set(value As Boolean)
                pane.CaseSensitive = value
            End Set
        End Property

        Public Property ShowFindPanel As Boolean
            Get
                Return pane.ShowFind
            End Get
            Set(value As Boolean)
                pane.ShowFind = value
            End Set
        End Property

        ''' <summary>Zoom factor (1 = 100%); setting it switches ZoomMode to UseZoom.</summary>
        Public Property Zoom As Single
            Get
                Return _zoom
            End Get
            Set(value As Single)
                _zoom = value
                _zoomMode = ZoomEnum.UseZoom
                pane.SetZoom(_zoom, False)
            End Set
        End Property

        Public Property ZoomMode As ZoomEnum
            Get
                Return _zoomMode
            End Get
            Set(value As ZoomEnum)
                _zoomMode = value
                pane.SetZoom(_zoom, value <> ZoomEnum.UseZoom)
            End Set
        End Property

        Private Sub ClearReport()
            rendered = Nothing
            pane.ShowReport(Nothing)
        End Sub

        ''' <summary>Loads the report, runs its queries with the current parameters and shows the rows.</summary>
        Public Sub Rebuild()
            Dim def As Global.ReportStandIn.ReportDefinition
            Try
                If Not String.IsNullOrEmpty(_sourceRdl) Then
                    def = Global.ReportStandIn.ReportDefinition.FromXml(_sourceRdl)
                Else
                    Dim path As String = Global.ReportStandIn.ReportEngine.ResolvePath(_sourceFile)
                    If path Is Nothing Then Throw New System.IO.FileNotFoundException("Report file not found.", _sourceFile)
                    def = Global.ReportStandIn.ReportDefinition.FromFile(path)
                End If
            Catch ex As Exception
                ClearReport()
                Throw New Exception("Report must be loaded prior to Rebuild being called.", ex)
            End Try

            Dim params As Dictionary(Of String, String) = Global.ReportStandIn.ReportEngine.ParseParameters(Parameters)
            Dim errors As New List(Of String)
            Dim data As Dictionary(Of String, DataTable) = Global.ReportStandIn.ReportEngine.FillFromDatabase(def, params, errors)
            rendered = Global.ReportStandIn.ReportEngine.Render(def, params, data, errors)
            If String.IsNullOrEmpty(ReportName) Then ReportName = System.IO.Path.GetFileNameWithoutExtension(If(_sourceFile, String.Empty))
            pane.ShowReport(rendered)
        End Sub

        ''' <summary>Writes the shown report to FileName; type is the format (csv, html, xml, rtf, pdf, xlsx ...).</summary>
        Public Sub SaveAs(ByVal FileName As String, ByVal type As String)
            If rendered Is Nothing Then Throw New Exception("Report must be loaded prior to SaveAs being called.")
            Global.ReportStandIn.ReportEngine.Export(rendered, FileName, type)
        End Sub

        ''' <summary>Prints the shown report with the given document (its settings and print events).</summary>
        Public Sub Print(ByVal pd As System.Drawing.Printing.PrintDocument)
            If rendered Is Nothing Then Throw New Exception("Report must be loaded prior to Print being called.")
            Global.ReportStandIn.ReportEngine.PrintReport(rendered, pd)
        End Sub

    End Class

End Namespace
