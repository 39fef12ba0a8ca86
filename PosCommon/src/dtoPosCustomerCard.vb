''' <summary>
''' Binary serialization writes the private fields by name, including DtoGUID and the three tracking
''' flags.
''' </summary>
<Serializable()> _
Public Class dtoPosCustomerCard


#Region "Declarations"

    Private m_Cust_Card_ID As Nullable(Of Decimal)
    Private m_Cust_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Card_TX is stored exactly as assigned, with no trimming, length limit or format check.
    ''' </summary>
    Private m_Card_TX As String
    Private m_Card_Name_TX As String
    ''' <summary>
    ''' This code is held as plain text and is not compared against any list here.
    ''' </summary>
    Private m_Ref_Customer_Card_CD As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' This is a string, not a Boolean, and any value is accepted.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' OriginalMod_DT and Mod_DT are separate fields. Setting Mod_DT leaves OriginalMod_DT
    ''' unchanged.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)


#End Region


#Region "Methods"

    ''' <summary>
    ''' The constructor assigns nothing. DtoGUID is not generated, and every nullable field starts
    ''' as Nothing.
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
    ''' IsDeleted and HasChanges are independent, so the caller keeps them consistent.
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

    Public Property Cust_Card_ID() As Nullable(Of Decimal)
        Get
            Return m_Cust_Card_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Cust_Card_ID = value
        End Set
    End Property

    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Cust_ID = value
        End Set
    End Property

    Public Property Card_TX() As String
        Get
            Return m_Card_TX
        End Get
        Set(ByVal value As String)
            m_Card_TX = value
        End Set
    End Property

    Public Property Card_Name_TX() As String
        Get
            Return m_Card_Name_TX
        End Get
        Set(ByVal value As String)
            m_Card_Name_TX = value
        End Set
    End Property

    Public Property Ref_Customer_Card_CD() As String
        Get
            Return m_Ref_Customer_Card_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Customer_Card_CD = value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property
#End Region


End Class
