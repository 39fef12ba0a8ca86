''' <summary>
''' Binary serialization stores these fields under their exact names, so renaming one alters the
''' serialized form.
''' </summary>
<Serializable()> _
Public Class dtoPosMixMatchCriteria


#Region "Declarations"

    ''' <summary>
    ''' mix_match_group_id and mix_match_id are separate values, and nothing here relates one to the
    ''' other.
    ''' </summary>
    Private m_mix_match_group_id As Nullable(Of Decimal)
    Private m_mix_match_id As Nullable(Of Decimal)
    ''' <summary>
    ''' qty is a nullable Decimal. In Visual Basic, comparing a Nothing qty with 2 yields Nothing,
    ''' and an If treats that as False.
    ''' </summary>
    Private m_qty As Nullable(Of Decimal)
    Private m_name_tx As String
    ''' <summary>
    ''' This code is plain text and is not validated against any list here.
    ''' </summary>
    Private m_Ref_Mix_Match_Criteria_CD As String
    Private m_change_dt As Nullable(Of DateTime)
    Private m_activ_yn As String

#End Region


#Region "Methods"

    ''' <summary>
    ''' The constructor assigns nothing, so DtoGUID and the flags keep their defaults.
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
    ''' Setting IsDeleted does not touch HasChanges, so the caller keeps the two flags in line.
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

    Public Property mix_match_group_id() As Nullable(Of Decimal)
        Get
            Return m_mix_match_group_id
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_mix_match_group_id = value
        End Set
    End Property

    Public Property mix_match_id() As Nullable(Of Decimal)
        Get
            Return m_mix_match_id
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_mix_match_id = value
        End Set
    End Property

    Public Property qty() As Nullable(Of Decimal)
        Get
            Return m_qty
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_qty = value
        End Set
    End Property

    Public Property name_tx() As String
        Get
            Return m_name_tx
        End Get
        Set(ByVal value As String)
            m_name_tx = value
        End Set
    End Property

    Public Property Ref_Mix_Match_Criteria_CD() As String
        Get
            Return m_Ref_Mix_Match_Criteria_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Mix_Match_Criteria_CD = value
        End Set
    End Property

    Public Property change_dt() As Nullable(Of DateTime)
        Get
            Return m_change_dt
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_change_dt = value
        End Set
    End Property

    Public Property activ_yn() As String
        Get
            Return m_activ_yn
        End Get
        Set(ByVal value As String)
            m_activ_yn = value
        End Set
    End Property
#End Region


End Class
