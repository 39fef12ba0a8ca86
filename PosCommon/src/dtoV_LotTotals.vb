' Holds a Lot_ID and its LotTotal, with a Guid and three Boolean flags, all as plain get and set
' storage with no logic.
Imports System

<Serializable()> _
Public Class dtoV_LotTotals

  Private m_Lot_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' LotTotal is not summed here and holds whatever value is assigned. An absent total is Nothing
  ''' rather than 0, so adding it to a running sum with VB nullable arithmetic turns the sum into
  ''' Nothing.
  ''' </summary>
  Private m_LotTotal As Nullable(Of Decimal)

  ''' <summary>
  ''' These members start at their type defaults. Nothing in this class sets them.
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


  Public Property Lot_ID() As Nullable(Of Decimal)
    Get
      Return m_Lot_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Lot_ID = value
    End Set
  End Property

  Public Property LotTotal() As Nullable(Of Decimal)
    Get
      Return m_LotTotal
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_LotTotal = value
    End Set
  End Property

End Class
