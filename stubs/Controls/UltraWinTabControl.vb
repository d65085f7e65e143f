' Stand-in for the Infragistics tab control, which can't be had here: a strip of tab
' headers over the pages; a click on a header shows its page and raises SelectedTabChanged.
Namespace Global.Infragistics.Win

    Public Class Appearance
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property Image As Object
        Public Property Cursor As Cursor
    End Class

End Namespace

Namespace Global.Infragistics.Win.UltraWinTabControl

    Public Enum ViewStyle
        [Default]
        Office2003
        VisualStudio
    End Enum

    Public Enum UltraTabControlStyle
        [Default]
        Wizard
    End Enum

    Public Class UltraTabPageControl
        Inherits Panel
    End Class

    Public Class UltraTabSharedControlsPage
        Inherits Panel
    End Class

    Public Class UltraTab
        Friend Owner As UltraTabControl
        Public Property Key As String = ""
        Public Property Text As String = ""
        Public Property TabPage As UltraTabPageControl

        Public ReadOnly Property Index As Integer
            Get
                Return Owner.Tabs.IndexOf(Me)
            End Get
        End Property
    End Class

    Public Class UltraTabsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraTab)
        Private ReadOnly _owner As UltraTabControl

        Friend Sub New(ByVal owner As UltraTabControl)
            _owner = owner
        End Sub

        Public Sub AddRange(ByVal tabs() As UltraTab)
            For Each tab As UltraTab In tabs
                Add(tab)
            Next
        End Sub

        ''' <summary>
        ''' A key that no tab has gives Nothing in this stub, unlike Infragistics, whose keyed
        ''' collections throw.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraTab
            Get
                For Each tab As UltraTab In Me
                    If tab.Key = key Then Return tab
                Next
                Return Nothing
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraTab)
            item.Owner = _owner
            MyBase.InsertItem(index, item)
            _owner.LayoutTabs()
        End Sub
    End Class

    Public Class SelectedTabChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PreviousSelectedTab As UltraTab
        Public ReadOnly Property Tab As UltraTab

        Public Sub New(ByVal previous As UltraTab, ByVal tab As UltraTab)
            PreviousSelectedTab = previous
            Me.Tab = tab
        End Sub
    End Class

    Public Class UltraTabControl
        Inherits Control
        Implements ISupportInitialize

        Private Const HeaderHeight As Integer = 22
        Private ReadOnly _header As New FlowLayoutPanel
        Private _selectedTab As UltraTab

        Public Event SelectedTabChanged(ByVal sender As Object, ByVal e As SelectedTabChangedEventArgs)

        Public ReadOnly Property Tabs As UltraTabsCollection
        ''' <summary>
        ''' The shared controls page is only stored here and is never sized or placed, whereas in
        ''' Infragistics its controls appear on every tab.
        ''' </summary>
        Public Property SharedControlsPage As UltraTabSharedControlsPage
        Public Property Appearance As Infragistics.Win.Appearance
        ''' <summary>
        ''' ViewStyle, Style and the control's Appearance are only stored here; the headers always
        ''' draw as plain button-style radio buttons.
        ''' </summary>
        Public Property ViewStyle As ViewStyle
        Public Property Style As UltraTabControlStyle

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Tabs = New UltraTabsCollection(Me)
            _header.WrapContents = False
            Controls.Add(_header)
        End Sub

        Public Property SelectedTab As UltraTab
            Get
                Return _selectedTab
            End Get
            Set(ByVal value As UltraTab)
                If value Is _selectedTab Then Return
                Dim previous As UltraTab = _selectedTab
                _selectedTab = value
                ShowSelectedPage()
                ' Only SelectedTabChanged is raised; the stub has no SelectedTabChanging, which in
                ' Infragistics comes first and can cancel the change.
                RaiseEvent SelectedTabChanged(Me, New SelectedTabChangedEventArgs(previous, value))
            End Set
        End Property

        Friend Sub LayoutTabs()
            _header.Controls.Clear()
            For Each tab As UltraTab In Tabs
                Dim button As New RadioButton
                button.Appearance = System.Windows.Forms.Appearance.Button
                button.AutoSize = True
                button.Text = tab.Text
                button.Tag = tab
                AddHandler button.Click, Sub(s As Object, e As EventArgs) SelectedTab = CType(CType(s, Control).Tag, UltraTab)
                _header.Controls.Add(button)
            Next
            If _selectedTab Is Nothing AndAlso Tabs.Count > 0 Then _selectedTab = Tabs(0)
            ShowSelectedPage()
        End Sub

        Private Sub ShowSelectedPage()
            _header.Bounds = New Rectangle(0, 0, Width, HeaderHeight)
            For Each tab As UltraTab In Tabs
                If tab.TabPage IsNot Nothing Then
                    tab.TabPage.Bounds = New Rectangle(0, HeaderHeight, Width, Math.Max(0, Height - HeaderHeight))
                    tab.TabPage.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
                    tab.TabPage.Visible = tab Is _selectedTab
                End If
            Next
            For Each button As RadioButton In _header.Controls
                button.Checked = button.Tag Is _selectedTab
            Next
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            ShowSelectedPage()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            LayoutTabs()
        End Sub
    End Class

End Namespace
