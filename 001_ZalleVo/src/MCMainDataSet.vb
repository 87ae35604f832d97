''' <summary>
''' The typed DataSet of the main database: the tables ZalleVo binds (Budgets, Employees1,
''' MainSettings) or fills by name (EquipLog, Equipment, Inventory), each with the columns of its
''' database table. Employees1 is the Employees table.
''' </summary>
Public Class MCMainDataSet
    Inherits DataSet

    ''' <summary>
    ''' The constructor adds one instance of each of the six table classes. Every property below
    ''' looks its table up by name, so a class left out of this array would make its property return
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        DataSetName = "MCMainDataSet"
        ' The order of this array only sets each table's position in Tables. The properties look
        ' tables up by name, so reordering it changes nothing for them.
        Tables.AddRange(New DataTable() {New BudgetsDataTable, New Employees1DataTable, New EquipLogDataTable,
            New EquipmentDataTable, New InventoryDataTable, New MainSettingsDataTable})
    End Sub

    Public ReadOnly Property Budgets As BudgetsDataTable
        Get
            ' Tables returns a plain DataTable, which is converted to the typed class on return.
            ' This only works because the constructor stored a BudgetsDataTable under exactly this
            ' name.
            Return Tables("Budgets")
        End Get
    End Property

    Public ReadOnly Property EquipLog As EquipLogDataTable
        Get
            Return Tables("EquipLog")
        End Get
    End Property

    Public ReadOnly Property MainSettings As MainSettingsDataTable
        Get
            Return Tables("MainSettings")
        End Get
    End Property

    Public Class BudgetsDataTable
        Inherits TypedDataTable
        Public Sub New()
            ' The column list pairs each name with a type name, separated by commas. The five key
            ' and category columns are followed by one bud_ and one act_ Decimal for each month,
            ' giving 29 columns in all.
            MyBase.New("Budgets", "BudgetCnt Int32, BudGroup Int32, BudType Int32, BudYear Int32, BudCat String, " &
                "bud_JAN Decimal, act_JAN Decimal, bud_FEB Decimal, act_FEB Decimal, bud_MAR Decimal, act_MAR Decimal, " &
                "bud_APR Decimal, act_APR Decimal, bud_MAY Decimal, act_MAY Decimal, bud_JUN Decimal, act_JUN Decimal, " &
                "bud_JUL Decimal, act_JUL Decimal, bud_AUG Decimal, act_AUG Decimal, bud_SEP Decimal, act_SEP Decimal, " &
                "bud_OCT Decimal, act_OCT Decimal, bud_NOV Decimal, act_NOV Decimal, bud_DEC Decimal, act_DEC Decimal")
        End Sub
    End Class

    Public Class Employees1DataTable
        Inherits TypedDataTable
        Public Sub New()
            ' The table is named Employees1 while Employees1TableAdapter reads from the database
            ' table Employees. Code that finds the table by name must use Employees1.
            MyBase.New("Employees1", "EmployID Int32, Name String, FullName String, Title String, Email String, Phone String, " &
                "PayRate Decimal")
        End Sub
    End Class

    Public Class EquipLogDataTable
        Inherits TypedDataTable
        Public Sub New()
            MyBase.New("EquipLog", "LogCnt Int32, EquipCnt Int32, EquipID Int32, LogDate DateTime, LogType String, " &
                "ParentID Int32, Entry String, Details String")
        End Sub
    End Class

    Public Class EquipmentDataTable
        Inherits TypedDataTable
        Public Sub New()
            ' MeterValue is the only Double column in this DataSet. Amounts elsewhere are Decimal.
            MyBase.New("Equipment", "EquipID Int32, Reference String, Description String, SerialNo String, " &
                "Manufacturer String, Location String, Building String, Room String, MeterValue Double, " &
                "InService Boolean, PropertyID Int32")
        End Sub
    End Class

    Public Class InventoryDataTable
        Inherits TypedDataTable
        Public Sub New()
            MyBase.New("Inventory", "PartCnt Int32, PartNo String, Description String, Reference String, Vendor String, " &
                "Manufacturer String, Location String, InStockQty Int32, UnitPrice Decimal")
        End Sub
    End Class

    Public Class MainSettingsDataTable
        Inherits TypedDataTable
        Public Sub New()
            ' clsMail reads and writes the mail columns directly through OleDb by their database
            ' names. A renamed mail column here must also be renamed in clsMail's SettingsColumns.
            MyBase.New("MainSettings", "SettingsID Int32, NewWOTo String, AutoIncludeNewWO Boolean, MailFrom String, " &
                "MailServer String, MailPort Int32, MailUser String, MailPassword String, MailSSL Boolean, MailPickupDir String")
        End Sub
    End Class

End Class

Namespace MCMainDataSetTableAdapters

    ''' <summary>Fills and saves MCMainDataSet.Budgets.</summary>
    Public Class BudgetsTableAdapter
        Inherits TableAdapterBase(Of MCMainDataSet.BudgetsDataTable)
        Public Sub New()
            ' The adapter gets only its SELECT text and the connection string from the application
            ' settings. Filling and saving are left to TableAdapterBase.
            MyBase.New("SELECT * FROM Budgets", My.Settings.MCMainConnectionString)
        End Sub
    End Class

    ''' <summary>Fills and saves MCMainDataSet.Employees1 from the Employees table.</summary>
    Public Class Employees1TableAdapter
        Inherits TableAdapterBase(Of MCMainDataSet.Employees1DataTable)
        Public Sub New()
            ' The query reads Employees, while the adapter's typed table is Employees1.
            MyBase.New("SELECT * FROM Employees", My.Settings.MCMainConnectionString)
        End Sub
    End Class

    ''' <summary>Fills and saves MCMainDataSet.MainSettings.</summary>
    Public Class MainSettingsTableAdapter
        Inherits TableAdapterBase(Of MCMainDataSet.MainSettingsDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM MainSettings", My.Settings.MCMainConnectionString)
        End Sub
    End Class

End Namespace
