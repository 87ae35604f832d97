Imports System.IO
Imports System.Net
Imports System.Net.Mail

Namespace Global.smcMail

    ''' <summary>
    ''' E-mail of the Maintenance Coordinator programs, sent through System.Net.Mail with the mail
    ''' settings kept in the MainSettings row of the main database the caller names. Without a
    ''' server, messages are written to the pickup folder as .eml files.
    ''' </summary>
    Public Class clsMail

        ''' <summary>
        ''' The recipient list chosen in ShowRecipients, addresses separated by "; ".
        ''' </summary>
        Public MailTo As String = ""

        ''' <summary>
        ''' ReadSettings, the settings dialog's captions and its parameter list all share this
        ''' column order. ShowMailSettings also picks boxes 2, 3 and 5 as port, SSL and password by
        ''' index, so reordering this list breaks those.
        ''' </summary>
        Private Const SettingsColumns As String = "MailFrom, MailServer, MailPort, MailSSL, MailUser, MailPassword, MailPickupDir"
        ''' <summary>
        ''' Holds the reason the last sendMail returned 0. ShowComposer shows it to the user.
        ''' </summary>
        Private lastError As String = ""

        ''' <summary>
        ''' Sends an HTML mail to one or more addresses (separated by ";" or ","), with an optional
        ''' attachment and copy list. Returns 1 when the mail was handed over, 0 otherwise.
        ''' </summary>
        Public Function sendMail(ByVal strConn As String, ByVal strTo As String, ByVal strSubject As String, ByVal strBody As String,
                                 ByVal strAttachment As String, ByVal strCC As String) As Integer
            ' Cleared first so that a message left from an earlier failure never follows a
            ' successful send.
            lastError = ""
            Try
                ' ReadSettings can throw, for example when the database cannot be opened. The
                ' Catch below turns that into a 0 result with the message in lastError.
                Dim settings As DataRow = ReadSettings(strConn)
                If settings Is Nothing OrElse ColText(settings, "MailFrom") = "" Then
                    lastError = "The mail settings have no sender address."
                    Return 0
                End If
                Using msg As New MailMessage()
                    msg.From = New MailAddress(ColText(settings, "MailFrom"))
                    ' Both lists go through SplitAddresses, so "a@x; b@y" and "a@x,b@y" each add
                    ' two addresses, and an empty CC adds none. One malformed address makes
                    ' MailAddress throw, and the whole mail fails with 0.
                    AddAddresses(msg.To, strTo)
                    AddAddresses(msg.CC, strCC)
                    ' Only To is counted, so a mail with copy addresses but no To address is
                    ' refused.
                    If msg.To.Count = 0 Then
                        lastError = "No recipient."
                        Return 0
                    End If
                    msg.Subject = strSubject
                    msg.Body = strBody
                    msg.IsBodyHtml = True
                    ' A blank or whitespace-only attachment means no attachment. A path to a
                    ' missing file throws and is caught below.
                    If Trim(strAttachment) <> "" Then msg.Attachments.Add(New Attachment(strAttachment))

                    Dim smtp As New SmtpClient()
                    ' A named server always wins. The pickup folder is used only when MailServer
                    ' is empty.
                    If ColText(settings, "MailServer") <> "" Then
                        smtp.Host = ColText(settings, "MailServer")
                        ' Val reads the leading number of the text. "587" gives 587, while "" or
                        ' "abc" give 0 and leave the client's default port.
                        If Val(ColText(settings, "MailPort")) > 0 Then smtp.Port = CInt(Val(ColText(settings, "MailPort")))
                        ' CStr of a Boolean column gives "True" or "False", so this text
                        ' comparison reads the stored flag.
                        smtp.EnableSsl = ColText(settings, "MailSSL") = "True"
                        If ColText(settings, "MailUser") <> "" Then
                            smtp.Credentials = New NetworkCredential(ColText(settings, "MailUser"), ColText(settings, "MailPassword"))
                        End If
                    Else
                        Dim pickup As String = ColText(settings, "MailPickupDir")
                        If pickup = "" Then
                            lastError = "The mail settings name neither a server nor a pickup folder."
                            Return 0
                        End If
                        ' A relative folder such as "Mail" is placed under the folder
                        ' TempFolderPath returns.
                        If Not Path.IsPathRooted(pickup) Then pickup = Path.Combine(TempFolderPath(), pickup)
                        ' CreateDirectory does nothing when the folder already exists. It
                        ' guarantees the folder is there for Send.
                        Directory.CreateDirectory(pickup)
                        smtp.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory
                        smtp.PickupDirectoryLocation = pickup
                    End If
                    ' In pickup mode Send writes the message as an .eml file into the folder
                    ' instead of connecting to a server.
                    smtp.Send(msg)
                End Using
                ' 1 only means the mail was handed to the server or written to the folder, not
                ' that it was delivered.
                Return 1
            Catch ex As Exception
                lastError = ex.Message
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' A mail window pre-filled with recipients, subject, text and attachment; Send mails it.
        ''' </summary>
        Public Sub ShowComposer(ByVal strConn As String, ByVal strTo As String, ByVal strSubject As String, ByVal strBody As String, ByVal strAttachment As String)
            Dim dlg As Form = NewDialog("Compose Mail", "Send")
            Dim txtTo As TextBox = AddField(dlg, "To", strTo)
            Dim txtSubject As TextBox = AddField(dlg, "Subject", strSubject)
            Dim txtAttach As TextBox = AddField(dlg, "Attachment", strAttachment)
            Dim txtBody As TextBox = AddField(dlg, "Message", strBody, True)
            ' FormClosing runs before the window closes, so a failed send can cancel the close and
            ' keep the user's text for another try. Cancel or closing the window skips sending,
            ' because DialogResult is then not OK.
            AddHandler dlg.FormClosing, Sub(s, e)
                                            If dlg.DialogResult <> DialogResult.OK Then Exit Sub
                                            ' sendMail always sends HTML, so the text is encoded
                                            ' and line breaks become <BR>. CrLf is replaced before
                                            ' Lf so that each Windows break yields one <BR>, not
                                            ' two.
                                            Dim html As String = WebUtility.HtmlEncode(txtBody.Text).Replace(vbCrLf, "<BR>").Replace(vbLf, "<BR>")
                                            If sendMail(strConn, txtTo.Text, txtSubject.Text, html, txtAttach.Text, "") = 1 Then
                                                MessageBox.Show("Message sent to: " & txtTo.Text, "Compose Mail", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            Else
                                                MessageBox.Show("The message could not be sent." & vbCrLf & vbCrLf & lastError, "Compose Mail", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                e.Cancel = True
                                            End If
                                        End Sub
            dlg.ShowDialog()
            ' ShowDialog leaves the form alive, so it is disposed here once it has closed.
            dlg.Dispose()
        End Sub

        ''' <summary>
        ''' Edits the mail settings of the database and saves them on OK.
        ''' </summary>
        Public Sub ShowMailSettings(ByVal strConn As String, ByVal strTitle As String)
            Dim settings As DataRow
            Try
                ' If the settings cannot be read, the method stops before any dialog is shown.
                settings = ReadSettings(strConn)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Mail Settings", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            Dim dlg As Form = NewDialog(If(Trim(strTitle) = "", "Mail Settings", strTitle), "OK")
            Dim boxes As New List(Of TextBox)
            Dim captions() As String = {"Sender address", "SMTP server", "SMTP port", "Use SSL (True/False)", "User name", "Password", "Pickup folder (without server)"}
            ' Splitting on ", " gives the seven column names in SettingsColumns order. These pair
            ' one by one with captions, so both arrays must keep the same length.
            Dim names() As String = Split(SettingsColumns, ", ")
            For i As Integer = 0 To names.Length - 1
                ' With no settings row, every field starts empty, and saving inserts a new row.
                boxes.Add(AddField(dlg, captions(i), If(settings Is Nothing, "", ColText(settings, names(i)))))
            Next
            ' Index 5 is MailPassword in SettingsColumns order.
            boxes(5).UseSystemPasswordChar = True
            If dlg.ShowDialog() = DialogResult.OK Then
                Try
                    Dim values As New List(Of Object)
                    For Each b As TextBox In boxes
                        values.Add(Trim(b.Text))
                    Next
                    ' Port text is stored as a number through Val: "25" gives 25, and "" gives 0.
                    values(2) = CInt(Val(values(2)))
                    ' Any capitalisation of "true" saves True. Every other text saves False.
                    values(3) = (LCase(CStr(values(3))) = "true")
                    Dim strSql As String
                    If settings Is Nothing Then
                        strSql = "INSERT INTO MainSettings (" & SettingsColumns & ") VALUES (?, ?, ?, ?, ?, ?, ?)"
                    Else
                        ' The Replace turns "MailFrom, MailServer, …" into "MailFrom = ?,
                        ' MailServer = ?, …", and the appended " = ?" closes the last column,
                        ' giving seven placeholders. SettingsID is then added as the eighth value
                        ' for the WHERE.
                        strSql = "UPDATE MainSettings SET " & Replace(SettingsColumns, ",", " = ?,") & " = ? WHERE SettingsID = ?"
                        ' Only the first row, the one with the lowest SettingsID that ReadSettings
                        ' returned, is updated.
                        values.Add(settings("SettingsID"))
                    End If
                    Using conn As New OleDb.OleDbConnection(strConn)
                        conn.Open()
                        Dim cmd As New OleDb.OleDbCommand(strSql, conn)
                        For i As Integer = 0 To values.Count - 1
                            ' OleDb binds ? placeholders by position, not by name, so the values
                            ' list must follow the column order. The @p names are only labels.
                            cmd.Parameters.AddWithValue("@p" & i.ToString, values(i))
                        Next
                        cmd.ExecuteNonQuery()
                    End Using
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Mail Settings", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
            dlg.Dispose()
        End Sub

        ''' <summary>
        ''' Edits a recipient list, one address per line. Returns 1 on OK (the list is then in
        ''' MailTo), 2 when cancelled.
        ''' </summary>
        Public Function ShowRecipients(ByVal strConn As String, ByVal strList As String, ByVal strTitle As String, ByVal AllowEmpty As Boolean) As Integer
            Dim dlg As Form = NewDialog(If(Trim(strTitle) = "", "Recipients", Trim(strTitle)), "OK")
            ' A stored list "a@x; b@y" is shown as one address per line.
            Dim lines As String = Join(SplitAddresses(strList).ToArray(), vbCrLf)
            Dim txtList As TextBox = AddField(dlg, "Recipients (one address per line)", lines, True)
            AddHandler dlg.FormClosing, Sub(s, e)
                                            If dlg.DialogResult <> DialogResult.OK Then Exit Sub
                                            Dim list As List(Of String) = SplitAddresses(txtList.Text)
                                            For Each a As String In list
                                                ' Each address must pass ValidEmail. The first one
                                                ' that fails is named, and the close is cancelled so
                                                ' the user can correct it.
                                                If Not ValidEmail(a, False) Then
                                                    MessageBox.Show("Invalid email address: " & a, "Recipients", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                    e.Cancel = True
                                                    Exit Sub
                                                End If
                                            Next
                                            ' An empty list is accepted only when AllowEmpty is
                                            ' set, and MailTo then becomes "".
                                            If list.Count = 0 AndAlso Not AllowEmpty Then
                                                MessageBox.Show("Enter at least one address.", "Recipients", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                e.Cancel = True
                                                Exit Sub
                                            End If
                                            ' MailTo is set only on an accepted OK. After Cancel
                                            ' it keeps its earlier value.
                                            MailTo = Join(list.ToArray(), "; ")
                                        End Sub
            Dim result As DialogResult = dlg.ShowDialog()
            dlg.Dispose()
            Return If(result = DialogResult.OK, 1, 2)
        End Function

        ''' <summary>
        ''' The first MainSettings row of the database, or Nothing when there is none.
        ''' </summary>
        Private Function ReadSettings(ByVal strConn As String) As DataRow
            Dim dt As New DataTable
            ' ORDER BY SettingsID makes the first row the one with the lowest SettingsID, which is
            ' also the row ShowMailSettings updates.
            Using da As New OleDb.OleDbDataAdapter("SELECT SettingsID, " & SettingsColumns & " FROM MainSettings ORDER BY SettingsID", strConn)
                da.Fill(dt)
            End Using
            If dt.Rows.Count = 0 Then Return Nothing
            Return dt.Rows(0)
        End Function

        Private Shared Function ColText(ByVal row As DataRow, ByVal column As String) As String
            If IsDBNull(row(column)) Then Return ""
            Return Trim(CStr(row(column)))
        End Function

        Private Shared Function SplitAddresses(ByVal strList As String) As List(Of String)
            Dim list As New List(Of String)
            ' Splitting on ; , CR and LF accepts any mix, so "a@x;" followed by a line break and
            ' "b@y" gives two entries. Blanks are dropped, and Nothing is treated as an empty
            ' list.
            For Each a As String In (If(strList, "")).Split({";"c, ","c, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                If Trim(a) <> "" Then list.Add(Trim(a))
            Next
            Return list
        End Function

        Private Shared Sub AddAddresses(ByVal target As MailAddressCollection, ByVal strList As String)
            For Each a As String In SplitAddresses(strList)
                target.Add(New MailAddress(a))
            Next
        End Sub

        ''' <summary>
        ''' An empty dialog: fields are stacked from the top by AddField, OK/Cancel at the bottom.
        ''' </summary>
        Private Shared Function NewDialog(ByVal strTitle As String, ByVal okText As String) As Form
            Dim dlg As New Form With {.Text = strTitle, .Size = New Size(520, 420), .StartPosition = FormStartPosition.CenterParent,
                                      .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False}
            ' AddField finds this panel by the name pnlFields. The two columns hold caption and
            ' box, and the box column takes the spare width.
            Dim fields As New TableLayoutPanel With {.Name = "pnlFields", .Dock = DockStyle.Fill, .ColumnCount = 2, .Padding = New Padding(6)}
            fields.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            fields.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            ' With right-to-left flow, Cancel is added first and sits at the far right, with OK to
            ' its left.
            Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 36}
            Dim btnCancel As New Button With {.Name = "btnCancel", .Text = "Cancel", .DialogResult = DialogResult.Cancel}
            Dim btnOK As New Button With {.Name = "btnOK", .Text = okText, .DialogResult = DialogResult.OK}
            buttons.Controls.Add(btnCancel)
            buttons.Controls.Add(btnOK)
            ' The Fill panel is added before the Bottom bar so the bar takes its strip first and
            ' the fields fill what is left.
            dlg.Controls.Add(fields)
            dlg.Controls.Add(buttons)
            ' Enter presses OK and Esc presses Cancel. In a multi-line box, AcceptsReturn makes
            ' Enter start a new line instead.
            dlg.AcceptButton = btnOK
            dlg.CancelButton = btnCancel
            Return dlg
        End Function

        ''' <summary>
        ''' Adds a caption and a text box to the dialog; a multi-line box takes the space left.
        ''' </summary>
        Private Shared Function AddField(ByVal dlg As Form, ByVal caption As String, ByVal value As String, Optional ByVal multiLine As Boolean = False) As TextBox
            ' This only works on a form made by NewDialog, since it relies on the pnlFields panel
            ' being there.
            Dim fields As TableLayoutPanel = CType(dlg.Controls("pnlFields"), TableLayoutPanel)
            Dim txt As New TextBox With {.Text = value, .Dock = DockStyle.Fill, .Multiline = multiLine}
            If multiLine Then
                txt.ScrollBars = ScrollBars.Vertical
                txt.AcceptsReturn = True
                ' A single Percent row takes all the height left over by the AutoSize rows. A
                ' second multi-line field would share that height with the first.
                fields.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
            Else
                fields.RowStyles.Add(New RowStyle(SizeType.AutoSize))
            End If
            ' The label and the box fill the two columns, so each call adds exactly one row.
            fields.Controls.Add(New Label With {.Text = caption, .AutoSize = True, .Anchor = AnchorStyles.Left})
            fields.Controls.Add(txt)
            Return txt
        End Function

    End Class

End Namespace
