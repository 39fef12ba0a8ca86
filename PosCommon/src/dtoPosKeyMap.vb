''' <summary>
''' Binary serialization stores the private fields by name, so their names and types form the
''' serialized layout.
''' </summary>
<Serializable()> _
Public Class dtoPosKeyMap


#Region "Declarations"

    Private m_ACTION As String
    ''' <summary>
    ''' SCANCODE is kept as text exactly as assigned, with no format or length check.
    ''' </summary>
    Private m_SCANCODE As String
    ''' <summary>
    ''' FLAG is a free string, and no set of allowed values is enforced here.
    ''' </summary>
    Private m_FLAG As String
    ''' <summary>
    ''' SECURITYID is nullable. Nothing means unset and is not the same as 0.
    ''' </summary>
    Private m_SECURITYID As Nullable(Of Decimal)
    Private m_CHANGE_DT As Nullable(Of DateTime)
    Private m_KEY_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' STUFF_WE_SELL_ID and KEY_ID are independent, and no link between them is checked here.
    ''' </summary>
    Private m_STUFF_WE_SELL_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' This is a string rather than a Boolean, and any value is stored.
    ''' </summary>
    Private m_ACTIV_YN As String
    Private m_REG_NO_NR As Nullable(Of Decimal)

#End Region


#Region "Methods"

    ''' <summary>
    ''' The constructor assigns nothing, so DtoGUID and every field keep their defaults until set.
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
    ''' Setting IsDeleted leaves HasChanges as it was, so the caller keeps the two consistent.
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

    Public Property ACTION() As String
        Get
            Return m_ACTION
        End Get
        Set(ByVal value As String)
            m_ACTION = value
        End Set
    End Property

    Public Property SCANCODE() As String
        Get
            Return m_SCANCODE
        End Get
        Set(ByVal value As String)
            m_SCANCODE = value
        End Set
    End Property

    Public Property FLAG() As String
        Get
            Return m_FLAG
        End Get
        Set(ByVal value As String)
            m_FLAG = value
        End Set
    End Property

    Public Property SECURITYID() As Nullable(Of Decimal)
        Get
            Return m_SECURITYID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_SECURITYID = value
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

    Public Property KEY_ID() As Nullable(Of Decimal)
        Get
            Return m_KEY_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_KEY_ID = value
        End Set
    End Property

    Public Property STUFF_WE_SELL_ID() As Nullable(Of Decimal)
        Get
            Return m_STUFF_WE_SELL_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_STUFF_WE_SELL_ID = value
        End Set
    End Property

    Public Property ACTIV_YN() As String
        Get
            Return m_ACTIV_YN
        End Get
        Set(ByVal value As String)
            m_ACTIV_YN = value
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
#End Region


End Class
