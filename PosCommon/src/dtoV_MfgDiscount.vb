' Stores one row that links a Ref_Sale_Dtl_CD to an Amount, a name_tx, a Store_ID and a Sale_DT,
' plus a Guid and three Boolean flags for the caller's tracking. The properties give direct field
' access, with no sign or range checks and no side effects.
Imports System

<Serializable()> _
Public Class dtoV_MfgDiscount

  ''' <summary>
  ''' Ref_Sale_Dtl_CD is a String, so matching it against other rows is a text comparison, and "007"
  ''' and "7" are unequal.
  ''' </summary>
  Private m_Ref_Sale_Dtl_CD As String
  ''' <summary>
  ''' Amount accepts any Decimal, including zero and negatives, and Nothing when no value is set.
  ''' </summary>
  Private m_Amount As Nullable(Of Decimal)
  ''' <summary>
  ''' The lower-case name_tx is kept as it is in both the field and the property, so case-sensitive
  ''' name binding must use this spelling.
  ''' </summary>
  Private m_name_tx As String
  Private m_Store_ID As Nullable(Of Decimal)
  Private m_Sale_DT As Nullable(Of DateTime)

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


  Public Property Ref_Sale_Dtl_CD() As String
    Get
      Return m_Ref_Sale_Dtl_CD
    End Get
    Set(ByVal value As String)
      m_Ref_Sale_Dtl_CD = value
    End Set
  End Property

  Public Property Amount() As Nullable(Of Decimal)
    Get
      Return m_Amount
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Amount = value
    End Set
  End Property

  Public Property name_tx() As String
    Get
      Return m_name_tx
    End Get
    Set(ByVal value As String)
      m_name_tx = value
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

  Public Property Sale_DT() As Nullable(Of DateTime)
    Get
      Return m_Sale_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      m_Sale_DT = value
    End Set
  End Property

End Class
