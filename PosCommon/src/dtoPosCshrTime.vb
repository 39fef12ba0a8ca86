''' <summary>
''' Binary serialization stores the private fields by name, so their names and types are part of the
''' serialized form.
''' </summary>
<Serializable()> _
Public Class dtoPosCshrTime


#Region "Declarations"

    Private m_CSHR_TIME_ID As Nullable(Of Decimal)
    Private m_STORE_ID As Nullable(Of Decimal)
    Private m_EMP_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' LOGIN_DT and LOGOUT_DT are stored as given, and nothing here orders them. A Nothing
    ''' LOGOUT_DT, or one earlier than LOGIN_DT, is kept as is. Any duration computed from them must
    ''' handle both cases.
    ''' </summary>
    Private m_LOGIN_DT As Nullable(Of DateTime)
    Private m_LOGOUT_DT As Nullable(Of DateTime)
    Private m_REG_NO_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' CHANGE_DT is independent of the login and logout times, and setting those does not touch it.
    ''' </summary>
    Private m_CHANGE_DT As Nullable(Of DateTime)

#End Region


#Region "Methods"

    ''' <summary>
    ''' The constructor sets nothing. No GUID is generated and the flags start False.
    ''' </summary>
    Public Sub New()
    End Sub

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Getter/Setter for the GUID for this Dto
    ''' </summary>
    ''' <value>A Guid datatype used as a unique identifier</value>
    ''' <returns>Guid</returns>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Getter/Setter for the ItemIsInserted property
    ''' </summary>
    ''' <value>A boolean value indicating whether or not the DTO has been inserted into the database</value>
    ''' <returns>Boolean</returns>
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Getter/Setter for the ItemHasChanges property.  Any DTO that is eventually persisted should have this
    ''' property set to true
    ''' </summary>
    ''' <value>A boolean value indicating whether or not the DTO has been changed</value>
    ''' <returns>Boolean</returns>
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Marking a record deleted leaves HasChanges untouched, so callers set the two flags together.
    ''' </summary>
    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' Getter/Setter for the IsDeleted property.  Use IsDeleted to delete a DTO (do not 
    ''' set HasChanges to true for deleted DTOs)
    ''' </summary>
    ''' <value>A boolean value indicating whether or not the DTO has been marked for deletion</value>
    ''' <returns>Boolean</returns>
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region

#Region "Getters/Setters"

    Public Property CSHR_TIME_ID() As Nullable(Of Decimal)
        Get
            Return m_CSHR_TIME_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_CSHR_TIME_ID = value
        End Set
    End Property

    Public Property STORE_ID() As Nullable(Of Decimal)
        Get
            Return m_STORE_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_STORE_ID = value
        End Set
    End Property

    Public Property EMP_ID() As Nullable(Of Decimal)
        Get
            Return m_EMP_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_EMP_ID = value
        End Set
    End Property

    Public Property LOGIN_DT() As Nullable(Of DateTime)
        Get
            Return m_LOGIN_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_LOGIN_DT = value
        End Set
    End Property

    Public Property LOGOUT_DT() As Nullable(Of DateTime)
        Get
            Return m_LOGOUT_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_LOGOUT_DT = value
        End Set
    End Property

    Public Property REG_NO_NR() As Nullable(Of Decimal)
        Get
            Return m_REG_NO_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_REG_NO_NR = value
        End Set
    End Property

    Public Property CHANGE_DT() As Nullable(Of DateTime)
        Get
            Return m_CHANGE_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_CHANGE_DT = value
        End Set
    End Property
#End Region


End Class
