''' <summary>
''' No constructor is declared, so VB supplies an implicit public parameterless one. Declaring
''' any other constructor removes it unless a parameterless one is added as well.
''' </summary>
<Serializable()>
Public Class dtoV_WithPriorYearComparisonReport

#Region " Instance Data "

    Private m_Item_ID As Nullable(Of Decimal)
    Private m_SKU_TX As String
    ''' <summary>
    ''' ExtPrice is stored, not computed. Nothing here keeps it in line with Qty times a price.
    ''' </summary>
    Private m_ExtPrice As Nullable(Of Decimal)
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Account_Tx As String
    ''' <summary>
    ''' Dept, Category and SubCategory hold names beside Dept_ID, Category_ID and
    ''' Sub_Category_ID. The class does not check that a name matches its ID.
    ''' </summary>
    Private m_Dept As String
    Private m_Category As String
    Private m_SubCategory As String
    Private m_Style_TX As String
    Private m_Name_TX As String
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Mfg_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' VB Nullable arithmetic gives Nothing when any operand is Nothing. Summing Qty values 5
    ''' and Nothing gives Nothing, not 5, so totals need If(Qty, 0) or a HasValue check.
    ''' </summary>
    Private m_Qty As Nullable(Of Decimal)
    ''' <summary>
    ''' Declared as Date, which in VB is the same type as the DateTime used in the other
    ''' records.
    ''' </summary>
    Private m_Sale_DT As Nullable(Of Date)
    ''' <summary>
    ''' Exclude_From_Report_YN is free text. This record applies no exclusion itself, so any
    ''' filtering on it is up to the caller.
    ''' </summary>
    Private m_Exclude_From_Report_YN As String
    Private m_Item_Count_NR As Nullable(Of Decimal)
    Private m_Modifiers_TX As String
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The tracking flags start False and no setter changes them as a side effect. A caller
    ''' that edits a property must raise HasChanges itself.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region " Constructors "

#End Region

#Region " Public Properties "

    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsDeleted = Value
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Public Property SKU_TX() As String
        Get
            Return m_SKU_TX
        End Get
        Set(value As String)
            m_SKU_TX = value
        End Set
    End Property

    Public Property ExtPrice() As Nullable(Of Decimal)
        Get
            Return m_ExtPrice
        End Get
        Set(value As Nullable(Of Decimal))
            m_ExtPrice = value
        End Set
    End Property

    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property

    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Category_ID = value
        End Set
    End Property

    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Sub_Category_ID = value
        End Set
    End Property

    Public Property Account_Tx() As String
        Get
            Return m_Account_Tx
        End Get
        Set(value As String)
            m_Account_Tx = value
        End Set
    End Property

    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(value As String)
            m_Dept = value
        End Set
    End Property

    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(value As String)
            m_Category = value
        End Set
    End Property

    Public Property SubCategory() As String
        Get
            Return m_SubCategory
        End Get
        Set(value As String)
            m_SubCategory = value
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(value As String)
            m_Style_TX = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Mfg_ID = value
        End Set
    End Property

    Public Property Qty() As Nullable(Of Decimal)
        Get
            Return m_Qty
        End Get
        Set(value As Nullable(Of Decimal))
            m_Qty = value
        End Set
    End Property

    Public Property Sale_DT() As Nullable(Of Date)
        Get
            Return m_Sale_DT
        End Get
        Set(value As Nullable(Of Date))
            m_Sale_DT = value
        End Set
    End Property

    Public Property Exclude_From_Report_YN() As String
        Get
            Return m_Exclude_From_Report_YN
        End Get
        Set(value As String)
            m_Exclude_From_Report_YN = value
        End Set
    End Property

    Public Property Item_Count_NR() As Nullable(Of Decimal)
        Get
            Return m_Item_Count_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Item_Count_NR = value
        End Set
    End Property

    Public Property Modifiers_TX() As String
        Get
            Return m_Modifiers_TX
        End Get
        Set(value As String)
            m_Modifiers_TX = value
        End Set
    End Property

#End Region

End Class
