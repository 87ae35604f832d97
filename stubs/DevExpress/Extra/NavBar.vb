' Stands in for DevExpress.XtraNavBar of the DevExpress WinForms suite: a navigation pane that shows the active group's
' control container above a button for each visible group; clicking a group button (or setting ActiveGroup) raises
' ActiveGroupChanged.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace DevExpress.XtraNavBar

    Public Enum NavPaneState
        Expanded
        Collapsed
    End Enum

    Public Enum NavBarGroupStyle
        [Default]
        LargeIconsText
        SmallIconsText
        LargeIconsList
        SmallIconsList
        ControlContainer
    End Enum

    Public Class NavBarGroupEventArgs
        Inherits EventArgs

        Public Sub New(ByVal group As NavBarGroup)
            Me.Group = group
        End Sub

        Public ReadOnly Property Group As NavBarGroup
    End Class

    Public Delegate Sub NavBarGroupEventHandler(ByVal sender As Object, ByVal e As NavBarGroupEventArgs)

    ''' <summary>The panel that holds a group's controls.</summary>
    Public Class NavBarGroupControlContainer
        Inherits Panel
    End Class

    Public Class NavBarGroup
        Inherits Component

        Private _caption As String = ""
        Private _visible As Boolean = True

        Friend Property Owner As NavBarControl

        Public Property Name As String = ""
        Public Property ControlContainer As NavBarGroupControlContainer
        ''' <summary>
        ''' Expanded, GroupClientHeight, GroupStyle and LargeImageIndex are kept and change nothing
        ''' in this stub, unlike DevExpress, where they set how a group, its items and its icon are
        ''' shown.
        ''' </summary>
        Public Property Expanded As Boolean
        Public Property GroupClientHeight As Integer
        Public Property GroupStyle As NavBarGroupStyle = NavBarGroupStyle.Default
        Public Property LargeImageIndex As Integer = -1

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                If Owner IsNot Nothing Then Owner.UpdateView()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Owner IsNot Nothing Then Owner.UpdateView()
            End Set
        End Property
    End Class

    Public Class NavBarGroupCollection
        Inherits Collection(Of NavBarGroup)

        Private ReadOnly _owner As NavBarControl

        Friend Sub New(ByVal owner As NavBarControl)
            _owner = owner
        End Sub

        Public Sub AddRange(ByVal groups As NavBarGroup())
            For Each g In groups
                Add(g)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As NavBarGroup)
            MyBase.InsertItem(index, item)
            item.Owner = _owner
            _owner.UpdateView()
        End Sub
    End Class

    Public Class NavPaneOptions
        Private ReadOnly _owner As NavBarControl
        Private _state As NavPaneState = NavPaneState.Expanded

        Friend Sub New(ByVal owner As NavBarControl)
            _owner = owner
        End Sub

        ''' <summary>
        ''' ExpandedWidth is stored but never applied. Collapsing here hides the active container
        ''' and the title but keeps the control's width, unlike DevExpress, where a collapsed pane
        ''' shrinks to a narrow strip and expanding it restores this width.
        ''' </summary>
        Public Property ExpandedWidth As Integer

        Public Property NavPaneState As NavPaneState
            Get
                Return _state
            End Get
            Set(value As NavPaneState)
                If value = _state Then Return
                _state = value
                _owner.OnNavPaneStateChanged()
            End Set
        End Property
    End Class

    Public Class NavBarControl
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly _header As New Panel With {.Dock = DockStyle.Top, .Height = 26}
        Private ReadOnly _title As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft, .Font = New Font(SystemFonts.DefaultFont, FontStyle.Bold)}
        Private ReadOnly _collapse As New Button With {.Dock = DockStyle.Right, .Width = 26}
        Private ReadOnly _buttons As New Panel With {.Dock = DockStyle.Bottom}
        Private _active As NavBarGroup
        Private _initializing As Boolean

        Public Event ActiveGroupChanged As NavBarGroupEventHandler
        Public Event NavPaneStateChanged As EventHandler

        Public Sub New()
            Groups = New NavBarGroupCollection(Me)
            OptionsNavPane = New NavPaneOptions(Me)
            _header.Controls.Add(_title)
            _header.Controls.Add(_collapse)
            AddHandler _collapse.Click, Sub() OptionsNavPane.NavPaneState = If(OptionsNavPane.NavPaneState = NavPaneState.Expanded, NavPaneState.Collapsed, NavPaneState.Expanded)
            Controls.Add(_header)
            Controls.Add(_buttons)
            UpdateView()
        End Sub

        Public ReadOnly Property Groups As NavBarGroupCollection
        Public ReadOnly Property OptionsNavPane As NavPaneOptions
        ''' <summary>
        ''' LargeImages is kept and not used, so group buttons show no icons, unlike DevExpress,
        ''' where groups take their large icons from this list by LargeImageIndex.
        ''' </summary>
        Public Property LargeImages As Object
        Public Property View As ViewInfo.BaseViewInfoRegistrator

        ''' <summary>The group whose controls are shown; a change raises ActiveGroupChanged (not while the designer sets it up).</summary>
        Public Property ActiveGroup As NavBarGroup
            Get
                Return _active
            End Get
            Set(value As NavBarGroup)
                If value Is _active Then Return
                _active = value
                UpdateView()
                If Not _initializing Then RaiseEvent ActiveGroupChanged(Me, New NavBarGroupEventArgs(value))
            End Set
        End Property

        Friend Sub OnNavPaneStateChanged()
            UpdateView()
            RaiseEvent NavPaneStateChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Shows the active group's container and a button for each visible group.</summary>
        Friend Sub UpdateView()
            Dim collapsed = OptionsNavPane.NavPaneState = NavPaneState.Collapsed
            _title.Text = If(_active Is Nothing OrElse collapsed, "", _active.Caption)
            _collapse.Text = If(collapsed, ChrW(&HBB), ChrW(&HAB))
            For Each c In Controls.OfType(Of NavBarGroupControlContainer)()
                Dim show = Not collapsed AndAlso _active IsNot Nothing AndAlso _active.ControlContainer Is c
                c.Visible = show
                If show Then
                    c.Dock = DockStyle.Fill
                    c.BringToFront()
                End If
            Next
            For Each b In _buttons.Controls.Cast(Of Control).ToList()
                b.Dispose()
            Next
            For Each g In Groups.Reverse()
                If Not g.Visible Then Continue For
                Dim grp = g
                Dim b As New Button With {.Text = g.Caption, .Dock = DockStyle.Top, .Height = 30, .TextAlign = ContentAlignment.MiddleLeft}
                If g Is _active Then b.Font = New Font(b.Font, FontStyle.Bold)
                AddHandler b.Click, Sub() ActiveGroup = grp
                _buttons.Controls.Add(b)
            Next
            _buttons.Height = _buttons.Controls.Count * 30
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is NavBarGroupControlContainer Then UpdateView()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            UpdateView()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraNavBar.ViewInfo

    ''' <summary>Names the look of a navigation bar; it changes nothing here.</summary>
    Public Class BaseViewInfoRegistrator
    End Class

    Public Class SkinNavigationPaneViewInfoRegistrator
        Inherits BaseViewInfoRegistrator
    End Class

End Namespace
