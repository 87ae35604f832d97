''' <summary>
''' Edit-control helpers of the forms (frmWOWizard.3.vb imports it).
''' </summary>
Module modEditControl

    ''' <summary>
    ''' Mono's BindingSource.AddNew leaves Current on the row that was current before; joined to a
    ''' binding source's ListChanged, this makes the row being added current, as AddNew does on
    ''' .NET, so the code that fills Current after AddNew fills the new row and not its neighbour.
    ''' </summary>
    Public Sub NewRowCurrent(sender As Object, e As System.ComponentModel.ListChangedEventArgs)
        If e.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded Then Exit Sub
        Dim bs As BindingSource = sender
        If e.NewIndex < 0 Or e.NewIndex >= bs.Count Then Exit Sub
        Dim rView As DataRowView = TryCast(bs.List(e.NewIndex), DataRowView)
        If rView IsNot Nothing AndAlso rView.IsNew AndAlso bs.Position <> e.NewIndex Then bs.Position = e.NewIndex
    End Sub

End Module
