''' <summary>
''' Fetches the current UTC time from the data service, sets the local clock to it and logs the new
''' time. Any failure in the call, the clock change or the logging is logged here instead of thrown.
''' </summary>
Public Class TimeHelper
    Private m_DataManager As DataManager
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm

    End Sub
    Public Sub SyncServerTime()
        Try
            Dim c As PosBeServiceClient = m_DataManager.DataService
            Dim NowUTC As Date
            Try
                NowUTC = c.GetCurrentUTCDateTime(m_DataManager.UserAuth)
            Finally
                ' The client is closed in Finally so it is released even when the time request
                ' throws.
                Call c.Close()
            End Try
            Call PosCommon.DateTimeUtil.SetTime(NowUTC)

            Logging.WriteMessage("Time Update To: " & NowUTC.ToShortDateString & " " & NowUTC.ToShortTimeString, m_DataManager)
        Catch ex As Exception
            Logging.WriteException("Sync DateTimeWith Server", ex, m_DataManager)
        End Try
    End Sub
End Class
