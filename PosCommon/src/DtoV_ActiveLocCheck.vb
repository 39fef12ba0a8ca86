''' <summary>
''' Holds one row of values as a serializable data carrier: nullable decimal identifiers, string
''' flags and text, plus four bookkeeping members (DtoGUID, IsInserted, HasChanges, IsDeleted).
''' Every property is a plain get/set over its own private field. Nothing is validated, converted or
''' derived, and no setter touches another field. The class never sets the bookkeeping flags itself,
''' so whatever code fills or saves the object must keep them in step with the data values. Because
''' the type is marked Serializable, formatter-based serialization writes the private fields by
''' name, so renaming a field changes the serialized shape.
''' </summary>
<Serializable()>
 Public Class dtoV_ActiveLocCheck
''' <summary>
''' Identifier fields are Nullable(Of Decimal), so an absent value stays distinct from 0. Callers
''' read them through HasValue or GetValueOrDefault.
''' </summary>
Private m_Item_ID As Nullable(Of Decimal)
''' <summary>
''' String members keep whatever text is assigned, including Nothing, with no check on length or
''' allowed values.
''' </summary>
Private m_Activ_YN As String
Private m_Name_TX As String
Private m_Promo_ID As Nullable(Of Decimal)
Private m_PriceActiv_YN As String
Private m_POActiv_YN As String
Private m_PO_ID As Nullable(Of Decimal)
Private m_PO_No_TX As String
Private m_Inventory_Receive_ID As Nullable(Of Decimal)
Private m_ReceiveActiv_YN As String
Private m_SubMenuActiv_YN As String
Private m_Menu_ID As Nullable(Of Decimal)
Private m_Ref_Receive_Sts_CD As String

''' <summary>
''' Not generated here; it remains at its default until a caller assigns it.
''' </summary>
Private m_DtoGUID As Guid
Public Property DtoGUID() As Guid
    Get
        Return Me.m_DtoGUID
    End Get
    Set(ByVal value As Guid)
        Me.m_DtoGUID = value
    End Set
End Property

Private m_IsInserted As Boolean
Public Property IsInserted() As Boolean
    Get
        Return Me.m_IsInserted
    End Get
    Set(ByVal value As Boolean)
        Me.m_IsInserted = value
    End Set
End Property

''' <summary>
''' Plain stored flag: assigning any data property below leaves it unchanged, so a caller that edits
''' values must also set it.
''' </summary>
Private m_HasChanges As Boolean
Public Property HasChanges() As Boolean
    Get
        Return Me.m_HasChanges
    End Get
    Set(ByVal value As Boolean)
        Me.m_HasChanges = value
    End Set
End Property

Private m_IsDeleted As Boolean
Public Property IsDeleted() As Boolean
    Get
        Return Me.m_IsDeleted
    End Get
    Set(ByVal value As Boolean)
        Me.m_IsDeleted = value
    End Set
End Property


Public Property Item_ID() As Nullable(Of Decimal)
    Get
        Return Me.m_Item_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
        Me.m_Item_ID = value
    End Set
End Property

Public Property Activ_YN() As String
    Get
        Return Me.m_Activ_YN
    End Get
    Set(ByVal value As String)
        Me.m_Activ_YN = value
    End Set
End Property

Public Property Name_TX() As String
    Get
        Return Me.m_Name_TX
    End Get
    Set(ByVal value As String)
        Me.m_Name_TX = value
    End Set
End Property

Public Property Promo_ID() As Nullable(Of Decimal)
    Get
        Return Me.m_Promo_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
        Me.m_Promo_ID = value
    End Set
End Property

Public Property PriceActiv_YN() As String
    Get
        Return Me.m_PriceActiv_YN
    End Get
    Set(ByVal value As String)
        Me.m_PriceActiv_YN = value
    End Set
End Property

Public Property POActiv_YN() As String
    Get
        Return Me.m_POActiv_YN
    End Get
    Set(ByVal value As String)
        Me.m_POActiv_YN = value
    End Set
End Property

Public Property PO_ID() As Nullable(Of Decimal)
    Get
        Return Me.m_PO_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
        Me.m_PO_ID = value
    End Set
End Property

Public Property PO_No_TX() As String
    Get
        Return Me.m_PO_No_TX
    End Get
    Set(ByVal value As String)
        Me.m_PO_No_TX = value
    End Set
End Property
Public Property Inventory_Receive_ID() As Nullable(Of Decimal)
    Get
        Return Me.m_Inventory_Receive_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
        Me.m_Inventory_Receive_ID = value
    End Set
End Property
Public Property ReceiveActiv_YN() As String
    Get
        Return Me.m_ReceiveActiv_YN
    End Get
    Set(ByVal value As String)
        Me.m_ReceiveActiv_YN = value
    End Set
End Property

Public Property SubMenuActiv_YN() As String
    Get
        Return Me.m_SubMenuActiv_YN
    End Get
    Set(ByVal value As String)
        Me.m_SubMenuActiv_YN = value
    End Set
End Property

Public Property Menu_ID() As Nullable(Of Decimal)
    Get
        Return Me.m_Menu_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
        Me.m_Menu_ID = value
    End Set
End Property

''' <summary>
''' Last of the data properties; like the rest, it copies the value straight into its field.
''' </summary>
Public Property Ref_Receive_Sts_CD() As String
    Get
        Return Me.m_Ref_Receive_Sts_CD
    End Get
    Set(ByVal value As String)
        Me.m_Ref_Receive_Sts_CD = value
    End Set
End Property
End Class
