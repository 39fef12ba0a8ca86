''' <summary>
''' Holds one manufacturing order as plain data together with two arrays of dtoMfgOrderDtl, exposed
''' as MfgOrderDtlsIn and MfgOrderDtlsOut. All properties are direct get/set pass-throughs with no
''' validation, defaulting or cross-field logic. The detail arrays are held by reference, so the
''' order and whoever supplied the arrays share the same elements. For serialization of a populated
''' order to succeed, dtoMfgOrderDtl must itself be serializable, since the formatter writes the
''' arrays and their contents along with every private field.
''' </summary>
<Serializable()>
Public Class dtoMfgOrder

    ''' <summary>
    ''' Nothing until assigned; code that loops over it must check for Nothing first, or a For Each
    ''' throws NullReferenceException.
    ''' </summary>
    Private m_MfgOrderDtlsIn As dtoMfgOrderDtl()
    ''' <summary>
    ''' Separate from the In array, but nothing stops the same array, or the same detail object,
    ''' from being placed in both.
    ''' </summary>
    Private m_MfgOrderDtlsOut As dtoMfgOrderDtl()

#Region " Class Members "

    Private m_Mfg_Order_ID As Nullable(Of Decimal)
    Private m_Mfg_Order_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Ref_Mfg_Order_Sts_CD and Status are two unrelated Strings; changing one leaves the other as
    ''' it was.
    ''' </summary>
    Private m_Ref_Mfg_Order_Sts_CD As String
    ''' <summary>
    ''' Source and destination warehouse IDs are never compared, so they may be equal, or either may
    ''' be Nothing.
    ''' </summary>
    Private m_Source_Warehouse_ID As Nullable(Of Decimal)
    Private m_Dest_Warehouse_ID As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Mfg_Order_Name_TX As String
    Private m_Status As String
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

    ''' <summary>
    ''' Returns the live array, so changing an element through the result changes this order's
    ''' details; swapping in a different array needs the setter.
    ''' </summary>
    Public Property MfgOrderDtlsIn() As dtoMfgOrderDtl()
        Get
            Return m_MfgOrderDtlsIn
        End Get
        Set(ByVal value As dtoMfgOrderDtl())
            m_MfgOrderDtlsIn = value
        End Set
    End Property

    Public Property MfgOrderDtlsOut() As dtoMfgOrderDtl()
        Get
            Return m_MfgOrderDtlsOut
        End Get
        Set(ByVal value As dtoMfgOrderDtl())
            m_MfgOrderDtlsOut = value
        End Set
    End Property

#Region " Class Members "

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

    Public Property Mfg_Order_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_Order_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Mfg_Order_ID = value
        End Set
    End Property

    Public Property Mfg_Order_DT() As Nullable(Of DateTime)
        Get
            Return m_Mfg_Order_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Mfg_Order_DT = value
        End Set
    End Property

    Public Property Ref_Mfg_Order_Sts_CD() As String
        Get
            Return m_Ref_Mfg_Order_Sts_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Mfg_Order_Sts_CD = value
        End Set
    End Property

    Public Property Source_Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_Source_Warehouse_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Source_Warehouse_ID = value
        End Set
    End Property

    Public Property Dest_Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_Dest_Warehouse_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dest_Warehouse_ID = value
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

    Public Property Mfg_Order_Name_TX() As String
        Get
            Return m_Mfg_Order_Name_TX
        End Get
        Set(ByVal value As String)
            m_Mfg_Order_Name_TX = value
        End Set
    End Property

    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal value As String)
            m_Status = value
        End Set
    End Property

    ''' <summary>
    ''' Reads back whatever was last stored; it is not refreshed when Mod_DT is set.
    ''' </summary>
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
