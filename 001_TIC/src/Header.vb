''' <summary>
''' Purpose: displays one cell of the table as the heading cell
''' </summary>
''' <remarks>This class is inherited from cell</remarks>
Public Class Header
    Inherits Cell

#Region " Variables "

    Private iColumnNumber As Integer

#End Region

#Region " Properties "

    ''' <summary>
    ''' This is read-only after construction. Only the constructors set iColumnNumber.
    ''' </summary>
    Public Overrides ReadOnly Property ColumnNumber() As Integer
        Get
            Return iColumnNumber
        End Get

    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Purpose: passes values to variables which are changeable
    ''' </summary>
    ''' <param name="ColumnNumber">column number of the header cell</param>
    ''' <param name="Headerfont">font of the data inside the cell</param>
    ''' <param name="align">contains information about where the data in the cell is aligned</param>
    ''' <param name="location">contains information about where the cell is in the layout</param>
    ''' <param name="text">text contained within the cell</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ColumnNumber As Integer, ByVal Headerfont As Font, ByVal align As HorizontalAlignment, ByVal location As RectangleF, ByVal text As String)
        iColumnNumber = ColumnNumber
        Font = Headerfont
        Alignment = align
        RectangleLocation = location
        ' The text is stored in CText, which comes from Cell.
        CText = text
    End Sub

    ''' <summary>
    ''' Purpose: passes values to variables which are changeable
    ''' </summary>
    ''' <param name="ColumnNumber">column number of the header cell</param>
    ''' <param name="Headerfont">font of the data inside the cell</param>
    ''' <param name="location">contains information about where the cell is in the layout</param>
    ''' <param name="text">text contained within the cell</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ColumnNumber As Integer, ByVal Headerfont As Font, ByVal location As RectangleF, ByVal text As String)
        iColumnNumber = ColumnNumber
        Font = Headerfont
        ' When no alignment is given, it defaults to Left.
        Alignment = HorizontalAlignment.Left
        rectLocation = location
        CText = text
    End Sub

#End Region

End Class
