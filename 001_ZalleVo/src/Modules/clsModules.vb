Namespace Global.smcModules

    ''' <summary>
    ''' Shared inventory services of the main database.
    ''' </summary>
    Public Class clsModules

        ''' <summary>
        ''' Logs one movement of a part in PartsMovement: when, why and how many, with the three
        ''' free texts (those given) as its notes. The stock on hand is changed by the caller
        ''' (frmWOParts deducts it before logging, and may skip the deduction), not here.
        ''' </summary>
        Public Sub PartsMovement(ByVal strConn As String, ByVal PartID As Integer, ByVal strReason As String, ByVal Qty As Double,
                                 ByVal strNote1 As String, ByVal strNote2 As String, ByVal strNote3 As String)
            Dim notes As New List(Of String)
            For Each n As String In {strNote1, strNote2, strNote3}
                If Trim(n) <> "" Then notes.Add(Trim(n))
            Next
            Using conn As New OleDb.OleDbConnection(strConn)
                conn.Open()
                Dim cmd As New OleDb.OleDbCommand("INSERT INTO PartsMovement (PartID, MoveDate, Reason, Qty, Notes) VALUES (?, ?, ?, ?, ?)", conn)
                cmd.Parameters.AddWithValue("@PartID", PartID)
                cmd.Parameters.AddWithValue("@MoveDate", Now)
                cmd.Parameters.AddWithValue("@Reason", strReason)
                cmd.Parameters.AddWithValue("@Qty", Qty)
                cmd.Parameters.AddWithValue("@Notes", Join(notes.ToArray(), " / "))
                cmd.ExecuteNonQuery()
            End Using
        End Sub

    End Class

End Namespace
