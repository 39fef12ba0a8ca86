''' <summary>
''' Links a tax to a zone and carries that tax's code, name, rate, minimum taxable amount and
''' accounting item, along with creation and modification audit fields and an active marker. Each
''' property passes straight through to its private field, so nothing is computed, validated or kept
''' in step between fields. The flags in the first region and OriginalMod_DT change only when a
''' caller sets them. Because the class is Serializable, its private field names and types form the
''' stored shape.
''' </summary>
<Serializable()>
Public Class dtoTaxZone

#Region "New DtoGUID Member"

    ''' <summary>
    ''' Not generated here; it keeps its default until a caller assigns it.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    ''' <summary>
    ''' A plain flag that no other setter changes, so editing the rate or name leaves it as it was
    ''' unless the caller also sets it.
    ''' </summary>
    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
#End Region
    Private m_Tax_Zone_ID As Nullable(Of Decimal)
    Public Property Tax_Zone_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax_Zone_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Tax_Zone_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' Tax_ID and Zone_ID are held only as numbers; nothing checks that they refer to existing
    ''' records, and either may be Nothing.
    ''' </summary>
    Private m_Tax_ID As Nullable(Of Decimal)
    Public Property Tax_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Tax_ID = Value
        End Set
    End Property
    Private m_Zone_ID As Nullable(Of Decimal)
    Public Property Zone_ID() As Nullable(Of Decimal)
        Get
            Return m_Zone_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Zone_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' Tax_CD, Name_TX and Tax_Rate_NR are not read from any tax record by this class, so they
    ''' change only when a caller sets them.
    ''' </summary>
    Private m_Tax_CD As String
    Public Property Tax_CD() As String
        Get
            Return m_Tax_CD
        End Get
        Set(ByVal Value As String)
            m_Tax_CD = Value
        End Set
    End Property
    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Name_TX = Value
        End Set
    End Property
    Private m_Tax_Rate_NR As Nullable(Of Decimal)
    Public Property Tax_Rate_NR() As Nullable(Of Decimal)
        Get
            Return m_Tax_Rate_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Tax_Rate_NR = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as given; no comparison against Tax_Rate_NR or any amount happens here.
    ''' </summary>
    Private m_Min_Taxable_NR As Nullable(Of Decimal)
    Public Property Min_Taxable_NR() As Nullable(Of Decimal)
        Get
            Return m_Min_Taxable_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Min_Taxable_NR = Value
        End Set
    End Property
    Private m_Accounting_Item_ID As Nullable(Of Decimal)
    Public Property Accounting_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Accounting_Item_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Accounting_Item_ID = Value
        End Set
    End Property
    Private m_Creat_DT As Nullable(Of Date)
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Creat_DT = Value
        End Set
    End Property
    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            m_Creat_BY = Value
        End Set
    End Property
    Private m_Mod_DT As Nullable(Of Date)
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Mod_DT = Value
        End Set
    End Property
    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            m_Mod_BY = Value
        End Set
    End Property
    ''' <summary>
    ''' This is a String, not a Boolean: any text or Nothing is accepted, so code that tests it must
    ''' agree on the exact marker values.
    ''' </summary>
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept apart from Mod_DT. Setting Mod_DT does not update this value, so the two can differ,
    ''' and the caller decides when each one is written.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
