Imports smcLookups

Namespace Global.smcDocs

    ''' <summary>
    ''' Text editor, link editor and document list. ShowTextEditor and ShowLinks return 1 (OK) or
    ''' 2 (Cancel); the matching fields then hold the result.
    ''' </summary>
    Public Class clsDocs
        ''' <summary>
        ''' The module whose documents ShowDocs lists.
        ''' </summary>
        Public Enum mods
            ''' <summary>
            ''' WOs is the only member, so ShowDocs' docModule can take just this one value.
            ''' </summary>
            WOs
        End Enum

        ''' <summary>
        ''' Holds the last text accepted in ShowTextEditor; a cancelled editor leaves it as it was,
        ''' so callers read it only after a result of 1.
        ''' </summary>
        Public PlainText As String = ""
        ''' <summary>
        ''' LinkPath is stored trimmed and LinkDescription exactly as typed; both keep their earlier
        ''' values when ShowLinks is cancelled.
        ''' </summary>
        Public LinkPath As String = ""
        Public LinkDescription As String = ""

        ''' <summary>
        ''' A plain text editor (txtText) pre-filled with text; OK sets PlainText.
        ''' </summary>
        Public Function ShowTextEditor(ByVal text As String, ByVal title As String, ByVal s3 As String) As Integer
            ' With word wrap off and both scroll bars, long lines stay whole and scroll sideways,
            ' and AcceptsReturn lets Enter put a line break into the box.
            Dim txt As New TextBox With {.Name = "txtText", .Multiline = True, .ScrollBars = ScrollBars.Both,
                                         .AcceptsReturn = True, .WordWrap = False, .Text = text}
            Using dlg As New smcDialog("dlgTextEditor", title, txt)
                ' Clearing AcceptButton stops Enter from pressing OK, so Enter only adds lines and
                ' the editor closes with OK just by a click.
                dlg.AcceptButton = Nothing
                ' Run turns every close other than OK into 2, so this one comparison covers Cancel
                ' and the window's close box alike.
                If dlg.Run() <> DialogResult.OK Then Return DialogResult.Cancel
                PlainText = txt.Text
                Return DialogResult.OK
            End Using
        End Function

        ''' <summary>
        ''' Edits a link (txtDescription, txtLink, btnBrowse picks a file); OK sets LinkDescription
        ''' and LinkPath.
        ''' </summary>
        Public Function ShowLinks(ByVal description As String, ByVal link As String) As Integer
            ' The first column fits the labels, the second takes all spare width for the text
            ' boxes, and the third fits Browse; only rows 0 and 1 receive controls.
            Dim pnl As New TableLayoutPanel With {.ColumnCount = 3, .RowCount = 3}
            pnl.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            pnl.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            pnl.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            Dim txtDescription As New TextBox With {.Name = "txtDescription", .Text = description, .Dock = DockStyle.Fill}
            Dim txtLink As New TextBox With {.Name = "txtLink", .Text = link, .Dock = DockStyle.Fill}
            Dim btnBrowse As New Button With {.Name = "btnBrowse", .Text = "Browse...", .AutoSize = True}
            pnl.Controls.Add(New Label With {.Text = "Description", .AutoSize = True, .Anchor = AnchorStyles.Left}, 0, 0)
            pnl.Controls.Add(txtDescription, 1, 0)
            pnl.Controls.Add(New Label With {.Text = "Link", .AutoSize = True, .Anchor = AnchorStyles.Left}, 0, 1)
            pnl.Controls.Add(txtLink, 1, 1)
            pnl.Controls.Add(btnBrowse, 2, 1)
            ' Browse replaces txtLink with the chosen file's full name; cancelling the file dialog
            ' leaves the typed link unchanged.
            AddHandler btnBrowse.Click, Sub()
                                            Using ofd As New OpenFileDialog
                                                ofd.Title = "Select the linked file"
                                                If ofd.ShowDialog() = DialogResult.OK Then txtLink.Text = ofd.FileName
                                            End Using
                                        End Sub
            Using dlg As New smcDialog("dlgLinks", "Attachment Link", pnl)
                ' Set after construction, this size replaces the constructor's 640 by 460 so the
                ' two rows and the bottom bar fit tightly.
                dlg.Size = New Size(560, 160)
                ' btnOK_Click raises Accepting and sets OK only if e.Cancel stays False, so an
                ' empty link keeps the dialog open behind the message; a link of only spaces
                ' counts as empty because of Trim.
                AddHandler dlg.Accepting, Sub(s, e)
                                              If Trim(txtLink.Text) = "" Then
                                                  MessageBox.Show("A link must be entered.", "Attachment Link", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                  e.Cancel = True
                                              End If
                                          End Sub
                If dlg.Run() <> DialogResult.OK Then Return DialogResult.Cancel
                ' The saved link is trimmed, so "  C:\a.txt " is stored as "C:\a.txt".
                LinkPath = Trim(txtLink.Text)
                LinkDescription = txtDescription.Text
                Return DialogResult.OK
            End Using
        End Function

        ''' <summary>
        ''' Lists the documents (Attachments rows) of the module in the database given; btnOpen or a
        ''' double click opens the selected link with the system's program for it.
        ''' </summary>
        Public Sub ShowDocs(ByVal strConn As String, ByVal docModule As mods, ByVal s1 As String, ByVal b1 As Boolean, ByVal s2 As String, ByVal s3 As String)
            Dim dt As DataTable
            Try
                ' Every Attachments row is read, sorted by ParentID and then Description; AttachID
                ' is hidden in the grid but remains in each row.
                dt = smcDialog.GetTable(strConn, "SELECT AttachID, ParentID, Description, Link FROM Attachments ORDER BY ParentID, Description")
            Catch ex As Exception
                ' When the query fails, its error text is shown and no list opens.
                MessageBox.Show(ex.Message, "Maintenance Documents", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            Using dlg As smcDialog = smcDialog.ForGrid("dlgDocs", "Maintenance Documents", smcDialog.NewGrid(dt, "AttachID"))
                ' Only the caption and name change: the button stays the AcceptButton, still
                ' raises Accepting, and a double click on a row presses it through ForGrid.
                dlg.btnOK.Text = "Open"
                dlg.btnOK.Name = "btnOpen"
                dlg.btnCancel.Text = "Close"
                ' Because every Accepting is cancelled, DialogResult never becomes OK; the list
                ' closes only by Close or the window box.
                AddHandler dlg.Accepting, Sub(s, e)
                                              ' Opening keeps the list up.
                                              e.Cancel = True
                                              ' btnOK_Click raises Accepting only when a row is
                                              ' selected, so SelectedRow is not Nothing here, and
                                              ' Col gives "" for a null Link, which the next line
                                              ' skips.
                                              Dim sPath As String = smcDialog.Col(dlg.SelectedRow(), "Link")
                                              If Trim(sPath) = "" Then Exit Sub
                                              Try
                                                  ' A failure here is reported with the path added on
                                                  ' a new line, and the list stays open for another
                                                  ' choice.
                                                  Process.Start(sPath)
                                              Catch ex As Exception
                                                  MessageBox.Show(ex.Message & vbCrLf & sPath, "Open Document", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                              End Try
                                          End Sub
                ' The result is not needed, since ShowDocs returns nothing.
                dlg.Run()
            End Using
        End Sub
    End Class

End Namespace
