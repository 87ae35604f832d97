' Stands in for DevExpress.XtraEditors.Controls and DevExpress.XtraEditors.Mask of the DevExpress WinForms suite:
' editor buttons, list items and the enums and event arguments of the editors.
Imports System.Collections.ObjectModel

Namespace DevExpress.XtraEditors

    Public Enum ImageLocation
        [Default]
        TopCenter
        MiddleLeft
        MiddleCenter
        MiddleRight
        BottomCenter
    End Enum

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        Numeric
        DateTime
        RegEx
        Simple
    End Enum

    Public Class MaskProperties
        Public Property MaskType As MaskType = MaskType.None
        Public Property EditMask As String = ""
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph
        Combo
        Ellipsis
        Delete
        Close
        Right
        Left
        Up
        Down
        OK
        Plus
        Minus
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum ColorText
        [Integer]
        Native
        Regular
    End Enum

    Public Enum EditValueChangedFiringMode
        [Default]
        Buffered
    End Enum

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Flat
        HotFlat
        UltraFlat
        Style3D
        Office2003
    End Enum

    Public Enum ProgressViewStyle
        Broken
        Solid
    End Enum

    ''' <summary>A button of a button editor.</summary>
    Public Class EditorButton
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines, ByVal caption As String, ByVal width As Integer, ByVal enabled As Boolean,
                       ByVal visible As Boolean, ByVal isLeft As Boolean, ByVal imageLocation As ImageLocation, ByVal image As Image,
                       ByVal shortcut As DevExpress.Utils.KeyShortcut, ByVal appearance As DevExpress.Utils.AppearanceObject,
                       ByVal toolTip As String, ByVal tag As Object, ByVal superTip As DevExpress.Utils.SuperToolTip,
                       ByVal enableImageTransparency As Boolean)
            ' Only kind, caption, width, enabled, visible and image are kept; isLeft,
            ' imageLocation, shortcut, appearance, toolTip, tag, superTip and
            ' enableImageTransparency are ignored here, whereas DevExpress's EditorButton stores
            ' and uses them.
            Me.Kind = kind
            Me.Caption = caption
            Me.Width = width
            Me.Enabled = enabled
            Me.Visible = visible
            Me.Image = image
        End Sub

        Public ReadOnly Property Kind As ButtonPredefines
        Friend ReadOnly Caption As String = ""
        Friend ReadOnly Width As Integer = -1
        Friend ReadOnly Enabled As Boolean = True
        Friend ReadOnly Visible As Boolean = True
        Friend ReadOnly Image As Image

        ''' <summary>What the button shows when it has no caption.</summary>
        Friend Function DisplayText() As String
            If Not String.IsNullOrEmpty(Caption) Then Return Caption
            Select Case Kind
                Case ButtonPredefines.Combo, ButtonPredefines.Down : Return "v"
                Case ButtonPredefines.Delete, ButtonPredefines.Close : Return "x"
                Case ButtonPredefines.Right : Return ">"
                Case ButtonPredefines.Left : Return "<"
                Case ButtonPredefines.Up : Return "^"
                Case ButtonPredefines.Plus : Return "+"
                Case ButtonPredefines.Minus : Return "-"
                Case ButtonPredefines.OK : Return "ok"
                Case Else : Return "..."
            End Select
        End Function
    End Class

    ''' <summary>A list that tells its owner when it changes.</summary>
    Public Class NotifyingCollection(Of T)
        Inherits Collection(Of T)

        Friend Event Changed As EventHandler

        Public Sub AddRange(ByVal items As T())
            For Each i In items
                MyBase.Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            MyBase.SetItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits NotifyingCollection(Of EditorButton)
    End Class

    Public Class ComboBoxItemCollection
        Inherits NotifyingCollection(Of Object)
    End Class

    ''' <summary>An item of an image combo box: shows Description, stands for Value.</summary>
    Public Class ImageComboBoxItem
        Public Sub New()
        End Sub

        Public Sub New(ByVal description As String, ByVal value As Object, ByVal imageIndex As Integer)
            Me.Description = description
            Me.Value = value
            Me.ImageIndex = imageIndex
        End Sub

        Public Property Description As String = ""
        Public Property Value As Object
        Public Property ImageIndex As Integer = -1

        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Class ImageComboBoxItemCollection
        Inherits ComboBoxItemCollection

        ''' <summary>The first item whose Value equals the given value, or Nothing.</summary>
        Friend Function GetItem(ByVal value As Object) As ImageComboBoxItem
            For Each o In Me
                Dim i = TryCast(o, ImageComboBoxItem)
                If i IsNot Nothing AndAlso Object.Equals(i.Value, value) Then Return i
                If i IsNot Nothing AndAlso i.Value IsNot Nothing AndAlso value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso i.Value.ToString() = value.ToString() Then Return i
            Next
            Return Nothing
        End Function
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal button As EditorButton)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)

    Public Class ClosedEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub ClosedEventHandler(ByVal sender As Object, ByVal e As ClosedEventArgs)

End Namespace
