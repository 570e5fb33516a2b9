Public Class XmlFile

    ''' <summary>
    ''' Any failure is shown in a message box and reported as False, so no exception reaches the
    ''' caller.
    ''' </summary>
    Public Shared Function SaveXML(ByVal FileName As String, ByVal DataToSerialize As Object, ByVal objType As Type) As Boolean
        'Create a Namespace so we can suppress the default namespaces that
        'are applied to an XML Serializer.
        Dim ns As New Xml.Serialization.XmlSerializerNamespaces
        'Add our own "no namespace"
        ns.Add("", "")
        ' Indent with NewLineChars puts each element on its own line. Auto conformance does not
        ' force a full document.
        Dim xmlws As New Xml.XmlWriterSettings()
        xmlws.Indent = True
        xmlws.NewLineChars = Environment.NewLine
        xmlws.NewLineOnAttributes = False
        xmlws.ConformanceLevel = Xml.ConformanceLevel.Auto

        ' The read-only attribute is cleared only after serialization and close succeed.
        Try
            'Create the XML Writer
            Using writer As Xml.XmlWriter = Xml.XmlWriter.Create(FileName, xmlws)
                'Create the XML Serializer.
                Dim serializer As New Xml.Serialization.XmlSerializer(objType)
                'Serialize our object using the desired XMLWriter with no Namespace
                serializer.Serialize(writer, DataToSerialize, ns)
                'Flush the stream
                writer.Flush()
                'Close the Stream
                writer.Close()
            End Using

            'Clear the read-only attribute
            IO.File.SetAttributes(FileName,
                    IO.File.GetAttributes(FileName) _
                         And Not IO.FileAttributes.ReadOnly)

            'If the above operations complete, return true
            Return True
        Catch ex As Exception
            MsgBox(ex.Message & " XML File Write Error")
            Return False
        End Try

    End Function

End Class
