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

    ''' <summary>
    ''' Mono raises a BindingSource's PositionChanged before the bound controls show the row, and on
    ''' a Reset that brings rows into an empty list once more with Position -1 (Current then throws
    ''' and the rest of the Reset is lost). Joined in place of a form's PositionChanged handler, this
    ''' calls the handler after the bound controls show the row, as on .NET, and never at -1 while
    ''' rows are there.
    ''' </summary>
    Public Sub PositionChangedAfterPush(bs As BindingSource, handler As EventHandler)
        RemoveHandler bs.PositionChanged, handler
        AddHandler bs.CurrencyManager.PositionChanged, Sub(sender, e)
                                                           If bs.Position >= 0 Or bs.Count = 0 Then handler(bs, e)
                                                       End Sub
    End Sub

End Module
