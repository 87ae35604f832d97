Namespace Global.smcModules

    ''' <summary>
    ''' Start-up registration of the spreadsheet component and its document types. The spreadsheet
    ''' used here needs no registration, so both do nothing.
    ''' </summary>
    Public Class InitializeSpreadsheet

        Public Shared Sub RegisterComponent()
        End Sub

        Public Shared Sub RegisterDocuments()
        End Sub

    End Class

End Namespace
