Namespace Global.MainModule

    ''' <summary>
    ''' Named by ucScheduler.Loading.vb's Imports. The work-order functions it uses are ZalleVo's own
    ''' modWorkFunctions, so nothing lives here.
    ''' </summary>
    Module modWorkFunctions

    End Module

End Namespace
