Namespace Global.MainModule

    ''' <summary>
    ''' Named by ucScheduler.3.vb's Imports. The work-order functions it uses are ZalleVo's own
    ''' modWorkFunctions, so nothing lives here.
    ''' </summary>
    Module modWorkFunctions

    End Module

End Namespace
