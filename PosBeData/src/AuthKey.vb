' Plain data holder for license, user-count and subscription details, with no behavior of its own.
Imports Newtonsoft.Json
Imports StoreLiveWebXChange

Public Class AuthKey
    Public Property inventory As Boolean
    Public Property users As String
    Public Property posusers As String
    Public Property scales As String
    Public Property salt As String
    Public Property sig As String
    Public Property licensedto As String
    Public Property licensetypecode As String
    Public Property subscriptionexpire As Date
    Public Property qbsubscriptionexpire As Date
    ''' <summary>
    ''' Starts False, so a newly created key reads as invalid until a caller sets it.
    ''' </summary>
    Public Property isvalid As Boolean = False
End Class
