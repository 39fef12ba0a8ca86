Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Text
Imports Newtonsoft.Json
Imports StoreLiveWebXChange.ThreeDCartWebObjects

''' <summary>
''' Reads customers and orders from a shop's REST API at the address the integration's settings
''' give, signing every request with HTTP Basic credentials (user and API key). Lists are read a
''' page at a time until a short page.
''' </summary>
Public Class ThreeDCart

#Region " Members "

    Private Const PageSize As Integer = 100

    Private m_URL As String
    Private m_User As String
    Private m_APIKey As String

#End Region
#Region " Events "

    ''' <summary>
    ''' Text for the log.
    ''' </summary>
    Public Event WriteLogMessage(ByVal msg As String)

#End Region
#Region " Constructors "

    Public Sub New(ByVal url As String, ByVal user As String, ByVal apiKey As String)
        m_URL = If(url, String.Empty).TrimEnd("/"c)
        m_User = user
        m_APIKey = apiKey
    End Sub

#End Region
#Region " Properties "

    ''' <summary>
    ''' When True every request address and reply is written to the log.
    ''' </summary>
    Public Property Debug As Boolean

#End Region
#Region " Public Methods "

    ''' <summary>
    ''' All customers of the shop.
    ''' </summary>
    Public Function DownloadWebsiteCustomers() As CustomerList
        Dim result As New CustomerList
        result.customers.AddRange(GetAll(Of Customer)("/Customers", String.Empty))
        RaiseEvent WriteLogMessage(String.Format("Downloaded {0} web customers.", result.customers.Count))
        Return result
    End Function

    ''' <summary>
    ''' The orders placed since the date given.
    ''' </summary>
    Public Function DownloadWebsiteOrders(ByVal since As Date) As WebOrders
        Dim result As New WebOrders
        result.orders.AddRange(GetAll(Of Order)("/Orders", "datestart=" & Uri.EscapeDataString(since.ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture))))
        RaiseEvent WriteLogMessage(String.Format("Downloaded {0} web orders since {1}.", result.orders.Count, since))
        Return result
    End Function

#End Region
#Region " Private Methods "

    ''' <summary>
    ''' Reads every page of a list. A 404 reply counts as an empty page, any other failure is
    ''' logged and thrown, so callers never take a failed read for an empty shop.
    ''' </summary>
    Private Function GetAll(Of T)(ByVal resource As String, ByVal filter As String) As List(Of T)
        Dim all As New List(Of T)
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Authorization = New AuthenticationHeaderValue("Basic", Convert.ToBase64String(Encoding.UTF8.GetBytes(m_User & ":" & m_APIKey)))
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            Dim offset As Integer = 0
            Do
                Dim url As String = String.Format("{0}{1}?limit={2}&offset={3}", m_URL, resource, PageSize, offset)
                If filter <> String.Empty Then url &= "&" & filter
                If Debug Then RaiseEvent WriteLogMessage("GET " & url)
                Dim page As List(Of T)
                Using response As HttpResponseMessage = client.GetAsync(url).GetAwaiter().GetResult()
                    Dim body As String = response.Content.ReadAsStringAsync().GetAwaiter().GetResult()
                    If Debug Then RaiseEvent WriteLogMessage(CInt(response.StatusCode) & " " & body)
                    If response.StatusCode = HttpStatusCode.NotFound Then
                        page = New List(Of T)
                    ElseIf Not response.IsSuccessStatusCode Then
                        Dim msg As String = String.Format("Web request {0} failed: {1} {2}", url, CInt(response.StatusCode), response.ReasonPhrase)
                        RaiseEvent WriteLogMessage(msg)
                        Throw New HttpRequestException(msg)
                    Else
                        page = If(JsonConvert.DeserializeObject(Of List(Of T))(body), New List(Of T))
                    End If
                End Using
                all.AddRange(page)
                offset += page.Count
                If page.Count < PageSize Then Exit Do
            Loop
        End Using
        Return all
    End Function

#End Region

End Class
