' Stands in for FarPoint Spread for WinForms (FarPoint.Win.Spread). The code only imports the namespaces
' FarPoint.Win.Spread and FarPoint.Win.Spread.CellType (ucScheduler.2.vb) and calls nothing in them; one type in
' each keeps those imports resolving.
Namespace FarPoint.Win.Spread

    ''' <summary>The spread control; nothing of it is used.</summary>
    Public Class FpSpread
        Inherits Control
    End Class

End Namespace

Namespace FarPoint.Win.Spread.CellType

    ''' <summary>A plain text cell type; nothing of it is used.</summary>
    Public Class TextCellType
    End Class

End Namespace
