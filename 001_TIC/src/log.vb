' Appends text lines to log.txt in the program's working folder, but only while the shared Enabled
' flag is on. All state is shared by the whole program. Each write opens the file for append, then
' writes, flushes and closes it, so no handle stays open between calls. createLog makes an empty
' file if none exists, and clear deletes the file and recreates it.
Imports System.IO

Public Class Log

    Private Const LOG_FILE As String = "log.txt"
    Private Shared m_enabled As Boolean
    Private Shared w As System.IO.StreamWriter


    Public Shared Property Enabled() As Boolean
        Get
            Return m_enabled
        End Get
        Set(ByVal enabled As Boolean)
            m_enabled = enabled
        End Set
    End Property

    Public Shared Sub writeHeader(ByVal data As String)
        write("------------" & data & "------------")
    End Sub

    Public Shared Sub write(ByVal data As String)

        If m_enabled Then

            w = File.AppendText(gui.WorkingDir & "\" & LOG_FILE)
            w.WriteLine(data)
            w.Flush()
            w.Close()
        End If

    End Sub

    Public Shared Sub createLog()
        'create a new log if necessary
        If Not System.IO.File.Exists(gui.WorkingDir & "\" & LOG_FILE) Then

            Dim logger As StreamWriter = System.IO.File.CreateText(gui.WorkingDir & "\" & LOG_FILE)
            logger.Close()

        End If
    End Sub

    Public Shared Sub clear()

        If System.IO.File.Exists(gui.WorkingDir & "\" & LOG_FILE) Then
            System.IO.File.Delete(gui.WorkingDir & "\" & LOG_FILE)
            'create a new log if necessary
            createLog()
        End If

    End Sub

End Class
