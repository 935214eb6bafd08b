' Stand-in for DataDynamics.ActiveReports.Document (a run report's pages), written from the
' program's calls; not the vendor's code. Positions are in inches from the page's top left.
Namespace DataDynamics.ActiveReports.Document

    Public Class Document
        Private ReadOnly _pages As New List(Of Page)
        Public ReadOnly Property Pages As List(Of Page)
            Get
                Return _pages
            End Get
        End Property
    End Class

    ''' <summary>A printed page: the texts of the report's controls where they were placed.</summary>
    Public Class Page
        Friend ReadOnly Width, Height As Single
        Friend ReadOnly Items As New List(Of PageItem)

        Friend Sub New(ByVal width As Single, ByVal height As Single)
            Me.Width = width : Me.Height = height
        End Sub

        ''' <summary>The items grouped into lines (same top), top to bottom, each left to right.</summary>
        Friend Function Lines() As List(Of List(Of PageItem))
            Dim sorted As New List(Of PageItem)(Items)
            sorted.Sort(Function(a, b) If(a.Y <> b.Y, a.Y.CompareTo(b.Y), a.X.CompareTo(b.X)))
            Dim result As New List(Of List(Of PageItem))
            For Each it In sorted
                If result.Count = 0 OrElse result(result.Count - 1)(0).Y <> it.Y Then result.Add(New List(Of PageItem))
                result(result.Count - 1).Add(it)
            Next
            Return result
        End Function

        ''' <summary>Paints the page, white, with its top left at (left, top) pixels, at dpi pixels an inch.</summary>
        Friend Sub Draw(ByVal g As Graphics, ByVal left As Single, ByVal top As Single, ByVal dpi As Single)
            g.FillRectangle(Brushes.White, left, top, Width * dpi, Height * dpi)
            Using fmt As New StringFormat(StringFormatFlags.NoWrap Or StringFormatFlags.NoClip)
                For Each it In Items
                    fmt.Alignment = If(it.AlignRight, StringAlignment.Far, StringAlignment.Near)
                    Using f As New Font("Arial", it.Size * dpi / 72, If(it.Bold, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.Pixel)
                        Dim box As New RectangleF(left + it.X * dpi, top + it.Y * dpi, it.Width * dpi, Math.Max(it.Height, it.Size * 1.5F / 72) * dpi)
                        g.DrawString(it.Text, f, Brushes.Black, box, fmt)
                    End Using
                Next
            End Using
        End Sub
    End Class

    Friend Class PageItem
        Friend ReadOnly Text As String, X, Y, Width, Height, Size As Single, Bold, AlignRight As Boolean

        Friend Sub New(ByVal text As String, ByVal x As Single, ByVal y As Single, ByVal width As Single, ByVal height As Single, ByVal size As Single, ByVal bold As Boolean, ByVal alignRight As Boolean)
            Me.Text = text : Me.X = x : Me.Y = y : Me.Width = width : Me.Height = height : Me.Size = size : Me.Bold = bold : Me.AlignRight = alignRight
        End Sub
    End Class

End Namespace
