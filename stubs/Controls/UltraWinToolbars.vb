' Stand-in for the Infragistics toolbars manager, which can't be had here: the tools, toolbars
' and settings the designers assign, tools found by key or index, and the ToolClick event. Each
' toolbar shows as a plain tool strip in the top dock area of the manager's container; a tool of
' a toolbar shares the settings of the manager's tool of its key (Caption, image index, Visible,
' Enabled), and a click on an enabled tool raises ToolClick.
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
        Private _Visible As Boolean = True
        Private _Enabled As Boolean = True
        Friend Event Changed(ByVal sender As Object, ByVal e As EventArgs)

        Public Property AppearancesSmall As New AppearancesSmall
        ''' <summary>
        ''' Only Visible and Enabled notify the buttons built from these settings; a Caption,
        ''' ToolTipText or image set after EndInit is not shown, unlike Infragistics, which updates
        ''' every instance of a tool.
        ''' </summary>
        Public Property Caption As String = ""
        Public Property Category As String = ""
        Public Property DisplayStyle As ToolDisplayStyle
        ''' <summary>
        ''' The shortcut is only stored; pressing it raises no ToolClick in this stub, unlike
        ''' Infragistics.
        ''' </summary>
        Public Property Shortcut As Shortcut
        Public Property ToolTipText As String = ""

        Public Property Visible As Boolean
            Get
                Return _Visible
            End Get
            Set(ByVal value As Boolean)
                _Visible = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _Enabled
            End Get
            Set(ByVal value As Boolean)
                _Enabled = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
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
        ''' <summary>
        ''' Checked is only stored: the button built for this tool neither shows nor toggles it,
        ''' unlike Infragistics, where a click toggles a state button.
        ''' </summary>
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
        ''' <summary>
        ''' A main menu bar shows as a plain tool strip like any other toolbar; DockedRow,
        ''' DockedColumn and the floating settings are ignored in this stub.
        ''' </summary>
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

        ''' <summary>
        ''' Shows the toolbars once the designer has given every setting.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If DockWithinContainer Is Nothing Then Return
            Dim area As Control = DockWithinContainer
            For Each ctl As Control In DockWithinContainer.Controls
                Dim dock As UltraToolbarsDockArea = TryCast(ctl, UltraToolbarsDockArea)
                ' The stub puts every toolbar in the top dock area, or straight into the container
                ' when it has none, while Infragistics can dock toolbars on any side.
                If dock IsNot Nothing AndAlso dock.ToolbarsManager Is Me AndAlso dock.DockedPosition = DockedPosition.Top Then area = dock
            Next
            For Each toolbar As UltraToolbar In Toolbars
                Dim strip As New ToolStrip With {.Name = toolbar.Key, .GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Fill}
                For Each tool As ToolBase In toolbar.Tools
                    If tool.InstanceProps.IsFirstInGroup AndAlso strip.Items.Count > 0 Then strip.Items.Add(New ToolStripSeparator)
                    strip.Items.Add(NewButton(tool))
                Next
                area.Controls.Add(strip)
            Next
        End Sub

        ''' <summary>
        ''' A button for a toolbar's tool, following the settings of the manager's tool of its key.
        ''' The caption is always shown, as the images may be blank placeholders: in place of the
        ''' image of an image-only tool, beside it otherwise.
        ''' </summary>
        Private Function NewButton(ByVal tool As ToolBase) As ToolStripButton
            tool.SharedProps = Tools(tool.Key).SharedProps
            Dim props As SharedProps = tool.SharedProps
            Dim button As New ToolStripButton(props.Caption) With {.Name = tool.Key, .ToolTipText = props.ToolTipText}
            If ImageListSmall IsNot Nothing AndAlso props.AppearancesSmall.Appearance IsNot Nothing AndAlso TypeOf props.AppearancesSmall.Appearance.Image Is Integer Then
                button.Image = ImageListSmall.Images(CInt(props.AppearancesSmall.Appearance.Image))
            End If
            If props.DisplayStyle = ToolDisplayStyle.ImageOnlyOnToolbars Then button.DisplayStyle = ToolStripItemDisplayStyle.Text
            Dim follow As Action = Sub()
                                       button.Visible = props.Visible
                                       button.Enabled = props.Enabled
                                   End Sub
            AddHandler props.Changed, Sub(sender As Object, e As EventArgs) follow()
            follow()
            AddHandler button.Click, Sub(sender As Object, e As EventArgs) OnToolClick(New ToolClickEventArgs(tool))
            Return button
        End Function
    End Class

    ''' <summary>
    ''' The place of the toolbars on a side of the container, docked to that side.
    ''' </summary>
    Public Class UltraToolbarsDockArea
        Inherits Control
        Private _DockedPosition As DockedPosition
        Public Property ToolbarsManager As UltraToolbarsManager

        Public Property DockedPosition As DockedPosition
            Get
                Return _DockedPosition
            End Get
            Set(ByVal value As DockedPosition)
                _DockedPosition = value
                Dock = {DockStyle.Top, DockStyle.Bottom, DockStyle.Left, DockStyle.Right}(value)
            End Set
        End Property
    End Class

End Namespace
