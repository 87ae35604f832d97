' Stands in for DevExpress.XtraEditors.DataNavigator of the DevExpress WinForms suite: a row of buttons that move
' the position of the bound BindingSource/CurrencyManager, add, remove, end or cancel the edit of its current row.
Imports System.ComponentModel

Namespace DevExpress.XtraEditors

    Public Enum NavigatorButtonType
        Custom
        First
        PrevPage
        Prev
        [Next]
        NextPage
        Last
        Append
        Remove
        Edit
        EndEdit
        CancelEdit
    End Enum

    Public Enum NavigatorButtonsTextLocation
        None
        Begin
        Center
        [End]
    End Enum

    Public Class NavigatorButton
        Friend Event Changed As EventHandler

        Private _visible As Boolean = True
        Private _enabled As Boolean = True

        Friend Sub New(ByVal type As NavigatorButtonType, ByVal glyph As String)
            ButtonType = type
            Me.Glyph = glyph
        End Sub

        Public ReadOnly Property ButtonType As NavigatorButtonType
        Friend ReadOnly Property Glyph As String

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    Public Class DataNavigatorButtons
        Friend ReadOnly All As New List(Of NavigatorButton)

        Friend Sub New()
            ' Each button shows these short text glyphs, whereas DevExpress draws image glyphs
            ' from the current skin.
            First = Make(NavigatorButtonType.First, "|<")
            PrevPage = Make(NavigatorButtonType.PrevPage, "<<")
            Prev = Make(NavigatorButtonType.Prev, "<")
            [Next] = Make(NavigatorButtonType.Next, ">")
            NextPage = Make(NavigatorButtonType.NextPage, ">>")
            Last = Make(NavigatorButtonType.Last, ">|")
            Append = Make(NavigatorButtonType.Append, "+")
            Remove = Make(NavigatorButtonType.Remove, "-")
            EndEdit = Make(NavigatorButtonType.EndEdit, "v")
            CancelEdit = Make(NavigatorButtonType.CancelEdit, "x")
        End Sub

        Private Function Make(ByVal t As NavigatorButtonType, ByVal glyph As String) As NavigatorButton
            Dim b As New NavigatorButton(t, glyph)
            All.Add(b)
            Return b
        End Function

        Public ReadOnly Property First As NavigatorButton
        Public ReadOnly Property PrevPage As NavigatorButton
        Public ReadOnly Property Prev As NavigatorButton
        Public ReadOnly Property [Next] As NavigatorButton
        Public ReadOnly Property NextPage As NavigatorButton
        Public ReadOnly Property Last As NavigatorButton
        Public ReadOnly Property Append As NavigatorButton
        Public ReadOnly Property Remove As NavigatorButton
        Public ReadOnly Property EndEdit As NavigatorButton
        Public ReadOnly Property CancelEdit As NavigatorButton
    End Class

    Public Class NavigatorButtonClickEventArgs
        Inherits EventArgs

        Public Sub New(ByVal button As NavigatorButton)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As NavigatorButton
        ''' <summary>Set by a handler to stop the navigator's own action.</summary>
        Public Property Handled As Boolean
    End Class

    Public Delegate Sub NavigatorButtonClickEventHandler(ByVal sender As Object, ByVal e As NavigatorButtonClickEventArgs)

    Public Class DataNavigator
        Inherits Control

        Private Const PageSize As Integer = 10
        Private ReadOnly _buttons As New DataNavigatorButtons
        Private ReadOnly _label As New Label With {.AutoSize = False, .TextAlign = ContentAlignment.MiddleCenter}
        Private ReadOnly _shown As New Dictionary(Of NavigatorButton, Button)
        Private _dataSource As Object
        Private _manager As CurrencyManager
        Private _textLocation As NavigatorButtonsTextLocation = NavigatorButtonsTextLocation.None
        Private _textFormat As String = "Record {0} of {1}"

        Public Event ButtonClick As NavigatorButtonClickEventHandler

        Public Sub New()
            For Each b In _buttons.All
                Dim nb = b
                Dim btn As New Button With {.Text = b.Glyph, .FlatStyle = FlatStyle.Flat, .TabStop = False, .Margin = Padding.Empty,
                                            .Padding = Padding.Empty, .Font = New Font(FontFamily.GenericSansSerif, 6.5F)}
                btn.FlatAppearance.BorderSize = 0
                AddHandler btn.Click, Sub() DoClick(nb)
                AddHandler b.Changed, Sub() ArrangeButtons()
                _shown(b) = btn
                Controls.Add(btn)
            Next
            Controls.Add(_label)
            ArrangeButtons()
        End Sub

        Public ReadOnly Property Buttons As DataNavigatorButtons
            Get
                Return _buttons
            End Get
        End Property

        ''' <summary>
        ''' StyleController is only stored, and nothing in this stub reads it, whereas in DevExpress
        ''' the assigned controller's appearance settings apply to the navigator.
        ''' </summary>
        Public Property StyleController As IStyleController

        Public Property TextLocation As NavigatorButtonsTextLocation
            Get
                Return _textLocation
            End Get
            Set(value As NavigatorButtonsTextLocation)
                _textLocation = value
                ArrangeButtons()
            End Set
        End Property

        Public Property TextStringFormat As String
            Get
                Return _textFormat
            End Get
            Set(value As String)
                _textFormat = value
                ShowState()
            End Set
        End Property

        <AttributeProvider(GetType(IListSource))>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                Rebind()
            End Set
        End Property

        ''' <summary>The currency manager the buttons move (Nothing until bound).</summary>
        Private Function Manager() As CurrencyManager
            If _manager Is Nothing Then Rebind()
            Return _manager
        End Function

        Private Sub Rebind()
            If _manager IsNot Nothing Then
                RemoveHandler _manager.PositionChanged, AddressOf OnDataChanged
                RemoveHandler _manager.ItemChanged, AddressOf OnDataChanged
                RemoveHandler _manager.ListChanged, AddressOf OnDataChanged
                _manager = Nothing
            End If
            Dim bs = TryCast(_dataSource, BindingSource)
            If bs IsNot Nothing Then
                _manager = bs.CurrencyManager
            ElseIf _dataSource IsNot Nothing AndAlso BindingContext IsNot Nothing Then
                _manager = TryCast(BindingContext(_dataSource), CurrencyManager)
            End If
            If _manager IsNot Nothing Then
                AddHandler _manager.PositionChanged, AddressOf OnDataChanged
                AddHandler _manager.ItemChanged, AddressOf OnDataChanged
                AddHandler _manager.ListChanged, AddressOf OnDataChanged
            End If
            ShowState()
        End Sub

        Protected Overrides Sub OnBindingContextChanged(e As EventArgs)
            MyBase.OnBindingContextChanged(e)
            Rebind()
        End Sub

        Private Sub OnDataChanged(sender As Object, e As EventArgs)
            ShowState()
        End Sub

        Private Sub DoClick(ByVal b As NavigatorButton)
            Dim e As New NavigatorButtonClickEventArgs(b)
            RaiseEvent ButtonClick(Me, e)
            If e.Handled Then Return
            Dim cm = Manager()
            If cm Is Nothing Then Return
            Dim bs = TryCast(_dataSource, BindingSource)
            Select Case b.ButtonType
                Case NavigatorButtonType.First : cm.Position = 0
                Case NavigatorButtonType.PrevPage : cm.Position = Math.Max(0, cm.Position - PageSize)
                Case NavigatorButtonType.Prev : cm.Position = Math.Max(0, cm.Position - 1)
                Case NavigatorButtonType.Next : cm.Position = Math.Min(cm.Count - 1, cm.Position + 1)
                Case NavigatorButtonType.NextPage : cm.Position = Math.Min(cm.Count - 1, cm.Position + PageSize)
                Case NavigatorButtonType.Last : cm.Position = cm.Count - 1
                Case NavigatorButtonType.Append
                    If bs IsNot Nothing Then bs.AddNew() Else cm.AddNew()
                Case NavigatorButtonType.Remove
                    If cm.Position >= 0 AndAlso cm.Count > 0 Then
                        If bs IsNot Nothing Then bs.RemoveCurrent() Else cm.RemoveAt(cm.Position)
                    End If
                Case NavigatorButtonType.EndEdit
                    If bs IsNot Nothing Then bs.EndEdit() Else cm.EndCurrentEdit()
                Case NavigatorButtonType.CancelEdit
                    If bs IsNot Nothing Then bs.CancelEdit() Else cm.CancelCurrentEdit()
            End Select
            ShowState()
        End Sub

        ''' <summary>Enables the buttons for the position and shows the record text.</summary>
        Private Sub ShowState()
            Dim cm = _manager
            Dim pos = If(cm Is Nothing, -1, cm.Position)
            Dim count = If(cm Is Nothing, 0, cm.Count)
            For Each b In _buttons.All
                Dim can As Boolean
                Select Case b.ButtonType
                    Case NavigatorButtonType.First, NavigatorButtonType.PrevPage, NavigatorButtonType.Prev : can = pos > 0
                    Case NavigatorButtonType.Next, NavigatorButtonType.NextPage, NavigatorButtonType.Last : can = pos < count - 1
                    Case NavigatorButtonType.Append : can = cm IsNot Nothing
                    Case Else : can = count > 0
                End Select
                _shown(b).Enabled = b.Enabled AndAlso can AndAlso Enabled
            Next
            Try
                _label.Text = String.Format(_textFormat, If(count = 0, 0, pos + 1), count)
            Catch ex As FormatException
                _label.Text = _textFormat
            End Try
        End Sub

        ''' <summary>Lays out the visible buttons from the left, with the record text before, between or after them.</summary>
        Private Sub ArrangeButtons()
            Dim h = Math.Max(ClientSize.Height, 10)
            Dim visible = _buttons.All.Where(Function(b) b.Visible).ToList()
            ' Buttons are about square; narrower when they would not fit.
            Dim w = Math.Max(10, Math.Min(h + 2, ClientSize.Width \ Math.Max(1, visible.Count)))
            Dim textWidth = If(_textLocation = NavigatorButtonsTextLocation.None, 0,
                               Math.Max(0, ClientSize.Width - visible.Count * w))
            _label.Visible = textWidth > 0
            Dim x = 0
            If _textLocation = NavigatorButtonsTextLocation.Begin Then
                _label.SetBounds(0, 0, textWidth, h)
                x = textWidth
            End If
            Dim half = visible.Count \ 2
            For i = 0 To _buttons.All.Count - 1
                Dim b = _buttons.All(i)
                _shown(b).Visible = b.Visible
                If Not b.Visible Then Continue For
                If _textLocation = NavigatorButtonsTextLocation.Center AndAlso visible.IndexOf(b) = half Then
                    _label.SetBounds(x, 0, textWidth, h)
                    x += textWidth
                End If
                _shown(b).SetBounds(x, 0, w, h)
                x += w
            Next
            If _textLocation = NavigatorButtonsTextLocation.End Then _label.SetBounds(x, 0, textWidth, h)
            ShowState()
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            ArrangeButtons()
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            ShowState()
        End Sub
    End Class

End Namespace
