''' <summary>
''' Work-order helpers named by ucScheduler.InstructionsGroups.vb's Imports; only the person codes are used.
''' </summary>
Module WorkFunctions

    ''' <summary>
    ''' Who AssignEmployee fills in; its Select Case takes 7 for the requester.
    ''' </summary>
    Public Enum WOPerson As Short
        Requester = 7
    End Enum

End Module
