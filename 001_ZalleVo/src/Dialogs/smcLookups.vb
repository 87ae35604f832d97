Namespace Global.smcLookups

    ''' <summary>
    ''' Lookup dialogs over the main database (Employees, Equipment, Inventory, Contacts). Every Show*
    ''' returns 1 when a row was chosen and 2 when cancelled; the rec* fields then hold the choice.
    ''' </summary>
    Public Class clsLookups
        Public recUID As Integer
        Public recName As String = ""
        Public recDescription As String = ""
        Public recRef As String = ""
        Public recCompany As String = ""
        Public recPartNo As String = ""
        Public DateSelected As Date

        ''' <summary>
        ''' Employees; sets recUID (EmployID) and recName.
        ''' </summary>
        Public Function ShowEmployees(ByVal strConn As String, ByVal b1 As Boolean, ByVal b2 As Boolean, ByVal strKey As String) As Integer
            Dim row As DataRow = PickRow(strConn, "Employees", "EmployID", "Name", strKey, "Employees")
            If row Is Nothing Then Return DialogResult.Cancel
            recUID = CInt(row("EmployID"))
            recName = smcDialog.Col(row, "Name")
            Return DialogResult.OK
        End Function

        ''' <summary>
        ''' Equipment; sets recUID (EquipID), recDescription and recRef. A key shows that one asset.
        ''' </summary>
        Public Function ShowAssets(ByVal strConn As String, ByVal b1 As Boolean, ByVal b2 As Boolean, ByVal strKey As String) As Integer
            Dim row As DataRow = PickRow(strConn, "Equipment", "EquipID", "Description", strKey, "Equipment and Assets")
            If row Is Nothing Then Return DialogResult.Cancel
            recUID = CInt(row("EquipID"))
            recDescription = smcDialog.Col(row, "Description")
            recRef = smcDialog.Col(row, "Reference")
            Return DialogResult.OK
        End Function

        ''' <summary>
        ''' Inventory; sets recUID (PartCnt), recPartNo and recDescription. A key shows that one part.
        ''' </summary>
        Public Function ShowParts(ByVal strConn As String, ByVal b1 As Boolean, ByVal b2 As Boolean, ByVal strKey As String) As Integer
            Dim row As DataRow = PickRow(strConn, "Inventory", "PartCnt", "Description", strKey, "Parts and Inventory")
            If row Is Nothing Then Return DialogResult.Cancel
            recUID = CInt(row("PartCnt"))
            recPartNo = smcDialog.Col(row, "PartNo")
            recDescription = smcDialog.Col(row, "Description")
            Return DialogResult.OK
        End Function

        ''' <summary>
        ''' Vendors and contractors (Contacts); sets recUID (ContactCnt), recCompany and recRef.
        ''' </summary>
        Public Function ShowVendors(ByVal strConn As String, ByVal b1 As Boolean, ByVal b2 As Boolean) As Integer
            Dim row As DataRow = PickRow(strConn, "Contacts", "ContactCnt", "Company", "", "Vendors and Contractors")
            If row Is Nothing Then Return DialogResult.Cancel
            recUID = CInt(row("ContactCnt"))
            recCompany = smcDialog.Col(row, "Company")
            recRef = smcDialog.Col(row, "Reference")
            Return DialogResult.OK
        End Function

        ''' <summary>
        ''' A date picker starting on initialDate (today when it is not a date); sets DateSelected.
        ''' </summary>
        Public Function ShowSelDate(ByVal initialDate As Object, ByVal title As String) As Integer
            Dim dtp As New DateTimePicker With {.Name = "dtpDate", .Format = DateTimePickerFormat.Long}
            If IsDate(initialDate) Then dtp.Value = CDate(initialDate) Else dtp.Value = Today
            Dim pnl As New Panel
            pnl.Controls.Add(dtp)
            dtp.SetBounds(12, 12, 240, 24)
            Using dlg As New smcDialog("dlgSelDate", title, pnl)
                dlg.Size = New Size(300, 130)
                Dim result As Integer = dlg.Run()
                If result = DialogResult.OK Then DateSelected = dtp.Value
                Return result
            End Using
        End Function

        ''' <summary>
        ''' The name (FullName, else UserName) of the user whose UserSecurity.UserUID is userUID; ""
        ''' when there is none.
        ''' </summary>
        Public Function GetUserName(ByVal strConn As String, ByVal userUID As String) As String
            If Not IsNumeric(userUID) Then Return ""
            Try
                Dim dt As DataTable = smcDialog.GetTable(strConn, "SELECT UserName, FullName FROM UserSecurity WHERE UserUID = ?", CInt(userUID))
                If dt.Rows.Count = 0 Then Return ""
                Dim fullName As String = smcDialog.Col(dt.Rows(0), "FullName")
                Return If(Trim(fullName) <> "", fullName, smcDialog.Col(dt.Rows(0), "UserName"))
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Shows the rows of one main-database table (only the row keyed strKey when one is given)
        ''' and returns the chosen row, or Nothing when cancelled.
        ''' </summary>
        Private Function PickRow(ByVal strConn As String, ByVal table As String, ByVal keyColumn As String,
                                 ByVal sortColumn As String, ByVal strKey As String, ByVal title As String) As DataRow
            Dim dt As DataTable
            Try
                If Trim(strKey) <> "" Then
                    dt = smcDialog.GetTable(strConn, "SELECT * FROM " & table & " WHERE " & keyColumn & " = ?", CInt(Val(strKey)))
                Else
                    dt = smcDialog.GetTable(strConn, "SELECT * FROM " & table & " ORDER BY " & sortColumn)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Nothing
            End Try
            Using dlg As smcDialog = smcDialog.ForGrid("dlg" & table, title, smcDialog.NewGrid(dt))
                If dlg.Run() <> DialogResult.OK Then Return Nothing
                Return dlg.SelectedRow()
            End Using
        End Function
    End Class

    ''' <summary>
    ''' Imported by the scheduler; it has no members of its own.
    ''' </summary>
    Public Module Lookups
    End Module

    ''' <summary>
    ''' Named by the scheduler's WOData alias; it has no members of its own.
    ''' </summary>
    Public Module DataFunctions
    End Module

End Namespace
