''' <summary>
''' Binary serialization writes the private fields by name. Their names and types are part of the
''' serialized form.
''' </summary>
<Serializable()> _
Public Class dtoPosMixMatchCriteriaDtl


#Region "Declarations"

    ''' <summary>
    ''' These names are upper case, while the criteria class uses lower case. Visual Basic ignores
    ''' case, but reflection and serialization see the exact spelling.
    ''' </summary>
    Private m_MIX_MATCH_DTL_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' MIX_MATCH_GROUP_ID is nullable, and no check ties it to an existing group.
    ''' </summary>
    Private m_MIX_MATCH_GROUP_ID As Nullable(Of Decimal)
    Private m_STUFF_WE_SELL_ID As Nullable(Of Decimal)
    Private m_CHANGE_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' This is a string rather than a Boolean, and any value is accepted.
    ''' </summary>
    Private m_ACTIV_YN As String

#End Region


#Region "Methods"

    ''' <summary>
    ''' The constructor assigns nothing. No GUID is generated and the tracking flags start False.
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
    ''' IsDeleted and HasChanges are separate, and setting one never changes the other.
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

    Public Property MIX_MATCH_DTL_ID() As Nullable(Of Decimal)
        Get
            Return m_MIX_MATCH_DTL_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_MIX_MATCH_DTL_ID = value
        End Set
    End Property

    Public Property MIX_MATCH_GROUP_ID() As Nullable(Of Decimal)
        Get
            Return m_MIX_MATCH_GROUP_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_MIX_MATCH_GROUP_ID = value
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

    Public Property CHANGE_DT() As Nullable(Of DateTime)
        Get
            Return m_CHANGE_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_CHANGE_DT = value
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
#End Region


End Class
