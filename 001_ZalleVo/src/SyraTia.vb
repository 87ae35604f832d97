''' <summary>
''' The typed DataSet of the work database: its 18 tables, each with the columns of its database
''' table, so that the forms can bind them before anything is filled. The adapters in
''' SyraTiaTableAdapters fill and save them; code also fills a New SyraTia by table name.
''' </summary>
Public Class SyraTia
    Inherits DataSet

    Public Sub New()
        DataSetName = "SyraTia"
        ' Every table is built with its columns and key before it joins the set, so a form can
        ' bind to any of them on a DataSet that no Fill has touched. Adding two tables of the same
        ' name throws, so each table class must pass a name of its own to TypedDataTable.
        Tables.AddRange(New DataTable() {New AttachmentsDataTable, New AuditGroupsDataTable, New AuditItemsDataTable,
            New FoldersDataTable, New InstructionsDataTable, New PM_GroupsDataTable, New RepairCodesDataTable,
            New TimeTrackerDataTable, New WOAssetsDataTable, New WOAuditsDataTable, New WOInstructionsDataTable,
            New WOLaborDataTable, New WOPartsDataTable, New WOProceduresDataTable, New WOQuickDataTable,
            New WorkOrdersDataTable, New WOSettingsDataTable, New WOVendorsDataTable})
    End Sub

    ''' <summary>
    ''' Each property looks its table up by the name that the table class passes to MyBase.New, then
    ''' narrows it to the typed class, so the two strings must match. A name that is not found gives
    ''' Nothing. A table of that name that is not of the typed class makes the getter throw
    ''' InvalidCastException.
    ''' </summary>
    Public ReadOnly Property Attachments As AttachmentsDataTable
        Get
            Return Tables("Attachments")
        End Get
    End Property

    Public ReadOnly Property AuditGroups As AuditGroupsDataTable
        Get
            Return Tables("AuditGroups")
        End Get
    End Property

    Public ReadOnly Property AuditItems As AuditItemsDataTable
        Get
            Return Tables("AuditItems")
        End Get
    End Property

    Public ReadOnly Property Folders As FoldersDataTable
        Get
            Return Tables("Folders")
        End Get
    End Property

    Public ReadOnly Property Instructions As InstructionsDataTable
        Get
            Return Tables("Instructions")
        End Get
    End Property

    Public ReadOnly Property PM_Groups As PM_GroupsDataTable
        Get
            Return Tables("PM_Groups")
        End Get
    End Property

    Public ReadOnly Property RepairCodes As RepairCodesDataTable
        Get
            Return Tables("RepairCodes")
        End Get
    End Property

    Public ReadOnly Property TimeTracker As TimeTrackerDataTable
        Get
            Return Tables("TimeTracker")
        End Get
    End Property

    Public ReadOnly Property WOAssets As WOAssetsDataTable
        Get
            Return Tables("WOAssets")
        End Get
    End Property

    Public ReadOnly Property WOAudits As WOAuditsDataTable
        Get
            Return Tables("WOAudits")
        End Get
    End Property

    Public ReadOnly Property WOInstructions As WOInstructionsDataTable
        Get
            Return Tables("WOInstructions")
        End Get
    End Property

    Public ReadOnly Property WOLabor As WOLaborDataTable
        Get
            Return Tables("WOLabor")
        End Get
    End Property

    Public ReadOnly Property WOParts As WOPartsDataTable
        Get
            Return Tables("WOParts")
        End Get
    End Property

    Public ReadOnly Property WOProcedures As WOProceduresDataTable
        Get
            Return Tables("WOProcedures")
        End Get
    End Property

    Public ReadOnly Property WOQuick As WOQuickDataTable
        Get
            Return Tables("WOQuick")
        End Get
    End Property

    Public ReadOnly Property WorkOrders As WorkOrdersDataTable
        Get
            Return Tables("WorkOrders")
        End Get
    End Property

    Public ReadOnly Property WOSettings As WOSettingsDataTable
        Get
            Return Tables("WOSettings")
        End Get
    End Property

    Public ReadOnly Property WOVendors As WOVendorsDataTable
        Get
            Return Tables("WOVendors")
        End Get
    End Property

    Public Class AttachmentsDataTable
        Inherits TypedDataTable
        Public Sub New()
            ' AttachID is the key here, not a UniqueID column, because TypedDataTable keys
            ' whichever column comes first in the list; reordering a list changes its table's key.
            MyBase.New("Attachments", "AttachID Int32, ParentID Int32, Module String, Link String, AttType String, Description String")
        End Sub
    End Class

    Public Class AuditGroupsDataTable
        Inherits TypedDataTable
        Public Sub New()
            MyBase.New("AuditGroups", "GroupID Int32, Description String")
        End Sub
    End Class

    Public Class AuditItemsDataTable
        Inherits TypedDataTable
        Public Sub New()
            MyBase.New("AuditItems", "ItemID Int32, GroupID Int32, Question String, ItemOrder Int32")
        End Sub
    End Class

    Public Class FoldersDataTable
        Inherits TypedDataTable
        Public Sub New()
            ' Only the key is declared here and in WOProcedures. Every other column of these
            ' tables arrives with the first Fill, so nothing else of them can be bound, or given a
            ' declared type, before then.
            MyBase.New("Folders", "UniqueID Int32")
        End Sub
    End Class

    Public Class InstructionsDataTable
        Inherits TypedDataTable
        Public Sub New()
            MyBase.New("Instructions", "InstructID Int32, InsType Int32, Title String, Instructions String")
        End Sub
    End Class

    Public Class PM_GroupsDataTable
        Inherits TypedDataTable
        Public Sub New()
            ' Generated, GenerateWhenDone and Active are Boolean. If one is bound to a check box's
            ' CheckState, CheckStateBindings turns a DBNull here into Indeterminate and back.
            MyBase.New("PM_Groups", "GroupID Int32, Title String, StartDate DateTime, EndDate DateTime, StartTime String, " &
                "EndTime String, RecurranceInfo String, RecurXX Int32, Generated Boolean, GenerateWhenDone Boolean, " &
                "Active Boolean, TaskID String")
        End Sub
    End Class

    Public Class RepairCodesDataTable
        Inherits TypedDataTable
        Public Sub New()
            MyBase.New("RepairCodes", "RepairID Int32, Description String, EquipID Int32")
        End Sub
    End Class

    Public Class TimeTrackerDataTable
        Inherits TypedDataTable
        Public Sub New()
            ' The pieces are joined with &, so each must end in ", " before the next name. If
            ' "EmployeeName String " ran straight into "VendorName String", the item would split
            ' into three words: "String" would be read as the type and VendorName would silently
            ' be dropped. Without the space, GetType would throw on "System.StringVendorName".
            MyBase.New("TimeTracker", "UniqueID Int32, RecDate DateTime, WOuid Int32, EmployeeUID Int32, EmployeeName String, " &
                "VendorName String, ContactCnt Int32, CustUID Int32, Project String, Subject String, " &
                "EstTime Int32, ActTime Int32, Updated Boolean, Completed Boolean, Billable Boolean, " &
                "StartDateTime DateTime, EndDateTime DateTime, ClockStartTime DateTime, ClockRunning Boolean, " &
                "ClockRunTime Int32, SavedTime Int32")
        End Sub
    End Class

    Public Class WOAssetsDataTable
        Inherits TypedDataTable
        Public Sub New()
            ' The type word must be the CLR name that follows "System.", so a Short column is
            ' written Int16 and an Integer column Int32.
            MyBase.New("WOAssets", "WOAssetID Int32, WorkID Int32, AssetID Int32, AssetName String, AssetRef String, AssetType Int16")
        End Sub
    End Class

    Public Class WOAuditsDataTable
        Inherits TypedDataTable
        Public Sub New()
            MyBase.New("WOAudits", "AuditID Int32, WorkID Int32, ItemID Int32, Initial String")
        End Sub
    End Class

    Public Class WOInstructionsDataTable
        Inherits TypedDataTable
        Public Sub New()
            MyBase.New("WOInstructions", "UniqueID Int32, WorkID Int32, InstructID Int32, Title String, Sequence Int32")
        End Sub
    End Class

    Public Class WOLaborDataTable
        Inherits TypedDataTable
        Public Sub New()
            ' HoursNeed and HoursWorked are Double and can hold fractions, unlike the Int32
            ' EstTime and ActTime of TimeTracker.
            MyBase.New("WOLabor", "UniqueID Int32, WorkID Int32, LaborID Int32, Mechanic String, HoursNeed Double, HoursWorked Double")
        End Sub
    End Class

    Public Class WOPartsDataTable
        Inherits TypedDataTable
        Public Sub New()
            MyBase.New("WOParts", "UniqueID Int32, WorkID Int32, PartID Int32, AssetID Int32, Description String, " &
                "CheckedOut Boolean, QtyNeed Int32, QtyUsed Int32")
        End Sub
    End Class

    Public Class WOProceduresDataTable
        Inherits TypedDataTable
        Public Sub New()
            MyBase.New("WOProcedures", "UniqueID Int32")
        End Sub
    End Class

    Public Class WOQuickDataTable
        Inherits TypedDataTable
        Public Sub New()
            ' QType is Int32, though QuickCodeTypes, whose codes it holds (1100 to 1400), is
            ' declared As Short. Every code fits both types.
            MyBase.New("WOQuick", "UniqueID Int32, QType Int32, QItem String")
        End Sub
    End Class

    Public Class WorkOrdersDataTable
        Inherits TypedDataTable
        Public Sub New()
            ' UniqueID comes first, so it is the key, and new work orders number -1, -2 and so on
            ' until saved; TaskID is an ordinary String column. The cost columns are Decimal, so
            ' sums of money are exact rather than rounded as a Double would be.
            MyBase.New("WorkOrders", "UniqueID Int32, TaskID String, WOType Int32, Status Int32, Priority Int32, " &
                "Subject String, Description String, Location String, Classification String, Project String, " &
                "Account String, DateCreated DateTime, StartDate DateTime, EndDate DateTime, StartTime String, " &
                "EndTime String, RecurranceInfo String, RecurXX Int32, GenerateWhenDone Boolean, Generated Boolean, " &
                "ParentID Int32, ChildID Int32, oldID Int32, PMMember Boolean, PMGroupID Int32, AuditGroupID Int32, " &
                "SafetyID Int32, RepairCode Int32, AssetID Int32, AssetName String, AssetType Int16, " &
                "MeterValue Double, NextMeter Double, MeterAddCurrent Boolean, MeterWarning Double, " &
                "Assign1 Int32, Assign2 Int32, Assign3 Int32, ManagerID Int32, Requester String, " &
                "RequesterEmail String, RequesterPhone String, RequesterSendMail Boolean, AutoEmailAllow Boolean, " &
                "AutoEmailSent Boolean, DoneSent Boolean, NewNoticeSent Boolean, EmailList String, " &
                "VendorUID Int32, VendorName String, VendorUsed Boolean, UserCap1 String, UserCap2 String, " &
                "UserVal1 String, UserVal2 String, Comments1 String, Delays String, CompletionDate DateTime, " &
                "CompletedBy String, InspectedBy String, EstDownTime Int32, ActualDownTime Int32, " &
                "PercentDone Int32, History Boolean, CostLabor Decimal, CostContractor Decimal, CostParts Decimal, " &
                "CostTaxes Decimal, CostOther Decimal, CostTotal Decimal, Label Int32, ResourceID Int32, " &
                "ReminderInfo String, CustomField1 String")
        End Sub
    End Class

    Public Class WOSettingsDataTable
        Inherits TypedDataTable
        Public Sub New()
            MyBase.New("WOSettings", "SettingsID Int32, NextWO Int32, DaysAdvance Int32, PMOpts String, WOOpts String, " &
                "MiscOpts String, DefStart String, DefEnd String, PMComments String, PMUseComments Boolean, " &
                "UseDefined Boolean, InServiceOnly Boolean, SkipWeekends Boolean, UseAudits Boolean, " &
                "PM1 String, PM2 String, PM3 String, PM4 String, Contract1 String, Contract2 String, " &
                "WO1 String, WO2 String, WO3 String, WO4 String, WO5 String, WO6 String, " &
                "PMControlNo String, WOControlNo String, User1 String, User2 String, " &
                "colorPM1 Int32, colorPM2 Int32, colorPM3 Int32, colorPM4 Int32, colorContract1 Int32, colorContract2 Int32, " &
                "colorWO1 Int32, colorWO2 Int32, colorWO3 Int32, colorWO4 Int32, colorWO5 Int32, colorWO6 Int32, " &
                "PMStepsLines Int32, PMSignLines Int32, PMPartsLines Int32, " &
                "WOStepsLine Int32, WOSignLines Int32, WOPartsLines Int32")
        End Sub
    End Class

    Public Class WOVendorsDataTable
        Inherits TypedDataTable
        Public Sub New()
            ' This table links to a work order through WorkUID, where WOAssets, WOLabor and the
            ' others use WorkID. A relation or filter must use the name that each table declares.
            MyBase.New("WOVendors", "UniqueID Int32, WorkUID Int32, VendorUID Int32, ContactCnt Int32, Company String, " &
                "Reference String, Charges Decimal, Used Boolean")
        End Sub
    End Class

End Class

''' <summary>
''' A table of a typed DataSet (SyraTia, MCMainDataSet) with its columns declared up front from
''' "Name Type, Name Type, ..." (Type a System type: Int32, String, DateTime, Boolean, ...). The
''' first column is the table's key, which the database numbers: a new row counts below zero
''' until it is saved. A Fill adds any further column the SELECT returns.
''' </summary>
Public MustInherit Class TypedDataTable
    Inherits DataTable

    ''' <summary>
    ''' The list holds "Name Type" items separated by commas, with exactly one space between name
    ''' and type. For example, "GroupID Int32, Description String" splits into "GroupID Int32" and "
    ''' Description String". Trim drops the leading space, and the second Split gives
    ''' ("Description", "String"), so the column is typed System.String.
    ''' </summary>
    Protected Sub New(tableName As String, columnList As String)
        MyBase.New(tableName)
        For Each column As String In columnList.Split(","c)
            Dim nameAndType() As String = column.Trim().Split(" "c)
            ' Passing True makes an unknown type word throw TypeLoadException at once; "Integer",
            ' for instance, is a VB keyword and not a System type. Columns.Add also throws if a
            ' column name repeats.
            Columns.Add(nameAndType(0), Type.GetType("System." & nameAndType(1), True))
        Next
        ' Column 0 is made the counter whatever its name. The first row added takes -1, the next
        ' -2, and so on. The adapters' OnRowUpdated later puts the database's key in place of that
        ' number.
        With Columns(0)
            .AutoIncrement = True
            .AutoIncrementSeed = -1
            .AutoIncrementStep = -1
        End With
        ' Setting PrimaryKey makes the column unique and non-null and gives Rows.Find a key. It
        ' also lets an adapter's Fill merge rows that have the same key instead of adding them
        ' twice.
        PrimaryKey = New DataColumn() {Columns(0)}
    End Sub

End Class
