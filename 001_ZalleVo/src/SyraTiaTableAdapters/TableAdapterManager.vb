Namespace SyraTiaTableAdapters
'''<summary>
'''TableAdapterManager is used to coordinate TableAdapters in the dataset to enable Hierarchical Update scenarios
'''</summary>
<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.ComponentModel.ToolboxItem(True), _
 System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerDesigner, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"), _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapterManager")> _
Public Class TableAdapterManager
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Defaults to InsertUpdateDelete, the enum's zero value, until set.
    ''' </summary>
    Private _updateOrder As UpdateOrderOption

    ''' <summary>
    ''' A table whose adapter property is Nothing takes no part in UpdateAll. Its pending rows are
    ''' neither sent nor accepted.
    ''' </summary>
    Private _attachmentsTableAdapter As AttachmentsTableAdapter

    ''' <summary>
    ''' The AuditGroups adapter. Its table is sixteenth of the eighteen in the insert and update
    ''' passes and third in the delete pass. It is also the second adapter the Connection getter
    ''' falls back to when no explicit connection is set.
    ''' </summary>
    Private _auditGroupsTableAdapter As AuditGroupsTableAdapter

    ''' <summary>
    ''' The AuditItems adapter. Its table is fifteenth in the insert and update passes, just before
    ''' AuditGroups, and fourth in the delete pass, just after AuditGroups. It is third in the
    ''' Connection fallback order.
    ''' </summary>
    Private _auditItemsTableAdapter As AuditItemsTableAdapter

    ''' <summary>
    ''' The Folders adapter. Its table is fourteenth in the insert and update passes and fifth in
    ''' the delete pass. It is fourth in the Connection fallback order, so its connection is used
    ''' only when the three adapters declared above it supply none.
    ''' </summary>
    Private _foldersTableAdapter As FoldersTableAdapter

    ''' <summary>
    ''' The Instructions adapter. Its table is thirteenth in the insert and update passes and sixth
    ''' in the delete pass. It is separate from the WOInstructions adapter, whose table is inserted
    ''' seventh, well before this one.
    ''' </summary>
    Private _instructionsTableAdapter As InstructionsTableAdapter

    ''' <summary>
    ''' The PM_Groups adapter. Its table is twelfth in the insert and update passes and seventh in
    ''' the delete pass. It is sixth in the Connection fallback order.
    ''' </summary>
    Private _pM_GroupsTableAdapter As PM_GroupsTableAdapter

    ''' <summary>
    ''' The RepairCodes adapter. Its table is eleventh in the insert and update passes and eighth in
    ''' the delete pass. It is seventh in the Connection fallback order.
    ''' </summary>
    Private _repairCodesTableAdapter As RepairCodesTableAdapter

    ''' <summary>
    ''' The TimeTracker adapter. Its table is tenth in the insert and update passes and ninth in the
    ''' delete pass. On the way in it comes after the nine tables from Attachments to WOAssets, and
    ''' on the way out it comes before them. It is eighth in the Connection fallback order.
    ''' </summary>
    Private _timeTrackerTableAdapter As TimeTrackerTableAdapter

    ''' <summary>
    ''' The WOAssets adapter. Its table is ninth in the insert and update passes and tenth in the
    ''' delete pass. It is ninth in the Connection fallback order.
    ''' </summary>
    Private _wOAssetsTableAdapter As WOAssetsTableAdapter

    ''' <summary>
    ''' The WOAudits adapter. Its table is eighth in the insert and update passes and eleventh in
    ''' the delete pass. It is tenth in the Connection fallback order.
    ''' </summary>
    Private _wOAuditsTableAdapter As WOAuditsTableAdapter

    ''' <summary>
    ''' The WOInstructions adapter. Its table is seventh in the insert and update passes and twelfth
    ''' in the delete pass. It is eleventh in the Connection fallback order.
    ''' </summary>
    Private _wOInstructionsTableAdapter As WOInstructionsTableAdapter

    ''' <summary>
    ''' The WOLabor adapter. Its table is sixth in the insert and update passes and thirteenth in
    ''' the delete pass. It is twelfth in the Connection fallback order.
    ''' </summary>
    Private _wOLaborTableAdapter As WOLaborTableAdapter

    ''' <summary>
    ''' The WOParts adapter. Its table is fifth in the insert and update passes and fourteenth in
    ''' the delete pass. It is thirteenth in the Connection fallback order.
    ''' </summary>
    Private _wOPartsTableAdapter As WOPartsTableAdapter

    ''' <summary>
    ''' The WOProcedures adapter. Its table is fourth in the insert and update passes and fifteenth
    ''' in the delete pass. It is fourteenth in the Connection fallback order.
    ''' </summary>
    Private _wOProceduresTableAdapter As WOProceduresTableAdapter

    ''' <summary>
    ''' The WOQuick adapter. Its table is third in the insert and update passes and sixteenth in the
    ''' delete pass. It is fifteenth in the Connection fallback order.
    ''' </summary>
    Private _wOQuickTableAdapter As WOQuickTableAdapter

    ''' <summary>
    ''' The WorkOrders adapter. Its table is second in the insert and update passes, so its new rows
    ''' go out before those of every table except Attachments. It is seventeenth in the delete pass,
    ''' so its deletions follow all of those tables. It is sixteenth in the Connection fallback
    ''' order.
    ''' </summary>
    Private _workOrdersTableAdapter As WorkOrdersTableAdapter

    ''' <summary>
    ''' The WOSettings adapter. Its table is seventeenth in the insert and update passes and second
    ''' in the delete pass. It is seventeenth in the Connection fallback order.
    ''' </summary>
    Private _wOSettingsTableAdapter As WOSettingsTableAdapter

    ''' <summary>
    ''' The WOVendors adapter. Its table is last in the insert and update passes and first in the
    ''' delete pass. It is the final fallback the Connection getter tries.
    ''' </summary>
    Private _wOVendorsTableAdapter As WOVendorsTableAdapter

    ''' <summary>
    ''' Defaults to False. When False, a failed save resets only the inserted rows, and other rows
    ''' keep whatever state the failed passes left.
    ''' </summary>
    Private _backupDataSetBeforeUpdate As Boolean

    ''' <summary>
    ''' When set, this connection is used for every adapter during UpdateAll, and the
    ''' same-connection-string check is skipped.
    ''' </summary>
    Private _connection As System.Data.IDbConnection

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Property UpdateOrder() As UpdateOrderOption
        Get
            ' UpdateAll reads this once, after every set adapter has been prepared, to choose
            ' which of the two pass orders to run.
            Return Me._updateOrder
        End Get
        Set(value As UpdateOrderOption)
            ' Any value is stored without a check. UpdateAll only tests for UpdateInsertDelete, so
            ' every other value takes the insert-first path, including an integer outside the enum
            ' that has been cast to it.
            Me._updateOrder = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property AttachmentsTableAdapter() As AttachmentsTableAdapter
        Get
            ' The getter hands back the same instance that was set. Code holding it during a save
            ' therefore sees the shared connection and transaction that UpdateAll puts on it until
            ' the Finally block restores them.
            Return Me._attachmentsTableAdapter
        End Get
        Set(value As AttachmentsTableAdapter)
            ' Assigning here does not check the adapter's connection. A connection string that
            ' differs from the manager's shows up only as an ArgumentException from UpdateAll, and
            ' only when the DataSet has pending changes.
            Me._attachmentsTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property AuditGroupsTableAdapter() As AuditGroupsTableAdapter
        Get
            Return Me._auditGroupsTableAdapter
        End Get
        Set(value As AuditGroupsTableAdapter)
            ' Going from Nothing to an instance raises TableAdapterInstanceCount by one, and
            ' setting Nothing again lowers it by one.
            Me._auditGroupsTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property AuditItemsTableAdapter() As AuditItemsTableAdapter
        Get
            Return Me._auditItemsTableAdapter
        End Get
        Set(value As AuditItemsTableAdapter)
            ' The Connection getter takes the first adapter in field order that has a connection.
            ' Setting this adapter can therefore change Connection only when no explicit
            ' connection is set and neither the attachments nor the audit groups adapter supplies
            ' one.
            Me._auditItemsTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property FoldersTableAdapter() As FoldersTableAdapter
        Get
            Return Me._foldersTableAdapter
        End Get
        Set(value As FoldersTableAdapter)
            ' If the Folders adapter is left unset, pending Folders rows stay pending after a
            ' successful UpdateAll, so dataSet.HasChanges can still be True. A second call then
            ' passes the HasChanges check again even though the other tables have nothing left to
            ' send.
            Me._foldersTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property InstructionsTableAdapter() As InstructionsTableAdapter
        Get
            Return Me._instructionsTableAdapter
        End Get
        Set(value As InstructionsTableAdapter)
            ' The property type limits this to InstructionsTableAdapter, so each table can be
            ' bound only to an adapter of its own typed class.
            Me._instructionsTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property PM_GroupsTableAdapter() As PM_GroupsTableAdapter
        Get
            Return Me._pM_GroupsTableAdapter
        End Get
        Set(value As PM_GroupsTableAdapter)
            Me._pM_GroupsTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property RepairCodesTableAdapter() As RepairCodesTableAdapter
        Get
            Return Me._repairCodesTableAdapter
        End Get
        Set(value As RepairCodesTableAdapter)
            Me._repairCodesTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property TimeTrackerTableAdapter() As TimeTrackerTableAdapter
        Get
            Return Me._timeTrackerTableAdapter
        End Get
        Set(value As TimeTrackerTableAdapter)
            Me._timeTrackerTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property WOAssetsTableAdapter() As WOAssetsTableAdapter
        Get
            Return Me._wOAssetsTableAdapter
        End Get
        Set(value As WOAssetsTableAdapter)
            Me._wOAssetsTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property WOAuditsTableAdapter() As WOAuditsTableAdapter
        Get
            Return Me._wOAuditsTableAdapter
        End Get
        Set(value As WOAuditsTableAdapter)
            Me._wOAuditsTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property WOInstructionsTableAdapter() As WOInstructionsTableAdapter
        Get
            Return Me._wOInstructionsTableAdapter
        End Get
        Set(value As WOInstructionsTableAdapter)
            Me._wOInstructionsTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property WOLaborTableAdapter() As WOLaborTableAdapter
        Get
            Return Me._wOLaborTableAdapter
        End Get
        Set(value As WOLaborTableAdapter)
            Me._wOLaborTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property WOPartsTableAdapter() As WOPartsTableAdapter
        Get
            Return Me._wOPartsTableAdapter
        End Get
        Set(value As WOPartsTableAdapter)
            Me._wOPartsTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property WOProceduresTableAdapter() As WOProceduresTableAdapter
        Get
            Return Me._wOProceduresTableAdapter
        End Get
        Set(value As WOProceduresTableAdapter)
            Me._wOProceduresTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property WOQuickTableAdapter() As WOQuickTableAdapter
        Get
            Return Me._wOQuickTableAdapter
        End Get
        Set(value As WOQuickTableAdapter)
            Me._wOQuickTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property WorkOrdersTableAdapter() As WorkOrdersTableAdapter
        Get
            Return Me._workOrdersTableAdapter
        End Get
        Set(value As WorkOrdersTableAdapter)
            Me._workOrdersTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property WOSettingsTableAdapter() As WOSettingsTableAdapter
        Get
            Return Me._wOSettingsTableAdapter
        End Get
        Set(value As WOSettingsTableAdapter)
            Me._wOSettingsTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", "System.Drawing.Design.UITypeEditor")> _
    Public Property WOVendorsTableAdapter() As WOVendorsTableAdapter
        Get
            Return Me._wOVendorsTableAdapter
        End Get
        Set(value As WOVendorsTableAdapter)
            Me._wOVendorsTableAdapter = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Property BackupDataSetBeforeUpdate() As Boolean
        Get
            Return Me._backupDataSetBeforeUpdate
        End Get
        Set(value As Boolean)
            Me._backupDataSetBeforeUpdate = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.Browsable(False)> _
    Public Property Connection() As System.Data.IDbConnection
        Get
            ' An explicitly set connection wins. Otherwise the first adapter, in field order, with
            ' a non-null connection supplies it, so the attachments adapter's connection is used
            ' whenever that adapter is set.
            If (Not (Me._connection) Is Nothing) Then
                ' The explicit connection is returned whatever its state. UpdateAll closes it if
                ' it is Broken and opens it if it is Closed, so a caller may set a closed
                ' connection here.
                Return Me._connection
            End If
            If ((Not (Me._attachmentsTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._attachmentsTableAdapter.Connection) Is Nothing)) Then
                ' When this branch wins, the attachments adapter's connection string becomes the
                ' one that MatchTableAdapterConnection compares every other adapter's string
                ' against.
                Return Me._attachmentsTableAdapter.Connection
            End If
            If ((Not (Me._auditGroupsTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._auditGroupsTableAdapter.Connection) Is Nothing)) Then
                ' This is reached only when the attachments adapter is Nothing or has no
                ' connection, and each later test follows the same rule. For example, with only
                ' the Folders and WOParts adapters set, Folders supplies the connection because
                ' its field comes first.
                Return Me._auditGroupsTableAdapter.Connection
            End If
            If ((Not (Me._auditItemsTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._auditItemsTableAdapter.Connection) Is Nothing)) Then
                Return Me._auditItemsTableAdapter.Connection
            End If
            If ((Not (Me._foldersTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._foldersTableAdapter.Connection) Is Nothing)) Then
                Return Me._foldersTableAdapter.Connection
            End If
            If ((Not (Me._instructionsTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._instructionsTableAdapter.Connection) Is Nothing)) Then
                Return Me._instructionsTableAdapter.Connection
            End If
            If ((Not (Me._pM_GroupsTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._pM_GroupsTableAdapter.Connection) Is Nothing)) Then
                Return Me._pM_GroupsTableAdapter.Connection
            End If
            If ((Not (Me._repairCodesTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._repairCodesTableAdapter.Connection) Is Nothing)) Then
                Return Me._repairCodesTableAdapter.Connection
            End If
            If ((Not (Me._timeTrackerTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._timeTrackerTableAdapter.Connection) Is Nothing)) Then
                Return Me._timeTrackerTableAdapter.Connection
            End If
            If ((Not (Me._wOAssetsTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._wOAssetsTableAdapter.Connection) Is Nothing)) Then
                Return Me._wOAssetsTableAdapter.Connection
            End If
            If ((Not (Me._wOAuditsTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._wOAuditsTableAdapter.Connection) Is Nothing)) Then
                Return Me._wOAuditsTableAdapter.Connection
            End If
            If ((Not (Me._wOInstructionsTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._wOInstructionsTableAdapter.Connection) Is Nothing)) Then
                Return Me._wOInstructionsTableAdapter.Connection
            End If
            If ((Not (Me._wOLaborTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._wOLaborTableAdapter.Connection) Is Nothing)) Then
                Return Me._wOLaborTableAdapter.Connection
            End If
            If ((Not (Me._wOPartsTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._wOPartsTableAdapter.Connection) Is Nothing)) Then
                Return Me._wOPartsTableAdapter.Connection
            End If
            If ((Not (Me._wOProceduresTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._wOProceduresTableAdapter.Connection) Is Nothing)) Then
                Return Me._wOProceduresTableAdapter.Connection
            End If
            If ((Not (Me._wOQuickTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._wOQuickTableAdapter.Connection) Is Nothing)) Then
                Return Me._wOQuickTableAdapter.Connection
            End If
            If ((Not (Me._workOrdersTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._workOrdersTableAdapter.Connection) Is Nothing)) Then
                Return Me._workOrdersTableAdapter.Connection
            End If
            If ((Not (Me._wOSettingsTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._wOSettingsTableAdapter.Connection) Is Nothing)) Then
                Return Me._wOSettingsTableAdapter.Connection
            End If
            If ((Not (Me._wOVendorsTableAdapter) Is Nothing) _
                        AndAlso (Not (Me._wOVendorsTableAdapter.Connection) Is Nothing)) Then
                ' This is reached only when there is no explicit connection and none of the
                ' seventeen adapters declared before WOVendors supplies one.
                Return Me._wOVendorsTableAdapter.Connection
            End If
            ' Nothing here makes UpdateAll throw ApplicationException.
            Return Nothing
        End Get
        Set(value As System.Data.IDbConnection)
            ' Setting Nothing clears the override. The getter then falls back to the adapters
            ' again, and MatchTableAdapterConnection resumes comparing connection strings.
            Me._connection = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property TableAdapterInstanceCount() As Integer
        Get
            ' Counts only the adapter properties that are set, from 0 up to 18.
            Dim count As Integer = 0
            If (Not (Me._attachmentsTableAdapter) Is Nothing) Then
                ' Each set adapter adds exactly one, whether or not it has a connection and
                ' whether or not its table has pending rows.
                count = (count + 1)
            End If
            If (Not (Me._auditGroupsTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._auditItemsTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._foldersTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._instructionsTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._pM_GroupsTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._repairCodesTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._timeTrackerTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._wOAssetsTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._wOAuditsTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._wOInstructionsTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._wOLaborTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._wOPartsTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._wOProceduresTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._wOQuickTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._workOrdersTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._wOSettingsTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            If (Not (Me._wOVendorsTableAdapter) Is Nothing) Then
                count = (count + 1)
            End If
            ' For example, with only the WorkOrders and WOParts adapters set the result is 2, and
            ' with every adapter set it is 18.
            Return count
        End Get
    End Property

#Region " TableAdapter Manager's Update Method "

    '''<summary>
    '''Update rows in top-down order.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function UpdateUpdatedRows(ByVal dataSet As SyraTia, ByVal allChangedRows As List(Of System.Data.DataRow), ByVal allAddedRows As List(Of System.Data.DataRow)) As Integer
        ' result sums the counts returned by each adapter's Update in this pass. A skipped table,
        ' or one with no modified rows, adds nothing.
        Dim result As Integer = 0
        ' Tables are visited in a fixed order, the same one used by the insert pass and the
        ' reverse of the delete pass. A table whose adapter is Nothing is skipped, and its
        ' modified rows keep their state.
        If (Not (Me._attachmentsTableAdapter) Is Nothing) Then
            ' Only rows in the Modified state are picked up. Added and Deleted rows are handled by
            ' the other two passes.
            Dim updatedRows() As System.Data.DataRow = dataSet.Attachments.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            ' The filter matters only in InsertUpdateDelete order, when rows inserted earlier in
            ' this save may now read as modified.
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            ' Update is called only with a non-empty array. The filter returns an empty array when
            ' every modified row of the table was inserted earlier in this save, and the table is
            ' then skipped.
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                ' AcceptChangesDuringUpdate is off for the whole save, so these rows still read as
                ' Modified after this call. UpdateAll has to accept them itself after the commit.
                result += Me._attachmentsTableAdapter.Update(updatedRows)
                ' The rows are recorded only after Update returns. If Update throws, nothing from
                ' this table is recorded, but the exception ends the save anyway, and on that path
                ' no row in allChangedRows is accepted.
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        ' WorkOrders is the second table in this pass. Its modified rows are sent after those of
        ' Attachments and before those of every other table.
        If (Not (Me._workOrdersTableAdapter) Is Nothing) Then
            ' Select with no filter and no sort returns every row of the table in the requested
            ' state. Only ModifiedCurrent is requested, so Unchanged rows never reach the adapter.
            Dim updatedRows() As System.Data.DataRow = dataSet.WorkOrders.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._workOrdersTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        If (Not (Me._wOQuickTableAdapter) Is Nothing) Then
            ' Each block repeats the same four steps for its table: select the modified rows, drop
            ' those inserted in this save, send the rest, and record them. A new table needs one
            ' such block, at the same position as its block in the insert pass and at the mirrored
            ' position in the delete pass.
            Dim updatedRows() As System.Data.DataRow = dataSet.WOQuick.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._wOQuickTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        If (Not (Me._wOProceduresTableAdapter) Is Nothing) Then
            Dim updatedRows() As System.Data.DataRow = dataSet.WOProcedures.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._wOProceduresTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        If (Not (Me._wOPartsTableAdapter) Is Nothing) Then
            Dim updatedRows() As System.Data.DataRow = dataSet.WOParts.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._wOPartsTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        If (Not (Me._wOLaborTableAdapter) Is Nothing) Then
            Dim updatedRows() As System.Data.DataRow = dataSet.WOLabor.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._wOLaborTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        If (Not (Me._wOInstructionsTableAdapter) Is Nothing) Then
            Dim updatedRows() As System.Data.DataRow = dataSet.WOInstructions.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._wOInstructionsTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        If (Not (Me._wOAuditsTableAdapter) Is Nothing) Then
            Dim updatedRows() As System.Data.DataRow = dataSet.WOAudits.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._wOAuditsTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        If (Not (Me._wOAssetsTableAdapter) Is Nothing) Then
            Dim updatedRows() As System.Data.DataRow = dataSet.WOAssets.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._wOAssetsTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        If (Not (Me._timeTrackerTableAdapter) Is Nothing) Then
            Dim updatedRows() As System.Data.DataRow = dataSet.TimeTracker.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._timeTrackerTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        If (Not (Me._repairCodesTableAdapter) Is Nothing) Then
            Dim updatedRows() As System.Data.DataRow = dataSet.RepairCodes.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._repairCodesTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        If (Not (Me._pM_GroupsTableAdapter) Is Nothing) Then
            Dim updatedRows() As System.Data.DataRow = dataSet.PM_Groups.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._pM_GroupsTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        If (Not (Me._instructionsTableAdapter) Is Nothing) Then
            Dim updatedRows() As System.Data.DataRow = dataSet.Instructions.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._instructionsTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        If (Not (Me._foldersTableAdapter) Is Nothing) Then
            Dim updatedRows() As System.Data.DataRow = dataSet.Folders.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._foldersTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        If (Not (Me._auditItemsTableAdapter) Is Nothing) Then
            Dim updatedRows() As System.Data.DataRow = dataSet.AuditItems.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._auditItemsTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        If (Not (Me._auditGroupsTableAdapter) Is Nothing) Then
            Dim updatedRows() As System.Data.DataRow = dataSet.AuditGroups.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._auditGroupsTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        If (Not (Me._wOSettingsTableAdapter) Is Nothing) Then
            Dim updatedRows() As System.Data.DataRow = dataSet.WOSettings.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._wOSettingsTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        ' WOVendors is last here, which matches its last place in the insert pass and its first
        ' place in the delete pass.
        If (Not (Me._wOVendorsTableAdapter) Is Nothing) Then
            Dim updatedRows() As System.Data.DataRow = dataSet.WOVendors.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
            updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
            If (Not (updatedRows) Is Nothing) AndAlso (0 < updatedRows.Length) Then
                result += Me._wOVendorsTableAdapter.Update(updatedRows)
                allChangedRows.AddRange(updatedRows)
            End If
        End If
        ' The returned total is added to UpdateAll's result. A zero is expected whenever no
        ' managed table had modified rows.
        Return result
    End Function

    '''<summary>
    '''Insert rows in top-down order.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function UpdateInsertedRows(ByVal dataSet As SyraTia, ByVal allAddedRows As List(Of System.Data.DataRow)) As Integer
        ' As in the update pass, the total is the count of affected rows reported by the adapters,
        ' not the length of the selected arrays.
        Dim result As Integer = 0
        ' The insert order matches the update pass. Rows that depend on another table's key need
        ' that table to appear earlier in this list.
        If (Not (Me._attachmentsTableAdapter) Is Nothing) Then
            ' Only rows in the Added state are picked up. A row that was added and then deleted
            ' before the save is detached by Delete and is no longer in the table, so it is
            ' neither inserted nor deleted.
            Dim addedRows() As System.Data.DataRow = dataSet.Attachments.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._attachmentsTableAdapter.Update(addedRows)
                ' The inserted rows are recorded so the update pass can leave them out and a
                ' failed save can reset them to Added.
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._workOrdersTableAdapter) Is Nothing) Then
            ' Because rows are selected table by table, the save sends every new row of one table
            ' before any new row of the next table.
            Dim addedRows() As System.Data.DataRow = dataSet.WorkOrders.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._workOrdersTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._wOQuickTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.WOQuick.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._wOQuickTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._wOProceduresTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.WOProcedures.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._wOProceduresTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._wOPartsTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.WOParts.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._wOPartsTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._wOLaborTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.WOLabor.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._wOLaborTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._wOInstructionsTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.WOInstructions.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._wOInstructionsTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._wOAuditsTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.WOAudits.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._wOAuditsTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._wOAssetsTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.WOAssets.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._wOAssetsTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._timeTrackerTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.TimeTracker.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._timeTrackerTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._repairCodesTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.RepairCodes.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._repairCodesTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._pM_GroupsTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.PM_Groups.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._pM_GroupsTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._instructionsTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.Instructions.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._instructionsTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._foldersTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.Folders.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._foldersTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._auditItemsTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.AuditItems.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._auditItemsTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._auditGroupsTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.AuditGroups.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._auditGroupsTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._wOSettingsTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.WOSettings.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._wOSettingsTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        If (Not (Me._wOVendorsTableAdapter) Is Nothing) Then
            Dim addedRows() As System.Data.DataRow = dataSet.WOVendors.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
            If (Not (addedRows) Is Nothing) AndAlso (0 < addedRows.Length) Then
                result += Me._wOVendorsTableAdapter.Update(addedRows)
                allAddedRows.AddRange(addedRows)
            End If
        End If
        ' The allAddedRows list filled here is read later by the update pass when that pass runs
        ' second, by the acceptance loop after commit, and by the reset loop after a failure.
        Return result
    End Function

    '''<summary>
    '''Delete rows in bottom-up order.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function UpdateDeletedRows(ByVal dataSet As SyraTia, ByVal allChangedRows As List(Of System.Data.DataRow)) As Integer
        ' The total is the count of deleted rows reported by the adapters, and it is added to
        ' UpdateAll's result after the inserts and updates.
        Dim result As Integer = 0
        ' This pass walks the tables in the exact reverse of the insert and update passes. When a
        ' table is added or moved, all three lists must be kept mirror images of each other, or a
        ' delete can reach the database before the rows that depend on it.
        If (Not (Me._wOVendorsTableAdapter) Is Nothing) Then
            ' A row deleted after it was loaded stays in its table in the Deleted state until it
            ' is accepted, which is why Select can still return it here.
            Dim deletedRows() As System.Data.DataRow = dataSet.WOVendors.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                ' With AcceptChangesDuringUpdate off, these rows stay Deleted after the call. A
                ' rollback therefore leaves them pending, and a retry sends the same DELETEs
                ' again.
                result += Me._wOVendorsTableAdapter.Update(deletedRows)
                ' Deleted rows are recorded with the updated ones so they are accepted, and so
                ' removed from their table, only after commit.
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        If (Not (Me._wOSettingsTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.WOSettings.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._wOSettingsTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        If (Not (Me._auditGroupsTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.AuditGroups.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._auditGroupsTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        If (Not (Me._auditItemsTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.AuditItems.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._auditItemsTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        If (Not (Me._foldersTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.Folders.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._foldersTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        If (Not (Me._instructionsTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.Instructions.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._instructionsTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        If (Not (Me._pM_GroupsTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.PM_Groups.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._pM_GroupsTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        If (Not (Me._repairCodesTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.RepairCodes.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._repairCodesTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        If (Not (Me._timeTrackerTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.TimeTracker.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._timeTrackerTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        If (Not (Me._wOAssetsTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.WOAssets.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._wOAssetsTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        If (Not (Me._wOAuditsTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.WOAudits.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._wOAuditsTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        If (Not (Me._wOInstructionsTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.WOInstructions.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._wOInstructionsTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        If (Not (Me._wOLaborTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.WOLabor.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._wOLaborTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        If (Not (Me._wOPartsTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.WOParts.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._wOPartsTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        If (Not (Me._wOProceduresTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.WOProcedures.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._wOProceduresTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        If (Not (Me._wOQuickTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.WOQuick.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._wOQuickTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        ' WorkOrders is deleted seventeenth, after every table except Attachments. This mirrors
        ' its second place in the insert pass.
        If (Not (Me._workOrdersTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.WorkOrders.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._workOrdersTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        ' Attachments comes last here, as it comes first in the insert and update passes.
        If (Not (Me._attachmentsTableAdapter) Is Nothing) Then
            Dim deletedRows() As System.Data.DataRow = dataSet.Attachments.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
            If (Not (deletedRows) Is Nothing) AndAlso (0 < deletedRows.Length) Then
                result += Me._attachmentsTableAdapter.Update(deletedRows)
                allChangedRows.AddRange(deletedRows)
            End If
        End If
        ' The delete pass contributes the last part of the total that UpdateAll returns after
        ' commit.
        Return result
    End Function

    '''<summary>
    '''Remove inserted rows that become updated rows after calling TableAdapter.Update(inserted rows) first
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function GetRealUpdatedRows(ByVal updatedRows() As System.Data.DataRow, ByVal allAddedRows As List(Of System.Data.DataRow)) As System.Data.DataRow()
        ' A null or empty input is returned as it is. The Length check in the callers then skips
        ' the adapter.
        If ((updatedRows Is Nothing) _
                    OrElse (updatedRows.Length < 1)) Then
            Return updatedRows
        End If
        ' In UpdateInsertDelete order the update pass runs before any insert, so allAddedRows is
        ' still empty here and the rows come back unfiltered.
        If ((allAddedRows Is Nothing) _
                    OrElse (allAddedRows.Count < 1)) Then
            Return updatedRows
        End If
        ' A new list is built rather than editing the input array, and the caller replaces its own
        ' array with the result.
        Dim realUpdatedRows As List(Of System.Data.DataRow) = New List(Of System.Data.DataRow)()
        Dim i As Integer = 0
        Do While (i < updatedRows.Length)
            Dim row As System.Data.DataRow = updatedRows(i)
            ' An inserted row can show up as ModifiedCurrent once its adapter has run, because
            ' AcceptChangesDuringUpdate is off for the whole save. Skipping every row already in
            ' allAddedRows keeps such a row from being sent a second time as an UPDATE. For
            ' example, with 3 modified rows in a table of which 1 was inserted earlier in this
            ' save, only 2 go to the adapter.
            If (allAddedRows.Contains(row) = False) Then
                ' Surviving rows keep the order in which Select returned them.
                realUpdatedRows.Add(row)
            End If
            i = (i + 1)
        Loop
        ' Filtering cost grows with updated rows times added rows, since every updated row is
        ' looked up in the added list.
        Return realUpdatedRows.ToArray()
    End Function

    '''<summary>
    '''Update all changes to the dataset.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Overridable Function UpdateAll(ByVal dataSet As SyraTia) As Integer
        ' A null DataSet is an argument error. A DataSet with no pending changes returns 0 before
        ' any connection is checked or opened.
        If (dataSet Is Nothing) Then
            ' The parameter name is passed so that the exception names the argument that was null.
            Throw New System.ArgumentNullException("dataSet")
        End If
        ' Because this check comes first, mismatched adapter connection strings are not reported
        ' when there is nothing to save.
        If (dataSet.HasChanges = False) Then
            ' Only a DataSet with no pending change in any table returns here. If the changes are
            ' all in a table whose adapter is Nothing, the test passes and the save runs. It then
            ' sends nothing and also returns 0, after opening the connection and committing an
            ' empty transaction.
            Return 0
        End If
        ' Every adapter that is set must share the manager's connection string. The first adapter
        ' found by Connection is compared with itself and always passes.
        If ((Not (Me._attachmentsTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._attachmentsTableAdapter.Connection) = False)) Then
            ' All eighteen checks throw the same message, so the exception does not say which
            ' adapter differs. The first mismatching adapter in field order ends the call before
            ' any connection is opened or any adapter is changed.
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._auditGroupsTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._auditGroupsTableAdapter.Connection) = False)) Then
            ' As with the other checks, nothing has been opened or reassigned yet, so throwing
            ' here leaves the adapters and the DataSet as they were.
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._auditItemsTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._auditItemsTableAdapter.Connection) = False)) Then
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._foldersTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._foldersTableAdapter.Connection) = False)) Then
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._instructionsTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._instructionsTableAdapter.Connection) = False)) Then
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._pM_GroupsTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._pM_GroupsTableAdapter.Connection) = False)) Then
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._repairCodesTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._repairCodesTableAdapter.Connection) = False)) Then
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._timeTrackerTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._timeTrackerTableAdapter.Connection) = False)) Then
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._wOAssetsTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._wOAssetsTableAdapter.Connection) = False)) Then
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._wOAuditsTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._wOAuditsTableAdapter.Connection) = False)) Then
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._wOInstructionsTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._wOInstructionsTableAdapter.Connection) = False)) Then
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._wOLaborTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._wOLaborTableAdapter.Connection) = False)) Then
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._wOPartsTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._wOPartsTableAdapter.Connection) = False)) Then
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._wOProceduresTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._wOProceduresTableAdapter.Connection) = False)) Then
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._wOQuickTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._wOQuickTableAdapter.Connection) = False)) Then
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._workOrdersTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._workOrdersTableAdapter.Connection) = False)) Then
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._wOSettingsTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._wOSettingsTableAdapter.Connection) = False)) Then
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        If ((Not (Me._wOVendorsTableAdapter) Is Nothing) _
                    AndAlso (Me.MatchTableAdapterConnection(Me._wOVendorsTableAdapter.Connection) = False)) Then
            ' This is the last check. When it passes, each set adapter either matches the
            ' manager's connection string or has no connection, or else an explicit Connection was
            ' set.
            Throw New System.ArgumentException("All TableAdapters managed by a TableAdapterManager must use the same connection string.")
        End If
        ' This is the explicit Connection if one was set. Otherwise it is the connection of the
        ' first adapter, in field order, that has one.
        Dim workConnection As System.Data.IDbConnection = Me.Connection
        ' Nothing here means no explicit connection and no adapter with a connection, so there is
        ' nothing to run the save on.
        If (workConnection Is Nothing) Then
            ' This is thrown only when no explicit connection is set and every adapter is Nothing
            ' or has no connection. In that case all the connection-string checks above passed
            ' trivially.
            Throw New System.ApplicationException("TableAdapterManager contains no connection information. Set each TableAdapterManager TableAdapter property to a valid TableAdapter instance.")
        End If
        ' workConnOpened starts False, so a connection that was already open when the call began
        ' is not closed by the Finally block.
        Dim workConnOpened As Boolean = False
        ' A Broken connection is closed first so that the next step reopens it. Without this, the
        ' Closed test below would fail and the transaction would be started on a broken
        ' connection.
        If ((workConnection.State And System.Data.ConnectionState.Broken) _
                    = System.Data.ConnectionState.Broken) Then
            ' A Broken connection is closed even if the caller opened it. It then reads as Closed,
            ' so the next step reopens it and sets workConnOpened, and this call closes it again
            ' at the end.
            workConnection.Close()
        End If
        ' The connection is opened here only if it is closed, and workConnOpened records that. The
        ' Finally block then closes only a connection this method opened. A connection the caller
        ' left open stays open after the save.
        If (workConnection.State = System.Data.ConnectionState.Closed) Then
            ' Open runs before the Try, so a failure to open goes straight to the caller with no
            ' rollback and no change to any adapter.
            workConnection.Open()
            workConnOpened = True
        End If
        ' All adapters run on this one transaction, so the save commits or rolls back as a whole.
        ' A connection that cannot start a transaction stops the save before any row is sent.
        Dim workTransaction As System.Data.IDbTransaction = workConnection.BeginTransaction
        If (workTransaction Is Nothing) Then
            ' This check also runs before the Try. On this path the adapters still hold their own
            ' connections and AcceptChangesDuringUpdate settings.
            Throw New System.ApplicationException("The transaction cannot begin. The current data connection does not support transactions or the current state is not allowing the transaction to begin.")
        End If
        ' allChangedRows collects updated and deleted rows, and allAddedRows collects inserted
        ' rows. They are needed to accept the rows after commit and to reset inserted rows after a
        ' failure.
        Dim allChangedRows As List(Of System.Data.DataRow) = New List(Of System.Data.DataRow)()
        ' The update pass also uses allAddedRows to tell rows inserted in this save apart from
        ' rows that were already Modified.
        Dim allAddedRows As List(Of System.Data.DataRow) = New List(Of System.Data.DataRow)()
        ' This holds the inner DataAdapter objects, not the table adapters, because the
        ' AcceptChangesDuringUpdate flag being switched belongs to the DataAdapter.
        Dim adaptersWithAcceptChangesDuringUpdate As List(Of System.Data.Common.DataAdapter) = New List(Of System.Data.Common.DataAdapter)()
        ' The keys are the table adapter instances. A value may be Nothing when that adapter had
        ' no connection, and the Finally block then puts Nothing back.
        Dim revertConnections As Dictionary(Of Object, System.Data.IDbConnection) = New Dictionary(Of Object, System.Data.IDbConnection)()
        ' The result is the total of rows affected reported by each adapter's Update, for example
        ' 3 inserts, 2 updates and 1 delete give 6. It is returned only if the commit succeeds.
        Dim result As Integer = 0
        ' backupDataSet stays Nothing unless BackupDataSetBeforeUpdate is True. The failure path
        ' reads it only when that same flag is True.
        Dim backupDataSet As System.Data.DataSet = Nothing
        If Me.BackupDataSetBeforeUpdate Then
            ' A plain untyped DataSet is enough for the backup. Merge adds the missing tables and
            ' schema to it, and the restore merges them back into the typed dataSet.
            backupDataSet = New System.Data.DataSet()
            ' Merge copies every table, row and row state into a separate DataSet. The cost grows
            ' with the size of the whole DataSet, not just with the pending changes.
            backupDataSet.Merge(dataSet)
        End If
        ' From here on, any exception goes through the Catch, which rolls back, restores rows and
        ' rethrows. It then goes through the Finally, which closes the connection if this call
        ' opened it and gives each adapter its own connection back.
        Try
            '---- Prepare for update -----------
            '
            If (Not (Me._attachmentsTableAdapter) Is Nothing) Then
                ' The adapter's own connection is stored under the adapter instance, so the
                ' Finally block can give each adapter back the connection it had before the save.
                revertConnections.Add(Me._attachmentsTableAdapter, Me._attachmentsTableAdapter.Connection)
                ' The shared connection and transaction are cast to the OLE DB types the adapters
                ' use. Any other IDbConnection set on Connection makes this cast throw inside the
                ' Try, which rolls the transaction back and rethrows.
                Me._attachmentsTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._attachmentsTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                ' Rows must keep their Added, Modified or Deleted state until the transaction
                ' commits. If a later table fails and everything rolls back, the DataSet still
                ' shows the pending changes and the save can be retried. Only adapters that had
                ' the flag on are recorded, so the Finally block turns it back on for exactly
                ' those.
                If Me._attachmentsTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._attachmentsTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    ' Recording the DataAdapter lets the Finally block switch the flag back on
                    ' even when a later pass throws.
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._attachmentsTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._auditGroupsTableAdapter) Is Nothing) Then
                ' Like the attachments block, each prepare block records the old connection, moves
                ' the adapter onto the shared connection and transaction, and turns off
                ' AcceptChangesDuringUpdate if it was on. These blocks follow field order, not
                ' pass order.
                revertConnections.Add(Me._auditGroupsTableAdapter, Me._auditGroupsTableAdapter.Connection)
                ' An adapter whose connection string differed was rejected earlier, unless an
                ' explicit Connection was set. In that case this line moves it onto that
                ' connection regardless of its own string.
                Me._auditGroupsTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._auditGroupsTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._auditGroupsTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._auditGroupsTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._auditGroupsTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._auditItemsTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._auditItemsTableAdapter, Me._auditItemsTableAdapter.Connection)
                Me._auditItemsTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._auditItemsTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._auditItemsTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._auditItemsTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._auditItemsTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._foldersTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._foldersTableAdapter, Me._foldersTableAdapter.Connection)
                Me._foldersTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._foldersTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._foldersTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._foldersTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._foldersTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._instructionsTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._instructionsTableAdapter, Me._instructionsTableAdapter.Connection)
                Me._instructionsTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._instructionsTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._instructionsTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._instructionsTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._instructionsTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._pM_GroupsTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._pM_GroupsTableAdapter, Me._pM_GroupsTableAdapter.Connection)
                Me._pM_GroupsTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._pM_GroupsTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._pM_GroupsTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._pM_GroupsTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._pM_GroupsTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._repairCodesTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._repairCodesTableAdapter, Me._repairCodesTableAdapter.Connection)
                Me._repairCodesTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._repairCodesTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._repairCodesTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._repairCodesTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._repairCodesTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._timeTrackerTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._timeTrackerTableAdapter, Me._timeTrackerTableAdapter.Connection)
                Me._timeTrackerTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._timeTrackerTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._timeTrackerTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._timeTrackerTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._timeTrackerTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._wOAssetsTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._wOAssetsTableAdapter, Me._wOAssetsTableAdapter.Connection)
                Me._wOAssetsTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._wOAssetsTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._wOAssetsTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._wOAssetsTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._wOAssetsTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._wOAuditsTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._wOAuditsTableAdapter, Me._wOAuditsTableAdapter.Connection)
                Me._wOAuditsTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._wOAuditsTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._wOAuditsTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._wOAuditsTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._wOAuditsTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._wOInstructionsTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._wOInstructionsTableAdapter, Me._wOInstructionsTableAdapter.Connection)
                Me._wOInstructionsTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._wOInstructionsTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._wOInstructionsTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._wOInstructionsTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._wOInstructionsTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._wOLaborTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._wOLaborTableAdapter, Me._wOLaborTableAdapter.Connection)
                Me._wOLaborTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._wOLaborTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._wOLaborTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._wOLaborTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._wOLaborTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._wOPartsTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._wOPartsTableAdapter, Me._wOPartsTableAdapter.Connection)
                Me._wOPartsTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._wOPartsTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._wOPartsTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._wOPartsTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._wOPartsTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._wOProceduresTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._wOProceduresTableAdapter, Me._wOProceduresTableAdapter.Connection)
                Me._wOProceduresTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._wOProceduresTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._wOProceduresTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._wOProceduresTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._wOProceduresTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._wOQuickTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._wOQuickTableAdapter, Me._wOQuickTableAdapter.Connection)
                Me._wOQuickTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._wOQuickTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._wOQuickTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._wOQuickTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._wOQuickTableAdapter.Adapter)
                End If
            End If
            ' WorkOrders is prepared sixteenth here although it is sent second in the insert and
            ' update passes. Preparation finishes for every set adapter before the first pass
            ' runs, so these blocks need not follow the pass order.
            If (Not (Me._workOrdersTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._workOrdersTableAdapter, Me._workOrdersTableAdapter.Connection)
                Me._workOrdersTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._workOrdersTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._workOrdersTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._workOrdersTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._workOrdersTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._wOSettingsTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._wOSettingsTableAdapter, Me._wOSettingsTableAdapter.Connection)
                Me._wOSettingsTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._wOSettingsTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._wOSettingsTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._wOSettingsTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._wOSettingsTableAdapter.Adapter)
                End If
            End If
            If (Not (Me._wOVendorsTableAdapter) Is Nothing) Then
                revertConnections.Add(Me._wOVendorsTableAdapter, Me._wOVendorsTableAdapter.Connection)
                Me._wOVendorsTableAdapter.Connection = CType(workConnection, Stubs.OleDb.OleDbConnection)
                Me._wOVendorsTableAdapter.Transaction = CType(workTransaction, Stubs.OleDb.OleDbTransaction)
                If Me._wOVendorsTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                    Me._wOVendorsTableAdapter.Adapter.AcceptChangesDuringUpdate = False
                    adaptersWithAcceptChangesDuringUpdate.Add(Me._wOVendorsTableAdapter.Adapter)
                End If
            End If
            '
            '---- Perform updates -----------
            '
            If (Me.UpdateOrder = UpdateOrderOption.UpdateInsertDelete) Then
                ' In UpdateInsertDelete order, updates run before inserts. An update whose new
                ' values point at a row inserted in the same save would then reach the database
                ' before that row exists.
                result = (result + Me.UpdateUpdatedRows(dataSet, allChangedRows, allAddedRows))
                ' In this order the insert pass still records its rows in allAddedRows. The update
                ' pass before it saw an empty list and filtered nothing.
                result = (result + Me.UpdateInsertedRows(dataSet, allAddedRows))
            Else
                ' In the default order, inserts run first, and the update pass that follows
                ' filters out the rows it just inserted.
                result = (result + Me.UpdateInsertedRows(dataSet, allAddedRows))
                ' Worked case: a table with 2 new rows and 3 edited rows. The insert pass sends 2
                ' INSERTs, then the update pass skips any of those 2 that now read as modified and
                ' sends the 3 edits. The counts the adapter reports for both calls are added to
                ' result.
                result = (result + Me.UpdateUpdatedRows(dataSet, allChangedRows, allAddedRows))
            End If
            ' Deletes always run as the last pass, whichever order the insert and update passes
            ' took.
            result = (result + Me.UpdateDeletedRows(dataSet, allChangedRows))
            '
            '---- Commit updates -----------
            '
            workTransaction.Commit()
            ' The rows are accepted only after Commit succeeds, so a failure anywhere before this
            ' point leaves every row with its pending state. Added rows are accepted first, then
            ' updated and deleted rows. Accepting a Deleted row removes it from its table.
            If (0 < allAddedRows.Count) Then
                ' The rows are copied into an array first, so the loop walks a fixed snapshot of
                ' the list.
                Dim rows((allAddedRows.Count) - 1) As System.Data.DataRow
                allAddedRows.CopyTo(rows)
                Dim i As Integer = 0
                Do While (i < rows.Length)
                    Dim row As System.Data.DataRow = rows(i)
                    ' Accepting an Added row makes it Unchanged, and its current values, including
                    ' any the adapter wrote back, become its original values.
                    row.AcceptChanges()
                    i = (i + 1)
                Loop
            End If
            If (0 < allChangedRows.Count) Then
                Dim rows((allChangedRows.Count) - 1) As System.Data.DataRow
                ' allChangedRows holds the updated rows first and then the deleted rows, in pass
                ' order, and they are accepted in that same order.
                allChangedRows.CopyTo(rows)
                Dim i As Integer = 0
                Do While (i < rows.Length)
                    Dim row As System.Data.DataRow = rows(i)
                    ' For a Modified row this makes it Unchanged. For a Deleted row it removes the
                    ' row from its table, so that row is detached once the loop reaches it.
                    row.AcceptChanges()
                    i = (i + 1)
                Loop
            End If
        Catch ex As System.Exception
            ' The rollback undoes every insert, update and delete already sent in this save,
            ' across all tables, because they all share this one transaction.
            workTransaction.Rollback()
            '---- Restore the dataset -----------
            If Me.BackupDataSetBeforeUpdate Then
                ' The backup exists only when BackupDataSetBeforeUpdate was True at the start. The
                ' flag is read again here, so it must not be switched on while a save is running.
                System.Diagnostics.Debug.Assert((Not (backupDataSet) Is Nothing))
                ' Clearing and re-merging the backup returns every table to its exact state before
                ' the save, including row states and values the adapters wrote back. This discards
                ' any changes made after the backup was taken.
                dataSet.Clear()
                ' The dataSet object keeps its identity. Only its contents are replaced by the
                ' rows and row states copied from the backup.
                dataSet.Merge(backupDataSet)
            Else
                ' Without a backup, only inserted rows are touched. Updated and deleted rows were
                ' never accepted, so they keep their Modified and Deleted states for a retry.
                If (0 < allAddedRows.Count) Then
                    Dim rows((allAddedRows.Count) - 1) As System.Data.DataRow
                    allAddedRows.CopyTo(rows)
                    Dim i As Integer = 0
                    Do While (i < rows.Length)
                        Dim row As System.Data.DataRow = rows(i)
                        ' AcceptChanges has to come first, because SetAdded works only on an
                        ' Unchanged row and throws on a row still marked Added or Modified.
                        row.AcceptChanges()
                        ' After a failed save without a backup, each inserted row is accepted and
                        ' then marked Added again. Whatever state the insert pass left it in,
                        ' Modified included, collapses back to Added. A retry therefore sends it
                        ' as an INSERT again and not as an UPDATE of a row the rollback undid. Any
                        ' values written into the row during the failed insert stay in it.
                        row.SetAdded()
                        i = (i + 1)
                    Loop
                End If
            End If
            ' The exception is rethrown after the DataSet has been restored. The Finally block
            ' still closes the connection and resets the adapters before the caller sees it.
            Throw ex
        Finally
            ' The connection is closed only if this call opened it. A connection opened by the
            ' caller is left as it was.
            If workConnOpened Then
                workConnection.Close()
            End If
            If (Not (Me._attachmentsTableAdapter) Is Nothing) Then
                ' Each adapter gets back the connection it had before the save, and its
                ' Transaction is cleared so that later calls on the adapter do not run inside the
                ' finished transaction.
                Me._attachmentsTableAdapter.Connection = CType(revertConnections(Me._attachmentsTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._attachmentsTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._auditGroupsTableAdapter) Is Nothing) Then
                ' Each block below puts back the connection stored in revertConnections under that
                ' adapter's own instance, whether the save committed or failed.
                Me._auditGroupsTableAdapter.Connection = CType(revertConnections(Me._auditGroupsTableAdapter), Stubs.OleDb.OleDbConnection)
                ' The Transaction is set to Nothing here. Unlike the connection, no earlier value
                ' is kept for it and put back.
                Me._auditGroupsTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._auditItemsTableAdapter) Is Nothing) Then
                Me._auditItemsTableAdapter.Connection = CType(revertConnections(Me._auditItemsTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._auditItemsTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._foldersTableAdapter) Is Nothing) Then
                Me._foldersTableAdapter.Connection = CType(revertConnections(Me._foldersTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._foldersTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._instructionsTableAdapter) Is Nothing) Then
                Me._instructionsTableAdapter.Connection = CType(revertConnections(Me._instructionsTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._instructionsTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._pM_GroupsTableAdapter) Is Nothing) Then
                Me._pM_GroupsTableAdapter.Connection = CType(revertConnections(Me._pM_GroupsTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._pM_GroupsTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._repairCodesTableAdapter) Is Nothing) Then
                Me._repairCodesTableAdapter.Connection = CType(revertConnections(Me._repairCodesTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._repairCodesTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._timeTrackerTableAdapter) Is Nothing) Then
                Me._timeTrackerTableAdapter.Connection = CType(revertConnections(Me._timeTrackerTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._timeTrackerTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._wOAssetsTableAdapter) Is Nothing) Then
                Me._wOAssetsTableAdapter.Connection = CType(revertConnections(Me._wOAssetsTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._wOAssetsTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._wOAuditsTableAdapter) Is Nothing) Then
                Me._wOAuditsTableAdapter.Connection = CType(revertConnections(Me._wOAuditsTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._wOAuditsTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._wOInstructionsTableAdapter) Is Nothing) Then
                Me._wOInstructionsTableAdapter.Connection = CType(revertConnections(Me._wOInstructionsTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._wOInstructionsTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._wOLaborTableAdapter) Is Nothing) Then
                Me._wOLaborTableAdapter.Connection = CType(revertConnections(Me._wOLaborTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._wOLaborTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._wOPartsTableAdapter) Is Nothing) Then
                Me._wOPartsTableAdapter.Connection = CType(revertConnections(Me._wOPartsTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._wOPartsTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._wOProceduresTableAdapter) Is Nothing) Then
                Me._wOProceduresTableAdapter.Connection = CType(revertConnections(Me._wOProceduresTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._wOProceduresTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._wOQuickTableAdapter) Is Nothing) Then
                Me._wOQuickTableAdapter.Connection = CType(revertConnections(Me._wOQuickTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._wOQuickTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._workOrdersTableAdapter) Is Nothing) Then
                Me._workOrdersTableAdapter.Connection = CType(revertConnections(Me._workOrdersTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._workOrdersTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._wOSettingsTableAdapter) Is Nothing) Then
                Me._wOSettingsTableAdapter.Connection = CType(revertConnections(Me._wOSettingsTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._wOSettingsTableAdapter.Transaction = Nothing
            End If
            If (Not (Me._wOVendorsTableAdapter) Is Nothing) Then
                Me._wOVendorsTableAdapter.Connection = CType(revertConnections(Me._wOVendorsTableAdapter), Stubs.OleDb.OleDbConnection)
                Me._wOVendorsTableAdapter.Transaction = Nothing
            End If
            '
            '---- Revert changes made during update so rows stay 'Modified' ---------
            '
            If (0 < adaptersWithAcceptChangesDuringUpdate.Count) Then
                ' This list holds only adapters whose flag was True before the save, so an adapter
                ' the caller had already set to False keeps False afterwards.
                Dim adapters((adaptersWithAcceptChangesDuringUpdate.Count) - 1) As System.Data.Common.DataAdapter
                ' The list is copied to an array before the loop, as in the acceptance loops.
                adaptersWithAcceptChangesDuringUpdate.CopyTo(adapters)
                Dim i As Integer = 0
                Do While (i < adapters.Length)
                    Dim adapter As System.Data.Common.DataAdapter = adapters(i)
                    ' After this, direct Update calls on the adapter outside UpdateAll accept each
                    ' row as it is sent, just as they did before the save.
                    adapter.AcceptChangesDuringUpdate = True
                    i = (i + 1)
                Loop
            End If
        End Try
        ' For example, 2 inserts into WorkOrders, 1 update in WOParts and 3 deletes in WOLabor
        ' give 6 when each adapter reports one affected row per row sent.
        Return result
    End Function

    ''' <summary>
    ''' This is Overridable, so a derived manager can supply its own ordering. The base version
    ''' sorts the caller's array in place, so that array is the one that changes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Protected Overridable Sub SortSelfReferenceRows(ByVal rows() As System.Data.DataRow, ByVal relation As System.Data.DataRelation, ByVal childFirst As Boolean)
        ' Sorts rows of a table that relates to itself. With childFirst False, parents come before
        ' their children, and with True, children come before parents. Rows in separate trees keep
        ' the order of their roots in the table.
        System.Array.Sort(Of System.Data.DataRow)(rows, New SelfReferenceComparer(relation, childFirst))
    End Sub

    ''' <summary>
    ''' Orders rows of one table by the parent links of a single DataRelation: first by the root
    ''' that their chain of parents reaches, then by their depth under that root. Compare calls
    ''' GetRoot on both rows every time, so sorting n rows walks parent chains on the order of n log
    ''' n times.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Class SelfReferenceComparer
        Inherits Object
        Implements System.Collections.Generic.IComparer(Of System.Data.DataRow)

        ''' <summary>
        ''' The relation that GetRoot follows from each child row up to its parent.
        ''' </summary>
        Private _relation As System.Data.DataRelation

        ''' <summary>
        ''' Holds -1 or 1 and multiplies the depth comparison. For depths 0 and 2 under the same
        ''' root, 0.CompareTo(2) is -1, so with childFirst True the result is 1 and the deeper row
        ''' sorts first.
        ''' </summary>
        Private _childFirst As Integer

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub New(ByVal relation As System.Data.DataRelation, ByVal childFirst As Boolean)
            MyBase.New()
            Me._relation = relation
            If childFirst Then
                ' With -1, the depth comparison is reversed, so deeper rows sort earlier.
                Me._childFirst = -1
            Else
                ' With 1, the depth comparison is kept as it is, so a root at depth 0 sorts before
                ' its children.
                Me._childFirst = 1
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private Function GetRoot(ByVal row As System.Data.DataRow, ByRef distance As Integer) As System.Data.DataRow
            ' Compare deals with Nothing before it calls this, so the assertion holds for every
            ' call made from Compare.
            System.Diagnostics.Debug.Assert((Not (row) Is Nothing))
            Dim root As System.Data.DataRow = row
            ' distance is a ByRef output. It is reset here so that a value the caller passed in
            ' never leaks into the result.
            distance = 0

            ' The set of rows already seen stops the walk on a cycle of parent links. The root is
            ' then the last new row reached before the cycle closes.
            Dim traversedRows As System.Collections.Generic.IDictionary(Of System.Data.DataRow, System.Data.DataRow) = New System.Collections.Generic.Dictionary(Of System.Data.DataRow, System.Data.DataRow)()
            ' The starting row is marked as seen, so a parent link that leads straight back to it
            ' ends the walk at once.
            traversedRows(row) = row

            ' The first walk follows the Default row version. For a chain C to B to A, where A has
            ' no parent, GetRoot(C) returns A with distance 2.
            Dim parent As System.Data.DataRow = row.GetParentRow(Me._relation, System.Data.DataRowVersion.[Default])

            Do While ((Not (parent) Is Nothing) _
                        AndAlso (traversedRows.ContainsKey(parent) = False))
                ' Each step up adds one to distance and moves root to the parent just reached.
                distance = (distance + 1)
                root = parent
                traversedRows(parent) = parent
                parent = parent.GetParentRow(Me._relation, System.Data.DataRowVersion.[Default])

            Loop

            ' The Original row version is tried only when the Default walk found no parent at all.
            ' A row whose parent link is found only in its original values still gets a depth.
            If (distance = 0) Then
                traversedRows.Clear()
                traversedRows(row) = row
                ' Original holds the values the row had when it was last accepted, so a row whose
                ' parent link appears only in those values is still placed under its earlier
                ' parent.
                parent = row.GetParentRow(Me._relation, System.Data.DataRowVersion.Original)

                Do While ((Not (parent) Is Nothing) _
                            AndAlso (traversedRows.ContainsKey(parent) = False))
                    distance = (distance + 1)
                    root = parent
                    traversedRows(parent) = parent
                    parent = parent.GetParentRow(Me._relation, System.Data.DataRowVersion.Original)

                Loop
            End If

            ' For a row with no parent in either version, root is the row itself and distance
            ' stays 0.
            Return root
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function Compare(ByVal row1 As System.Data.DataRow, ByVal row2 As System.Data.DataRow) As Integer Implements System.Collections.Generic.IComparer(Of System.Data.DataRow).Compare
            ' The same row compares equal to itself, and Nothing sorts before any row.
            If Object.ReferenceEquals(row1, row2) Then
                Return 0
            End If
            If (row1 Is Nothing) Then
                Return -1
            End If
            If (row2 Is Nothing) Then
                Return 1
            End If

            Dim distance1 As Integer = 0
            ' GetRoot runs afresh for each comparison, and nothing is cached between calls.
            Dim root1 As System.Data.DataRow = Me.GetRoot(row1, distance1)

            Dim distance2 As Integer = 0
            Dim root2 As System.Data.DataRow = Me.GetRoot(row2, distance2)

            ' Under a shared root, rows are ordered by depth only. Two different rows at the same
            ' depth compare as 0, so their relative order after the sort is not fixed.
            If Object.ReferenceEquals(root1, root2) Then
                ' Example: A is a root, B is a child of A, and C is a child of B, so the depths
                ' are 0, 1 and 2. With childFirst False, Compare(C, B) gives 1 times
                ' 2.CompareTo(1), which is 1, so C sorts after B. With childFirst True it gives
                ' -1, so C sorts before B.
                Return (Me._childFirst _
                            * distance1.CompareTo(distance2))
            Else
                System.Diagnostics.Debug.Assert(((Not (root1.Table) Is Nothing) _
                                AndAlso (Not (root2.Table) Is Nothing)))
                ' Rows in different trees are ordered by the position of their roots in the
                ' table's Rows collection. This branch never returns 0.
                If (root1.Table.Rows.IndexOf(root1) < root2.Table.Rows.IndexOf(root2)) Then
                    ' Example: B's root sits at index 0 and another root D sits at index 1, so
                    ' Compare(B, D) gives -1. B's whole tree then sorts before D's, whatever the
                    ' depths.
                    Return -1
                Else
                    ' Returned whenever root1's index is not lower than root2's, so the second
                    ' row's tree sorts first.
                    Return 1
                End If
            End If
        End Function
    End Class

#End Region

#Region " Connection Match "

    '''<summary>
    '''Returns true if the TableAdapterManager's selection
    '''of connection strings matches the inputConnection's connection string.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Protected Overridable Function MatchTableAdapterConnection(ByVal inputConnection As System.Data.IDbConnection) As Boolean
        ' An explicitly set Connection turns this check off completely. Adapters are then moved
        ' onto that connection during UpdateAll whatever their own connection strings say.
        If (Not (Me._connection) Is Nothing) Then
            Return True
        End If
        ' With no connection known at all, or an adapter without one, the check passes. A missing
        ' connection is caught later when UpdateAll finds Me.Connection to be Nothing.
        If ((Me.Connection Is Nothing) _
                    OrElse (inputConnection Is Nothing)) Then
            ' Me.Connection is evaluated again on each call and walks the fallback chain. During
            ' UpdateAll's checks it reaches the same adapter each time, because no connection is
            ' reassigned until all the checks have finished.
            Return True
        End If
        ' The comparison is ordinal and case-sensitive. "Data Source=x.mdb" and "data
        ' source=x.mdb" count as different connections even if both reach the same database, and
        ' UpdateAll then throws ArgumentException.
        If String.Equals(Me.Connection.ConnectionString, inputConnection.ConnectionString, System.StringComparison.Ordinal) Then
            ' Without an explicit connection, Me.Connection is the first adapter in field order
            ' that has one, so that adapter always matches itself here.
            Return True
        End If
        ' False makes UpdateAll throw ArgumentException before any connection is opened or any
        ' adapter is changed.
        Return False
    End Function

#End Region

    '''<summary>
    '''Update Order Option
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Enum UpdateOrderOption As Integer

        ''' <summary>
        ''' The zero value, so a new manager inserts first, then updates, then deletes.
        ''' </summary>
        InsertUpdateDelete = 0

        ''' <summary>
        ''' Updates are sent before inserts, and deletes still run last.
        ''' </summary>
        UpdateInsertDelete = 1
    End Enum

End Class
End Namespace
