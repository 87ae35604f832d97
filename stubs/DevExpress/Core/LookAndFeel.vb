' Stands in for DevExpress.LookAndFeel, DevExpress.Skins and DevExpress.UserSkins of the DevExpress WinForms suite:
' skin names are kept and change nothing on screen.
Imports System.ComponentModel

Namespace DevExpress.LookAndFeel

    Public Class UserLookAndFeel
        Private Shared ReadOnly _default As New UserLookAndFeel

        Public Shared ReadOnly Property [Default] As UserLookAndFeel
            Get
                Return _default
            End Get
        End Property

        Public Property SkinName As String = "DevExpress Style"

        Public Overrides Function ToString() As String
            Return SkinName
        End Function
    End Class

    ''' <summary>The application-wide look: its LookAndFeel is UserLookAndFeel.Default.</summary>
    Public Class DefaultLookAndFeel
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return UserLookAndFeel.Default
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.Skins

    Public Class SkinManager
        Private Shared ReadOnly _default As New SkinManager

        Public Shared ReadOnly Property [Default] As SkinManager
            Get
                Return _default
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.UserSkins

    Public Class BonusSkins
        ''' <summary>
        ''' Register has an empty body here, so no extra skins are added, whereas DevExpress
        ''' registers its bonus skin set so they can be picked by name.
        ''' </summary>
        Public Shared Sub Register()
        End Sub
    End Class

End Namespace
