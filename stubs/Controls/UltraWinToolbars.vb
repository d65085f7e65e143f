' Stand-in for the Infragistics toolbars manager, which can't be had here: the tools, toolbars
' and settings the designers assign, tools found by key or index, and the ToolClick event.
Namespace Global.Infragistics.Win.UltraWinToolbars

    Public Enum ToolbarStyle
        [Default]
        Office2003
    End Enum

    Public Enum ToolDisplayStyle
        [Default]
        ImageOnlyOnToolbars
    End Enum

    Public Enum DockedPosition
        Top
        Bottom
        Left
        Right
    End Enum

    Public Class AppearancesSmall
        Public Property Appearance As Infragistics.Win.Appearance
    End Class

    Public Class SharedProps
        Public Property AppearancesSmall As New AppearancesSmall
        Public Property Caption As String = ""
        Public Property Category As String = ""
        Public Property DisplayStyle As ToolDisplayStyle
        Public Property Shortcut As Shortcut
        Public Property ToolTipText As String = ""
        Public Property Visible As Boolean = True
        Public Property Enabled As Boolean = True
    End Class

    Public Class InstanceProps
        Public Property RecentlyUsed As Boolean = True
        Public Property IsFirstInGroup As Boolean
    End Class

    Public MustInherit Class ToolBase
        Public ReadOnly Property Key As String
        Public Property SharedProps As New SharedProps
        Public ReadOnly Property InstanceProps As New InstanceProps

        Protected Sub New(ByVal key As String)
            Me.Key = key
        End Sub
    End Class

    Public Class ButtonTool
        Inherits ToolBase
        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class StateButtonTool
        Inherits ToolBase
        Public Property Checked As Boolean
        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class ToolsCollection
        Inherits System.Collections.ObjectModel.Collection(Of ToolBase)

        Public Sub AddRange(ByVal tools() As ToolBase)
            For Each tool As ToolBase In tools
                Add(tool)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As ToolBase
            Get
                For Each tool As ToolBase In Me
                    If tool.Key = key Then Return tool
                Next
                Throw New ArgumentException("Key not found: " & key)
            End Get
        End Property
    End Class

    Public Class OptionSet
        Public ReadOnly Property Key As String
        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub
    End Class

    Public Class UltraToolbar
        Public ReadOnly Property Key As String
        Public ReadOnly Property Tools As New ToolsCollection
        Public Property DockedColumn As Integer
        Public Property DockedRow As Integer
        Public Property FloatingLocation As Point
        Public Property FloatingSize As Size
        Public Property IsMainMenuBar As Boolean
        Public Property Text As String = ""

        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub
    End Class

    Public Class ToolClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Tool As ToolBase
        Public Sub New(ByVal tool As ToolBase)
            Me.Tool = tool
        End Sub
    End Class

    Public Class UltraToolbarsManager
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property Tools As New ToolsCollection
        Public ReadOnly Property Toolbars As New System.Collections.Generic.List(Of UltraToolbar)
        Public ReadOnly Property OptionSets As New System.Collections.Generic.List(Of OptionSet)
        Public Property Appearance As Infragistics.Win.Appearance
        Public Property DockAreaAppearance As Infragistics.Win.Appearance
        Public Property DesignerFlags As Integer
        Public Property DockWithinContainer As Control
        Public Property ImageListSmall As ImageList
        Public Property ImageSizeSmall As Size
        Public Property LockToolbars As Boolean
        Public Property ShowFullMenusDelay As Integer
        Public Property Style As ToolbarStyle

        Public Event ToolClick(ByVal sender As Object, ByVal e As ToolClickEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Protected Sub OnToolClick(ByVal e As ToolClickEventArgs)
            RaiseEvent ToolClick(Me, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UltraToolbarsDockArea
        Inherits Control
        Public Property DockedPosition As DockedPosition
        Public Property ToolbarsManager As UltraToolbarsManager
    End Class

End Namespace
