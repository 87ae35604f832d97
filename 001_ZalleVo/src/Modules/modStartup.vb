Namespace Global.smcModules

    ''' <summary>
    ''' What the Maintenance Coordinator programs keep about the session they start.
    ''' </summary>
    Public Module modStartup

        ''' <summary>
        ''' The user's UserUID in the main database's UserSecurity; set by GetMCSet (0 = none).
        ''' </summary>
        Public UserUID As Integer

        ''' <summary>
        ''' Applies the user's saved skin to the whole program.
        ''' </summary>
        Public Sub ReadSkinIni()
            Dim lf As DevExpress.LookAndFeel.UserLookAndFeel = DevExpress.LookAndFeel.UserLookAndFeel.Default
            lf.SkinName = GetSetting("Maintenance Coordinator", "LookandFeel", "Skin", lf.SkinName)
        End Sub

    End Module

End Namespace
