' Holds one inventory item row: identifiers, name, item number, style, size, colour, manufacturer,
' unit, category, sub-category and department with their names, the warehouse, and quantity, value
' and sell price. Each property reads or writes one private field with nothing computed, validated
' or raised in between, so codes and their display names are set independently and can disagree if
' only one side is updated. The tracking members DtoGUID, IsInserted, HasChanges and IsDeleted are
' stored and never changed by other members.
Imports GalriVik

<Serializable()> _
Public Class dtoV_Inventory_Items 

#Region "Constructor"

    ''' <summary>
    ''' Assigns nothing, so every field keeps its default until the filler sets it.
    ''' </summary>
    Public Sub New ()
    End Sub

#End Region

#Region "Properties"
Private m_Item_ID As Decimal?
Private m_Category_ID As Decimal?
Private m_Color_ID As Decimal?
Private m_Name_TX As String
Private m_Mfg_ID As Decimal?
''' <summary>
''' Ref_Unit_CD is a nullable Decimal code while Unit_Name_TX holds text, and nothing here looks one
''' up from the other.
''' </summary>
Private m_Ref_Unit_CD As Decimal?
''' <summary>
''' Size_TX and size_with_unit_tx are separate fields; the combined text is not built from Size_TX
''' and Unit_Name_TX here, so changing the size leaves it stale.
''' </summary>
Private m_Size_TX As String
Private m_Style_TX As String
Private m_Sub_Category_ID As Decimal?
Private m_Dept_ID As Decimal?
Private m_Category_Name_Tx As String
Private m_Dept_Name_Tx As String
''' <summary>
''' No calculation here relates Value_Nr, Qty_Nr and Sell_Price_Nr, so changing Qty_Nr does not
''' alter Value_Nr.
''' </summary>
Private m_Value_Nr As Decimal?
Private m_Qty_Nr As Decimal?
''' <summary>
''' SubCategory_Name_Tx has no underscore between Sub and Category, unlike Sub_Category_ID, so
''' name-based mapping must use this spelling.
''' </summary>
Private m_SubCategory_Name_Tx As String
Private m_Unit_Name_TX As String
Private m_Warehouse_ID As Decimal?
Private m_Warehouse_Name_TX As String
Private m_Mfg_Name_Tx As String
''' <summary>
''' ItemNo is a String, unlike the Decimal? Item_ID, so text such as "00123" keeps its leading
''' zeros.
''' </summary>
Private m_ItemNo As String
Private m_size_with_unit_tx As String
''' <summary>
''' color_name_tx and Color_ID are assigned separately and are not checked against each other.
''' </summary>
Private m_color_name_tx As String
Private m_Sell_Price_Nr As Decimal?

#End Region

#Region "DTO Properties"

#Region "DataSturcture"
Private m_DtoGUID As Guid
Private m_IsInserted As Boolean
Private m_HasChanges As Boolean
''' <summary>
''' IsDeleted only records a mark; the row keeps all its values.
''' </summary>
Private m_IsDeleted As Boolean
Public Property DtoGUID() As System.Guid
    Get
        Return m_DtoGUID
    End Get
    Set(ByVal Value As System.Guid)
        m_DtoGUID = Value
    End Set
End Property
Public Property IsInserted() As Boolean
    Get
        Return m_IsInserted
    End Get
    Set(ByVal Value As Boolean)
        m_IsInserted = Value
    End Set
End Property

''' <summary>
''' The other setters here never set HasChanges, so editors must raise it themselves.
''' </summary>
Public Property HasChanges() As Boolean
    Get
        Return m_HasChanges
    End Get
    Set(ByVal Value As Boolean)
        m_HasChanges = Value
    End Set
End Property

Public Property IsDeleted() As Boolean
    Get
        Return m_IsDeleted
    End Get
    Set(ByVal Value As Boolean)
        m_IsDeleted = Value
    End Set
End Property
#End Region

#Region "DTO variables"
Public Property Item_ID As Decimal?
    Get
        Return m_Item_ID
    End Get
    Set(value As Decimal?)
        m_Item_ID = value
    End Set
End Property

Public Property Category_ID As Decimal?
    Get
        Return m_Category_ID
    End Get
    Set(value As Decimal?)
        m_Category_ID = value
    End Set
End Property

Public Property Color_ID As Decimal?
    Get
        Return m_Color_ID
    End Get
    Set(value As Decimal?)
        m_Color_ID = value
    End Set
End Property

Public Property Name_TX As String
    Get
        Return m_Name_TX
    End Get
    Set(value As String)
        m_Name_TX = value
    End Set
End Property

Public Property Mfg_ID As Decimal?
    Get
        Return m_Mfg_ID
    End Get
    Set(value As Decimal?)
        m_Mfg_ID = value
    End Set
End Property

Public Property Ref_Unit_CD As Decimal?
    Get
        Return m_Ref_Unit_CD
    End Get
    Set(value As Decimal?)
        m_Ref_Unit_CD = value
    End Set
End Property

Public Property Size_TX As String
    Get
        Return m_Size_TX
    End Get
    Set(value As String)
        m_Size_TX = value
    End Set
End Property

Public Property Style_TX As String
    Get
        Return m_Style_TX
    End Get
    Set(value As String)
        m_Style_TX = value
    End Set
End Property

Public Property Sub_Category_ID As Decimal?
    Get
        Return m_Sub_Category_ID
    End Get
    Set(value As Decimal?)
        m_Sub_Category_ID = value
    End Set
End Property

Public Property Dept_ID As Decimal?
    Get
        Return m_Dept_ID
    End Get
    Set(value As Decimal?)
        m_Dept_ID = value
    End Set
End Property

Public Property Category_Name_Tx As String
    Get
        Return m_Category_Name_Tx
    End Get
    Set(value As String)
        m_Category_Name_Tx = value
    End Set
End Property

Public Property Dept_Name_Tx As String
    Get
        Return m_Dept_Name_Tx
    End Get
    Set(value As String)
        m_Dept_Name_Tx = value
    End Set
End Property

Public Property Value_Nr As Decimal?
    Get
        Return m_Value_Nr
    End Get
    Set(value As Decimal?)
        m_Value_Nr = value
    End Set
End Property

Public Property Qty_Nr As Decimal?
    Get
        Return m_Qty_Nr
    End Get
    Set(value As Decimal?)
        m_Qty_Nr = value
    End Set
End Property

Public Property SubCategory_Name_Tx As String
    Get
        Return m_SubCategory_Name_Tx
    End Get
    Set(value As String)
        m_SubCategory_Name_Tx = value
    End Set
End Property

Public Property Unit_Name_TX As String
    Get
        Return m_Unit_Name_TX
    End Get
    Set(value As String)
        m_Unit_Name_TX = value
    End Set
End Property

Public Property Warehouse_ID As Decimal?
    Get
        Return m_Warehouse_ID
    End Get
    Set(value As Decimal?)
        m_Warehouse_ID = value
    End Set
End Property

Public Property Warehouse_Name_TX As String
    Get
        Return m_Warehouse_Name_TX
    End Get
    Set(value As String)
        m_Warehouse_Name_TX = value
    End Set
End Property

Public Property Mfg_Name_Tx As String
    Get
        Return m_Mfg_Name_Tx
    End Get
    Set(value As String)
        m_Mfg_Name_Tx = value
    End Set
End Property

Public Property ItemNo As String
    Get
        Return m_ItemNo
    End Get
    Set(value As String)
        m_ItemNo = value
    End Set
End Property

''' <summary>
''' Lower-case member name; binary serialization records the field exactly as m_size_with_unit_tx.
''' </summary>
Public Property size_with_unit_tx As String
    Get
        Return m_size_with_unit_tx
    End Get
    Set(value As String)
        m_size_with_unit_tx = value
    End Set
End Property

Public Property color_name_tx As String
    Get
        Return m_color_name_tx
    End Get
    Set(value As String)
        m_color_name_tx = value
    End Set
End Property

Public Property Sell_Price_Nr As Decimal?
    Get
        Return m_Sell_Price_Nr
    End Get
    Set(value As Decimal?)
        m_Sell_Price_Nr = value
    End Set
End Property

#End Region

#End Region

End Class
