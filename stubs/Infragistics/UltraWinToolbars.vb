' Stand-in for Infragistics UltraWinToolbars (toolbars manager, dock areas, state buttons) as frmEortologio uses it.
Imports System.ComponentModel

Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum UIElementBorderStyle
        [Default]
        None
        Rounded1
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinToolbars

    Public Enum DockedPosition
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum ToolDisplayStyle
        [Default]
        TextOnlyAlways
    End Enum

    Public Class OptionSet
        Public ReadOnly Key As String
        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub
    End Class

    Public Class SharedProps
        Public Caption, Category, CustomizerCaption, CustomizerDescription, ToolTipText As String
        Public DisplayStyle As ToolDisplayStyle
    End Class

    Public Class ToolBase
        Public ReadOnly Key As String
        Public ReadOnly SharedProps As New SharedProps
        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub
    End Class

    ''' <summary>Checking one unchecks the others of its option set in the manager's Tools.</summary>
    Public Class StateButtonTool
        Inherits ToolBase
        Public OptionSetKey As String
        Friend Manager As UltraToolbarsManager
        Friend Button As CheckBox
        Private mChecked As Boolean

        Public Sub New(ByVal key As String, ByVal optionSetKey As String)
            MyBase.New(key)
            Me.OptionSetKey = optionSetKey
        End Sub

        Public Property Checked() As Boolean
            Get
                Return mChecked
            End Get
            Set(ByVal value As Boolean)
                mChecked = value
                If Not Button Is Nothing Then Button.Checked = value
                If Not value Or Manager Is Nothing Then Return
                For Each t As ToolBase In Manager.Tools
                    If t IsNot Me AndAlso TypeOf t Is StateButtonTool AndAlso CType(t, StateButtonTool).OptionSetKey = OptionSetKey Then CType(t, StateButtonTool).Checked = False
                Next
            End Set
        End Property
    End Class

    Public Class ToolsCollection
        Inherits List(Of ToolBase)
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As ToolBase
            Get
                Return Find(Function(t) t.Key = key)
            End Get
        End Property
    End Class

    Public Class ToolbarSettings
        Public AllowCustomize, AllowDockBottom, AllowDockLeft, AllowDockRight, AllowDockTop, AllowFloating, AllowHiding, FillEntireRow As DefaultableBoolean
        Public BorderStyleDocked As UIElementBorderStyle
    End Class

    Public Class UltraToolbar
        Public ReadOnly Key As String
        Public DockedColumn, DockedRow As Integer
        Public FloatingLocation As Point
        Public FloatingSize As Size
        Public Text As String
        Public ReadOnly Settings As New ToolbarSettings
        Public ReadOnly Tools As New ToolsCollection
        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub
    End Class

    Public Class ToolClickEventArgs
        Inherits EventArgs
        Public ReadOnly Tool As ToolBase
        Public Sub New(ByVal tool As ToolBase)
            Me.Tool = tool
        End Sub
    End Class

    ''' <summary>On EndInit shows each toolbar as buttons in its Top dock area within DockWithinContainer.</summary>
    Public Class UltraToolbarsManager
        Inherits Component
        Implements ISupportInitialize

        Public DockWithinContainer As Control
        Public ShowFullMenusDelay As Integer
        Public ReadOnly OptionSets As New List(Of OptionSet)
        Public ReadOnly Toolbars As New List(Of UltraToolbar)
        Public ReadOnly Tools As New ToolsCollection
        Public ReadOnly ToolbarSettings As New ToolbarSettings
        Friend ReadOnly DockAreas As New List(Of UltraToolbarsDockArea)
        Public Event ToolClick(ByVal sender As Object, ByVal e As ToolClickEventArgs)

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' Buttons are built only for dock areas at the Top of DockWithinContainer, all toolbars
        ''' side by side in one row. DockedRow, DockedColumn, the floating settings, the other dock
        ''' areas and the ToolbarSettings values are stored but never read here, whereas the library
        ''' docks toolbars on any side or floats them.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each t As ToolBase In Tools
                If TypeOf t Is StateButtonTool Then CType(t, StateButtonTool).Manager = Me
            Next
            For Each a As UltraToolbarsDockArea In DockAreas
                If a.DockedPosition <> DockedPosition.Top Or a.Parent IsNot DockWithinContainer Then Continue For
                Dim x As Integer
                For Each tb As UltraToolbar In Toolbars
                    For Each t As ToolBase In tb.Tools
                        Dim s As ToolBase = If(Tools(t.Key), t)
                        Dim b As New CheckBox With {.Appearance = Appearance.Button, .AutoCheck = False, .Text = If(s.SharedProps.Caption, s.Key), .Left = x, .Tag = s}
                        b.Width = TextRenderer.MeasureText(b.Text, b.Font).Width + 16
                        AddHandler b.Click, AddressOf ButtonClick
                        a.Controls.Add(b)
                        a.Height = b.Height
                        x += b.Width
                        If TypeOf s Is StateButtonTool Then CType(s, StateButtonTool).Button = b : b.Checked = CType(s, StateButtonTool).Checked
                    Next
                Next
            Next
        End Sub

        Private Sub ButtonClick(ByVal sender As Object, ByVal e As EventArgs)
            Dim t As ToolBase = CType(CType(sender, Control).Tag, ToolBase)
            If TypeOf t Is StateButtonTool Then CType(t, StateButtonTool).Checked = True
            RaiseEvent ToolClick(Me, New ToolClickEventArgs(t))
        End Sub
    End Class

    ''' <summary>Docks itself to the side its DockedPosition names.</summary>
    Public Class UltraToolbarsDockArea
        Inherits Control
        Private mPosition As DockedPosition
        Private mManager As UltraToolbarsManager

        Public Property DockedPosition() As DockedPosition
            Get
                Return mPosition
            End Get
            Set(ByVal value As DockedPosition)
                mPosition = value
                Dock = CType(value + 1, DockStyle)
            End Set
        End Property

        Public Property ToolbarsManager() As UltraToolbarsManager
            Get
                Return mManager
            End Get
            Set(ByVal value As UltraToolbarsManager)
                mManager = value
                value.DockAreas.Add(Me)
            End Set
        End Property
    End Class

End Namespace
