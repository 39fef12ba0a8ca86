' Records and reads the last sync time for each sync table, stored as one row in syncsettings
' keyed by the table's enum name. SetSyncTime tries an update first and falls back to an insert,
' so the row is created on first use. GetSyncTime returns a fixed default time when no row exists
' or the read fails.
Imports GalriVik
Imports System.Data.SQLite

Friend Class daoLocalSyncSettings
    Private m_DataManager As DataManager = Nothing

    Public Sub New(ByVal dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Works as an upsert by trial: ExecuteNonQuery returns the number of rows updated, so 0 means
    ''' this table has no row yet, and the same command with its two bound parameters is rerun as an
    ''' insert.
    ''' </summary>
    Public Sub SetSyncTime(ByVal st As SyncTables, ByVal syncTime As Date)
        Dim dbConn As SQLiteConnection
        dbConn = m_DataManager.GetNewSqliteConn.GetConn
        Dim upCmd As New SQLiteCommand("update syncsettings set lastUpdate_Dt = @P1 where tblName = @P2", dbConn)
        upCmd.Parameters.Add(New SQLiteParameter("@P1"))
        upCmd.Parameters.Add(New SQLiteParameter("@P2"))
        upCmd.Parameters("@P1").Value = syncTime
        upCmd.Parameters("@P2").Value = st.ToString
        Dim OpenSuccess As Boolean = False
        Try
            dbConn.Open()
            OpenSuccess = True
        Catch ex As Exception
            OpenSuccess = False
        End Try
        Try
        If upCmd.ExecuteNonQuery < 1 Then 'record did not exist
            upCmd.CommandText = "insert into syncsettings (LastUpdate_Dt, tblName) values (@P1, @P2)"
            upCmd.ExecuteNonQuery()
        End If
        Finally
        If OpenSuccess Then
            dbConn.Close()
        End If
        End Try
    End Sub
    Public Function GetSyncTime(ByVal st As SyncTables) As Date
        Dim dbConn As SQLiteConnection
        dbConn = m_DataManager.GetNewSqliteConn.GetConn
        Dim qCmd As New SQLiteCommand("select lastUpdate_Dt from SyncSettings where tblName = @P1", dbConn)
        qCmd.Parameters.Add(New SQLiteParameter("@P1"))
        qCmd.Parameters("@P1").Value = st.ToString
        ' This default is returned when the row is missing or when the query throws; the error is
        ' logged and not rethrown.
        Dim rv As Date = "01/01/2000 01:00:00"
        Dim OpenSuccess As Boolean = False
        Try
            dbConn.Open()
            OpenSuccess = True
            rv = CDate(qCmd.ExecuteScalar)
            ' ExecuteScalar gives Nothing when no row matches, and CDate(Nothing) yields the zero
            ' Date in year 1, which this test catches.
            If rv.Year <= 1 Then 'no record existed
                rv = "01/01/2000 01:00:00"
            End If
        Catch ex As Exception
            Logging.WriteException("Get Sync Time Failed", ex, m_DataManager)
        Finally
            If OpenSuccess Then
                dbConn.Close()
            End If
        End Try
        Return rv
    End Function

End Class
