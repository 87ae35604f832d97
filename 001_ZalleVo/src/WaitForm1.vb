''' <summary>
''' The "please wait" form frmScheduler.ShowWait shows through the SplashScreenManager; the
''' description is the text given to SetWaitFormDescription.
''' </summary>
Public Class WaitForm1

    Public Overrides Sub SetCaption(ByVal caption As String)
        MyBase.SetCaption(caption)
        Me.ProgressPanel1.Caption = caption
    End Sub

    Public Overrides Sub SetDescription(ByVal description As String)
        MyBase.SetDescription(description)
        Me.ProgressPanel1.Description = description
    End Sub

End Class
