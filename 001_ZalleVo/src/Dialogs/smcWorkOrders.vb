Imports smcLookups

Namespace Global.smcWorkOrders

    ''' <summary>
    ''' Dialogs of the work database: employee picker, quick lists (WOQuick), instruction library
    ''' (Instructions), comment editor and work-order lookup. Every Show* returns 1 (OK) or 2
    ''' (Cancel); the matching fields then hold the choice.
    ''' </summary>
    Public Class clsWorkOrders
        ''' <summary>
        ''' WOQuick.QType codes; each list has two names.
        ''' </summary>
        Public Enum QwkTypes As Short
            ''' <summary>
            ''' Each pair shares one code: Classification and Classifications both make ShowQuick
            ''' list WOQuick rows with QType 1100.
            ''' </summary>
            Classification = 1100
            Classifications = 1100
            Location = 1200
            Locations = 1200
            Project = 1300
            Projs = 1300
            Account = 1400
            GLNumber = 1400
        End Enum

        ''' <summary>
        ''' Instruction library categories (they only title the dialog).
        ''' </summary>
        Public Enum InsTypes
            ''' <summary>
            ''' These values are positions for Choose in ShowInstructions, which maps them to the
            ''' stored InsType; they are not stored themselves.
            ''' </summary>
            PM = 1
            Safety = 2
            Comments = 3
            PMRepair = 4
            Work_Order_Instructions = 5
            intLookup = 6
        End Enum

        ''' <summary>
        ''' The rec* fields are set only by ShowEmployees and keep their earlier values when it is
        ''' cancelled.
        ''' </summary>
        Public recUID As Integer
        Public recName As String = ""
        Public recEmail As String = ""
        Public recPhone As String = ""
        ''' <summary>
        ''' Set by ShowQuick to the QItem of the chosen entry.
        ''' </summary>
        Public qwkText As String = ""
        ''' <summary>
        ''' The Ins* fields are set by ShowInstructions.
        ''' </summary>
        Public InsUID As Integer
        Public InsText As String = ""
        Public InsTitle As String = ""
        ''' <summary>
        ''' Set by ShowRepair, always as RTF markup.
        ''' </summary>
        Public RTFText As String = ""
        ''' <summary>
        ''' The WO* fields are set by ShowWOLookup.
        ''' </summary>
        Public WOTaskNo As String = ""
        Public WOCnt As Integer
        Public WOTaskTitle As String = ""

        ''' <summary>
        ''' Employees of the main database; sets recUID (EmployID), recName, recEmail, recPhone.
        ''' </summary>
        Public Function ShowEmployees(ByVal mainConn As String, ByVal workConn As String, ByVal b1 As Boolean, ByVal b2 As Boolean, ByVal s1 As String) As Integer
            Dim dt As DataTable
            Try
                ' Employees come from mainConn, sorted by Name.
                dt = smcDialog.GetTable(mainConn, "SELECT * FROM Employees ORDER BY Name")
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Employees", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return DialogResult.Cancel
            End Try
            Using dlg As smcDialog = smcDialog.ForGrid("dlgWOEmployees", "Employees", smcDialog.NewGrid(dt))
                ' btnOK_Click sets OK only after finding a selected row, so the row read below is
                ' never Nothing.
                If dlg.Run() <> DialogResult.OK Then Return DialogResult.Cancel
                Dim row As DataRow = dlg.SelectedRow()
                recUID = CInt(row("EmployID"))
                recName = smcDialog.Col(row, "Name")
                recEmail = smcDialog.Col(row, "Email")
                recPhone = smcDialog.Col(row, "Phone")
                Return DialogResult.OK
            End Using
        End Function

        ''' <summary>
        ''' The WOQuick entries of one QType. The user may add an entry (txtNew, btnAdd) or delete
        ''' the selected one (btnDelete); OK sets qwkText to the selected entry.
        ''' </summary>
        Public Function ShowQuick(ByVal strConn As String, ByVal qType As QwkTypes, ByVal title As String, ByVal b1 As Boolean, ByVal b2 As Boolean) As Integer
            Dim dt As DataTable
            ' Kept in one variable so the Add and Delete handlers rerun the same query to refresh
            ' the grid.
            Dim sqlList As String = "SELECT * FROM WOQuick WHERE QType = ? ORDER BY QItem"
            Try
                dt = smcDialog.GetTable(strConn, sqlList, CInt(qType))
            Catch ex As Exception
                MessageBox.Show(ex.Message, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return DialogResult.Cancel
            End Try
            ' UniqueID and QType are hidden; NewGrid's DataBindingComplete handler hides them
            ' again each time a fresh table is bound.
            Dim grd As DataGridView = smcDialog.NewGrid(dt, "UniqueID", "QType")
            Using dlg As smcDialog = smcDialog.ForGrid("dlgQuick", title, grd)
                Dim txtNew As New TextBox With {.Name = "txtNew", .Width = 200}
                ' The bottom bar flows right to left, so later controls sit further left: Cancel,
                ' OK, Delete, Add, then txtNew.
                Dim btnDelete As Button = dlg.AddButton("btnDelete", "Delete")
                Dim btnAdd As Button = dlg.AddButton("btnAdd", "Add")
                ' btnAdd.Parent is the dialog's bottom bar, which is reached through the button
                ' because the panel field is private.
                btnAdd.Parent.Controls.Add(txtNew)
                AddHandler btnAdd.Click, Sub()
                                             ' A blank or spaces-only entry is ignored; an
                                             ' accepted entry is stored trimmed.
                                             If Trim(txtNew.Text) = "" Then Exit Sub
                                             Dim newItem As String = Trim(txtNew.Text)
                                             Try
                                                 ' After the insert, the whole list is reloaded into
                                                 ' a new table so the new entry shows in QItem order.
                                                 smcDialog.Execute(strConn, "INSERT INTO WOQuick (QType, QItem) VALUES (?, ?)", CInt(qType), newItem)
                                                 grd.DataSource = smcDialog.GetTable(strConn, sqlList, CInt(qType))
                                                 ' SelectRow picks the first row whose QItem equals
                                                 ' the new text, so with duplicates the earlier one
                                                 ' is selected.
                                                 dlg.SelectRow("QItem", newItem)
                                                 ' The box is cleared only after success, so a failed
                                                 ' insert leaves the typed entry for another try.
                                                 txtNew.Text = ""
                                             Catch ex As Exception
                                                 MessageBox.Show(ex.Message, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                             End Try
                                         End Sub
                AddHandler btnDelete.Click, Sub()
                                                Dim sel As DataRow = dlg.SelectedRow()
                                                If sel Is Nothing Then Exit Sub
                                                Try
                                                    ' Deletes by the hidden UniqueID of the selected
                                                    ' row; with no row selected the handler has already
                                                    ' exited.
                                                    smcDialog.Execute(strConn, "DELETE FROM WOQuick WHERE UniqueID = ?", sel("UniqueID"))
                                                    grd.DataSource = smcDialog.GetTable(strConn, sqlList, CInt(qType))
                                                Catch ex As Exception
                                                    MessageBox.Show(ex.Message, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                End Try
                                            End Sub
                If dlg.Run() <> DialogResult.OK Then Return DialogResult.Cancel
                ' OK needs a selected row, so Col gets a real row here and gives "" only for a
                ' null QItem.
                qwkText = smcDialog.Col(dlg.SelectedRow(), "QItem")
                Return DialogResult.OK
            End Using
        End Function

        ''' <summary>
        ''' The instruction library: titles in grdList, the chosen text in rtfText. Sets InsUID,
        ''' InsTitle and InsText. In edit mode (b2) the text can be changed, InsText returns the
        ''' edited text (as RTF) for the caller to save, and a new titled entry of the type can be added (txtNew, btnAdd).
        ''' </summary>
        Public Function ShowInstructions(ByVal strConn As String, ByVal insType As InsTypes, ByVal b1 As Boolean, ByVal b2 As Boolean) As Integer
            Dim dt As DataTable
            ' The Instructions column is fetched to fill rtfText but hidden in the grid.
            Dim sqlList As String = "SELECT InstructID, Title, Instructions FROM Instructions WHERE InsType = ? ORDER BY Title"
            ' The enum name becomes the title with underscores as spaces: Work_Order_Instructions
            ' gives "Instructions - Work Order Instructions".
            Dim title As String = "Instructions - " & Replace(insType.ToString, "_", " ")
            ' Instructions.InsType of each kind asked for: 1 PM, 2 Safety, 3 Comments, 10 work instructions.
            Dim listType As Integer = Choose(insType, 1, 2, 3, 1, 10, 2)
            Try
                dt = smcDialog.GetTable(strConn, sqlList, listType)
            Catch ex As Exception
                MessageBox.Show(ex.Message, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return DialogResult.Cancel
            End Try
            Dim grd As DataGridView = smcDialog.NewGrid(dt, "Instructions")
            ' The text can be edited only in edit mode (b2); otherwise it is a read-only preview.
            Dim rtf As New RichTextBox With {.Name = "rtfText", .ReadOnly = Not b2, .Dock = DockStyle.Fill}
            ' Horizontal orientation stacks the title grid above the text.
            Dim split As New SplitContainer With {.Orientation = Orientation.Horizontal}
            grd.Dock = DockStyle.Fill
            split.Panel1.Controls.Add(grd)
            split.Panel2.Controls.Add(rtf)
            ' The split is passed as the body so the whole split fills the dialog, while grdList
            ' still refers to the grid for SelectedRow and double clicks.
            Using dlg As smcDialog = smcDialog.ForGrid("dlgInstructions", title, grd, split)
                ' Each selection change reloads the text and clears Modified, so Modified at OK
                ' reflects only edits made to the entry selected last; switching rows drops
                ' earlier edits.
                AddHandler grd.SelectionChanged, Sub()
                                                     Dim sel As DataRow = dlg.SelectedRow()
                                                     smcDialog.SetRichText(rtf, If(sel Is Nothing, "", smcDialog.Col(sel, "Instructions")))
                                                     rtf.Modified = False
                                                 End Sub
                If b2 Then
                    Dim txtNew As New TextBox With {.Name = "txtNew", .Width = 200}
                    Dim btnAdd As Button = dlg.AddButton("btnAdd", "Add")
                    btnAdd.Parent.Controls.Add(txtNew)
                    AddHandler btnAdd.Click, Sub()
                                                 If Trim(txtNew.Text) = "" Then Exit Sub
                                                 Try
                                                     ' The new entry gets empty text and the same
                                                     ' listType, so it appears in the list on display.
                                                     smcDialog.Execute(strConn, "INSERT INTO Instructions (Title, Instructions, InsType) VALUES (?, ?, ?)", Trim(txtNew.Text), "", listType)
                                                     ' The largest InstructID among rows with this title
                                                     ' is taken as the new entry's ID.
                                                     Dim newID As Object = smcDialog.GetTable(strConn, "SELECT MAX(InstructID) FROM Instructions WHERE Title = ?", Trim(txtNew.Text)).Rows(0)(0)
                                                     grd.DataSource = smcDialog.GetTable(strConn, sqlList, listType)
                                                     ' Selecting the new row fires SelectionChanged,
                                                     ' which loads its empty text, ready for editing.
                                                     dlg.SelectRow("InstructID", newID)
                                                     txtNew.Text = ""
                                                 Catch ex As Exception
                                                     MessageBox.Show(ex.Message, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                 End Try
                                             End Sub
                End If
                If dlg.Run() <> DialogResult.OK Then Return DialogResult.Cancel
                Dim row As DataRow = dlg.SelectedRow()
                InsUID = CInt(row("InstructID"))
                InsTitle = smcDialog.Col(row, "Title")
                ' In edit mode with typed changes, InsText is the box's RTF; otherwise it is the
                ' stored text unchanged, which may be plain text or RTF.
                InsText = If(b2 AndAlso rtf.Modified, rtf.Rtf, smcDialog.Col(row, "Instructions"))
                Return DialogResult.OK
            End Using
        End Function

        ''' <summary>
        ''' The comment (RTF) editor, rtfText, pre-filled with text; OK sets RTFText. The dictionary
        ''' path is not used.
        ''' </summary>
        Public Function ShowRepair(ByVal strConn As String, ByVal text As String, ByVal title As String, ByVal b1 As Boolean, ByVal dicPath As String) As Integer
            ' Needs no Dock setting, because the smcDialog constructor docks the body to fill.
            Dim rtf As New RichTextBox With {.Name = "rtfText"}
            ' SetRichText loads RTF with its formatting and anything else as plain text.
            smcDialog.SetRichText(rtf, text)
            Using dlg As New smcDialog("dlgRepair", title, rtf)
                If dlg.Run() <> DialogResult.OK Then Return DialogResult.Cancel
                ' Rtf is read even when plain text was loaded, so RTFText always comes back as RTF
                ' markup.
                RTFText = rtf.Rtf
                Return DialogResult.OK
            End Using
        End Function

        ''' <summary>
        ''' Work orders of the work database; sets WOTaskNo (TaskID), WOCnt (UniqueID) and
        ''' WOTaskTitle (Subject).
        ''' </summary>
        Public Function ShowWOLookup(ByVal conn1 As String, ByVal conn2 As String) As Integer
            Dim dt As DataTable
            Try
                ' Only conn1 is queried; UniqueID is hidden in the grid but read back below.
                dt = smcDialog.GetTable(conn1, "SELECT UniqueID, TaskID, Subject, StartDate, Location FROM WorkOrders ORDER BY TaskID")
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Work Orders", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return DialogResult.Cancel
            End Try
            Using dlg As smcDialog = smcDialog.ForGrid("dlgWOLookup", "Work Orders", smcDialog.NewGrid(dt, "UniqueID"))
                If dlg.Run() <> DialogResult.OK Then Return DialogResult.Cancel
                Dim row As DataRow = dlg.SelectedRow()
                ' TaskID and Subject go through Col, so nulls become "", while UniqueID is
                ' converted with CInt.
                WOTaskNo = smcDialog.Col(row, "TaskID")
                WOCnt = CInt(row("UniqueID"))
                WOTaskTitle = smcDialog.Col(row, "Subject")
                Return DialogResult.OK
            End Using
        End Function
    End Class

End Namespace
