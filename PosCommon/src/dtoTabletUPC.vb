''' <summary>
''' DTO class for Tablet.UPC table
''' </summary>
<Serializable()>
Public Class dtoTabletUPC

    ''' <summary>
    ''' This is a Private field behind the property. With Serializable it is written by its field
    ''' name, and an unassigned value has HasValue False, which is distinct from 0.
    ''' </summary>
    Dim m_UPC_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.UPC.UPC_ID
    ''' </summary>
    Public Property UPC_ID() As System.Nullable(Of Decimal)
        Get
            Return m_UPC_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_UPC_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Because UPC_TX is a String, leading zeros such as those in 012345 are kept exactly as
    ''' assigned. No length or check-digit validation is done here.
    ''' </summary>
    Dim m_UPC_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.UPC.UPC_TX
    ''' </summary>
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            m_UPC_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Item_ID is stored with no lookup of the item. Several UPC instances may carry the same
    ''' Item_ID, and the class does not prevent it.
    ''' </summary>
    Dim m_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.UPC.Item_ID
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Primary_YN is free text. This class does not enforce that only one UPC per Item_ID is marked
    ''' primary.
    ''' </summary>
    Dim m_Primary_YN As String
    ''' <summary>
    ''' Corresponding DB column Tablet.UPC.Primary_YN
    ''' </summary>
    Public Property Primary_YN() As String
        Get
            Return m_Primary_YN
        End Get
        Set(ByVal value As String)
            m_Primary_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Ref_UPC_CD is held independently of UPC_TX. Neither setter changes the other.
    ''' </summary>
    Dim m_Ref_UPC_CD As String
    ''' <summary>
    ''' Corresponding DB column Tablet.UPC.Ref_UPC_CD
    ''' </summary>
    Public Property Ref_UPC_CD() As String
        Get
            Return m_Ref_UPC_CD
        End Get
        Set(ByVal value As String)
            m_Ref_UPC_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Creat_DT keeps the assigned DateTime, Kind included, with no conversion.
    ''' </summary>
    Dim m_Creat_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.UPC.Creat_DT
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Dim m_Creat_BY As String
    ''' <summary>
    ''' Corresponding DB column Tablet.UPC.Creat_BY
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Mod_DT and OriginalMod_DT are written only by their own setters. Updating one leaves the
    ''' other as it was.
    ''' </summary>
    Dim m_Mod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.UPC.Mod_DT
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Dim m_Mod_BY As String
    ''' <summary>
    ''' Corresponding DB column Tablet.UPC.Mod_BY
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Activ_YN accepts any string. The class does not hide or filter instances based on its value.
    ''' </summary>
    Dim m_Activ_YN As String
    ''' <summary>
    ''' Corresponding DB column Tablet.UPC.Activ_YN
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Dim m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.UPC.OriginalMod_DT
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property


    ''' <summary>
    ''' The class never assigns DtoGUID. A caller has to supply a value for it to identify the
    ''' instance.
    ''' </summary>
    Dim m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted start False and change only when set directly. They are
    ''' independent, so setting IsDeleted does not clear IsInserted.
    ''' </summary>
    Dim m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Dim m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Dim m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

End Class
