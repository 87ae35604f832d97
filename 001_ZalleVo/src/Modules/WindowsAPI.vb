''' <summary>
''' Windows API declarations named by c1WOReports.Summaries.vb's Imports; nothing of it is used.
''' </summary>
Module WindowsAPI

End Module
