''' <summary>
''' Purpose: one cell of a printed table: its text, font, alignment and place on the page
''' </summary>
''' <remarks>Header inherits this class for the heading cells</remarks>
Public Class Cell

#Region " Variables "

    Private cellFont As Font
    Private cellAlignment As HorizontalAlignment = HorizontalAlignment.Left
    Protected rectLocation As RectangleF
    Private cellText As String = ""

#End Region

#Region " Properties "

    ''' <summary>
    ''' A plain cell keeps no column number and returns 0; Header overrides this.
    ''' </summary>
    Public Overridable ReadOnly Property ColumnNumber() As Integer
        Get
            Return 0
        End Get
    End Property

    Public Property Font() As Font
        Get
            Return cellFont
        End Get
        Set(ByVal Value As Font)
            cellFont = Value
        End Set
    End Property

    Public Property Alignment() As HorizontalAlignment
        Get
            Return cellAlignment
        End Get
        Set(ByVal Value As HorizontalAlignment)
            cellAlignment = Value
        End Set
    End Property

    ''' <summary>
    ''' Where the cell is drawn on the page. Held in rectLocation, which Header may also set.
    ''' </summary>
    Public Property RectangleLocation() As RectangleF
        Get
            Return rectLocation
        End Get
        Set(ByVal Value As RectangleF)
            rectLocation = Value
        End Set
    End Property

    Public Property CText() As String
        Get
            Return cellText
        End Get
        Set(ByVal Value As String)
            cellText = Value
        End Set
    End Property

#End Region

End Class
