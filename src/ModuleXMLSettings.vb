''' <summary>
''' Two subs switch one setting in a report definition file on disk: each loads the XML from
''' My.Settings.RdlFolder plus the given name, walks a fixed index path under the Body element, and,
''' if the node reached is PageBreakAtEnd, sets its text ("false" here, "true" in OneAccountOnPage)
''' and saves over the same file. Errors appear in message boxes and are never raised to the caller.
''' </summary>
Module ModuleXMLSettings

    Public Sub MoreAccountsOnPage(ByVal ReportName As String)

        Try
            Dim FileName As String = My.Settings.RdlFolder & "\" & ReportName
            Dim xmlDoc As New System.Xml.XmlDocument
            xmlDoc.Load(FileName)

            Dim Body As System.Xml.XmlNode
            Body = xmlDoc.DocumentElement.Item("Body")

            Dim Node As System.Xml.XmlNode
            ' Positional path by child index 1, 0, 2, 0, 0, then 1; any reordering of the report
            ' XML lands on another node, and a missing step throws, which the outer Catch reports.
            Node = Body.ChildNodes(1).ChildNodes(0).ChildNodes(2).ChildNodes(0).ChildNodes(0).ChildNodes(1)
            ' This name check keeps the file from being written when the path misses.
            If Node.Name = "PageBreakAtEnd" Then
                Try
                    Node.InnerText = "false"
                    xmlDoc.Save(FileName)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                MsgBox("Node 'PageBreakAtEnd' not found in the report '" & ReportName & "'." & vbLf _
                     & "The report definition is corrupt!" & vbLf _
                     & "Please reinstall the original report file.")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Public Sub OneAccountOnPage(ByVal ReportName As String)

        Try
            Dim FileName As String = My.Settings.RdlFolder & "\" & ReportName
            Dim xmlDoc As New System.Xml.XmlDocument
            xmlDoc.Load(FileName)

            Dim Body As System.Xml.XmlNode
            Body = xmlDoc.DocumentElement.Item("Body")

            Dim Node As System.Xml.XmlNode
            ' This is the same path as in MoreAccountsOnPage, so both subs fail together if the
            ' layout changes.
            Node = Body.ChildNodes(1).ChildNodes(0).ChildNodes(2).ChildNodes(0).ChildNodes(0).ChildNodes(1)
            If Node.Name = "PageBreakAtEnd" Then
                Try
                    Node.InnerText = "true"
                    xmlDoc.Save(FileName)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                MsgBox("Node 'PageBreakAtEnd' not found in the report '" & ReportName & "'." & vbLf _
                     & "The report definition is corrupt!" & vbLf _
                     & "Please reinstall the original report file.")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


End Module
