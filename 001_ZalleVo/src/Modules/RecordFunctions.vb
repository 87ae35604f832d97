''' <summary>
''' Record helpers named by c1WOReports.5.vb's Imports; nothing of it is used.
''' </summary>
Module RecordFunctions

End Module
