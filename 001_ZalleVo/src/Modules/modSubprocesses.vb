''' <summary>
''' Sub-process helpers, aliased as subs by c1WOReports.CompletionAnalysis.vb; nothing of it is used.
''' </summary>
Module modSubprocesses

End Module
