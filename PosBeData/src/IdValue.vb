''' <summary>
''' Pairs a decimal id or a string code with a string value. Each constructor fills only the fields
''' it is given and leaves the others at their defaults, zero or Nothing. The string passed as the
''' second argument is read and written through jmc, not through a property named after it.
''' </summary>
Public Class IdValue
    Private m_Id As Decimal
    Private m_IdValue As String
    Private m_Code As String
    Public Sub New()

    End Sub
    Public Sub New(ByVal Id As Decimal)
        m_Id = Id
    End Sub
    Public Sub New(ByVal mId As Decimal, ByVal mValue As String)
        m_Id = mId
        m_IdValue = mValue
    End Sub

    Public Sub New(ByVal mCode As String, ByVal mValue As String)
        m_Code = mCode
        m_IdValue = mValue
    End Sub

    Public Property Id As Decimal
        Get
            Return m_Id
        End Get
        Set(value As Decimal)
            m_Id = value
        End Set
    End Property

    Public Property jmc As String
        Get
            Return m_IdValue
        End Get
        Set(value As String)
            m_IdValue = value
        End Set
    End Property

    Public Property Code As String
        Get
            Return m_Code
        End Get
        Set(value As String)
            m_Code = value
        End Set
    End Property
End Class
