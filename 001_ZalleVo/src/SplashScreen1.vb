''' <summary>
''' The start-up splash screen: the SplashScreenManager of frmScheduler's designer shows it while
''' the scheduler loads, and HideWait closes it.
''' </summary>
Public Class SplashScreen1

End Class
