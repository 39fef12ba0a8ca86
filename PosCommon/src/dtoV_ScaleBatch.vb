''' <summary>
''' Holds a scale batch in a flattened form: the batch fields together with scale, store and
''' location values, all stored as separate fields. The values are IP text, path, type code, store
''' identifier and location name and value. Its detail array holds dtoV_ScaleBatchDtl objects, a
''' different type from the detail array in dtoScaleBatch, so an array from one class cannot be
''' assigned to the other. The class has no conversion to or from dtoScaleBatch. Every setter stores
''' its argument as given and touches no other field.
''' </summary>
<Serializable()> _
Public Class dtoV_ScaleBatch
    ''' <summary>
    ''' Nothing until set. The property shares the array reference, and serializing the object also
    ''' serializes each element.
    ''' </summary>
    Private m_ScaleBatchDetails As dtoV_ScaleBatchDtl()
    Private m_Scale_Batch_ID As Nullable(Of Decimal)
    Private m_Scale_Location_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Held next to Scale_Location_ID and Store_ID with no cross-check, so the three identifiers
    ''' can refer to unrelated records if assigned that way.
    ''' </summary>
    Private m_Scale_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' A plain String with no address-format check. Any text, including Nothing, is stored as
    ''' given.
    ''' </summary>
    Private m_IP_TX As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Log_TX As String
    Private m_Ref_Batch_Status_CD As String
    Private m_Scale_Batch_DT As Nullable(Of Date)
    ''' <summary>
    ''' Location_Value_TX and Location_Name_TX are not derived from Scale_Location_ID. Changing the
    ''' identifier leaves both strings as they were.
    ''' </summary>
    Private m_Location_Value_TX As String
    ''' <summary>
    ''' A free String; no set of allowed codes is enforced here.
    ''' </summary>
    Private m_Type_CD As String
    ''' <summary>
    ''' Nullable, so a batch with no store reads Nothing rather than zero.
    ''' </summary>
    Private m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Stored text only. Nothing here checks that the path exists or is well formed.
    ''' </summary>
    Private m_Path_TX As String
    Private m_Price_Change_CD As String
    Private m_Location_Name_TX As String
    ''' <summary>
    ''' Independent of Mod_DT; neither setter writes the other field.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Cannot be Nothing. It keeps the default Guid until a caller assigns one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' These flags start False and change only through their setters, with no rule tying them
    ''' together.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Shares its name with the property in dtoScaleBatch but uses a different element type, so
    ''' code that moves details between the two classes must convert each element.
    ''' </summary>
    Public Property ScaleBatchDetails() As dtoV_ScaleBatchDtl()
        Get
            Return m_ScaleBatchDetails
        End Get
        Set(ByVal value As dtoV_ScaleBatchDtl())
            m_ScaleBatchDetails = value
        End Set
    End Property

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Scale_Batch_ID() As Nullable(Of Decimal)
        Get
            Return m_Scale_Batch_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Scale_Batch_ID = value
        End Set
    End Property

    Public Property Scale_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_Scale_Location_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Scale_Location_ID = value
        End Set
    End Property

    Public Property Scale_ID() As Nullable(Of Decimal)
        Get
            Return m_Scale_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Scale_ID = value
        End Set
    End Property

    Public Property IP_TX() As String
        Get
            Return m_IP_TX
        End Get
        Set(ByVal value As String)
            m_IP_TX = value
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

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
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

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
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

    Public Property Log_TX() As String
        Get
            Return m_Log_TX
        End Get
        Set(ByVal value As String)
            m_Log_TX = value
        End Set
    End Property

    ''' <summary>
    ''' A status code string with no allowed-values check, kept separately from Log_TX and never
    ''' written into it.
    ''' </summary>
    Public Property Ref_Batch_Status_CD() As String
        Get
            Return m_Ref_Batch_Status_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Batch_Status_CD = value
        End Set
    End Property

    Public Property Scale_Batch_DT() As Nullable(Of Date)
        Get
            Return m_Scale_Batch_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_Scale_Batch_DT = value
        End Set
    End Property

    Public Property Location_Value_TX() As String
        Get
            Return m_Location_Value_TX
        End Get
        Set(ByVal value As String)
            m_Location_Value_TX = value
        End Set
    End Property

    Public Property Type_CD() As String
        Get
            Return m_Type_CD
        End Get
        Set(ByVal value As String)
            m_Type_CD = value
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

    Public Property Path_TX() As String
        Get
            Return m_Path_TX
        End Get
        Set(ByVal value As String)
            m_Path_TX = value
        End Set
    End Property

    Public Property Price_Change_CD() As String
        Get
            Return m_Price_Change_CD
        End Get
        Set(ByVal value As String)
            m_Price_Change_CD = value
        End Set
    End Property

    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal value As String)
            m_Location_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Returns only what was last assigned; nothing here copies Mod_DT into it.
    ''' </summary>
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
