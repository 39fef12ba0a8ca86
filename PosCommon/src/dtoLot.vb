' Carries one lot record and its array of detail rows as plain get/set pairs with no logic.
' Serializers that honour the Serializable attribute copy the private m_ fields, so the detail
' array is stored under the field name m_LotDtl even though the property is called LotDtls.
' Setters only store values. Flags, costs, quantities and keys are never checked against each
' other, so any consistency among them is the caller's job.
Imports System.ServiceModel

<Serializable()>
Public Class dtoLot
    ''' <summary>
    ''' Starts as Nothing rather than an empty array, so code that loops over LotDtls must test for
    ''' Nothing first.
    ''' </summary>
    Private m_LotDtl As dtoLotDtl()

    ''' <summary>
    ''' The property name is plural while its backing field is singular. Renaming m_LotDtl would
    ''' change the field-based serialized member name, so data written under the old name would no
    ''' longer map onto it.
    ''' </summary>
    Public Property LotDtls() As dtoLotDtl()
        Get
            Return m_LotDtl
        End Get
        Set(ByVal value As dtoLotDtl())
            m_LotDtl = value
        End Set
    End Property

    ''' <summary>
    ''' Never assigned inside the class, so it holds whatever a caller last set.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Three independent Booleans that start False. No setter here raises HasChanges, so it
    ''' reflects only what callers set explicitly.
    ''' </summary>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Nullable, so an unsaved lot can have no key. Reading .Value in that state throws
    ''' InvalidOperationException.
    ''' </summary>
    Private m_Lot_ID As System.Nullable(Of Decimal)


    Public Property Lot_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Lot_ID)
        End Get
        Set
            Me.m_Lot_ID = value
        End Set
    End Property


    Private m_Lot_Name_TX As String


    Public Property Lot_Name_TX() As String

        Get
            Return (Me.m_Lot_Name_TX)
        End Get
        Set
            Me.m_Lot_Name_TX = value
        End Set
    End Property


    Private m_Vendor_ID As System.Nullable(Of Decimal)


    Public Property Vendor_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Vendor_ID)
        End Get
        Set
            Me.m_Vendor_ID = value
        End Set
    End Property


    Private m_Receipt_DT As System.Nullable(Of Date)


    Public Property Receipt_DT() As System.Nullable(Of Date)

        Get
            Return (Me.m_Receipt_DT)
        End Get
        Set
            Me.m_Receipt_DT = value
        End Set
    End Property


    ''' <summary>
    ''' Stored as given. Nothing divides it by Box_Qty_NR or sums the detail rows into it.
    ''' </summary>
    Private m_Lot_Cost_NR As System.Nullable(Of Decimal)


    Public Property Lot_Cost_NR() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Lot_Cost_NR)
        End Get
        Set
            Me.m_Lot_Cost_NR = value
        End Set
    End Property


    ''' <summary>
    ''' A free string. The setter accepts any text, including Nothing.
    ''' </summary>
    Private m_Lot_Completed_YN As String


    Public Property Lot_Completed_YN() As String

        Get
            Return (Me.m_Lot_Completed_YN)
        End Get
        Set
            Me.m_Lot_Completed_YN = value
        End Set
    End Property


    Private m_Store_ID As System.Nullable(Of Decimal)


    Public Property Store_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Store_ID)
        End Get
        Set
            Me.m_Store_ID = value
        End Set
    End Property


    Private m_Creat_DT As System.Nullable(Of Date)


    Public Property Creat_DT() As System.Nullable(Of Date)

        Get
            Return (Me.m_Creat_DT)
        End Get
        Set
            Me.m_Creat_DT = value
        End Set
    End Property


    Private m_Creat_BY As String


    Public Property Creat_BY() As String

        Get
            Return (Me.m_Creat_BY)
        End Get
        Set
            Me.m_Creat_BY = value
        End Set
    End Property


    Private m_Mod_DT As System.Nullable(Of Date)


    Public Property Mod_DT() As System.Nullable(Of Date)

        Get
            Return (Me.m_Mod_DT)
        End Get
        Set
            Me.m_Mod_DT = value
        End Set
    End Property


    Private m_Mod_BY As String


    Public Property Mod_BY() As String

        Get
            Return (Me.m_Mod_BY)
        End Get
        Set
            Me.m_Mod_BY = value
        End Set
    End Property


    Private m_Activ_YN As String


    Public Property Activ_YN() As String

        Get
            Return (Me.m_Activ_YN)
        End Get
        Set
            Me.m_Activ_YN = value
        End Set
    End Property


    ''' <summary>
    ''' A nullable key held with no check against Vendor_ID, Store_ID or the detail rows.
    ''' </summary>
    Private m_Inventory_Receive_ID As System.Nullable(Of Decimal)


    Public Property Inventory_Receive_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Inventory_Receive_ID)
        End Get
        Set
            Me.m_Inventory_Receive_ID = value
        End Set
    End Property


    Private m_Box_Qty_NR As System.Nullable(Of Decimal)


    Public Property Box_Qty_NR() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Box_Qty_NR)
        End Get
        Set
            Me.m_Box_Qty_NR = value
        End Set
    End Property


    ''' <summary>
    ''' Ref_Lot_CD and Loc_CD are plain strings, and no fixed set of values is enforced for either.
    ''' </summary>
    Private m_Ref_Lot_CD As String


    Public Property Ref_Lot_CD() As String

        Get
            Return (Me.m_Ref_Lot_CD)
        End Get
        Set
            Me.m_Ref_Lot_CD = value
        End Set
    End Property


    Private m_Loc_CD As String


    Public Property Loc_CD() As String

        Get
            Return (Me.m_Loc_CD)
        End Get
        Set
            Me.m_Loc_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Declared after the properties that use them, and serialized along with the rest of the
    ''' private fields.
    ''' </summary>
    Private m_DtoGUID As Guid

    Private m_IsInserted As Boolean

    Private m_HasChanges As Boolean

    Private m_IsDeleted As Boolean

End Class
