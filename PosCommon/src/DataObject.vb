''' <summary>
''' Holds a description plus either an integer Id or a string Code, set by whichever constructor is
''' used; the other keeps its default, 0 or Nothing. ToString returns Desc, so anything that renders
''' the object through ToString shows the description.
''' </summary>
Public Class DataObject
    Dim myId As Integer
    Dim myDesc As String
    Dim m_Code As String
    Public Sub New(ByVal nId As Integer, ByVal nDesc As String)
        myId = nId
        myDesc = nDesc
    End Sub
    ''' <summary>
    ''' A numeric first argument selects the Id constructor, and a String first argument selects
    ''' this one.
    ''' </summary>
    Public Sub New(ByVal nCode As String, ByVal nDesc As String)
        m_Code = nCode
        myDesc = nDesc
    End Sub
    Public Property Id() As Integer
        Get
            Return myId
        End Get
        Set(ByVal value As Integer)
            myId = value

        End Set
    End Property
    Public Property Desc() As String
        Get
            Return myDesc
        End Get
        Set(ByVal value As String)
            myDesc = value
        End Set
    End Property
    Public Overrides Function ToString() As String
        Return Desc
    End Function
    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(ByVal value As String)
            m_Code = value
        End Set
    End Property
End Class
