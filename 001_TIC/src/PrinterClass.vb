''' <summary>
''' Purpose: prints the table behind a DataGrid, page after page: the column headings as Header
''' cells on every page, then as many rows as fit above the bottom margin.
''' </summary>
''' <remarks>One object serves one grid; Print is called from the document's PrintPage event</remarks>
Public Class PrinterClass

#Region " Variables "

    Private document As Printing.PrintDocument
    Private grid As DataGrid
    ''' <summary>
    ''' The next row to print. It goes back to 0 once the last row is printed, so each print run
    ''' (a preview, then the print from it) starts again at the first row.
    ''' </summary>
    Private currentRow As Integer = 0

#End Region

#Region " Methods "

    ''' <summary>
    ''' Purpose: binds the printer object to the document that prints and the grid it prints
    ''' </summary>
    ''' <param name="document">the document that prints; its page settings give the paper and margins</param>
    ''' <param name="dataGrid">the grid whose table is printed</param>
    Public Sub New(ByVal document As Printing.PrintDocument, ByVal dataGrid As DataGrid)
        Me.document = document
        grid = dataGrid
    End Sub

    ''' <summary>
    ''' Purpose: draws the headings and the rows that fit on this page, from (x, y)
    ''' </summary>
    ''' <param name="g">the page's graphics</param>
    ''' <param name="x">left edge of the table</param>
    ''' <param name="y">top edge of the table</param>
    ''' <returns>True while rows remain for another page</returns>
    Public Function Print(ByVal g As Graphics, ByVal x As Single, ByVal y As Single) As Boolean
        Dim view As DataView = getView()
        ' The page is the document's paper, in hundredths of an inch as the page's graphics draws
        Dim settings As Printing.PageSettings = document.DefaultPageSettings
        Dim paper As New SizeF(settings.PaperSize.Width, settings.PaperSize.Height)
        Dim columnWidth, headerHeight, rowHeight, bottom As Single
        Dim rowsOnPage, i As Integer
        Dim rowCell As Cell

        If view Is Nothing OrElse view.Table.Columns.Count = 0 Then Return False

        If settings.Landscape Then paper = New SizeF(paper.Height, paper.Width)
        ' The columns share the width from x to the right margin, and the rows stop at the bottom margin.
        columnWidth = (paper.Width - settings.Margins.Right - x) / view.Table.Columns.Count
        headerHeight = grid.HeaderFont.GetHeight(g) + 4
        rowHeight = grid.Font.GetHeight(g) + 4
        bottom = paper.Height - settings.Margins.Bottom

        ' Headings, repeated on every page
        For i = 0 To view.Table.Columns.Count - 1
            drawCell(g, New Header(i, grid.HeaderFont, New RectangleF(x + i * columnWidth, y, columnWidth, headerHeight), view.Table.Columns(i).Caption))
        Next
        y += headerHeight

        ' Rows, until the page is full; at least one row goes on each page
        Do While currentRow < view.Count
            If y + rowHeight > bottom And rowsOnPage > 0 Then Return True
            For i = 0 To view.Table.Columns.Count - 1
                rowCell = New Cell
                rowCell.Font = grid.Font
                rowCell.RectangleLocation = New RectangleF(x + i * columnWidth, y, columnWidth, rowHeight)
                rowCell.CText = Convert.ToString(view(currentRow)(i))
                drawCell(g, rowCell)
            Next
            y += rowHeight
            rowsOnPage += 1
            currentRow += 1
        Loop

        ' All printed: the next print run starts at the first row
        currentRow = 0
        Return False
    End Function

    ''' <summary>
    ''' Purpose: the rows as the grid shows them, whether it is bound to a view or to a data set's member
    ''' </summary>
    Private Function getView() As DataView
        If TypeOf grid.DataSource Is DataView Then
            Return DirectCast(grid.DataSource, DataView)
        ElseIf TypeOf grid.DataSource Is DataSet AndAlso DirectCast(grid.DataSource, DataSet).Tables(grid.DataMember) IsNot Nothing Then
            Return DirectCast(grid.DataSource, DataSet).Tables(grid.DataMember).DefaultView
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Purpose: draws one cell: its border, then its text on one line, cut short if too long
    ''' </summary>
    Private Sub drawCell(ByVal g As Graphics, ByVal printCell As Cell)
        Dim format As New StringFormat(StringFormatFlags.NoWrap)
        Dim unit As GraphicsUnit = g.PageUnit
        Dim unitsPerPoint As Single = 1
        Dim rect As RectangleF

        ' Mono places a printer's text in points whatever the page unit, so on paper the cell is
        ' drawn in points, at the page units this graphics takes for a point. A preview draws as is.
        If Not document.PrintController.IsPreview Then
            unitsPerPoint = printCell.Font.GetHeight(g)
            g.PageUnit = GraphicsUnit.Point
            unitsPerPoint /= printCell.Font.GetHeight(g)
        End If
        rect = printCell.RectangleLocation
        rect = New RectangleF(rect.X / unitsPerPoint, rect.Y / unitsPerPoint, rect.Width / unitsPerPoint, rect.Height / unitsPerPoint)

        Select Case printCell.Alignment
            Case HorizontalAlignment.Center : format.Alignment = StringAlignment.Center
            Case HorizontalAlignment.Right : format.Alignment = StringAlignment.Far
            Case Else : format.Alignment = StringAlignment.Near
        End Select
        format.LineAlignment = StringAlignment.Center
        format.Trimming = StringTrimming.EllipsisCharacter

        g.DrawRectangle(Pens.Black, rect.X, rect.Y, rect.Width, rect.Height)
        g.DrawString(printCell.CText, printCell.Font, Brushes.Black, New RectangleF(rect.X + 2, rect.Y, rect.Width - 4, rect.Height), format)
        g.PageUnit = unit
    End Sub

#End Region

End Class
