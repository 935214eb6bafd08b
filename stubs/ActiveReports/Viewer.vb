' Stand-in for DataDynamics.ActiveReports.Viewer (the report viewer control), written from the
' program's calls; not the vendor's code. Shows the Document's pages one under another, scrolling.
Namespace DataDynamics.ActiveReports.Viewer

    Public Enum ViewType
        Normal
    End Enum

    Public Class Viewer
        Inherits ScrollableControl
        Private Const Dpi As Single = 96, Gap As Integer = 10
        Private _document As New Global.DataDynamics.ActiveReports.Document.Document
        Private ReadOnly _reportViewer As New ReportViewerSettings, _toc As New TableOfContentsSettings, _toolbar As New ToolbarSettings

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            AutoScroll = True
        End Sub

        Public ReadOnly Property ReportViewer As ReportViewerSettings
            Get
                Return _reportViewer
            End Get
        End Property

        Public ReadOnly Property TableOfContents As TableOfContentsSettings
            Get
                Return _toc
            End Get
        End Property

        Public ReadOnly Property Toolbar As ToolbarSettings
            Get
                Return _toolbar
            End Get
        End Property

        ''' <summary>The report shown; setting it sizes the scroll area to its pages.</summary>
        Public Property Document As Global.DataDynamics.ActiveReports.Document.Document
            Get
                Return _document
            End Get
            Set(ByVal value As Global.DataDynamics.ActiveReports.Document.Document)
                _document = value
                Dim w = 0, h = Gap
                If value IsNot Nothing Then
                    For Each p In value.Pages
                        w = Math.Max(w, CInt(p.Width * Dpi) + 2 * Gap)
                        h += CInt(p.Height * Dpi) + Gap
                    Next
                End If
                AutoScrollMinSize = New Size(w, h)
                AutoScrollPosition = Point.Empty
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnScroll(ByVal se As ScrollEventArgs)
            MyBase.OnScroll(se)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _document Is Nothing Then Return
            Dim top = Gap + AutoScrollPosition.Y
            For Each p In _document.Pages
                p.Draw(e.Graphics, Gap + AutoScrollPosition.X, top, Dpi)
                top += CInt(p.Height * Dpi) + Gap
            Next
        End Sub
    End Class

    ''' <summary>
    ''' These settings are only stored. The stub draws no toolbar or table of contents and always
    ''' shows every page one under another, whatever CurrentPage or ViewType say. The real viewer
    ''' has a toolbar and a table-of-contents pane.
    ''' </summary>
    Public Class ReportViewerSettings
        Public Property CurrentPage As Integer
        Public Property MultiplePageCols As Integer
        Public Property MultiplePageRows As Integer
        Public Property ViewType As ViewType
    End Class

    Public Class TableOfContentsSettings
        Public Property Text As String
        Public Property Width As Integer
    End Class

    Public Class ToolbarSettings
        Public Property Font As Font
    End Class

End Namespace
