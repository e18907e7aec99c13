' Holds one value of type T and a file path, and reads or writes that value as XML through
' XmlSerializer. The shorter Load and Save overloads fill in the missing arguments from the
' FileName and Item fields and pass them to the full overloads. As a result, Load() reads FileName
' into Item and Save() writes Item to FileName. Neither method throws: a missing file, a parse
' failure or an IO error all come back as False.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

Public Class clsXmlFile(Of T)
    Public FileName As String = String.Empty
    Public Item As T = Nothing

    Public Sub New()
    End Sub

    Public Sub New(ByVal fname As String)
        Me.FileName = fname
    End Sub

    Public Sub New(ByVal val As T)
        Me.Item = val
    End Sub

    Public Sub New(ByVal fname As String, ByVal val As T)
        Me.FileName = fname
        Me.Item = val
    End Sub

    Public Function Load() As Boolean
        Return Load(FileName)
    End Function

    Public Function Load(ByVal fname As String) As Boolean
        ' Item is passed ByRef, so a successful load replaces the stored Item. A failed load
        ' leaves it as it was.
        Return Load(fname, Item)
    End Function

    Public Function Load(ByVal fname As String, ByRef rec As T) As Boolean
        Dim bool As Boolean = False

        ' A missing file gives False before any serializer or stream is created.
        If IO.File.Exists(fname) Then
            Try
                Dim reader As XmlSerializer
                reader = New XmlSerializer(GetType(T))

                ' The UTF-8 encoding without a byte order mark is the same one Save writes.
                Using file As New StreamReader(fname, New System.Text.UTF8Encoding(False))
                    Try
                        Dim settings As New XmlReaderSettings
                        ' DTDs are refused and no resolver is set, so parsing does not fetch
                        ' external entities or documents.
                        settings.DtdProcessing = DtdProcessing.Prohibit
                        settings.XmlResolver = Nothing
                        Using xr As XmlReader = XmlReader.Create(file, settings)
                            ' Deserialize returns Object, which is converted to T on assignment.
                            ' If it throws, rec is never assigned and the inner Catch returns
                            ' False.
                            rec = reader.Deserialize(xr)
                        End Using
                        bool = True
                    Catch ex As System.Exception
                        bool = False
                    Finally
                        file.Close()
                    End Try
                End Using

                reader = Nothing
            Catch ex As System.Exception
                bool = False
            End Try
        Else
            bool = False
        End If

        Return bool
    End Function

    Public Function Save() As Boolean
        Return Save(FileName)
    End Function

    Public Function Save(ByVal fname As String) As Boolean
        Return Save(fname, Item)
    End Function

    Public Function Save(ByVal fname As String, ByVal rec As T) As Boolean
        Dim dir As String
        Dim bool As Boolean = False

        Try
            dir = Path.GetDirectoryName(fname)

            If Directory.Exists(dir) = False Then
                Directory.CreateDirectory(dir)
            End If

            Dim writer As XmlSerializer
            writer = New XmlSerializer(GetType(T))

            ' Passing False for append overwrites any existing file. The text is UTF-8 with no
            ' byte order mark, which Load reads back.
            Using file As New StreamWriter(fname, False, New System.Text.UTF8Encoding(False))
                Try
                    writer.Serialize(file, rec)
                    bool = True
                Catch ex As System.Exception
                    bool = False
                Finally
                    file.Close()
                End Try
            End Using

            writer = Nothing
        Catch ex As System.Exception
            bool = False
        End Try

        Return bool
    End Function
End Class
