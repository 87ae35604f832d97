' Stands in for the plain controls of DevExpress.XtraEditors of the DevExpress WinForms suite (buttons, labels,
' group and panel controls, split container), each the nearest WinForms control.
Imports System.ComponentModel

Namespace DevExpress.XtraEditors

    Public Class SimpleButton
        Inherits Button

        Private ReadOnly _appearance As New DevExpress.Utils.AppearanceObject
        Private _imageLocation As ImageLocation = ImageLocation.Default
        Private _superTip As DevExpress.Utils.SuperToolTip

        Public Sub New()
            AddHandler _appearance.Changed, Sub() _appearance.ApplyTo(Me)
            ImageLocation = ImageLocation.Default
        End Sub

        Public ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        ''' <summary>
        ''' Kept only; nothing here reads it, so the button takes no look from a style controller,
        ''' unlike DevExpress, where the controller supplies the appearance.
        ''' </summary>
        Public Property StyleController As IStyleController

        Public Property SuperTip As DevExpress.Utils.SuperToolTip
            Get
                Return _superTip
            End Get
            Set(value As DevExpress.Utils.SuperToolTip)
                _superTip = value
                SetTip(Me, value)
            End Set
        End Property

        ''' <summary>Where the image sits; by default and MiddleLeft before the text, TopCenter above it.</summary>
        Public Property ImageLocation As ImageLocation
            Get
                Return _imageLocation
            End Get
            Set(value As ImageLocation)
                _imageLocation = value
                Select Case value
                    Case ImageLocation.MiddleLeft, ImageLocation.Default
                        ImageAlign = ContentAlignment.MiddleLeft
                        TextImageRelation = TextImageRelation.ImageBeforeText
                    Case ImageLocation.TopCenter
                        ImageAlign = ContentAlignment.TopCenter
                        TextImageRelation = TextImageRelation.ImageAboveText
                    Case ImageLocation.MiddleRight
                        ImageAlign = ContentAlignment.MiddleRight
                        TextImageRelation = TextImageRelation.TextBeforeImage
                    Case ImageLocation.BottomCenter
                        ImageAlign = ContentAlignment.BottomCenter
                        TextImageRelation = TextImageRelation.TextAboveImage
                    Case Else
                        ImageAlign = ContentAlignment.MiddleCenter
                        TextImageRelation = TextImageRelation.Overlay
                End Select
            End Set
        End Property
    End Class

    Public Class LabelControl
        Inherits Label

        Public Property StyleController As IStyleController
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private ReadOnly _appearance As New DevExpress.Utils.AppearanceObject

        Public Sub New()
            ' Of the whole Appearance, only a non-empty BackColor reaches the group box;
            ' DevExpress's group control also applies the appearance's font and fore colour.
            AddHandler _appearance.Changed, Sub() If Not _appearance.BackColor.IsEmpty Then BackColor = _appearance.BackColor
        End Sub

        Public ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        ''' <summary>The caption's look; kept, the caption is drawn with the control's font.</summary>
        Public ReadOnly Property AppearanceCaption As New DevExpress.Utils.AppearanceObject
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A SplitContainer: Horizontal puts the panels side by side, SplitterPosition is the first panel's size.</summary>
    Public Class SplitContainerControl
        Inherits SplitContainer
        Implements ISupportInitialize

        Public Shadows Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Shadows Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private _position As Integer = -1

        Public Sub New()
            FixedPanel = FixedPanel.Panel1
        End Sub

        Public Property Horizontal As Boolean
            Get
                Return Orientation = Orientation.Vertical
            End Get
            Set(value As Boolean)
                Orientation = If(value, Orientation.Vertical, Orientation.Horizontal)
                ApplyPosition()
            End Set
        End Property

        Public Property SplitterPosition As Integer
            Get
                Return SplitterDistance
            End Get
            Set(value As Integer)
                _position = value
                ApplyPosition()
            End Set
        End Property

        Private Sub ApplyPosition()
            If _position < 0 Then Return
            Dim room = If(Orientation = Orientation.Vertical, Width, Height) - SplitterWidth
            If _position >= Panel1MinSize AndAlso _position <= room - Panel2MinSize Then
                SplitterDistance = _position
                _position = -1
            End If
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            ApplyPosition()
        End Sub
    End Class

End Namespace
