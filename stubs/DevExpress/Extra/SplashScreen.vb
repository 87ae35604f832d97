' Stands in for DevExpress.XtraSplashScreen and DevExpress.XtraWaitForm of the DevExpress WinForms suite: splash and
' wait forms are plain forms, shown on top (on the calling thread) until CloseForm, a splash also until the code disposes an
' instance of its type.
Imports System.ComponentModel

Namespace DevExpress.XtraSplashScreen

    ''' <summary>The base of a splash screen form.</summary>
    Public Class SplashScreen
        Inherits DevExpress.XtraEditors.XtraForm

        Public Sub New()
            FormBorderStyle = FormBorderStyle.None
            StartPosition = FormStartPosition.CenterScreen
            ShowInTaskbar = False
            TopMost = True
        End Sub

        Public Overridable Sub ProcessCommand(ByVal cmd As [Enum], ByVal arg As Object)
        End Sub

        ''' <summary>The code closes the splash by disposing an instance of its type; the one shown closes with it.</summary>
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then SplashScreenManager.CloseSplash(Me)
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>Shows one splash or wait form at a time; Default is the manager of the form shown.</summary>
    Public Class SplashScreenManager
        Inherits Component

        Private Shared _default As SplashScreenManager
        Private _form As Form

        ''' <summary>A manager made with a splash screen type (as a form's designer makes it) shows it at once.</summary>
        Public Sub New(ByVal parentForm As Form, ByVal splashFormType As Type, ByVal useFadeIn As Boolean, ByVal useFadeOut As Boolean)
            If splashFormType IsNot Nothing AndAlso GetType(SplashScreen).IsAssignableFrom(splashFormType) AndAlso (_default Is Nothing OrElse Not _default.IsShown) Then ShowType(splashFormType)
        End Sub

        Public Shared ReadOnly Property [Default] As SplashScreenManager
            Get
                Return _default
            End Get
        End Property

        Private ReadOnly Property IsShown As Boolean
            Get
                Return _form IsNot Nothing AndAlso Not _form.IsDisposed
            End Get
        End Property

        Public Shared Sub ShowForm(ByVal parentForm As Form, ByVal formType As Type, ByVal useFadeIn As Boolean, ByVal useFadeOut As Boolean, ByVal throwExceptionIfAlreadyOpened As Boolean)
            If _default IsNot Nothing AndAlso _default.IsShown Then
                If throwExceptionIfAlreadyOpened Then Throw New InvalidOperationException("A splash form is already shown.")
                Return
            End If
            Dim m As New SplashScreenManager(parentForm, Nothing, useFadeIn, useFadeOut)
            m.ShowType(formType)
        End Sub

        Private Sub ShowType(ByVal formType As Type)
            _form = DirectCast(Activator.CreateInstance(formType), Form)
            _form.StartPosition = FormStartPosition.CenterScreen
            _form.ShowInTaskbar = False
            _form.TopMost = True
            _default = Me
            _form.Show()
            _form.Refresh()
        End Sub

        Public Shared Sub CloseForm(ByVal throwExceptionIfAlreadyClosed As Boolean)
            If _default Is Nothing OrElse Not _default.IsShown Then
                If throwExceptionIfAlreadyClosed Then Throw New InvalidOperationException("No splash form is shown.")
                Return
            End If
            _default._form.Close()
            _default._form.Dispose()
            _default._form = Nothing
        End Sub

        Friend Shared Sub CloseSplash(ByVal disposed As SplashScreen)
            If _default IsNot Nothing AndAlso _default.IsShown AndAlso _default._form IsNot disposed AndAlso _default._form.GetType() Is disposed.GetType() Then CloseForm(False)
        End Sub

        Public Sub SetWaitFormDescription(ByVal description As String)
            Dim w = TryCast(_form, DevExpress.XtraWaitForm.WaitForm)
            If w IsNot Nothing AndAlso Not w.IsDisposed Then
                w.SetDescription(description)
                w.Refresh()
            End If
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraWaitForm

    ''' <summary>The base of a wait form; SetCaption and SetDescription are overridden to show the texts.</summary>
    Public Class WaitForm
        Inherits DevExpress.XtraEditors.XtraForm

        Public Sub New()
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            StartPosition = FormStartPosition.CenterScreen
            ShowInTaskbar = False
            TopMost = True
        End Sub

        Public Overridable Sub SetCaption(ByVal caption As String)
            Text = caption
        End Sub

        Public Overridable Sub SetDescription(ByVal description As String)
        End Sub

        Public Overridable Sub ProcessCommand(ByVal cmd As [Enum], ByVal arg As Object)
        End Sub
    End Class

    ''' <summary>The caption and description a wait form shows, one above the other.</summary>
    Public Class ProgressPanel
        Inherits Control

        Private ReadOnly _caption As New Label With {.Dock = DockStyle.Top, .Height = 22, .Font = New Font(SystemFonts.DefaultFont, FontStyle.Bold)}
        Private ReadOnly _description As New Label With {.Dock = DockStyle.Fill}

        Public Sub New()
            Controls.Add(_description)
            Controls.Add(_caption)
        End Sub

        Public Property Caption As String
            Get
                Return _caption.Text
            End Get
            Set(value As String)
                _caption.Text = value
            End Set
        End Property

        Public Property Description As String
            Get
                Return _description.Text
            End Get
            Set(value As String)
                _description.Text = value
            End Set
        End Property
    End Class

End Namespace
