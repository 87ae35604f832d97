''' <summary>
''' Edit-control helpers of the forms (frmWOWizard.Editing.vb imports it).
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

    ''' <summary>
    ''' .NET's BindingSource.EndEdit writes the value of every bound control to the data source;
    ''' Mono's does not, so a value the code puts into a plain bound control is lost. Joined to such
    ''' a control's TextChanged, this writes each of its bindings whose source value differs, unless
    ''' the user is typing in it (that is written when the control is validated).
    ''' </summary>
    Public Sub WriteBoundValues(sender As Object, e As EventArgs)
        Dim c As Control = sender
        If c.Focused Then Exit Sub
        For Each b As Binding In c.DataBindings
            Dim m As BindingManagerBase = b.BindingManagerBase
            If Not b.IsBinding OrElse m.Position < 0 OrElse m.Position >= m.Count Then Continue For
            Dim field = m.GetItemProperties().Find(b.BindingMemberInfo.BindingField, True)
            Dim prop = System.ComponentModel.TypeDescriptor.GetProperties(c).Find(b.PropertyName, True)
            If field Is Nothing OrElse prop Is Nothing Then Continue For
            Dim value As Object = prop.GetValue(c), stored As Object = field.GetValue(m.Current)
            If If(value Is Nothing OrElse IsDBNull(value), "", value.ToString) <> If(IsDBNull(stored), "", stored.ToString) Then b.WriteValue()
        Next
    End Sub

    Private ReadOnly PositionKept As New System.Runtime.CompilerServices.ConditionalWeakTable(Of BindingSource, DataView)

    ''' <summary>
    ''' Mono's CurrencyManager, when a reset of its list (a new filter, a fill) leaves its position
    ''' past the last row, or at -1 over rows, writes the bound controls and raises PositionChanged
    ''' from that position before anything moves it; that fails (the DataView swallows the error)
    ''' and Current keeps failing. .NET first moves the position into the list. Once for each
    ''' binding source and its DataView, this puts that move ahead of the binding source's own
    ''' handler of the view's changes.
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
        handlers.SetValue(dv, Nothing)
        AddHandler dv.ListChanged, Sub(s, e)
                                       If e.ListChangedType <> System.ComponentModel.ListChangedType.Reset Then Exit Sub
                                       If bs.Position >= dv.Count Or (bs.Position < 0 And dv.Count > 0) Then position.SetValue(bs.CurrencyManager, Math.Min(Math.Max(bs.Position, 0), dv.Count - 1))
                                   End Sub
        AddHandler dv.ListChanged, bound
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
