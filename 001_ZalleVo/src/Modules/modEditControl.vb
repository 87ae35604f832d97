''' <summary>
''' Edit-control helpers of the forms (frmWOWizard.3.vb imports it).
''' </summary>
Module modEditControl

    ''' <summary>
    ''' Mono's BindingSource.AddNew leaves Current on the row that was current before; joined to a
    ''' binding source's ListChanged, this makes the row being added current, as AddNew does on
    ''' .NET, so the code that fills Current after AddNew fills the new row and not its neighbour.
    ''' It also joins KeepPositionInList to the binding source's view.
    ''' </summary>
    Public Sub NewRowCurrent(sender As Object, e As System.ComponentModel.ListChangedEventArgs)
        Dim bs As BindingSource = sender
        KeepPositionInList(bs)
        If e.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded Then Exit Sub
        If e.NewIndex < 0 Or e.NewIndex >= bs.Count Then Exit Sub
        Dim rView As DataRowView = TryCast(bs.List(e.NewIndex), DataRowView)
        If rView IsNot Nothing AndAlso rView.IsNew AndAlso bs.Position <> e.NewIndex Then bs.Position = e.NewIndex
        ' Into an empty list Mono moves Position to the new row without raising CurrentChanged.
        If rView IsNot Nothing AndAlso rView.IsNew AndAlso bs.Count = 1 Then bs.CurrencyManager.Refresh()
    End Sub

    Private ReadOnly PositionKept As New System.Runtime.CompilerServices.ConditionalWeakTable(Of BindingSource, DataView)

    ''' <summary>
    ''' Mono's CurrencyManager, when a reset of its list (a new filter, a fill) leaves its position
    ''' past the last row, writes the bound controls from that position before anything moves it;
    ''' that fails (the DataView swallows the error) and Current keeps failing. Nor does it move a
    ''' position of -1 onto the rows a reset brings. .NET moves the position into the list, with
    ''' PositionChanged. Once for each binding source and its DataView, this does so around the
    ''' binding source's own handler of the view's changes.
    ''' </summary>
    Private Sub KeepPositionInList(bs As BindingSource)
        Dim dv As DataView = TryCast(bs.List, DataView)
        Dim kept As DataView = Nothing
        If dv Is Nothing OrElse (PositionKept.TryGetValue(bs, kept) AndAlso kept Is dv) Then Exit Sub
        Dim handlers = GetType(DataView).GetField("_onListChanged", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim position = GetType(CurrencyManager).GetField("listposition", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        If handlers Is Nothing OrElse position Is Nothing Then Exit Sub
        PositionKept.Remove(bs)
        PositionKept.Add(bs, dv)
        Dim bound As System.ComponentModel.ListChangedEventHandler = handlers.GetValue(dv)
        Dim lastRow As Integer = 0
        handlers.SetValue(dv, Nothing)
        AddHandler dv.ListChanged, Sub(s, e)
                                       lastRow = 0
                                       If e.ListChangedType <> System.ComponentModel.ListChangedType.Reset OrElse bs.Position < dv.Count Then Exit Sub
                                       ' At -1 the bound controls are left alone.
                                       lastRow = dv.Count - 1
                                       position.SetValue(bs.CurrencyManager, -1)
                                   End Sub
        AddHandler dv.ListChanged, bound
        AddHandler dv.ListChanged, Sub(s, e)
                                       If e.ListChangedType = System.ComponentModel.ListChangedType.Reset AndAlso bs.Position < 0 AndAlso dv.Count > 0 Then bs.Position = lastRow
                                   End Sub
    End Sub

    ''' <summary>
    ''' Mono raises a BindingSource's PositionChanged before the bound controls show the row, on every
    ''' Reset even when the position stays -1, and on a Reset that brings rows into an empty list once
    ''' more with Position -1 (Current then throws and the rest of the Reset is lost). Joined in place
    ''' of a form's PositionChanged handler, this calls the handler after the bound controls show the
    ''' row, as on .NET, and never at -1.
    ''' </summary>
    Public Sub PositionChangedAfterPush(bs As BindingSource, handler As EventHandler)
        RemoveHandler bs.PositionChanged, handler
        AddHandler bs.CurrencyManager.PositionChanged, Sub(sender, e)
                                                           If bs.Position >= 0 Then handler(bs, e)
                                                       End Sub
    End Sub

    ''' <summary>
    ''' .NET's binding converts between a check box's CheckState and a Boolean column (a null is
    ''' Indeterminate); Mono's does not and fails on every row. Called once for a form, this gives
    ''' each CheckState binding of its controls that conversion.
    ''' </summary>
    Public Sub CheckStateBindings(parent As Control)
        For Each c As Control In parent.Controls
            For Each b As Binding In c.DataBindings
                If b.PropertyName <> "CheckState" Then Continue For
                AddHandler b.Format, Sub(sender, e)
                                         If e.DesiredType Is GetType(CheckState) AndAlso Not TypeOf e.Value Is CheckState Then
                                             e.Value = If(IsDBNull(e.Value) OrElse e.Value Is Nothing, CheckState.Indeterminate, If(CBool(e.Value), CheckState.Checked, CheckState.Unchecked))
                                         End If
                                     End Sub
                AddHandler b.Parse, Sub(sender, e)
                                        If TypeOf e.Value Is CheckState Then
                                            e.Value = If(e.Value = CheckState.Indeterminate, DBNull.Value, CObj(e.Value = CheckState.Checked))
                                        End If
                                    End Sub
            Next
            CheckStateBindings(c)
        Next
    End Sub

End Module
