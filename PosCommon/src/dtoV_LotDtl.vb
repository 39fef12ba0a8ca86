' Carries one row identified by Lot_Dtl_ID and linked to a Lot_ID. It holds the Item_ID with its
' Scan_TX, the Amount_NR, Qty_NR and ExtPrice figures, creation and modification stamps, item
' attributes such as name, style, size, category, color and unit, and session and user text. The
' class is a passive container: every property reads or replaces its field, no value is derived
' from another, and setting data never changes any of the four bookkeeping members. Because the
' class is Serializable, instances move between tiers as field snapshots, so edits made to a
' deserialized copy do not reach the object it was made from.
Imports System

<Serializable()> _
Public Class dtoV_LotDtl

  ''' <summary>
  ''' Lot_Dtl_ID and Lot_ID are both Nullable, so a new row can exist with neither assigned.
  ''' </summary>
  Private m_Lot_Dtl_ID As Nullable(Of Decimal)
  Private m_Lot_ID As Nullable(Of Decimal)
  Private m_Item_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' Scan_TX is held exactly as given. It is not parsed or matched against Item_ID.
  ''' </summary>
  Private m_Scan_TX As String
  Private m_Amount_NR As Nullable(Of Decimal)
  Private m_Qty_NR As Nullable(Of Decimal)
  ''' <summary>
  ''' ExtPrice is stored, not computed. Setting Qty_NR to 3 and Amount_NR to 2.50 leaves ExtPrice
  ''' unchanged, which means it stays Nothing on a new object until a caller assigns it.
  ''' </summary>
  Private m_ExtPrice As Nullable(Of Decimal)
  ''' <summary>
  ''' Creat_BY, Creat_DT, Mod_BY and Mod_DT are not stamped automatically. They hold whatever the
  ''' caller sets, and Mod_DT does not move when other properties change.
  ''' </summary>
  Private m_Creat_BY As String
  Private m_Creat_DT As Nullable(Of DateTime)
  Private m_Mod_BY As String
  Private m_Mod_DT As Nullable(Of DateTime)
  ''' <summary>
  ''' Activ_YN is a free String with no restriction on its content. Under the default Option Compare
  ''' Binary, comparisons against it are case-sensitive.
  ''' </summary>
  Private m_Activ_YN As String
  Private m_Name_TX As String
  Private m_Desc_TX As String
  Private m_Style_TX As String
  Private m_Size_TX As String
  ''' <summary>
  ''' Category_ID, Sub_Category_ID, Color_ID and Mfg_ID hold identifiers only, and this class stores
  ''' no names for them.
  ''' </summary>
  Private m_Category_ID As Nullable(Of Decimal)
  Private m_Sub_Category_ID As Nullable(Of Decimal)
  Private m_Color_ID As Nullable(Of Decimal)
  Private m_Mfg_ID As Nullable(Of Decimal)
  Private m_Ref_Custom_ID As Nullable(Of Decimal)
  Private m_Ref_Item_CD As String
  ''' <summary>
  ''' Ref_Unit_CD is a Nullable Decimal while Ref_Item_CD is a String, so the two codes compare
  ''' differently. Unit_Name_TX is a separate field and is not looked up from Ref_Unit_CD.
  ''' </summary>
  Private m_Ref_Unit_CD As Nullable(Of Decimal)
  Private m_Unit_Name_TX As String
  ''' <summary>
  ''' Session_ID_TX, UserNum and UserName are plain strings with no link to Creat_BY or Mod_BY, so
  ''' setting one does not fill the others.
  ''' </summary>
  Private m_Session_ID_TX As String
  Private m_UserNum As String
  Private m_UserName As String

  ''' <summary>
  ''' The four bookkeeping members start at their type defaults. Only callers change them.
  ''' </summary>
  Private m_DtoGUID As System.Guid
  Private m_IsInserted As Boolean
  Private m_HasChanges As Boolean
  Private m_IsDeleted As Boolean

  ''' <summary>
  ''' Performs no setup, so every String is Nothing and every Nullable has no value after
  ''' construction.
  ''' </summary>
  Public Sub New()
  End Sub

  Public Property DtoGUID() As System.Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As System.Guid)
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


  Public Property Lot_Dtl_ID() As Nullable(Of Decimal)
    Get
      Return m_Lot_Dtl_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Lot_Dtl_ID = value
    End Set
  End Property

  Public Property Lot_ID() As Nullable(Of Decimal)
    Get
      Return m_Lot_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Lot_ID = value
    End Set
  End Property

  Public Property Item_ID() As Nullable(Of Decimal)
    Get
      Return m_Item_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Item_ID = value
    End Set
  End Property

  Public Property Scan_TX() As String
    Get
      Return m_Scan_TX
    End Get
    Set(ByVal value As String)
      m_Scan_TX = value
    End Set
  End Property

  Public Property Amount_NR() As Nullable(Of Decimal)
    Get
      Return m_Amount_NR
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Amount_NR = value
    End Set
  End Property

  Public Property Qty_NR() As Nullable(Of Decimal)
    Get
      Return m_Qty_NR
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Qty_NR = value
    End Set
  End Property

  ''' <summary>
  ''' Reading ExtPrice.Value on a row where it was never set throws InvalidOperationException. Use
  ''' GetValueOrDefault or check HasValue first.
  ''' </summary>
  Public Property ExtPrice() As Nullable(Of Decimal)
    Get
      Return m_ExtPrice
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_ExtPrice = value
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

  Public Property Creat_DT() As Nullable(Of DateTime)
    Get
      Return m_Creat_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      m_Creat_DT = value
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

  Public Property Mod_DT() As Nullable(Of DateTime)
    Get
      Return m_Mod_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      m_Mod_DT = value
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

  Public Property Name_TX() As String
    Get
      Return m_Name_TX
    End Get
    Set(ByVal value As String)
      m_Name_TX = value
    End Set
  End Property

  Public Property Desc_TX() As String
    Get
      Return m_Desc_TX
    End Get
    Set(ByVal value As String)
      m_Desc_TX = value
    End Set
  End Property


  Public Property Style_TX() As String
    Get
      Return m_Style_TX
    End Get
    Set(ByVal value As String)
      m_Style_TX = value
    End Set
  End Property

  Public Property Size_TX() As String
    Get
      Return m_Size_TX
    End Get
    Set(ByVal value As String)
      m_Size_TX = value
    End Set
  End Property

  Public Property Category_ID() As Nullable(Of Decimal)
    Get
      Return m_Category_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Category_ID = value
    End Set
  End Property

  Public Property Sub_Category_ID() As Nullable(Of Decimal)
    Get
      Return m_Sub_Category_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Sub_Category_ID = value
    End Set
  End Property

  Public Property Color_ID() As Nullable(Of Decimal)
    Get
      Return m_Color_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Color_ID = value
    End Set
  End Property

  Public Property Mfg_ID() As Nullable(Of Decimal)
    Get
      Return m_Mfg_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Mfg_ID = value
    End Set
  End Property

  Public Property Ref_Custom_ID() As Nullable(Of Decimal)
    Get
      Return m_Ref_Custom_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Ref_Custom_ID = value
    End Set
  End Property

  Public Property Ref_Item_CD() As String
    Get
      Return m_Ref_Item_CD
    End Get
    Set(ByVal value As String)
      m_Ref_Item_CD = value
    End Set
  End Property

  Public Property Ref_Unit_CD() As Nullable(Of Decimal)
    Get
      Return m_Ref_Unit_CD
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Ref_Unit_CD = value
    End Set
  End Property

  Public Property Unit_Name_TX() As String
    Get
      Return m_Unit_Name_TX
    End Get
    Set(ByVal value As String)
      m_Unit_Name_TX = value
    End Set
  End Property

  Public Property Session_ID_TX() As String
    Get
      Return m_Session_ID_TX
    End Get
    Set(ByVal value As String)
      m_Session_ID_TX = value
    End Set
  End Property

  Public Property UserNum() As String
    Get
      Return m_UserNum
    End Get
    Set(ByVal value As String)
      m_UserNum = value
    End Set
  End Property

  Public Property UserName() As String
    Get
      Return m_UserName
    End Get
    Set(ByVal value As String)
      m_UserName = value
    End Set
  End Property

End Class
