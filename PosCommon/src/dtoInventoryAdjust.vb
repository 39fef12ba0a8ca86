''' <summary>
''' Holds one inventory adjustment header as private fields behind pass-through properties, together
''' with an array of adjustment detail objects. Header and lines can therefore be passed or
''' serialized as one object. Setters store values as given and no member updates another. The state
''' flags, Mod_DT and both status fields stay exactly as the caller leaves them.
''' </summary>
<Serializable()> _
Public Class dtoInventoryAdjust
    ''' <summary>
    ''' Nothing until assigned. The property shares the array reference rather than copying it, and
    ''' serialization follows that reference into each detail object.
    ''' </summary>
    Private m_InventoryAdjustDtls As dtoInventoryAdjustDtl()
    Private m_Inventory_Adjust_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' Ref_Adjust_Sts_CD and Status are independent strings. Setting one neither derives nor
    ''' changes the other, so they can hold different values at the same time.
    ''' </summary>
    Private m_Ref_Adjust_Sts_CD As String
    ''' <summary>
    ''' The adjustment date is kept apart from Creat_DT and Mod_DT, and none of the three is filled
    ''' automatically.
    ''' </summary>
    Private m_Inventory_Adjust_DT As Nullable(Of Date)
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Status As String
    ''' <summary>
    ''' Separate from Mod_DT and never copied from it here; it holds whatever a caller last
    ''' assigned.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' A value-type Guid that nothing in the class generates, so it keeps the default value until
    ''' set.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' These flags start False and are plain stored values; no rule here keeps them consistent with
    ''' each other or with the data.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Property InventoryAdjustDtls() As dtoInventoryAdjustDtl()
        Get
            Return m_InventoryAdjustDtls
        End Get
        Set(ByVal value As dtoInventoryAdjustDtl())
            m_InventoryAdjustDtls = value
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

    ''' <summary>
    ''' Nullable, so a header not yet given an identifier reads as Nothing. Nothing here writes this
    ''' value into the detail objects.
    ''' </summary>
    Public Property Inventory_Adjust_ID() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Adjust_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Inventory_Adjust_ID = value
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

    Public Property Ref_Adjust_Sts_CD() As String
        Get
            Return m_Ref_Adjust_Sts_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Adjust_Sts_CD = value
        End Set
    End Property

    Public Property Inventory_Adjust_DT() As Nullable(Of Date)
        Get
            Return m_Inventory_Adjust_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_Inventory_Adjust_DT = value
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

    ''' <summary>
    ''' Free text with no allowed-values check. A header never assigned a status returns Nothing.
    ''' </summary>
    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal value As String)
            m_Status = value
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
