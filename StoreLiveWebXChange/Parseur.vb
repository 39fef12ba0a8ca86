Imports System.Net.Http
Imports System.Threading.Tasks
Imports Newtonsoft.Json.Linq

''' <summary>
''' Reads the orders that a Parseur mailbox parser has extracted, through the Parseur REST API at the
''' address the settings give, signing each request with the API key.
''' </summary>
Public Class Parseur

#Region " Members "

    Private m_URL As String
    Private m_APIKey As String
    Private m_ParserName As String

#End Region
#Region " Events "

    Public Event WriteLogMessage(ByVal msg As String)

    Public Event WriteLogException(ByVal msg As String, ByVal ex As Exception)

#End Region
#Region " Constructors "

    ''' <summary>
    ''' parserName is the parser's name, or its id.
    ''' </summary>
    Public Sub New(ByVal url As String, ByVal apiKey As String, ByVal parserName As String)
        m_URL = If(url, String.Empty).TrimEnd("/"c)
        m_APIKey = apiKey
        m_ParserName = parserName
    End Sub

#End Region
#Region " Public Methods "

    ''' <summary>
    ''' The orders of the documents the parser received after the date given. A document whose
    ''' result cannot be read is logged and skipped; a failed request throws.
    ''' </summary>
    Public Async Function GetOrders(ByVal since As Date) As Task(Of List(Of ParseurOrder))
        Dim orders As New List(Of ParseurOrder)
        Using client As New HttpClient()
            client.DefaultRequestHeaders.TryAddWithoutValidation("Authorization", If(m_APIKey, String.Empty))
            Dim parserId As String = Await GetParserId(client)
            Dim url As String = String.Format("{0}/parser/{1}/document_set?received_after={2}", m_URL, Uri.EscapeDataString(parserId), Uri.EscapeDataString(since.ToString("s")))
            ' Pages are followed through their "next" address until there is none.
            Do While Not String.IsNullOrEmpty(url)
                Dim page As JObject = Await GetJson(client, url)
                For Each doc As JToken In If(page("results"), New JArray())
                    Dim received As JToken = doc("received")
                    If received IsNot Nothing AndAlso received.Type = JTokenType.Date AndAlso CDate(received) <= since Then Continue For
                    Dim result As JToken = doc("result")
                    If result Is Nothing OrElse result.Type = JTokenType.Null Then Continue For
                    Try
                        If result.Type = JTokenType.String Then result = JToken.Parse(CStr(result))
                        orders.Add(result.ToObject(Of ParseurOrder)())
                    Catch ex As Exception
                        RaiseEvent WriteLogException(String.Format("Parseur document {0} could not be read.", doc("id")), ex)
                    End Try
                Next
                url = If(page("next") Is Nothing OrElse page("next").Type = JTokenType.Null, Nothing, CStr(page("next")))
            Loop
        End Using
        RaiseEvent WriteLogMessage(String.Format("Parseur returned {0} orders.", orders.Count))
        Return orders
    End Function

#End Region
#Region " Private Methods "

    ''' <summary>
    ''' An all-digit parser name is taken as the id; otherwise the parser of that name is looked up.
    ''' </summary>
    Private Async Function GetParserId(ByVal client As HttpClient) As Task(Of String)
        If String.IsNullOrEmpty(m_ParserName) Then Throw New InvalidOperationException("No Parseur parser name is set.")
        If m_ParserName.All(AddressOf Char.IsDigit) Then Return m_ParserName
        Dim list As JObject = Await GetJson(client, String.Format("{0}/parser?search={1}", m_URL, Uri.EscapeDataString(m_ParserName)))
        For Each p As JToken In If(list("results"), New JArray())
            If String.Equals(CStr(p("name")), m_ParserName, StringComparison.OrdinalIgnoreCase) Then Return CStr(p("id"))
        Next
        Throw New InvalidOperationException("No Parseur parser is named """ & m_ParserName & """.")
    End Function

    Private Async Function GetJson(ByVal client As HttpClient, ByVal url As String) As Task(Of JObject)
        Using response As HttpResponseMessage = Await client.GetAsync(url)
            Dim body As String = Await response.Content.ReadAsStringAsync()
            If Not response.IsSuccessStatusCode Then
                Throw New HttpRequestException(String.Format("Parseur request {0} failed: {1} {2}: {3}", url, CInt(response.StatusCode), response.ReasonPhrase, body))
            End If
            Return JObject.Parse(body)
        End Using
    End Function

#End Region

End Class
