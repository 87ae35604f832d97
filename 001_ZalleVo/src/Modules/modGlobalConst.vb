Namespace Global.MainModule

    ''' <summary>
    ''' Constants shared by the Maintenance Coordinator programs.
    ''' </summary>
    Module modGlobalConst

        ''' <summary>
        ''' The QType codes of the WOQuick lists (the same codes as clsWorkOrders.QwkTypes).
        ''' </summary>
        Public Enum QuickCodeTypes As Short
            Classification = 1100
            Location = 1200
            Project = 1300
            Account = 1400
        End Enum

    End Module

End Namespace
