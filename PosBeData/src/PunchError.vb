''' <summary>
''' Holds one punch error for display: a message plus the punch, date, user and reference code it
''' concerns. It is built either from an ID alone or with every field.
''' </summary>
Public Class PunchError
    'Display
    Public Property Message As String

    Public Property PunchId As Integer
    Public Property UserId As Integer

    Public Property PunchDate As Date?

    Public Property ID As Integer
    Public Property UserName As String
    Public Property Name As String

    Public Property RefPunchCd As String

    ''' <summary>
    ''' Every other property keeps its default: Nothing for the strings and PunchDate, and zero for
    ''' PunchId and UserId.
    ''' </summary>
    Public Sub New(ByVal ID As Integer)
        Me.ID = ID
    End Sub

    ''' <summary>
    ''' VB names ignore case, so each parameter hides its property; only the Me. prefix makes these
    ''' assignments reach the properties.
    ''' </summary>
    Public Sub New(ByVal id As Integer, ByVal Message As String, ByVal punchId As Integer, ByVal punchDate As Date?,
                   ByVal userid As Integer, ByVal username As String, ByVal name As String, ByVal refPunchCd As String)
        Me.Message = Message

        Me.PunchId = punchId
        Me.ID = id
        Me.PunchDate = punchDate
        Me.UserId = userid
        Me.UserName = username
        Me.Name = name

        Me.RefPunchCd = refPunchCd
    End Sub

End Class
