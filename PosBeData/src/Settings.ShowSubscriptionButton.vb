' Reads the ShowSubscriptionButton setting and turns its text into a Boolean, where only TRUE, Y
' or YES in any letter case count as true.
Imports PosCommon
Imports GalriVik
Imports System.Web.Services.Protocols

Partial Public Class Settings

    Public ReadOnly Property ShowSubscriptionButton() As Boolean
        Get
            Try
                Dim strVal As String = GetSetting("ShowSubscriptionButton", Nothing, -1).Value_TX
                If strVal IsNot Nothing Then
                    If strVal.ToUpper = "TRUE" OrElse strVal.ToUpper = "Y" OrElse strVal.ToUpper = "YES" Then Return True
                End If
                Return False
            Catch ex As Exception
                ' Any exception during the lookup is logged and reported as False.
                Logging.WriteException("ShowSubscriptionButton setting not found. Returning False", ex, m_DataManager)
            End Try
            Return False
        End Get
    End Property
End Class
