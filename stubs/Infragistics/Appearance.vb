' Stand-in for Infragistics' library: Infragistics.Win.Appearance, the look (image, text colour)
' given to a tool or an editor.
Namespace Infragistics.Win
    Public Class Appearance
        Public Property Image As Object
        Public Property ForeColor As Color = Color.Empty
    End Class
End Namespace
