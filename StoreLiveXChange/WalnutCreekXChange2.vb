Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json.Linq

''' <summary>
''' Fetches a store's catalog items from the supplier's version 2 service: it signs in with client
''' credentials at WCFLoginURL for a bearer token, then reads the items from
''' WCFURLBase/WCFURLENV/items.
''' </summary>
Public Class WalnutCreekXChange2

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
    ''' Returns the items changed since lastSyncDate for the account. A failed sign-in or fetch
    ''' returns one item named "ERROR" after logging the reason.
    ''' </summary>
    Public Function GetItems(ByVal CustAccount As String, ByVal lastSyncDate As Date, ByVal settings As WCFSettings) As List(Of XChangeItem)
        Try
            If settings Is Nothing OrElse String.IsNullOrEmpty(settings.WCFLoginURL) OrElse String.IsNullOrEmpty(settings.WCFURLBase) Then
                Throw New ArgumentException("The WCF login and base addresses must be set.")
            End If
            Using client As New HttpClient()
                RaiseEvent WriteMessage("Signing in...")
                client.DefaultRequestHeaders.Authorization = New AuthenticationHeaderValue("Bearer", GetToken(client, settings))

                RaiseEvent WriteMessage("Downloading items...")
                Dim url As String = settings.WCFURLBase.TrimEnd("/"c)
                If Not String.IsNullOrEmpty(settings.WCFURLENV) Then url &= "/" & settings.WCFURLENV.Trim("/"c)
                url &= String.Format("/items?account={0}&since={1}", Uri.EscapeDataString(If(CustAccount, String.Empty)), Uri.EscapeDataString(lastSyncDate.ToString("s")))
                Dim items As List(Of XChangeItem) = WalnutCreekXChange.FetchItems(client, url)
                RaiseEvent WriteMessage(String.Format("Downloaded {0} items.", items.Count))
                Return items
            End Using
        Catch ex As Exception
            RaiseEvent LogMessage("Walnut Creek (v2) item download failed: " & ex.ToString())
            Return XChangeItem.ErrorList(ex.Message)
        End Try
    End Function

#End Region
#Region " Private Methods "

    ''' <summary>
    ''' Client-credentials sign-in; returns the access_token of the reply.
    ''' </summary>
    Private Function GetToken(ByVal client As HttpClient, ByVal settings As WCFSettings) As String
        Dim form As New FormUrlEncodedContent(New Dictionary(Of String, String) From {
            {"grant_type", "client_credentials"},
            {"client_id", If(settings.WCFClientID, String.Empty)},
            {"client_secret", If(settings.WCFClientSecret, String.Empty)}})
        Using response As HttpResponseMessage = client.PostAsync(settings.WCFLoginURL, form).GetAwaiter().GetResult()
            Dim body As String = response.Content.ReadAsStringAsync().GetAwaiter().GetResult()
            If Not response.IsSuccessStatusCode Then
                Throw New HttpRequestException(String.Format("Sign-in failed: {0} {1}: {2}", CInt(response.StatusCode), response.ReasonPhrase, body))
            End If
            Dim token As String = CStr(JObject.Parse(body)("access_token"))
            If String.IsNullOrEmpty(token) Then Throw New HttpRequestException("The sign-in reply holds no access_token.")
            Return token
        End Using
    End Function

#End Region

End Class
