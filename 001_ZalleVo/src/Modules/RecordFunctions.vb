''' <summary>
''' Record helpers named by c1WOReports.Summaries.vb's Imports; nothing of it is used.
''' </summary>
Module RecordFunctions

End Module
