Namespace library

    ''' <summary>
    ''' A RichTextBox that prints its own lines, each in its own font and size, inside the
    ''' document's margins: a new page at each form feed and wherever a page is full.
    ''' </summary>
    Public Class printRTB
        Inherits RichTextBox

        Private nextLine As Integer
        Private nextChar As Integer

        Public Sub PrintRichTextContents(ByVal document As Printing.PrintDocument)
            nextLine = 0
            nextChar = 0
            AddHandler document.PrintPage, AddressOf printPage
            document.Print()
        End Sub

        Private Sub printPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)
            ' Everything is measured in points: the margins are in hundredths of an inch.
            e.Graphics.PageUnit = GraphicsUnit.Point
            Dim margins As New RectangleF(e.MarginBounds.Left * 0.72!, e.MarginBounds.Top * 0.72!, e.MarginBounds.Width * 0.72!, e.MarginBounds.Height * 0.72!)
            Dim top As Single = margins.Top
            Dim text As String() = Lines
            While nextLine < text.Length
                Dim line As String = text(nextLine)
                ' A form feed at the start of a line begins a new page, unless the page is empty.
                If line.StartsWith(vbFormFeed) And top > margins.Top Then Exit While
                Dim lineFont As Font = Font
                If nextChar < TextLength Then
                    Me.Select(nextChar, 1)
                    lineFont = SelectionFont
                End If
                Dim height As Single = lineFont.SizeInPoints
                If line.Trim(vbFormFeed, " "c) <> "" And top + height > margins.Bottom And top > margins.Top Then Exit While
                ' A font sized in world units keeps its size in points on every printer graphics.
                e.Graphics.DrawString(line.TrimStart(vbFormFeed), New Font(lineFont.FontFamily, height, lineFont.Style, GraphicsUnit.World), Brushes.Black, margins.Left, top)
                top += height
                nextChar += line.Length + 1
                nextLine += 1
            End While
            e.HasMorePages = nextLine < text.Length
        End Sub

    End Class

End Namespace
