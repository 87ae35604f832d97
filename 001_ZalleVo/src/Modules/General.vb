Namespace Global.smcModules

    ''' <summary>
    ''' Start-up checks of the Maintenance Coordinator programs against the main database.
    ''' </summary>
    Public Class General

        ''' <summary>
        ''' True when the logged-on user may run the scheduler. The user's security record is read
        ''' by modSchedulerRights.GetZalleVoRights, which also loads the rights flags from it and
        ''' tells a refused user why.
        ''' </summary>
        Public Shared Function GetSchedulerRights() As Boolean
            Return ZalleVo.modSchedulerRights.GetZalleVoRights()
        End Function

        ''' <summary>
        ''' Runs the SQL on the main database and returns its rows as a recordset positioned on the
        ''' first row. Runs before the settings are loaded, so it reads the connection string itself.
        ''' </summary>
        Public Shared Function GetDBRecordset(ByVal strSQL As String) As ADODB.Recordset
            Dim rs As New ADODB.Recordset
            rs.Open(strSQL, ZalleVo.My.Settings.MCMainConnectionString)
            Return rs
        End Function

    End Class

End Namespace
