' Stand-in for Balloon.NET's Hooks.WindowsHook: the component that the forms place in their
' container. Windows hooks do not exist here, so it only keeps the thread it was given.
Imports System.ComponentModel

Namespace Hooks

    ''' <summary>
    ''' Component kept in a form's container; ThreadID names the thread to hook (0 for the current).
    ''' </summary>
    Public Class WindowsHook
        Inherits Component

        Public Property ThreadID As Integer

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

    End Class

End Namespace
