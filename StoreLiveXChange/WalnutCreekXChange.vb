Imports System.Configuration
Imports System.Net.Http
Imports Newtonsoft.Json

''' <summary>
''' Fetches a store's catalog items from the supplier's item feed (version 1). The feed's address is
''' the application setting "WalnutCreekXChangeURL"; the store is named by its customer account.
''' </summary>
Public Class WalnutCreekXChange

#Region " Events "

    ''' <summary>
    ''' Progress text for the user.
    ''' </summary>
    Public Event WriteMessage(ByVal msg As String)

    ''' <summary>
    ''' Text for the log file.
    ''' </summary>
    Public Event LogMessage(ByVal msg As String)

#End Region
#Region " Public Methods "

    ''' <summary>
    ''' Returns the items changed since lastSyncDate for the account. A failed fetch returns one
    ''' item named "ERROR" (see XChangeItem.ErrorList) after logging the reason.
    ''' </summary>
    Public Function GetItems(ByVal CustAccount As String, ByVal lastSyncDate As Date) As List(Of XChangeItem)
        Try
            Dim url As String = ConfigurationManager.AppSettings("WalnutCreekXChangeURL")
            If String.IsNullOrEmpty(url) Then Throw New ConfigurationErrorsException("The WalnutCreekXChangeURL setting is empty.")
            RaiseEvent WriteMessage("Downloading items...")
            Dim query As String = String.Format("account={0}&since={1}", Uri.EscapeDataString(If(CustAccount, String.Empty)), Uri.EscapeDataString(lastSyncDate.ToString("s")))
            Using client As New HttpClient()
                Dim items As List(Of XChangeItem) = FetchItems(client, url & If(url.Contains("?"), "&", "?") & query)
                RaiseEvent WriteMessage(String.Format("Downloaded {0} items.", items.Count))
                Return items
            End Using
        Catch ex As Exception
            RaiseEvent LogMessage("Walnut Creek item download failed: " & ex.ToString())
            Return XChangeItem.ErrorList(ex.Message)
        End Try
    End Function

#End Region
#Region " Friend Methods "

    ''' <summary>
    ''' GETs url and reads the reply as a JSON array of items (an empty reply is no items).
    ''' Throws when the service answers with an error status.
    ''' </summary>
    Friend Shared Function FetchItems(ByVal client As HttpClient, ByVal url As String) As List(Of XChangeItem)
        Using response As HttpResponseMessage = client.GetAsync(url).GetAwaiter().GetResult()
            Dim body As String = response.Content.ReadAsStringAsync().GetAwaiter().GetResult()
            If Not response.IsSuccessStatusCode Then
                Throw New HttpRequestException(String.Format("{0} {1}: {2}", CInt(response.StatusCode), response.ReasonPhrase, body))
            End If
            Return If(JsonConvert.DeserializeObject(Of List(Of XChangeItem))(body), New List(Of XChangeItem))
        End Using
    End Function

#End Region

End Class
