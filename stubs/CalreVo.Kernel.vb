' Stand-in for the host's kernel library: XML serialization of objects, and conversion of a
' folder to its UNC path. On this machine the network is its own file system: under
' MONO_IOMAP=all the UNC path \\a\b\c is the folder /a/b/c.
Namespace CalreVo.Kernel

    Public Class claXmlStream

        Public Function Serialiser(obj As Object) As String
            Using oWriter As New IO.StringWriter
                Dim oSerializer As New Xml.Serialization.XmlSerializer(obj.GetType)
                oSerializer.Serialize(oWriter, obj)
                Return oWriter.ToString
            End Using
        End Function

        ' Throws on an empty or unreadable string.
        Public Function Deserialiser(Of T)(xml As String, ByRef obj As T) As T
            Using oReader As New IO.StringReader(xml)
                Dim oSerializer As New Xml.Serialization.XmlSerializer(GetType(T))
                obj = CType(oSerializer.Deserialize(oReader), T)
            End Using
            Return obj
        End Function

    End Class

    Public Class ClaFileSystemManager

        ' \\server\share... is kept; /server/share... becomes \\server\share\...; anything else is
        ' not convertible.
        Public Function TryConvertToUNC(path As String, ByRef unc As String) As Boolean
            Dim l_parties As String()
            If path.StartsWith("\\") Then
                l_parties = path.Substring(2).Split("\"c)
            ElseIf path.StartsWith("/") Then
                l_parties = path.Substring(1).Split("/"c)
            Else
                Return False
            End If
            If l_parties.Length < 2 OrElse l_parties(0) = "" OrElse l_parties(1) = "" Then Return False
            unc = "\\" & String.Join("\", l_parties).TrimEnd("\"c)
            Return True
        End Function

    End Class

End Namespace
