Namespace Global.smcSplashScreen

    ''' <summary>
    ''' The start-up's view of the program: who is logged on, and a way to end before the main
    ''' window opens.
    ''' </summary>
    Public Class Application

        ''' <summary>
        ''' The logon name of the user running the program.
        ''' </summary>
        Public Shared ReadOnly Property LogOnUserName As String
            Get
                Return Environment.UserName
            End Get
        End Property

        ''' <summary>
        ''' Ends the program at once with exit code 1 (it did not run), even from the start-up
        ''' event before any window is shown.
        ''' </summary>
        Public Shared Sub [Exit]()
            Environment.Exit(1)
        End Sub

    End Class

End Namespace
