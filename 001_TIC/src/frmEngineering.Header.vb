Imports System.Threading
Imports System.Drawing.Drawing2D
Imports TicControlLibrary
Imports Utilities
Imports Balloon.NET

Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
