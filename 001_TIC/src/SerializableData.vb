Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' Base for the settings classes. XmlSerializer needs a public parameterless constructor and
''' writes only public fields and properties.
''' </summary>
Public Class SerializableData

    Public Function save(ByVal filename As String) As Object

        Dim filenameTEMP As String
        ' For "cam.xml" the data is first written to "cam.xml.temp".
        filenameTEMP = filename & ".temp"
        Dim fiTEMP As FileInfo
        fiTEMP = New FileInfo(filenameTEMP)

        If fiTEMP.Exists Then
            'save fails if the temp file exists from a previous save that failed to delete
            fiTEMP.Delete()
        End If

        Dim fs As New FileStream(filenameTEMP, FileMode.Create)
        save(fs)
        fs.Close()

        'copy temp to final file (prevents file from being corrupted if power is removed mid write)
        fiTEMP.CopyTo(filename, True)
        'delete temp file
        fiTEMP.Delete()


    End Function


    Private Function save(ByVal stream As Stream) As Object

        ' Uses the runtime type, so a subclass is written with its own fields and root element
        ' name.
        Dim x As New XmlSerializer(Me.GetType)
        x.Serialize(stream, Me)

    End Function

    ''' <summary>
    ''' Returns Nothing when the file is missing; malformed XML makes Deserialize throw
    ''' InvalidOperationException.
    ''' </summary>
    Public Shared Function load(ByVal filename As String, ByVal newType As Type) As Object

        Dim fiTEMP As FileInfo
        fiTEMP = New FileInfo(filename)

        If Not fiTEMP.Exists Then
            Return Nothing
        Else


            'Performs a blocking read of file
            Dim fs As New FileStream(filename, FileMode.Open)

            Try
                load = load(fs, newType)
            Finally
                fs.Close()
            End Try

        End If



    End Function

    Private Shared Function load(ByVal stream As Stream, ByVal newType As Type) As Object

        Dim x As New XmlSerializer(newType)
        load = x.Deserialize(stream)

    End Function


End Class
