' Holds a Vendor_ID with its Vendor_Name_TX, a Mfg_Type_CD, a Mod_DT and an Activ_YN text, plus a
' Guid and three Boolean flags. The properties only store and return values, and no filtering on
' Activ_YN or Mfg_Type_CD happens in this class.
Imports System

<Serializable()> _
Public Class dtoV_Mfg_Lov

  ''' <summary>
  ''' Vendor_ID and Vendor_Name_TX are independent fields, so changing the ID leaves the old name in
  ''' place.
  ''' </summary>
  Private m_Vendor_ID As Nullable(Of Decimal)
  Private m_Vendor_Name_TX As String
  ''' <summary>
  ''' Mfg_Type_CD is a numeric code, not text, so comparing it uses Decimal equality, and 1 and 1.0
  ''' compare equal.
  ''' </summary>
  Private m_Mfg_Type_CD As Nullable(Of Decimal)
  ''' <summary>
  ''' Mod_DT is not updated when other properties change, and it holds only what the caller assigns.
  ''' </summary>
  Private m_Mod_DT As Nullable(Of DateTime)
  ''' <summary>
  ''' Activ_YN accepts any String, including Nothing, and default comparisons against it are
  ''' case-sensitive.
  ''' </summary>
  Private m_Activ_YN As String

  ''' <summary>
  ''' These members start at their type defaults, and no setter here changes them.
  ''' </summary>
  Private m_DtoGUID As System.Guid
  Private m_IsInserted As Boolean
  Private m_HasChanges As Boolean
  Private m_IsDeleted As Boolean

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


  Public Property Vendor_ID() As Nullable(Of Decimal)
    Get
      Return m_Vendor_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Vendor_ID = value
    End Set
  End Property

  Public Property Vendor_Name_TX() As String
    Get
      Return m_Vendor_Name_TX
    End Get
    Set(ByVal value As String)
      m_Vendor_Name_TX = value
    End Set
  End Property

  Public Property Mfg_Type_CD() As Nullable(Of Decimal)
    Get
      Return m_Mfg_Type_CD
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Mfg_Type_CD = value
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

End Class
