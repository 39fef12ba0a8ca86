''' <summary>
''' Holds one scale batch record as private fields behind pass-through properties, plus an array of
''' batch detail objects that are serialized with it. Location, scale, status and price-change
''' values are kept as separate fields with no cross-checks. No setter changes another field, so
''' timestamps, flags and the log text reflect only what callers assign.
''' </summary>
<Serializable()> _
Public Class dtoScaleBatch
    ''' <summary>
    ''' Nothing until assigned. The array reference is shared with the caller, not copied, and
    ''' serialization follows it into every detail element.
    ''' </summary>
    Private m_ScaleBatchDetails As dtoScaleBatchDetail()
    Private m_Scale_Batch_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Scale_Location_ID and Scale_ID are separate nullable values. Nothing here checks that a
    ''' scale belongs to the given location, and either one can be Nothing while the other is set.
    ''' </summary>
    Private m_Scale_Location_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Free text stored as given. The setter replaces the whole string rather than appending, so
    ''' keeping earlier log content is up to the caller.
    ''' </summary>
    Private m_Log_TX As String
    ''' <summary>
    ''' A status code string with no allowed-values check; an unassigned batch reads Nothing.
    ''' </summary>
    Private m_Ref_Batch_Status_CD As String
    ''' <summary>
    ''' The batch date is separate from Creat_DT and Mod_DT, and none of them is filled
    ''' automatically.
    ''' </summary>
    Private m_Scale_Batch_DT As Nullable(Of Date)
    ''' <summary>
    ''' Stored as given; no code here ties this code to any price field.
    ''' </summary>
    Private m_Price_Change_CD As String
    Private m_Scale_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Separate from Mod_DT and never copied from it by this class.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' A value-type Guid that nothing here generates, so it keeps the default value until set.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' These flags start False and are plain stored values. No rule keeps IsInserted, HasChanges
    ''' and IsDeleted consistent.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Returns Nothing when no detail array was assigned, so callers check for Nothing before
    ''' reading Length.
    ''' </summary>
    Public Property ScaleBatchDetails() As dtoScaleBatchDetail()
        Get
            Return m_ScaleBatchDetails
        End Get
        Set(ByVal value As dtoScaleBatchDetail())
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

    Public Property Price_Change_CD() As String
        Get
            Return m_Price_Change_CD
        End Get
        Set(ByVal value As String)
            m_Price_Change_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Nullable; reading it gives exactly what was last assigned, whether or not Scale_Location_ID
    ''' is set.
    ''' </summary>
    Public Property Scale_ID() As Nullable(Of Decimal)
        Get
            Return m_Scale_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Scale_ID = value
        End Set
    End Property

    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
