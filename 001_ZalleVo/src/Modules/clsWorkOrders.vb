''' <summary>
''' Named by frmWOWizard.Editing.vb's Imports (with its WOFields); every work-order dialog the code
''' calls is smcWorkOrders.clsWorkOrders.
''' </summary>
Public Class clsWorkOrders

    Public Class WOFields
    End Class

End Class
