''' <summary>
''' Binary serialization writes fields by their exact names, so the lower-case spelling of these
''' fields is part of the serialized form.
''' </summary>
<Serializable()> _
Public Class dtoPosMixMatch


#Region "Declarations"

    ''' <summary>
    ''' Visual Basic names are case-insensitive, but the lower-case spelling is kept in metadata.
    ''' Anything matching member names by reflection sees it as written.
    ''' </summary>
    Private m_mix_match_id As Nullable(Of Decimal)
    Private m_name_tx As String
    Private m_Coupon_TX As String
    ''' <summary>
    ''' Ref_Discount_ID is nullable, and an unset value reads as Nothing rather than 0.
    ''' </summary>
    Private m_Ref_Discount_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' This is a string, not a Boolean, and no value is checked on assignment.
    ''' </summary>
    Private m_Discount_All_Items_YN As String
    Private m_activ_yn As String
    Private m_change_dt As Nullable(Of DateTime)


#End Region


#Region "Methods"

    ''' <summary>
    ''' The constructor sets nothing. No GUID is generated and all flags start False.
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
    ''' IsDeleted and HasChanges are independent, and setting one never clears the other.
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

    Public Property mix_match_id() As Nullable(Of Decimal)
        Get
            Return m_mix_match_id
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_mix_match_id = value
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

    Public Property Coupon_TX() As String
        Get
            Return m_Coupon_TX
        End Get
        Set(ByVal value As String)
            m_Coupon_TX = value
        End Set
    End Property

    Public Property Ref_Discount_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Discount_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ref_Discount_ID = value
        End Set
    End Property

    Public Property Discount_All_Items_YN() As String
        Get
            Return m_Discount_All_Items_YN
        End Get
        Set(ByVal value As String)
            m_Discount_All_Items_YN = value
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

    Public Property change_dt() As Nullable(Of DateTime)
        Get
            Return m_change_dt
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_change_dt = value
        End Set
    End Property
#End Region


End Class
