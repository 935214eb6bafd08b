' Stand-in for DataDynamics.ActiveReports (the report engine): a report read from an XML layout
' resource and run over the rows of a DataSet table into a Document of pages. Written from the
' program's calls; not the vendor's code. Layout units are inches.
Imports System.Xml
Imports DataDynamics.ActiveReports.Document

Namespace DataDynamics.ActiveReports

    Public Class ActiveReport
        Private Const PageWidth As Single = 8.5F, PageHeight As Single = 11, Margin As Single = 0.5F
        Private ReadOnly _sections As New SectionCollection
        Private _document As New Global.DataDynamics.ActiveReports.Document.Document

        ''' <summary>The layout's data source after LoadLayout; Run reads the rows of a DataSet's table named by DataMember.</summary>
        Public Property DataSource As Object
        Public Property DataMember As String

        Public ReadOnly Property Sections As SectionCollection
            Get
                Return _sections
            End Get
        End Property

        Public ReadOnly Property Document As Global.DataDynamics.ActiveReports.Document.Document
            Get
                Return _document
            End Get
        End Property

        ''' <summary>Reads the layout resource of that name from the type's assembly: one element a
        ''' section, one child element a control, in document order.</summary>
        Public Sub LoadLayout(ByVal type As Type, ByVal resourceName As String)
            Dim xml As New XmlDocument
            Using s = type.Assembly.GetManifestResourceStream(resourceName)
                If s Is Nothing Then Throw New ArgumentException("Layout resource not found: " & resourceName)
                xml.Load(s)
            End Using
            _sections.Clear()
            For Each el As XmlElement In xml.DocumentElement.SelectNodes("*")
                If el.Name = "DataSource" Then
                    If el.GetAttribute("Type") = "OleDB" Then DataSource = New DataSources.OleDBDataSource
                    Continue For
                End If
                Dim sec As Section = Create(el.Name)
                sec.Name = el.GetAttribute("Name")
                sec.Height = CSng(Val(el.GetAttribute("Height")))
                sec.DataField = el.GetAttribute("DataField")
                For Each c As XmlElement In el.SelectNodes("*")
                    Dim ctl As ReportControl = Create(c.Name)
                    ctl.Load(c)
                    sec.Controls.Add(ctl)
                Next
                _sections.Add(sec)
            Next
        End Sub

        Private Shared Function Create(ByVal typeName As String) As Object
            Return Activator.CreateInstance(GetType(ActiveReport).Assembly.GetType("DataDynamics.ActiveReports." & typeName, True))
        End Function

        ' State of one run.
        Private _rows As DataRow()
        Private _page As Page
        Private _y As Single

        ''' <summary>Prints the report into a new Document (synchronously, whatever the argument).</summary>
        Public Sub Run(ByVal inBackground As Boolean)
            ' A missing table (the program's query failed) prints the report with no rows.
            Dim data = TryCast(DataSource, DataSet)
            Dim table = If(data Is Nothing, Nothing, data.Tables(DataMember))
            _rows = If(table Is Nothing, New DataRow() {}, table.Select())
            _document = New Global.DataDynamics.ActiveReports.Document.Document
            _page = Nothing

            Dim headers As New List(Of Section), footers As New List(Of Section)
            For Each s As Section In _sections
                If TypeOf s Is GroupHeader Then headers.Add(s)
                If TypeOf s Is GroupFooter Then footers.Add(s) ' innermost first: footers(0) closes the last header
            Next
            Dim starts(headers.Count - 1) As Integer

            Dim last = _rows.Length - 1
            NewPage()
            PrintAll(GetType(ReportHeader), If(last >= 0, _rows(0), Nothing), 0, last)
            PrintAll(GetType(PageHeader), Nothing, 0, -1)
            For i = 0 To last
                Dim row = _rows(i)
                ' The outermost group whose field changed; every group inside it starts anew too.
                Dim level = headers.Count
                For g = 0 To headers.Count - 1
                    If i = 0 OrElse Not Equals(row(headers(g).DataField), _rows(i - 1)(headers(g).DataField)) Then level = g : Exit For
                Next
                If i > 0 Then PrintFooters(footers, starts, level, i - 1)
                For g = level To headers.Count - 1
                    starts(g) = i
                    Print(headers(g), row, i, i)
                Next
                PrintAll(GetType(Detail), row, i, i)
            Next
            If last >= 0 Then PrintFooters(footers, starts, 0, last)
            PrintAll(GetType(ReportFooter), If(last >= 0, _rows(last), Nothing), 0, last)
            EndPage()
        End Sub

        ''' <summary>Closes the groups from the innermost out to level, their rows ending at lastRow.</summary>
        Private Sub PrintFooters(ByVal footers As List(Of Section), ByVal starts As Integer(), ByVal level As Integer, ByVal lastRow As Integer)
            For g = starts.Length - 1 To level Step -1
                If starts.Length - 1 - g < footers.Count Then Print(footers(starts.Length - 1 - g), _rows(lastRow), starts(g), lastRow)
            Next
        End Sub

        Private Sub PrintAll(ByVal kind As Type, ByVal row As DataRow, ByVal first As Integer, ByVal last As Integer)
            For Each s As Section In _sections
                If s.GetType() Is kind Then Print(s, row, first, last)
            Next
        End Sub

        Private Function SectionHeight(ByVal kind As Type) As Single
            For Each s As Section In _sections
                If s.GetType() Is kind Then SectionHeight += s.Height
            Next
        End Function

        Private Sub NewPageIfNeeded(ByVal height As Single)
            If _page IsNot Nothing AndAlso _y + height <= PageHeight - Margin - SectionHeight(GetType(PageFooter)) Then Return
            EndPage()
            NewPage()
            PrintAll(GetType(PageHeader), Nothing, 0, -1)
        End Sub

        Private Sub NewPage()
            _page = New Page(PageWidth, PageHeight)
            _document.Pages.Add(_page)
            _y = Margin
        End Sub

        Private Sub EndPage()
            If _page Is Nothing Then Return
            _y = PageHeight - Margin - SectionHeight(GetType(PageFooter))
            PrintAll(GetType(PageFooter), Nothing, 0, -1)
            _page = Nothing
        End Sub

        ''' <summary>Prints a section on the current page (or a new one), its fields from row and its
        ''' sums over the rows first to last.</summary>
        Private Sub Print(ByVal s As Section, ByVal row As DataRow, ByVal first As Integer, ByVal last As Integer)
            If TypeOf s Is PageHeader OrElse TypeOf s Is PageFooter Then Place(s, row, first, last) : Return
            NewPageIfNeeded(s.Height)
            Place(s, row, first, last)
        End Sub

        Private Sub Place(ByVal s As Section, ByVal row As DataRow, ByVal first As Integer, ByVal last As Integer)
            For Each c As ReportControl In s.Controls
                Dim text As String = Nothing
                If TypeOf c Is Label Then
                    text = DirectCast(c, Label).Text
                ElseIf TypeOf c Is TextBox Then
                    text = DirectCast(c, TextBox).Value(row, _rows, first, last)
                End If
                If text IsNot Nothing Then _page.Items.Add(New PageItem(text, Margin + c.Left, _y + c.Top, c.Width, c.Height, c.Size, c.Bold, c.AlignRight))
            Next
            _y += s.Height
        End Sub
    End Class

    Public Class SectionCollection
        Inherits System.Collections.ObjectModel.KeyedCollection(Of String, Section)
        Protected Overrides Function GetKeyForItem(ByVal item As Section) As String
            Return item.Name
        End Function
    End Class

    Public MustInherit Class Section
        Friend Name As String, Height As Single, DataField As String
        Private ReadOnly _controls As New List(Of ReportControl)
        Public ReadOnly Property Controls As List(Of ReportControl)
            Get
                Return _controls
            End Get
        End Property
    End Class

    Public Class ReportHeader : Inherits Section : End Class
    Public Class PageHeader : Inherits Section : End Class
    ''' <summary>Starts a group each time its DataField changes from one row to the next.</summary>
    Public Class GroupHeader : Inherits Section : End Class
    ''' <summary>Closes the group header at the same depth (footers come innermost first in the layout).</summary>
    Public Class GroupFooter : Inherits Section : End Class
    Public Class Detail : Inherits Section : End Class
    Public Class PageFooter : Inherits Section : End Class
    Public Class ReportFooter : Inherits Section : End Class

    Public MustInherit Class ReportControl
        Friend Left, Top, Width, Height, Size As Single, Bold, AlignRight As Boolean

        Friend Overridable Sub Load(ByVal el As XmlElement)
            Left = CSng(Val(el.GetAttribute("Left")))
            Top = CSng(Val(el.GetAttribute("Top")))
            Width = CSng(Val(el.GetAttribute("Width")))
            Height = If(el.HasAttribute("Height"), CSng(Val(el.GetAttribute("Height"))), 0.2F)
            Size = If(el.HasAttribute("Size"), CSng(Val(el.GetAttribute("Size"))), 10)
            Bold = el.GetAttribute("Bold") = "True"
            AlignRight = el.GetAttribute("Align") = "Right"
        End Sub
    End Class

    Public Class Label
        Inherits ReportControl
        Public Property Text As String

        Friend Overrides Sub Load(ByVal el As XmlElement)
            MyBase.Load(el)
            Text = el.GetAttribute("Text")
        End Sub
    End Class

    ''' <summary>Shows its DataField of the current row, or with Summary="Sum" the sum of that field
    ''' over the section's rows (its group for a group footer, the whole report otherwise); else its Text.</summary>
    Public Class TextBox
        Inherits ReportControl
        Friend Text As String
        Private _field, _format As String, _sum As Boolean

        Friend Overrides Sub Load(ByVal el As XmlElement)
            MyBase.Load(el)
            Text = el.GetAttribute("Text")
            _field = el.GetAttribute("DataField")
            _format = el.GetAttribute("OutputFormat")
            _sum = el.GetAttribute("Summary") = "Sum"
        End Sub

        Friend Function Value(ByVal row As DataRow, ByVal rows As DataRow(), ByVal first As Integer, ByVal last As Integer) As String
            If _field = "" Then Return Text
            Dim v As Object = Nothing
            If _sum Then
                Dim total As Double = 0
                For i = first To last
                    If Not IsDBNull(rows(i)(_field)) Then total += CDbl(rows(i)(_field))
                Next
                v = total
            ElseIf row IsNot Nothing Then
                v = row(_field)
            End If
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Return If(_format = "", CStr(v), Format(v, _format))
        End Function
    End Class

    ''' <summary>An image place in the layout; this stand-in draws nothing for it.</summary>
    Public Class Picture : Inherits ReportControl : End Class

End Namespace

Namespace DataDynamics.ActiveReports.DataSources
    ''' <summary>The layout's data source; the program replaces it with a DataSet before Run.</summary>
    Public Class OleDBDataSource
    End Class
End Namespace
