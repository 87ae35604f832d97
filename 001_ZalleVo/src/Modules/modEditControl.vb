''' <summary>
''' Edit-control helpers named by frmWOWizard.3.vb's Imports; nothing of it is used.
''' </summary>
Module modEditControl

End Module
