' Puts the Mfg_Order date, ID, status code and name beside a Mfg_Order_Dtl_ID with its Item_ID,
' Qty_NR, Cost_NR and location, followed by item text such as style, size, color and vendor name.
' Every property is a direct get and set with no validation, so each ID, text and amount can be
' Nothing on its own. DtoGUID and the three Boolean flags change only when callers set them. A
' second date, OriginalMfg_Order_DT, is never copied to or from Mfg_Order_DT by this class.
' Because the class is Serializable, it is captured field by field.
Imports System

<Serializable()>
Public Class dtoV_MfgOrderReport

    Private m_Mfg_Order_DT As Nullable(Of DateTime)
    Private m_Mfg_Order_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Ref_Mfg_Order_Sts_CD and Status are independent strings. Changing the code does not update
    ''' Status, so callers must set both together.
    ''' </summary>
    Private m_Ref_Mfg_Order_Sts_CD As String
    Private m_Mfg_Order_Name_TX As String
    Private m_Status As String
    Private m_Mfg_Order_Dtl_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Qty_NR and Cost_NR are stored separately, and no product of them is kept. For example, a
    ''' Qty_NR of 4 and a Cost_NR of 2.5 leave no stored 10, so any line amount is computed outside
    ''' this class.
    ''' </summary>
    Private m_Qty_NR As Nullable(Of Decimal)
    Private m_Cost_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Location_ID pairs with Location further down, and only callers keep the two in step.
    ''' </summary>
    Private m_Location_ID As Nullable(Of Decimal)
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Color_ID As Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Color_Name_TX As String
    ''' <summary>
    ''' ItemNum is a String kept apart from Item_ID, and nothing here converts between them.
    ''' </summary>
    Private m_ItemNum As String
    Private m_Name_TX As String
    Private m_Location As String
    ''' <summary>
    ''' Size_Units_NR is numeric while Size_TX is text, and neither is derived from the other.
    ''' </summary>
    Private m_Size_Units_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' The class never copies Mfg_Order_DT into this field or back. After Mfg_Order_DT is edited,
    ''' the two differ until a caller also sets OriginalMfg_Order_DT.
    ''' </summary>
    Private m_OriginalMfg_Order_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' The flags start False, and DtoGUID is not assigned by the constructor.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Performs no setup, so every field starts at its type's default.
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

    ''' <summary>
    ''' No data setter in this class raises HasChanges, so callers must set it after editing.
    ''' </summary>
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
    ''' An empty order date is Nothing. Sorting rows by it in VB places Nothing according to the
    ''' comparer used, so callers should decide how to handle it.
    ''' </summary>
    Public Property Mfg_Order_DT() As Nullable(Of DateTime)
        Get
            Return m_Mfg_Order_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Mfg_Order_DT = value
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

    Public Property Ref_Mfg_Order_Sts_CD() As String
        Get
            Return m_Ref_Mfg_Order_Sts_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Mfg_Order_Sts_CD = value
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

    Public Property Mfg_Order_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_Order_Dtl_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Mfg_Order_Dtl_ID = value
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

    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Qty_NR = value
        End Set
    End Property

    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Cost_NR = value
        End Set
    End Property

    Public Property Location_ID() As Nullable(Of Decimal)
        Get
            Return m_Location_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Location_ID = value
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

    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Mfg_ID = value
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

    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal value As String)
            m_Color_Name_TX = value
        End Set
    End Property

    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal value As String)
            m_ItemNum = value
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

    Public Property Location() As String
        Get
            Return m_Location
        End Get
        Set(ByVal value As String)
            m_Location = value
        End Set
    End Property

    Public Property Size_Units_NR() As Nullable(Of Decimal)
        Get
            Return m_Size_Units_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Size_Units_NR = value
        End Set
    End Property

    Public Property OriginalMfg_Order_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMfg_Order_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMfg_Order_DT = value
        End Set
    End Property

End Class
