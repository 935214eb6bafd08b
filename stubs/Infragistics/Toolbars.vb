' Stand-in for Infragistics' library: UltraToolbarsManager and its dock areas. Each visible toolbar
' becomes a row of buttons in the top dock area (rows in DockedRow order); a click raises ToolClick
' with ActiveTool set to the clicked tool.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinToolbars
    Public Enum DockedPosition
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum ToolDisplayStyle
        ImageAndText
        ImageOnlyOnToolbars
    End Enum

    Public Class ToolAppearances
        Public Property Appearance As Infragistics.Win.Appearance
        Public Property AppearanceOnToolbar As Infragistics.Win.Appearance
    End Class

    Public Class SharedProps
        Public Property Caption As String
        Public Property CustomizerCaption As String
        Public Property DisplayStyle As ToolDisplayStyle
        Public ReadOnly Property AppearancesLarge As New ToolAppearances
        Public ReadOnly Property AppearancesSmall As New ToolAppearances
    End Class

    Public MustInherit Class ToolBase
        Private ReadOnly _props As New SharedProps
        Friend Manager As UltraToolbarsManager

        Protected Sub New(key As String)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As String

        ' A toolbar's tool shares the properties of the manager's tool with the same key.
        Public ReadOnly Property SharedProps As SharedProps
            Get
                Dim root As ToolBase = If(Manager Is Nothing, Nothing, Manager.Tools.Find(Function(t) t.Key = Key))
                Return If(root Is Nothing OrElse root Is Me, _props, root.SharedProps)
            End Get
        End Property
    End Class

    Public Class ButtonTool
        Inherits ToolBase
        Public Sub New(key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class UltraToolbar
        Private _visible As Boolean = True
        Friend Manager As UltraToolbarsManager

        Public Sub New(key As String)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As String
        Public Property DockedColumn As Integer
        Public Property DockedRow As Integer
        Public Property Text As String
        Public ReadOnly Property NonInheritedTools As New List(Of ToolBase)

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Manager IsNot Nothing Then Manager.RefreshDockAreas()
            End Set
        End Property
    End Class

    Public Class ToolClickEventArgs
        Inherits EventArgs
        Public Sub New(tool As ToolBase)
            Me.Tool = tool
        End Sub
        Public ReadOnly Property Tool As ToolBase
    End Class

    Public Class UltraToolbarsManager
        Inherits Component
        Implements ISupportInitialize

        Private _initializing As Boolean
        Friend ReadOnly DockAreas As New List(Of UltraToolbarsDockArea)

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Toolbars As New List(Of UltraToolbar)
        Public ReadOnly Property Tools As New List(Of ToolBase)
        Public Property ActiveTool As ToolBase
        Public Property DesignerFlags As Integer
        Public Property DockWithinContainer As Control
        Public Property DockWithinContainerBaseType As Type
        ''' <summary>
        ''' LockToolbars, ShowFullMenusDelay and DesignerFlags are only stored. The user cannot drag
        ''' or customise this stub's toolbars at all, unlike the real manager's toolbars.
        ''' </summary>
        Public Property LockToolbars As Boolean
        Public Property ShowFullMenusDelay As Integer

        Public Event ToolClick(sender As Object, e As ToolClickEventArgs)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            RefreshDockAreas()
        End Sub

        Friend Sub RefreshDockAreas()
            If _initializing Then Return
            For Each bar As UltraToolbar In Toolbars
                bar.Manager = Me
                For Each t As ToolBase In bar.NonInheritedTools
                    t.Manager = Me
                Next
            Next
            For Each t As ToolBase In Tools
                t.Manager = Me
            Next
            For Each area As UltraToolbarsDockArea In DockAreas
                area.BuildRows()
            Next
        End Sub

        Friend Sub OnToolClick(tool As ToolBase)
            ActiveTool = tool
            RaiseEvent ToolClick(Me, New ToolClickEventArgs(tool))
        End Sub
    End Class

    Public Class UltraToolbarsDockArea
        Inherits Control

        Private _manager As UltraToolbarsManager
        Public Property DockedPosition As DockedPosition

        Public Property ToolbarsManager As UltraToolbarsManager
            Get
                Return _manager
            End Get
            Set(value As UltraToolbarsManager)
                If _manager IsNot Nothing Then _manager.DockAreas.Remove(Me)
                _manager = value
                If value IsNot Nothing Then value.DockAreas.Add(Me) : value.RefreshDockAreas()
            End Set
        End Property

        ' Toolbars dock at the top: one row of buttons per visible toolbar, within this area's height.
        ' Buttons are kept (hidden, not disposed) since a click may hide its own toolbar.
        Friend Sub BuildRows()
            ' Only a dock area docked at the top lays anything out here, so an area docked Bottom,
            ' Left or Right stays empty. The real manager can dock toolbars on any of the four
            ' sides.
            If _manager Is Nothing OrElse DockedPosition <> DockedPosition.Top OrElse _manager.Toolbars.Count = 0 Then Return
            Dim rowHeight As Integer = Math.Max(1, Height \ _manager.Toolbars.Count)
            Dim y As Integer = 0
            For Each bar As UltraToolbar In _manager.Toolbars.OrderBy(Function(t) t.DockedRow).ThenBy(Function(t) t.DockedColumn)
                Dim x As Integer = 0
                For Each tool As ToolBase In bar.NonInheritedTools
                    Dim clicked As ToolBase = tool
                    Dim b As Button = Controls.OfType(Of Button)().FirstOrDefault(Function(c) c.Tag Is clicked)
                    If b Is Nothing Then
                        b = New Button With {.Tag = tool}
                        AddHandler b.Click, Sub() _manager.OnToolClick(clicked)
                        Controls.Add(b)
                    End If
                    ' Buttons show only the caption, or the key when there is no caption. The stub
                    ' never reads DisplayStyle or the appearances' images, which the real tools
                    ' show on their toolbar.
                    b.Text = If(tool.SharedProps.Caption, tool.Key)
                    b.Bounds = New Rectangle(x, y, TextRenderer.MeasureText(b.Text, Font).Width + 16, rowHeight)
                    b.Visible = bar.Visible
                    x += b.Width
                Next
                If bar.Visible Then y += rowHeight
            Next
        End Sub
    End Class
End Namespace
