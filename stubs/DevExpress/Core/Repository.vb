' Stands in for DevExpress.XtraEditors.Repository of the DevExpress WinForms suite: the settings objects behind
' each editor (its Properties) and behind grid column editors.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>The settings of an editor. The editor that owns it listens to Changed and shows the new settings.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private _readOnly As Boolean
        Private _loading As Boolean
        Private _appearance As DevExpress.Utils.AppearanceObject

        Friend Event Changed As EventHandler

        Public Sub New()
            _appearance = New DevExpress.Utils.AppearanceObject
            AddHandler _appearance.Changed, Sub() OnChanged()
        End Sub

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property EditValueChangedFiringMode As EditValueChangedFiringMode = EditValueChangedFiringMode.Default
        Public Property BorderStyle As BorderStyles = BorderStyles.Default

        Public ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                If _readOnly = value Then Return
                _readOnly = value
                OnChanged()
            End Set
        End Property

        ''' <summary>The text this item shows for a value (grid cells use it).</summary>
        Friend Overridable Function GetDisplayText(ByVal editValue As Object) As String
            ' This display text applies no DisplayFormat and is Friend here, whereas DevExpress's
            ' RepositoryItem exposes GetDisplayText publicly and formats the value with its
            ' display format settings.
            If editValue Is Nothing OrElse IsDBNull(editValue) Then Return ""
            Return editValue.ToString()
        End Function

        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>True between BeginInit and EndInit: the editor raises no EditValueChanged then.</summary>
        Friend ReadOnly Property IsLoading As Boolean
            Get
                Return _loading
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _loading = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _loading = False
            OnChanged()
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Public ReadOnly Property Mask As New DevExpress.XtraEditors.Mask.MaskProperties
        Public Property NullText As String = ""

        Friend Overrides Function GetDisplayText(ByVal editValue As Object) As String
            If editValue Is Nothing OrElse IsDBNull(editValue) Then Return NullText
            Return MyBase.GetDisplayText(editValue)
        End Function
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Private _style As TextEditStyles = TextEditStyles.Standard

        Public Sub New()
            AddHandler Buttons.Changed, Sub() OnChanged()
        End Sub

        Public ReadOnly Property Buttons As New EditorButtonCollection

        Public Property TextEditStyle As TextEditStyles
            Get
                Return _style
            End Get
            Set(value As TextEditStyles)
                _style = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase

        Private ReadOnly _items As ComboBoxItemCollection
        Private _sorted As Boolean

        Public Sub New()
            _items = CreateItemCollection()
            AddHandler _items.Changed, Sub() OnChanged()
        End Sub

        Protected Overridable Function CreateItemCollection() As ComboBoxItemCollection
            Return New ComboBoxItemCollection
        End Function

        Public ReadOnly Property Items As ComboBoxItemCollection
            Get
                Return _items
            End Get
        End Property

        Public Property Sorted As Boolean
            Get
                Return _sorted
            End Get
            Set(value As Boolean)
                _sorted = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemComboBox

        Protected Overrides Function CreateItemCollection() As ComboBoxItemCollection
            Return New ImageComboBoxItemCollection
        End Function

        Public Shadows ReadOnly Property Items As ImageComboBoxItemCollection
            Get
                Return CType(MyBase.Items, ImageComboBoxItemCollection)
            End Get
        End Property

        ''' <summary>An ImageList or ImageCollection.</summary>
        Public Property SmallImages As Object
        Public Property GlyphAlignment As DevExpress.Utils.HorzAlignment = DevExpress.Utils.HorzAlignment.Default

        Friend Overrides Function GetDisplayText(ByVal editValue As Object) As String
            Dim i = Items.GetItem(editValue)
            If i IsNot Nothing Then Return i.Description
            Return MyBase.GetDisplayText(editValue)
        End Function
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase

        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemTimeEdit
    End Class

    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItemPopupBase
    End Class

    Public Class RepositoryItemColorEdit
        Inherits RepositoryItemPopupBase

        Public Property ColorText As ColorText = ColorText.Integer
    End Class

    ''' <summary>Shows, for a value, the DisplayMember of the DataSource row whose ValueMember equals it.</summary>
    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemPopupBase

        Public Property DataSource As Object
        Public Property DisplayMember As String = ""
        Public Property ValueMember As String = ""

        Friend Overrides Function GetDisplayText(ByVal editValue As Object) As String
            If editValue Is Nothing OrElse IsDBNull(editValue) Then Return NullText
            Dim list = TryCast(ListBindingHelper.GetList(DataSource), IList)
            If list IsNot Nothing AndAlso ValueMember <> "" AndAlso DisplayMember <> "" Then
                Dim props = ListBindingHelper.GetListItemProperties(list)
                Dim vp = props.Find(ValueMember, True)
                Dim dp = props.Find(DisplayMember, True)
                If vp IsNot Nothing AndAlso dp IsNot Nothing Then
                    For Each row In list
                        Dim v = vp.GetValue(row)
                        If v IsNot Nothing AndAlso v.ToString() = editValue.ToString() Then Return Convert.ToString(dp.GetValue(row))
                    Next
                End If
            End If
            Return MyBase.GetDisplayText(editValue)
        End Function
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit

        Private _min As Decimal
        Private _max As Decimal
        Private _inc As Decimal = 1D
        Private _float As Boolean = True

        Public Property MinValue As Decimal
            Get
                Return _min
            End Get
            Set(value As Decimal)
                _min = value
                OnChanged()
            End Set
        End Property

        Public Property MaxValue As Decimal
            Get
                Return _max
            End Get
            Set(value As Decimal)
                _max = value
                OnChanged()
            End Set
        End Property

        Public Property Increment As Decimal
            Get
                Return _inc
            End Get
            Set(value As Decimal)
                _inc = value
                OnChanged()
            End Set
        End Property

        Public Property IsFloatValue As Boolean
            Get
                Return _float
            End Get
            Set(value As Boolean)
                _float = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private _caption As String = "Check"

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        Public Property ProgressViewStyle As ProgressViewStyle = ProgressViewStyle.Broken
        Public Property ShowTitle As Boolean

        Friend Overrides Function GetDisplayText(ByVal editValue As Object) As String
            If editValue Is Nothing OrElse IsDBNull(editValue) Then Return ""
            Return editValue.ToString() & "%"
        End Function
    End Class

    Public Class RepositoryItemCollection
        Inherits Collection(Of RepositoryItem)

        Public Sub AddRange(ByVal items As RepositoryItem())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    ''' <summary>A component that holds repository items shared by several editors.</summary>
    Public Class PersistentRepository
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Items As New RepositoryItemCollection
    End Class

End Namespace
