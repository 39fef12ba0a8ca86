''' <summary>
''' Binary serialization writes these fields by name. Changing a field's name or type alters the
''' serialized form.
''' </summary>
<Serializable()> _
Public Class dtoPosCshrLog


#Region "Declarations"

    ''' <summary>
    ''' Each ID here is a Nullable Decimal, so an unassigned ID reads as Nothing rather than 0.
    ''' Reading .Value on an empty one throws InvalidOperationException, so test HasValue first.
    ''' </summary>
    Private m_EMP_ID As Nullable(Of Decimal)
    Private m_REF_CD As String
    ''' <summary>
    ''' LOG_DT and CHANGE_DT are separate, and assigning one never sets the other.
    ''' </summary>
    Private m_LOG_DT As Nullable(Of DateTime)
    Private m_REG_NO_NR As Nullable(Of Decimal)
    Private m_STORE_ID As Nullable(Of Decimal)
    Private m_AUTH_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' LOG_ID and CSHR_LOG_ID are distinct fields, and no link between them is enforced.
    ''' </summary>
    Private m_LOG_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Any string, including Nothing, is accepted. No address format is checked.
    ''' </summary>
    Private m_IP_ADDRESS As String
    Private m_CHANGE_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' This status code is plain text and is not validated by this class.
    ''' </summary>
    Private m_UPLOAD_STS_CD As String
    Private m_CSHR_LOG_ID As Nullable(Of Decimal)

#End Region


#Region "Methods"

    ''' <summary>
    ''' The constructor sets nothing, so every field starts as Nothing or False.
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

    Public Property EMP_ID() As Nullable(Of Decimal)
        Get
            Return m_EMP_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_EMP_ID = value
        End Set
    End Property

    Public Property REF_CD() As String
        Get
            Return m_REF_CD
        End Get
        Set(ByVal value As String)
            m_REF_CD = value
        End Set
    End Property

    Public Property LOG_DT() As Nullable(Of DateTime)
        Get
            Return m_LOG_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_LOG_DT = value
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

    Public Property STORE_ID() As Nullable(Of Decimal)
        Get
            Return m_STORE_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_STORE_ID = value
        End Set
    End Property

    Public Property AUTH_ID() As Nullable(Of Decimal)
        Get
            Return m_AUTH_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_AUTH_ID = value
        End Set
    End Property

    Public Property LOG_ID() As Nullable(Of Decimal)
        Get
            Return m_LOG_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_LOG_ID = value
        End Set
    End Property

    Public Property IP_ADDRESS() As String
        Get
            Return m_IP_ADDRESS
        End Get
        Set(ByVal value As String)
            m_IP_ADDRESS = value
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

    Public Property UPLOAD_STS_CD() As String
        Get
            Return m_UPLOAD_STS_CD
        End Get
        Set(ByVal value As String)
            m_UPLOAD_STS_CD = value
        End Set
    End Property

    Public Property CSHR_LOG_ID() As Nullable(Of Decimal)
        Get
            Return m_CSHR_LOG_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_CSHR_LOG_ID = value
        End Set
    End Property
#End Region


End Class
