''' <summary>
''' Every private field is written by binary serialization, including DtoGUID and the tracking
''' flags. Renaming a field changes the serialized form.
''' </summary>
<Serializable()>
Public Class dtoPosAdminSetting


#Region "Declarations"

    Private m_Setting_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' Value_TX is stored exactly as assigned. This class does no encryption or decryption,
    ''' whatever Encrypt_YN holds.
    ''' </summary>
    Private m_Value_TX As String
    Private m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Store_ID and Reg_No_NR are nullable independently. Nothing means unset, which is not the
    ''' same as zero.
    ''' </summary>
    Private m_Reg_No_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' This is a string flag, not a Boolean, and no value is checked here.
    ''' </summary>
    Private m_Encrypt_YN As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Ref_POS_Settings_Type_CD As String
    ''' <summary>
    ''' Setting Mod_DT never updates OriginalMod_DT. Each timestamp changes only when it is assigned
    ''' directly.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)


#End Region


#Region "Methods"

    ''' <summary>
    ''' No GUID is generated here. DtoGUID keeps its default until a caller sets it, and every flag
    ''' starts False.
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
    ''' IsDeleted and HasChanges are separate fields, and setting one never clears the other.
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

    Public Property Setting_ID() As Nullable(Of Decimal)
        Get
            Return m_Setting_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Setting_ID = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Value_TX() As String
        Get
            Return m_Value_TX
        End Get
        Set(ByVal value As String)
            m_Value_TX = value
        End Set
    End Property

    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Public Property Reg_No_NR() As Nullable(Of Decimal)
        Get
            Return m_Reg_No_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Reg_No_NR = value
        End Set
    End Property

    Public Property Encrypt_YN() As String
        Get
            Return m_Encrypt_YN
        End Get
        Set(ByVal value As String)
            m_Encrypt_YN = value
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

    ''' <summary>
    ''' This code is held as plain text and is not checked against any list here.
    ''' </summary>
    Public Property Ref_POS_Settings_Type_CD() As String
        Get
            Return m_Ref_POS_Settings_Type_CD
        End Get
        Set(ByVal value As String)
            m_Ref_POS_Settings_Type_CD = value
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
