Imports System.Threading
Imports System.Diagnostics

Module main

    Private siMutex As Mutex
    Private siLock As IO.FileStream
    Private LocRM As System.Resources.ResourceManager = New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    ''' <summary>
    ''' Entry point. It passes the full command line, whose first element is the program path.
    ''' </summary>
    Sub Main()

        Main(System.Environment.GetCommandLineArgs)
    End Sub

    Private Sub Main(ByVal args As String())

        Dim frm As New frmAbout(True)
        Dim modulename As String = Process.GetCurrentProcess.MainModule.ModuleName
        Dim pName As String = System.IO.Path.GetFileNameWithoutExtension(modulename)
        ' Refresh and DoEvents paint the splash and its about panel now, since no message loop
        ' runs until Application.Run.
        frm.Show()
        frm.Refresh()
        Application.DoEvents()

        Dim gui As gui = GuiFactory.getInstance
        gui.setSplash(frm)

        'does the user want to load a
        'particular image? if so, do it here.
        If args.Length > 1 Then
            Dim counter As Integer = 0

            For Each filename As String In args

                ' Index 0 is the program path, so only later arguments load as images. A
                ' failing file shows a message and loading goes on with the next one.
                If counter > 0 Then

                    Try
                        gui.loadTICImage(filename)
                    Catch ex As Exception
                        MsgBox(LocRM.GetString("MsgBoxLoadImageFromFileError"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                    End Try

                End If
                counter += 1
            Next

        End If

        'prevent startup of multiple instances of the gui
        siMutex = New Mutex(True, "ARGUS_FC_MUTEX")
        ' WaitOne(0) returns at once. False means another process holds the named mutex, and
        ' the form is not started. Mono shares no named mutex between processes, so a lock on a
        ' file of that name in the temp folder, held until the process ends, counts as well.
        Dim running As Boolean = siMutex.WaitOne(0, False) = False
        Try
            siLock = New IO.FileStream(IO.Path.Combine(IO.Path.GetTempPath, "ARGUS_FC_MUTEX"), IO.FileMode.OpenOrCreate)
            siLock.Lock(0, 1)
        Catch ex As IO.IOException
            running = True
        End Try
        If running Then
            MessageBox.Show("Please close all Argus 4 software and try again")
        Else

            siMutex.ReleaseMutex()

            Application.Run(gui)

        End If
    End Sub

End Module
