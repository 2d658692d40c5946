' Stand-in, shared part of the two report engines the program uses and that cannot be had here:
' fyiReporting's RdlViewer (stubs/RdlViewer.vb, RDL files) and Microsoft's ReportViewer
' (stubs/ReportViewer.vb, RDLC files). It is no report renderer. It reads the plain parts of a
' report definition (report parameters, data sources, data sets with query and fields, the tables
' bound to the data sets with their column headers, detail values, formats and footer sums, and the
' text boxes outside the tables), evaluates simple expressions (literals, Parameters!x.Value,
' Fields!x.Value, Sum/Count, "&"), shows the rows in grids, writes them to a file and draws them on
' printer pages. Layout, grouping, page breaks and charts of the definition are not rendered.

Namespace Global.ReportStandIn

    Friend Class ReportColumn
        Public Header As String = String.Empty
        Public ValueExpr As String = String.Empty
        Public FooterExpr As String = String.Empty
        Public Format As String = String.Empty
    End Class

    Friend Class ReportTableDef
        Public DataSetName As String = String.Empty
        Public Columns As New List(Of ReportColumn)
    End Class

    Friend Class ReportDataSetDef
        Public Name As String = String.Empty
        Public DataSourceName As String = String.Empty
        Public CommandText As String = String.Empty
        ' field name -> column of the query result
        Public Fields As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    End Class

    ''' <summary>One item of the report in document order: a text (Table Is Nothing) or a table.</summary>
    Friend Class ReportItemDef
        Public Text As String
        Public Table As ReportTableDef
    End Class

    Friend Class ReportDefinition
        Public ParameterNames As New List(Of String)
        Public ConnectStrings As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Public DataSets As New List(Of ReportDataSetDef)
        Public Items As New List(Of ReportItemDef)
        Public Culture As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture

        Public Shared Function FromFile(path As String) As ReportDefinition
            Dim doc As New Xml.XmlDocument
            doc.Load(path)
            Return FromDocument(doc)
        End Function

        Public Shared Function FromXml(xml As String) As ReportDefinition
            Dim doc As New Xml.XmlDocument
            doc.LoadXml(xml)
            Return FromDocument(doc)
        End Function

        Private Shared Function Child(node As Xml.XmlNode, name As String) As Xml.XmlNode
            If node Is Nothing Then Return Nothing
            For Each n As Xml.XmlNode In node.ChildNodes
                If n.NodeType = Xml.XmlNodeType.Element AndAlso n.LocalName = name Then Return n
            Next
            Return Nothing
        End Function

        Private Shared Function Children(node As Xml.XmlNode, name As String) As List(Of Xml.XmlNode)
            Dim list As New List(Of Xml.XmlNode)
            If node Is Nothing Then Return list
            For Each n As Xml.XmlNode In node.ChildNodes
                If n.NodeType = Xml.XmlNodeType.Element AndAlso n.LocalName = name Then list.Add(n)
            Next
            Return list
        End Function

        Private Shared Function ChildText(node As Xml.XmlNode, name As String) As String
            Dim c As Xml.XmlNode = Child(node, name)
            If c Is Nothing Then Return String.Empty
            Return c.InnerText
        End Function

        Private Shared Function NameOf_(node As Xml.XmlNode) As String
            Dim a As Xml.XmlAttribute = node.Attributes("Name")
            If a Is Nothing Then Return String.Empty
            Return a.Value
        End Function

        Private Shared Function FromDocument(doc As Xml.XmlDocument) As ReportDefinition
            Dim def As New ReportDefinition
            Dim report As Xml.XmlNode = doc.DocumentElement
            If report Is Nothing OrElse report.LocalName <> "Report" Then
                Throw New Exception("The file is not a report definition.")
            End If

            Dim lang As String = ChildText(report, "Language")
            ' A Language written as an expression (text starting with "=") is not evaluated here,
            ' so the current culture stays in force; the real engines evaluate such an expression
            ' to get the report's culture.
            If lang <> String.Empty AndAlso Not lang.StartsWith("=") Then
                Try
                    def.Culture = New Globalization.CultureInfo(lang)
                Catch ex As Exception
                End Try
            End If

            For Each p As Xml.XmlNode In Children(Child(report, "ReportParameters"), "ReportParameter")
                def.ParameterNames.Add(NameOf_(p))
            Next

            For Each s As Xml.XmlNode In Children(Child(report, "DataSources"), "DataSource")
                def.ConnectStrings(NameOf_(s)) = ChildText(Child(s, "ConnectionProperties"), "ConnectString")
            Next

            For Each d As Xml.XmlNode In Children(Child(report, "DataSets"), "DataSet")
                Dim ds As New ReportDataSetDef
                ds.Name = NameOf_(d)
                Dim q As Xml.XmlNode = Child(d, "Query")
                ds.DataSourceName = ChildText(q, "DataSourceName")
                ds.CommandText = ChildText(q, "CommandText")
                For Each f As Xml.XmlNode In Children(Child(d, "Fields"), "Field")
                    Dim dataField As String = ChildText(f, "DataField")
                    If dataField = String.Empty Then dataField = NameOf_(f)
                    ds.Fields(NameOf_(f)) = dataField
                Next
                def.DataSets.Add(ds)
            Next

            ' Page header first, then the body in document order; the page footer holds page numbers.
            Dim header As Xml.XmlNode = Child(report, "PageHeader")
            If header IsNot Nothing Then CollectItems(header, def)
            CollectItems(Child(report, "Body"), def)
            Return def
        End Function

        Private Shared Sub CollectItems(node As Xml.XmlNode, def As ReportDefinition)
            If node Is Nothing Then Return
            For Each n As Xml.XmlNode In node.ChildNodes
                If n.NodeType <> Xml.XmlNodeType.Element Then Continue For
                Select Case n.LocalName
                    Case "Textbox"
                        def.Items.Add(New ReportItemDef With {.Text = ChildText(n, "Value")})
                    Case "Table"
                        def.Items.Add(New ReportItemDef With {.Table = ReadTable(n)})
                    Case Else
                        CollectItems(n, def)
                End Select
            Next
        End Sub

        Private Shared Function FirstRowCells(section As Xml.XmlNode) As List(Of Xml.XmlNode)
            ' Only the first TableRow of a Header, Details or Footer section is read, and any
            ' further rows of that section are dropped. The real engines render every row of each
            ' section.
            Dim row As Xml.XmlNode = Child(Child(section, "TableRows"), "TableRow")
            Return Children(Child(row, "TableCells"), "TableCell")
        End Function

        Private Shared Function CellTextbox(cell As Xml.XmlNode) As Xml.XmlNode
            Return Child(Child(cell, "ReportItems"), "Textbox")
        End Function

        Private Shared Function ReadTable(t As Xml.XmlNode) As ReportTableDef
            Dim table As New ReportTableDef
            table.DataSetName = ChildText(t, "DataSetName")
            Dim headerCells As List(Of Xml.XmlNode) = FirstRowCells(Child(t, "Header"))
            Dim detailCells As List(Of Xml.XmlNode) = FirstRowCells(Child(t, "Details"))
            Dim footerCells As List(Of Xml.XmlNode) = FirstRowCells(Child(t, "Footer"))
            Dim count As Integer = Math.Max(detailCells.Count, headerCells.Count)
            For i As Integer = 0 To count - 1
                Dim col As New ReportColumn
                If i < headerCells.Count Then col.Header = ChildText(CellTextbox(headerCells(i)), "Value")
                If i < detailCells.Count Then
                    Dim tb As Xml.XmlNode = CellTextbox(detailCells(i))
                    col.ValueExpr = ChildText(tb, "Value")
                    col.Format = ChildText(Child(tb, "Style"), "Format")
                End If
                If i < footerCells.Count Then col.FooterExpr = ChildText(CellTextbox(footerCells(i)), "Value")
                table.Columns.Add(col)
            Next
            Return table
        End Function
    End Class

    ''' <summary>A table as it is shown: texts already formatted.</summary>
    Friend Class RenderedTable
        Public Headers As New List(Of String)
        Public Numeric As New List(Of Boolean)
        Public Rows As New List(Of String())
        Public Footer As String()
    End Class

    ''' <summary>The report as shown: texts and tables in document order, plus errors.</summary>
    Friend Class RenderedReport
        Public Title As String = String.Empty
        ' each item is a String or a RenderedTable
        Public Items As New List(Of Object)

        Public Sub AddText(text As String)
            If text Is Nothing OrElse text.Trim = String.Empty Then Return
            If Items.Count > 0 AndAlso TypeOf Items(Items.Count - 1) Is String Then
                Items(Items.Count - 1) = CStr(Items(Items.Count - 1)) & vbCrLf & text
            Else
                Items.Add(text)
            End If
        End Sub
    End Class

    Friend Class ReportEngine

        ''' <summary>
        ''' Splits the RdlViewer parameter string: pairs joined by "&amp;", name and value split at
        ''' the first "=". Values are not unescaped, so a value holding "&amp;" is cut there.
        ''' </summary>
        Public Shared Function ParseParameters(parameters As String) As Dictionary(Of String, String)
            Dim result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            If String.IsNullOrEmpty(parameters) Then Return result
            For Each pair As String In parameters.Split("&"c)
                Dim i As Integer = pair.IndexOf("="c)
                If i > 0 Then
                    result(pair.Substring(0, i).Trim) = pair.Substring(i + 1)
                End If
            Next
            Return result
        End Function

        ''' <summary>
        ''' Finds a report file: as given, with "\" read as "/", and a relative path also from the
        ''' program folder (the working folder when the program is started from its shortcut).
        ''' </summary>
        Public Shared Function ResolvePath(path As String) As String
            If String.IsNullOrEmpty(path) Then Return Nothing
            Dim candidates As New List(Of String)
            candidates.Add(path)
            candidates.Add(path.Replace("\"c, "/"c))
            For Each p As String In candidates.ToArray
                If Not IO.Path.IsPathRooted(p) Then
                    candidates.Add(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, p))
                End If
            Next
            For Each p As String In candidates
                Try
                    If IO.File.Exists(p) Then Return p
                Catch ex As Exception
                End Try
            Next
            Return Nothing
        End Function

        ''' <summary>Runs the query of each data set over its data source, through the program's OleDb layer.</summary>
        Public Shared Function FillFromDatabase(def As ReportDefinition, params As Dictionary(Of String, String), errors As List(Of String)) As Dictionary(Of String, DataTable)
            Dim tables As New Dictionary(Of String, DataTable)(StringComparer.OrdinalIgnoreCase)
            For Each ds As ReportDataSetDef In def.DataSets
                Dim table As New DataTable(ds.Name)
                Dim connExpr As String = String.Empty
                def.ConnectStrings.TryGetValue(ds.DataSourceName, connExpr)
                Dim conn As String = ToText(Evaluate(connExpr, params, Nothing, Nothing, Nothing, def.Culture), def.Culture)
                Dim sql As String = ToText(Evaluate(ds.CommandText, params, Nothing, Nothing, Nothing, def.Culture), def.Culture)
                If sql.Trim <> String.Empty Then
                    Try
                        ' Every data source is opened through OleDb, whatever data provider the
                        ' definition names for it. The real engines choose the provider from the
                        ' definition. If opening or querying fails, one line goes into the errors
                        ' list, and the data set is still stored under its name.
                        Using connection As New System.Data.OleDb.OleDbConnection(conn)
                            Using adapter As New System.Data.OleDb.OleDbDataAdapter(sql, connection)
                                adapter.Fill(table)
                            End Using
                        End Using
                    Catch ex As Exception
                        errors.Add(ds.Name & ": " & ex.Message)
                    End Try
                End If
                tables(ds.Name) = table
            Next
            Return tables
        End Function

        ''' <summary>Turns data the program hands over (DataTable, DataView, DataSet, BindingSource, list) into a DataTable.</summary>
        Public Shared Function ToDataTable(value As Object) As DataTable
            If value Is Nothing Then Return New DataTable
            If TypeOf value Is DataTable Then Return CType(value, DataTable)
            If TypeOf value Is DataView Then Return CType(value, DataView).ToTable
            If TypeOf value Is DataSet Then
                Dim dset As DataSet = CType(value, DataSet)
                If dset.Tables.Count > 0 Then Return dset.Tables(0)
                Return New DataTable
            End If
            If TypeOf value Is BindingSource Then Return ToDataTable(CType(value, BindingSource).List)
            Dim list As IList = TryCast(value, IList)
            Dim result As New DataTable
            If list Is Nothing Then Return result
            Dim props As ComponentModel.PropertyDescriptorCollection
            If TypeOf value Is ComponentModel.ITypedList Then
                props = CType(value, ComponentModel.ITypedList).GetItemProperties(Nothing)
            ElseIf list.Count > 0 Then
                props = ComponentModel.TypeDescriptor.GetProperties(list(0))
            Else
                Return result
            End If
            For Each p As ComponentModel.PropertyDescriptor In props
                Dim t As Type = If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType)
                result.Columns.Add(p.Name, t)
            Next
            For Each item As Object In list
                Dim row As DataRow = result.NewRow
                For Each p As ComponentModel.PropertyDescriptor In props
                    Dim v As Object = p.GetValue(item)
                    row(p.Name) = If(v Is Nothing, DBNull.Value, v)
                Next
                result.Rows.Add(row)
            Next
            Return result
        End Function

        ''' <summary>Builds what is shown from the definition, the parameter values and the filled data sets.</summary>
        Public Shared Function Render(def As ReportDefinition, params As Dictionary(Of String, String), data As Dictionary(Of String, DataTable), errors As List(Of String)) As RenderedReport
            Dim rep As New RenderedReport
            For Each e As String In errors
                rep.AddText("Error: " & e)
            Next
            Dim anyTable As Boolean = False
            For Each item As ReportItemDef In def.Items
                If item.Table Is Nothing Then
                    rep.AddText(ToText(Evaluate(item.Text, params, Nothing, Nothing, Nothing, def.Culture), def.Culture))
                Else
                    anyTable = True
                    rep.Items.Add(RenderTable(item.Table, def, params, data))
                End If
            Next
            ' A definition without a table shows every field of each data set.
            If Not anyTable Then
                For Each ds As ReportDataSetDef In def.DataSets
                    Dim t As New ReportTableDef With {.DataSetName = ds.Name}
                    For Each f As String In ds.Fields.Keys
                        t.Columns.Add(New ReportColumn With {.Header = f, .ValueExpr = "=Fields!" & f & ".Value"})
                    Next
                    rep.Items.Add(RenderTable(t, def, params, data))
                Next
            End If
            If rep.Items.Count > 0 AndAlso TypeOf rep.Items(0) Is String Then
                rep.Title = CStr(rep.Items(0)).Split(New String() {vbCrLf}, StringSplitOptions.None)(0)
            End If
            Return rep
        End Function

        Private Shared Function RenderTable(t As ReportTableDef, def As ReportDefinition, params As Dictionary(Of String, String), data As Dictionary(Of String, DataTable)) As RenderedTable
            Dim result As New RenderedTable
            Dim table As DataTable = Nothing
            Dim dsDef As ReportDataSetDef = Nothing
            For Each d As ReportDataSetDef In def.DataSets
                If String.Equals(d.Name, t.DataSetName, StringComparison.OrdinalIgnoreCase) Then dsDef = d
            Next
            If dsDef Is Nothing AndAlso def.DataSets.Count = 1 Then dsDef = def.DataSets(0)
            If dsDef IsNot Nothing Then data.TryGetValue(dsDef.Name, table)
            If table Is Nothing Then table = New DataTable
            Dim fields As Dictionary(Of String, String) = If(dsDef Is Nothing, New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase), dsDef.Fields)

            For Each c As ReportColumn In t.Columns
                result.Headers.Add(ToText(Evaluate(c.Header, params, Nothing, Nothing, Nothing, def.Culture), def.Culture))
                result.Numeric.Add(False)
            Next
            For Each row As DataRow In table.Rows
                Dim cells(t.Columns.Count - 1) As String
                For i As Integer = 0 To t.Columns.Count - 1
                    Dim v As Object = Evaluate(t.Columns(i).ValueExpr, params, row, fields, Nothing, def.Culture)
                    If IsNumber(v) Then result.Numeric(i) = True
                    cells(i) = FormatValue(v, t.Columns(i).Format, def.Culture)
                Next
                result.Rows.Add(cells)
            Next
            Dim hasFooter As Boolean = False
            Dim footer(t.Columns.Count - 1) As String
            For i As Integer = 0 To t.Columns.Count - 1
                If t.Columns(i).FooterExpr <> String.Empty Then
                    hasFooter = True
                    Dim v As Object = Evaluate(t.Columns(i).FooterExpr, params, Nothing, fields, table, def.Culture)
                    footer(i) = FormatValue(v, t.Columns(i).Format, def.Culture)
                Else
                    footer(i) = String.Empty
                End If
            Next
            If hasFooter Then result.Footer = footer
            Return result
        End Function

        Private Shared Function IsNumber(v As Object) As Boolean
            Return TypeOf v Is Double OrElse TypeOf v Is Decimal OrElse TypeOf v Is Single OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Short
        End Function

        Public Shared Function FormatValue(v As Object, format As String, culture As Globalization.CultureInfo) As String
            If v Is Nothing OrElse v Is DBNull.Value Then Return String.Empty
            If format <> String.Empty AndAlso Not format.StartsWith("=") AndAlso TypeOf v Is IFormattable Then
                Try
                    Return CType(v, IFormattable).ToString(format, culture)
                Catch ex As FormatException
                End Try
            End If
            Return ToText(v, culture)
        End Function

        Public Shared Function ToText(v As Object, culture As Globalization.CultureInfo) As String
            If v Is Nothing OrElse v Is DBNull.Value Then Return String.Empty
            If TypeOf v Is Date Then
                Dim d As Date = CDate(v)
                If d.TimeOfDay = TimeSpan.Zero Then Return d.ToString("d", culture)
                Return d.ToString("g", culture)
            End If
            If TypeOf v Is IFormattable Then Return CType(v, IFormattable).ToString(Nothing, culture)
            Return v.ToString
        End Function

        ''' <summary>
        ''' Evaluates the plain expressions report files use: text without "=" is a literal; after
        ''' "=" terms joined by "&amp;": "literal", Parameters!x.Value, Fields!x.Value,
        ''' Sum(Fields!x.Value), Count(Fields!x.Value), Globals!ExecutionTime, Globals!PageNumber,
        ''' Globals!TotalPages, Now() and Today().
        ''' </summary>
        Public Shared Function Evaluate(expr As String, params As Dictionary(Of String, String), row As DataRow, fields As Dictionary(Of String, String), rows As DataTable, culture As Globalization.CultureInfo) As Object
            If expr Is Nothing Then Return String.Empty
            If Not expr.StartsWith("=") Then Return expr
            Dim terms As List(Of String) = SplitTerms(expr.Substring(1))
            If terms.Count = 1 Then Return EvaluateTerm(terms(0), params, row, fields, rows)
            Dim sb As New Text.StringBuilder
            For Each term As String In terms
                sb.Append(ToText(EvaluateTerm(term, params, row, fields, rows), culture))
            Next
            Return sb.ToString
        End Function

        Private Shared Function SplitTerms(body As String) As List(Of String)
            Dim terms As New List(Of String)
            Dim sb As New Text.StringBuilder
            Dim inQuote As Boolean = False
            Dim depth As Integer = 0
            For Each ch As Char In body
                If ch = """"c Then inQuote = Not inQuote
                If Not inQuote Then
                    If ch = "("c Then depth += 1
                    If ch = ")"c Then depth -= 1
                    If ch = "&"c AndAlso depth = 0 Then
                        terms.Add(sb.ToString.Trim)
                        sb.Clear()
                        Continue For
                    End If
                End If
                sb.Append(ch)
            Next
            terms.Add(sb.ToString.Trim)
            Return terms
        End Function

        Private Shared Function MemberName(term As String, prefix As String) As String
            ' "Parameters!strPeriod.Value" -> "strPeriod"
            Dim name As String = term.Substring(prefix.Length)
            If name.EndsWith(".Value", StringComparison.OrdinalIgnoreCase) Then name = name.Substring(0, name.Length - 6)
            Return name.Trim
        End Function

        Private Shared Function FieldValue(name As String, row As DataRow, fields As Dictionary(Of String, String)) As Object
            If row Is Nothing Then Return DBNull.Value
            Dim column As String = name
            If fields IsNot Nothing AndAlso fields.ContainsKey(name) Then column = fields(name)
            If row.Table.Columns.Contains(column) Then Return row(column)
            Return DBNull.Value
        End Function

        Private Shared Function EvaluateTerm(term As String, params As Dictionary(Of String, String), row As DataRow, fields As Dictionary(Of String, String), rows As DataTable) As Object
            If term.Length >= 2 AndAlso term.StartsWith("""") AndAlso term.EndsWith("""") Then
                Return term.Substring(1, term.Length - 2).Replace("""""", """")
            End If
            If term.StartsWith("Parameters!", StringComparison.OrdinalIgnoreCase) Then
                Dim value As String = Nothing
                If params IsNot Nothing AndAlso params.TryGetValue(MemberName(term, "Parameters!"), value) Then Return value
                Return String.Empty
            End If
            If term.StartsWith("Fields!", StringComparison.OrdinalIgnoreCase) Then
                Return FieldValue(MemberName(term, "Fields!"), row, fields)
            End If
            For Each agg As String In New String() {"Sum", "Count"}
                If term.StartsWith(agg & "(", StringComparison.OrdinalIgnoreCase) AndAlso term.EndsWith(")") Then
                    Dim inner As String = term.Substring(agg.Length + 1, term.Length - agg.Length - 2).Trim
                    If rows Is Nothing OrElse Not inner.StartsWith("Fields!", StringComparison.OrdinalIgnoreCase) Then Return DBNull.Value
                    Dim name As String = MemberName(inner, "Fields!")
                    Dim total As Double = 0
                    Dim count As Integer = 0
                    For Each r As DataRow In rows.Rows
                        Dim v As Object = FieldValue(name, r, fields)
                        If v IsNot DBNull.Value Then
                            count += 1
                            Dim d As Double
                            If Double.TryParse(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then total += d
                        End If
                    Next
                    If agg = "Count" Then Return count
                    Return total
                End If
            Next
            Select Case term.ToLowerInvariant
                Case "globals!executiontime", "now()", "now"
                    Return Date.Now
                Case "today()", "today"
                    Return Date.Today
                Case "globals!pagenumber", "globals!totalpages"
                    ' Both globals give 1 on every page here. The real engines give the actual
                    ' page number and the total page count.
                    Return 1
            End Select
            ' A term that matches none of the forms above comes back as its own text. For example,
            ' "=1+2" shows 1+2, where the real engines would compute 3 or report an error for an
            ' expression they cannot parse.
            Return term
        End Function

        ' ---------------------------------------------------------------- files

        ''' <summary>
        ''' Writes the shown report to a file: csv, html, xml and rtf as such; any other known type
        ''' (pdf, xlsx, tif, mht, txt ...) as plain text with tab-separated columns.
        ''' </summary>
        Public Shared Sub Export(rep As RenderedReport, fileName As String, type As String)
            Dim kind As String = If(type, String.Empty).Trim.TrimStart("."c).ToLowerInvariant
            Dim text As String
            Select Case kind
                Case "csv"
                    text = ToCsv(rep)
                Case "html", "htm", "mht", "mhtml"
                    text = ToHtml(rep)
                Case "xml"
                    text = ToXml(rep)
                Case "rtf", "doc", "word"
                    text = ToRtf(rep)
                ' These types are written as tab-separated plain text under the given file name.
                ' The real engines write actual PDF, spreadsheet, image or Word files for them.
                Case "pdf", "xlsx", "xls", "excel", "tif", "tiff", "txt", "text", "docx"
                    text = ToPlainText(rep)
                Case Else
                    Throw New Exception("Unsupported file extension for SaveAs")
            End Select
            ' RTF is plain ASCII (other characters are escaped); the rest is UTF-8 with a byte order mark.
            IO.File.WriteAllText(fileName, text, New Text.UTF8Encoding(kind <> "rtf" AndAlso kind <> "doc" AndAlso kind <> "word"))
        End Sub

        Private Shared Function AllRows(t As RenderedTable) As List(Of String())
            Dim list As New List(Of String())
            list.Add(t.Headers.ToArray)
            list.AddRange(t.Rows)
            If t.Footer IsNot Nothing Then list.Add(t.Footer)
            Return list
        End Function

        Private Shared Function CsvCell(s As String) As String
            If s Is Nothing Then Return String.Empty
            If s.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then Return """" & s.Replace("""", """""") & """"
            Return s
        End Function

        Private Shared Function ToCsv(rep As RenderedReport) As String
            Dim sb As New Text.StringBuilder
            For Each item As Object In rep.Items
                If TypeOf item Is String Then
                    For Each line As String In CStr(item).Split(New String() {vbCrLf}, StringSplitOptions.None)
                        sb.AppendLine(CsvCell(line))
                    Next
                Else
                    For Each cells As String() In AllRows(CType(item, RenderedTable))
                        sb.AppendLine(String.Join(",", Array.ConvertAll(cells, Function(c) CsvCell(c))))
                    Next
                End If
            Next
            Return sb.ToString
        End Function

        Private Shared Function Html(s As String) As String
            Return Net.WebUtility.HtmlEncode(If(s, String.Empty))
        End Function

        Private Shared Function ToHtml(rep As RenderedReport) As String
            Dim sb As New Text.StringBuilder
            sb.AppendLine("<!DOCTYPE html>")
            sb.AppendLine("<html><head><meta charset=""utf-8""><title>" & Html(rep.Title) & "</title></head><body>")
            For Each item As Object In rep.Items
                If TypeOf item Is String Then
                    sb.AppendLine("<p>" & Html(CStr(item)).Replace(vbCrLf, "<br>") & "</p>")
                Else
                    Dim t As RenderedTable = CType(item, RenderedTable)
                    sb.AppendLine("<table border=""1"" cellspacing=""0"" cellpadding=""3"">")
                    sb.Append("<tr>")
                    For Each h As String In t.Headers
                        sb.Append("<th>" & Html(h) & "</th>")
                    Next
                    sb.AppendLine("</tr>")
                    Dim rows As New List(Of String())(t.Rows)
                    If t.Footer IsNot Nothing Then rows.Add(t.Footer)
                    For Each cells As String() In rows
                        sb.Append("<tr>")
                        For i As Integer = 0 To cells.Length - 1
                            sb.Append(If(t.Numeric(i), "<td align=""right"">", "<td>") & Html(cells(i)) & "</td>")
                        Next
                        sb.AppendLine("</tr>")
                    Next
                    sb.AppendLine("</table>")
                End If
            Next
            sb.AppendLine("</body></html>")
            Return sb.ToString
        End Function

        Private Shared Function ToXml(rep As RenderedReport) As String
            Dim doc As New Xml.XmlDocument
            Dim root As Xml.XmlElement = doc.CreateElement("Report")
            root.SetAttribute("Name", rep.Title)
            doc.AppendChild(root)
            For Each item As Object In rep.Items
                If TypeOf item Is String Then
                    Dim e As Xml.XmlElement = doc.CreateElement("Text")
                    e.InnerText = CStr(item)
                    root.AppendChild(e)
                Else
                    Dim t As RenderedTable = CType(item, RenderedTable)
                    Dim te As Xml.XmlElement = doc.CreateElement("Table")
                    root.AppendChild(te)
                    Dim rows As New List(Of String())(t.Rows)
                    If t.Footer IsNot Nothing Then rows.Add(t.Footer)
                    For r As Integer = 0 To rows.Count - 1
                        Dim re As Xml.XmlElement = doc.CreateElement(If(r = t.Rows.Count, "Footer", "Row"))
                        For i As Integer = 0 To rows(r).Length - 1
                            Dim ce As Xml.XmlElement = doc.CreateElement("Cell")
                            ce.SetAttribute("Name", t.Headers(i))
                            ce.InnerText = rows(r)(i)
                            re.AppendChild(ce)
                        Next
                        te.AppendChild(re)
                    Next
                End If
            Next
            Return "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf & doc.OuterXml
        End Function

        Private Shared Function Rtf(s As String) As String
            Dim sb As New Text.StringBuilder
            For Each ch As Char In If(s, String.Empty)
                Select Case ch
                    Case "\"c, "{"c, "}"c
                        sb.Append("\" & ch)
                    Case ControlChars.Cr
                    Case ControlChars.Lf
                        sb.Append("\line ")
                    Case Else
                        If AscW(ch) > 127 Then
                            sb.Append("\u" & CShort(AscW(ch) And &HFFFF).ToString & "?")
                        Else
                            sb.Append(ch)
                        End If
                End Select
            Next
            Return sb.ToString
        End Function

        Private Shared Function ToRtf(rep As RenderedReport) As String
            Dim sb As New Text.StringBuilder
            sb.AppendLine("{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\fs18")
            For Each item As Object In rep.Items
                If TypeOf item Is String Then
                    sb.AppendLine("\b " & Rtf(CStr(item)) & "\b0\par")
                Else
                    For Each cells As String() In AllRows(CType(item, RenderedTable))
                        sb.AppendLine(String.Join("\tab ", Array.ConvertAll(cells, Function(c) Rtf(c))) & "\par")
                    Next
                    sb.AppendLine("\par")
                End If
            Next
            sb.AppendLine("}")
            Return sb.ToString
        End Function

        Public Shared Function ToPlainText(rep As RenderedReport) As String
            Dim sb As New Text.StringBuilder
            For Each item As Object In rep.Items
                If TypeOf item Is String Then
                    sb.AppendLine(CStr(item))
                    sb.AppendLine()
                Else
                    For Each cells As String() In AllRows(CType(item, RenderedTable))
                        sb.AppendLine(String.Join(vbTab, cells))
                    Next
                    sb.AppendLine()
                End If
            Next
            Return sb.ToString
        End Function

        ' ---------------------------------------------------------------- printing

        ''' <summary>
        ''' Prints the shown report through the document's own events, as a print controller does,
        ''' but onto page images in memory: BeginPrint, PrintPage for each page (the program's
        ''' handlers first, then the rows are drawn), EndPrint. No printer is needed.
        ''' </summary>
        Public Shared Sub PrintReport(rep As RenderedReport, document As Drawing.Printing.PrintDocument)
            Dim printer As New PagePrinter(rep)
            Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            Dim docType As Type = GetType(Drawing.Printing.PrintDocument)
            Dim landscape As Boolean = False
            Try
                landscape = document.DefaultPageSettings.Landscape
            Catch ex As Exception
            End Try
            ' Page and margin bounds are fixed sizes here; only the landscape flag is taken from
            ' the page settings. In a real print run, the paper size and margins come from the
            ' document's page settings.
            Dim pageBounds As New Drawing.Rectangle(0, 0, 827, 1169)
            If landscape Then pageBounds = New Drawing.Rectangle(0, 0, 1169, 827)
            Dim marginBounds As New Drawing.Rectangle(50, 50, pageBounds.Width - 100, pageBounds.Height - 100)
            Dim pageSettings As Drawing.Printing.PageSettings = Nothing
            Try
                pageSettings = document.DefaultPageSettings
            Catch ex As Exception
            End Try

            AddHandler document.PrintPage, AddressOf printer.PrintPage
            Try
                docType.GetMethod("OnBeginPrint", flags).Invoke(document, New Object() {New Drawing.Printing.PrintEventArgs})
                Dim more As Boolean = True
                Dim pages As Integer = 0
                ' A run stops after 10000 pages even if the handlers still set HasMorePages. A
                ' real print run has no such limit.
                Do While more AndAlso pages < 10000
                    Using bmp As New Drawing.Bitmap(pageBounds.Width, pageBounds.Height)
                        Using g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
                            g.Clear(Drawing.Color.White)
                            Dim e As New Drawing.Printing.PrintPageEventArgs(g, marginBounds, pageBounds, pageSettings)
                            docType.GetMethod("OnPrintPage", flags).Invoke(document, New Object() {e})
                            pages += 1
                            more = e.HasMorePages AndAlso Not e.Cancel
                        End Using
                    End Using
                Loop
            Finally
                RemoveHandler document.PrintPage, AddressOf printer.PrintPage
            End Try
            docType.GetMethod("OnEndPrint", flags).Invoke(document, New Object() {New Drawing.Printing.PrintEventArgs})
        End Sub

        Private Class PagePrinter
            Private ReadOnly lines As New List(Of Object()) ' {kind, cells(), numeric()}
            Private position As Integer = 0

            Public Sub New(rep As RenderedReport)
                For Each item As Object In rep.Items
                    If TypeOf item Is String Then
                        For Each line As String In CStr(item).Split(New String() {vbCrLf}, StringSplitOptions.None)
                            lines.Add(New Object() {"text", New String() {line}, New Boolean() {False}})
                        Next
                        lines.Add(New Object() {"text", New String() {String.Empty}, New Boolean() {False}})
                    Else
                        Dim t As RenderedTable = CType(item, RenderedTable)
                        Dim numeric As Boolean() = t.Numeric.ToArray
                        lines.Add(New Object() {"head", t.Headers.ToArray, numeric})
                        For Each r As String() In t.Rows
                            lines.Add(New Object() {"row", r, numeric})
                        Next
                        If t.Footer IsNot Nothing Then lines.Add(New Object() {"head", t.Footer, numeric})
                        lines.Add(New Object() {"text", New String() {String.Empty}, New Boolean() {False}})
                    End If
                Next
            End Sub

            Public Sub PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs)
                If e.Cancel Then Return
                Using font As New Drawing.Font("Arial", 8), bold As New Drawing.Font("Arial", 8, Drawing.FontStyle.Bold)
                    Dim lineHeight As Single = font.GetHeight(e.Graphics) + 2
                    Dim y As Single = e.MarginBounds.Top
                    Dim formatRight As New Drawing.StringFormat With {.Alignment = Drawing.StringAlignment.Far, .Trimming = Drawing.StringTrimming.EllipsisCharacter}
                    Dim formatLeft As New Drawing.StringFormat With {.Trimming = Drawing.StringTrimming.EllipsisCharacter}
                    Do While position < lines.Count AndAlso y + lineHeight <= e.MarginBounds.Bottom
                        Dim kind As String = CStr(lines(position)(0))
                        Dim cells As String() = CType(lines(position)(1), String())
                        Dim numeric As Boolean() = CType(lines(position)(2), Boolean())
                        If kind = "text" Then
                            e.Graphics.DrawString(cells(0), bold, Drawing.Brushes.Black, New Drawing.RectangleF(e.MarginBounds.Left, y, e.MarginBounds.Width, lineHeight), formatLeft)
                        Else
                            Dim width As Single = CSng(e.MarginBounds.Width) / Math.Max(1, cells.Length)
                            For i As Integer = 0 To cells.Length - 1
                                Dim rect As New Drawing.RectangleF(e.MarginBounds.Left + i * width, y, width - 4, lineHeight)
                                e.Graphics.DrawString(cells(i), If(kind = "head", bold, font), Drawing.Brushes.Black, rect, If(i < numeric.Length AndAlso numeric(i), formatRight, formatLeft))
                            Next
                            If kind = "head" Then e.Graphics.DrawLine(Drawing.Pens.Black, e.MarginBounds.Left, y + lineHeight - 1, e.MarginBounds.Right, y + lineHeight - 1)
                        End If
                        y += lineHeight
                        position += 1
                    Loop
                End Using
                e.HasMorePages = position < lines.Count
            End Sub
        End Class
    End Class

    ''' <summary>
    ''' What both stand-in controls show: an optional find bar, then the texts and tables of the
    ''' report in document order (texts as labels, each table as a read-only grid).
    ''' </summary>
    Friend Class ReportPane
        Inherits Panel

        Private ReadOnly findBar As New Panel
        Private ReadOnly findBox As New TextBox
        Private ReadOnly findButton As New Button
        Private ReadOnly layout As New TableLayoutPanel
        Private ReadOnly grids As New List(Of DataGridView)
        Private zoomFactor As Single = 1.0!
        Private fillWidth As Boolean = True
        Public CaseSensitive As Boolean = False

        Public Sub New()
            Dock = DockStyle.Fill
            BackColor = Drawing.Color.White
            layout.Dock = DockStyle.Fill
            layout.ColumnCount = 1
            layout.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            layout.AutoScroll = True
            findBar.Dock = DockStyle.Top
            findBar.Height = 28
            findBar.Visible = False
            findBox.SetBounds(4, 4, 200, 20)
            findButton.SetBounds(210, 3, 80, 22)
            findButton.Text = "Find next"
            AddHandler findButton.Click, AddressOf FindNext
            AddHandler findBox.KeyDown, Sub(s, e)
                                            If e.KeyCode = Keys.Enter Then FindNext(s, e)
                                        End Sub
            findBar.Controls.Add(findBox)
            findBar.Controls.Add(findButton)
            Controls.Add(layout)
            Controls.Add(findBar)
        End Sub

        Public Property ShowFind As Boolean
            Get
                Return findBar.Visible
            End Get
            Set(value As Boolean)
                findBar.Visible = value
                If value Then findBox.Focus()
            End Set
        End Property

        Public Sub ShowMessage(text As String)
            Dim rep As New RenderedReport
            rep.AddText(text)
            ShowReport(rep)
        End Sub

        Public Sub ShowReport(rep As RenderedReport)
            layout.SuspendLayout()
            For Each c As Control In layout.Controls.Cast(Of Control).ToArray
                c.Dispose()
            Next
            layout.Controls.Clear()
            layout.RowStyles.Clear()
            grids.Clear()
            If rep Is Nothing Then
                layout.RowCount = 0
                layout.ResumeLayout()
                Return
            End If
            Dim tableCount As Integer = rep.Items.Where(Function(i) TypeOf i Is RenderedTable).Count
            layout.RowCount = rep.Items.Count
            For Each item As Object In rep.Items
                If TypeOf item Is String Then
                    Dim label As New Label With {.AutoSize = True, .Text = CStr(item), .Margin = New Padding(6, 6, 6, 6)}
                    layout.RowStyles.Add(New RowStyle(SizeType.AutoSize))
                    layout.Controls.Add(label)
                Else
                    Dim t As RenderedTable = CType(item, RenderedTable)
                    Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                        .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .BackgroundColor = Drawing.Color.White,
                        .SelectionMode = DataGridViewSelectionMode.CellSelect, .MinimumSize = New Drawing.Size(0, 80)}
                    For i As Integer = 0 To t.Headers.Count - 1
                        Dim col As New DataGridViewTextBoxColumn With {.HeaderText = t.Headers(i), .Name = "c" & i, .SortMode = DataGridViewColumnSortMode.NotSortable}
                        If t.Numeric(i) Then col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        grid.Columns.Add(col)
                    Next
                    For Each r As String() In t.Rows
                        grid.Rows.Add(r)
                    Next
                    If t.Footer IsNot Nothing Then
                        Dim index As Integer = grid.Rows.Add(t.Footer)
                        grid.Rows(index).DefaultCellStyle.Font = New Drawing.Font(grid.Font, Drawing.FontStyle.Bold)
                    End If
                    ' a report shows no selected cell until the user clicks or finds one
                    AddHandler grid.VisibleChanged, Sub(s, e) CType(s, DataGridView).ClearSelection()
                    layout.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0! / Math.Max(1, tableCount)))
                    layout.Controls.Add(grid)
                    grids.Add(grid)
                End If
            Next
            layout.ResumeLayout()
            ApplyZoom()
            For Each grid As DataGridView In grids
                grid.ClearSelection()
            Next
        End Sub

        Public Sub SetZoom(factor As Single, fitWidth As Boolean)
            zoomFactor = If(factor > 0, factor, 1.0!)
            fillWidth = fitWidth
            ApplyZoom()
        End Sub

        Private Sub ApplyZoom()
            Dim size As Single = 8.25! * If(fillWidth, 1.0!, zoomFactor)
            size = Math.Max(4.0!, Math.Min(60.0!, size))
            For Each grid As DataGridView In grids
                Dim f As New Drawing.Font(Font.FontFamily, size)
                grid.Font = f
                grid.DefaultCellStyle.Font = f
                grid.ColumnHeadersDefaultCellStyle.Font = f
                grid.RowTemplate.Height = f.Height + 6
                For Each row As DataGridViewRow In grid.Rows
                    row.Height = f.Height + 6
                    ' the footer row is the one drawn in bold
                    If row.DefaultCellStyle.Font IsNot Nothing Then row.DefaultCellStyle.Font = New Drawing.Font(f, Drawing.FontStyle.Bold)
                Next
                For Each col As DataGridViewColumn In grid.Columns
                    col.MinimumWidth = 5 ' the framework's default
                    col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    If fillWidth Then
                        ' a filled column keeps the width its content needs; beyond that the grid scrolls sideways
                        col.MinimumWidth = col.Width
                        col.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    End If
                Next
            Next
        End Sub

        Private Sub FindNext(sender As Object, e As EventArgs)
            Dim text As String = findBox.Text
            If text = String.Empty OrElse grids.Count = 0 Then Return
            Dim comparison As StringComparison = If(CaseSensitive, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            ' Start after the current cell of the grid that has one, and wrap around once.
            Dim startGrid As Integer = 0, startRow As Integer = 0, startCol As Integer = -1
            For g As Integer = 0 To grids.Count - 1
                If grids(g).CurrentCell IsNot Nothing AndAlso grids(g).ContainsFocus Then
                    startGrid = g : startRow = grids(g).CurrentCell.RowIndex : startCol = grids(g).CurrentCell.ColumnIndex
                End If
            Next
            Dim cells As New List(Of Tuple(Of Integer, Integer, Integer))
            For g As Integer = 0 To grids.Count - 1
                For r As Integer = 0 To grids(g).Rows.Count - 1
                    For c As Integer = 0 To grids(g).Columns.Count - 1
                        cells.Add(Tuple.Create(g, r, c))
                    Next
                Next
            Next
            Dim start As Integer = cells.FindIndex(Function(t) t.Item1 = startGrid AndAlso t.Item2 = startRow AndAlso t.Item3 = startCol) + 1
            For k As Integer = 0 To cells.Count - 1
                Dim t As Tuple(Of Integer, Integer, Integer) = cells((start + k) Mod cells.Count)
                Dim value As Object = grids(t.Item1).Rows(t.Item2).Cells(t.Item3).Value
                If value IsNot Nothing AndAlso value.ToString.IndexOf(text, comparison) >= 0 Then
                    grids(t.Item1).CurrentCell = grids(t.Item1).Rows(t.Item2).Cells(t.Item3)
                    grids(t.Item1).Focus()
                    Return
                End If
            Next
        End Sub
    End Class

End Namespace
