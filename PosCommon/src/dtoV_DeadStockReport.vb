''' <summary>
''' Holds one flat row of item, category, department, sub-category and store values, together with a
''' sold quantity and a sale date, plus the shared bookkeeping flags. Every property is a direct
''' get/set over its own private field. The class computes nothing, so any filtering or totalling of
''' Qty_Sold_NR happens in the code that fills or reads these objects.
''' </summary>
<Serializable>
Public Class dtoV_DeadStockReport
    ''' <summary>
    ''' Item_ID is a nullable Decimal while ItemNo is a String, so the two are held separately and
    ''' nothing keeps them matching. ItemNo also keeps leading zeros, such as '00042', that a
    ''' numeric key would lose.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_ItemNo As String
    Private m_Mfg_Name_TX As String
    ''' <summary>
    ''' Descriptive text fields default to Nothing and are stored untrimmed, so display code should
    ''' guard against Nothing before formatting them.
    ''' </summary>
    Private m_Item_Name_TX As String
    Private m_Style_TX As String
    Private m_Size_Unit_TX As String
    Private m_Color_Name_TX As String
    ''' <summary>
    ''' Each ID is paired with a name field (Category, Dept, Sub_Category, Store), and the class
    ''' does not check that a name corresponds to its ID; either side can be set without the other.
    ''' </summary>
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Category_Name_TX As String
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Dept_Name_TX As String
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_Name_TX As String
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Store_Name_TX As String
    ''' <summary>
    ''' Being nullable, Qty_Sold_NR separates 'no value supplied' from a real zero. An unset field
    ''' reads HasValue False, whereas an assigned 0 reads HasValue True with Value 0.
    ''' </summary>
    Private m_Qty_Sold_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Sale_DT is nullable, so a row without a sale date carries Nothing here rather than a
    ''' placeholder date.
    ''' </summary>
    Private m_Sale_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' DtoGUID and the three Boolean flags are only stored; nothing in this class sets them.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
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
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property
    Public Property ItemNo() As String
        Get
            Return m_ItemNo
        End Get
        Set(ByVal value As String)
            m_ItemNo = value
        End Set
    End Property
    Public Property Mfg_Name_TX() As String
        Get
            Return m_Mfg_Name_TX
        End Get
        Set(ByVal value As String)
            m_Mfg_Name_TX = value
        End Set
    End Property
    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(ByVal value As String)
            m_Item_Name_TX = value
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
    Public Property Size_Unit_TX() As String
        Get
            Return m_Size_Unit_TX
        End Get
        Set(ByVal value As String)
            m_Size_Unit_TX = value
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
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Category_ID = value
        End Set
    End Property
    Public Property Category_Name_TX() As String
        Get
            Return m_Category_Name_TX
        End Get
        Set(ByVal value As String)
            m_Category_Name_TX = value
        End Set
    End Property
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            m_Dept_Name_TX = value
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
    Public Property Sub_Category_Name_TX() As String
        Get
            Return m_Sub_Category_Name_TX
        End Get
        Set(ByVal value As String)
            m_Sub_Category_Name_TX = value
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
    Public Property Store_Name_TX() As String
        Get
            Return m_Store_Name_TX
        End Get
        Set(ByVal value As String)
            m_Store_Name_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Nullable arithmetic carries Nothing through, so adding an unset Qty_Sold_NR to 5 in VB
    ''' yields Nothing, not 5. Totals should use GetValueOrDefault() or If(x, 0).
    ''' </summary>
    Public Property Qty_Sold_NR() As Nullable(Of Decimal)
        Get
            Return m_Qty_Sold_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Qty_Sold_NR = value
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
