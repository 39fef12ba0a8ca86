' Holds one record keyed by Min_Max_ID for a Warehouse_ID and Item_ID pair, with quantity limits,
' order quantities and two date ranges. It is a passive serializable container: each setter stores
' its argument unchanged and each getter returns it. No ordering or consistency between the values
' is enforced here. Unset numbers and dates read as Nothing, and callers alone manage DtoGUID and
' the IsInserted, HasChanges and IsDeleted flags.
Imports System
Imports GalriVik

''' <summary>
''' Serializable copies all private fields during runtime serialization. Field names and types are
''' part of the serialized form.
''' </summary>
<Serializable()> _
Public Class dtoMinMax

#Region " Private Attributes "

    Private m_Min_Max_ID As  Nullable(Of Decimal)
    Private m_Warehouse_ID As  Nullable(Of Decimal)
    Private m_Item_ID As  Nullable(Of Decimal)
    ''' <summary>
    ''' Start_DT and End_DT are stored independently. Nothing here requires Start_DT to be on or
    ''' before End_DT, and either may be Nothing.
    ''' </summary>
    Private m_Start_DT As  Nullable(Of DateTime)
    Private m_End_DT As  Nullable(Of DateTime)
    ''' <summary>
    ''' Min_Qty_NR and Max_Qty_NR are not checked against each other. For example, Min_Qty_NR = 10
    ''' with Max_Qty_NR = 5 is stored exactly as given.
    ''' </summary>
    Private m_Min_Qty_NR As  Nullable(Of Decimal)
    Private m_Max_Qty_NR As  Nullable(Of Decimal)
    Private m_Creat_BY As  String
    Private m_Creat_DT As  Nullable(Of DateTime)
    Private m_Mod_DT As  Nullable(Of DateTime)
    Private m_Mod_BY As  String
    Private m_Activ_YN As  String
    ''' <summary>
    ''' Min_Order_Qty_NR and Order_Multiplier_NR are plain stored values. The class computes nothing
    ''' from them and accepts zero, negative numbers or Nothing.
    ''' </summary>
    Private m_Min_Order_Qty_NR As  Nullable(Of Decimal)
    Private m_Order_Multiplier_NR As  Nullable(Of Decimal)
    ''' <summary>
    ''' Current_Start_DT and Current_End_DT are held apart from Start_DT and End_DT. Setting one
    ''' pair never changes the other.
    ''' </summary>
    Private m_Current_Start_DT As  Nullable(Of DateTime)
    Private m_Current_End_DT As  Nullable(Of DateTime)
    ''' <summary>
    ''' The String Warehouse_Name_TX sits beside the Decimal Warehouse_ID, and no code here keeps
    ''' them in step.
    ''' </summary>
    Private m_Warehouse_Name_TX As  String
    ''' <summary>
    ''' OriginalMod_DT is separate from m_Mod_DT, and assigning Mod_DT leaves it untouched.
    ''' </summary>
    Private m_OriginalMod_DT As  Nullable(Of DateTime)

    ''' <summary>
    ''' No member of the class assigns this. It holds whatever Guid the caller sets.
    ''' </summary>
    Private m_DtoGUID As Guid

    Private m_IsInserted As Boolean

    ''' <summary>
    ''' Changing any data property does not set this flag. The editing code must set HasChanges
    ''' itself.
    ''' </summary>
    Private m_HasChanges As Boolean

    ''' <summary>
    ''' IsDeleted is independent of IsInserted, and both may be True together.
    ''' </summary>
    Private m_IsDeleted As Boolean

#End Region

#Region " Public Properties "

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


    Public Property Min_Max_ID() As  Nullable(Of Decimal)
        Get
            Return m_Min_Max_ID
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Min_Max_ID = value
        End Set
    End Property

    Public Property Warehouse_ID() As  Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Warehouse_ID = value
        End Set
    End Property

    Public Property Item_ID() As  Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Public Property Start_DT() As  Nullable(Of DateTime)
        Get
            Return m_Start_DT
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_Start_DT = value
        End Set
    End Property

    Public Property End_DT() As  Nullable(Of DateTime)
        Get
            Return m_End_DT
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_End_DT = value
        End Set
    End Property

    Public Property Min_Qty_NR() As  Nullable(Of Decimal)
        Get
            Return m_Min_Qty_NR
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Min_Qty_NR = value
        End Set
    End Property

    Public Property Max_Qty_NR() As  Nullable(Of Decimal)
        Get
            Return m_Max_Qty_NR
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Max_Qty_NR = value
        End Set
    End Property

    Public Property Creat_BY() As  String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As  String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Creat_DT() As  Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_DT() As  Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As  String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As  String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN() As  String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As  String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Min_Order_Qty_NR() As  Nullable(Of Decimal)
        Get
            Return m_Min_Order_Qty_NR
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Min_Order_Qty_NR = value
        End Set
    End Property

    Public Property Order_Multiplier_NR() As  Nullable(Of Decimal)
        Get
            Return m_Order_Multiplier_NR
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Order_Multiplier_NR = value
        End Set
    End Property

    Public Property Current_Start_DT() As  Nullable(Of DateTime)
        Get
            Return m_Current_Start_DT
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_Current_Start_DT = value
        End Set
    End Property

    Public Property Current_End_DT() As  Nullable(Of DateTime)
        Get
            Return m_Current_End_DT
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_Current_End_DT = value
        End Set
    End Property

    Public Property Warehouse_Name_TX() As  String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As  String)
            m_Warehouse_Name_TX = value
        End Set
    End Property

    Public Property OriginalMod_DT() As  Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property


#End Region

End Class
