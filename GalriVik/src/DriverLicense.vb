''' <summary>
''' Holds the name, address, birth date and licence number read from one driver licence, as a
''' BaseBizDataObject. It has no key value, and its edit hooks are empty. Every field is a plain
''' get/set pair; FullName is the only derived value.
''' </summary>
Public Class DriverLicense
    Inherits BaseBizDataObject


    Private m_FirstName As String
    Private m_MI As String
    Private m_LastName As String
    Private m_Address As String
    Private m_City As String
    Private m_State As String
    Private m_Zip As String
    ''' <summary>
    ''' A DateTime can't be Nothing, so this stays DateTime.MinValue until set; the %PA branch of
    ''' DriverLicenseParser never sets it.
    ''' </summary>
    Private m_DOB_DT As DateTime
    Private m_DL_NR As String


    Public Sub New()

    End Sub


    Public Property FirstName() As String
        Get
            Return m_FirstName
        End Get
        Set(ByVal Value As String)
            m_FirstName = Value
        End Set
    End Property


    Public Property MI() As String
        Get
            Return m_MI
        End Get
        Set(ByVal Value As String)
            m_MI = Value
        End Set
    End Property


    Public Property LastName() As String
        Get
            Return m_LastName
        End Get
        Set(ByVal Value As String)
            m_LastName = Value
        End Set
    End Property


    Public Property Address() As String
        Get
            Return m_Address
        End Get
        Set(ByVal Value As String)
            m_Address = Value
        End Set
    End Property


    Public Property City() As String
        Get
            Return m_City
        End Get
        Set(ByVal Value As String)
            m_City = Value
        End Set
    End Property


    Public Property State() As String
        Get
            Return m_State
        End Get
        Set(ByVal Value As String)
            m_State = Value
        End Set
    End Property


    Public Property Zip() As String
        Get
            Return m_Zip
        End Get
        Set(ByVal Value As String)
            m_Zip = Value
        End Set
    End Property


    Public Property DL_NR() As String
        Get
            Return m_DL_NR
        End Get
        Set(ByVal Value As String)
            m_DL_NR = Value
        End Set
    End Property

    Public Property DOB_DT() As DateTime
        Get
            Return m_DOB_DT
        End Get
        Set(ByVal Value As DateTime)
            m_DOB_DT = Value
        End Set
    End Property


    ''' <summary>
    ''' Always joins three parts with two spaces, even when a part is empty. For example, ANN with
    ''' no middle initial and LEE gives "ANN  LEE", with a double space.
    ''' </summary>
    Public ReadOnly Property FullName() As String
        Get
            Return GetString(m_FirstName) + " " + _
               GetString(m_MI) + " " + _
                GetString(m_LastName)
        End Get
    End Property

    ''' <summary>
    ''' Visual Basic treats a Nothing string as equal to String.Empty, so unset input comes back as
    ''' String.Empty, never Nothing.
    ''' </summary>
    Private Function GetString(ByVal Input As String) As String
        If Input <> String.Empty Then
            Return Input
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Both edit hooks are empty, so cancelling an edit leaves changed values in place.
    ''' </summary>
    Public Overrides Sub BeginEdit()

    End Sub

    Public Overrides Sub CancelEdit()

    End Sub
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property
End Class
