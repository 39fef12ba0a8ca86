''' <summary>
''' Depreciation row combining customer, item, category and invoice data. All values are held
''' exactly as assigned, and none is derived in this class.
''' </summary>
<Serializable()> Public Class dtoV_ItemDepreciation

    ''' <summary>
    ''' The class is marked Serializable, so binary serialization writes these private fields by
    ''' name, and renaming any of them stops earlier saved data from loading into this class.
    ''' </summary>
    Private m_Cust_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' String fields start as Nothing, and their setters store any value, Nothing included, with no
    ''' trimming or length checks, so readers must be ready for Nothing.
    ''' </summary>
    Private m_FullName As String
    Private m_Card_TX As String
    ''' <summary>
    ''' Item_ID, like every ID here, is Nullable(Of Decimal), so Nothing marks a missing key and
    ''' stays distinct from a stored 0.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_UPC_TX As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Each ID sits beside its name text, Dept_ID beside Dept_Name_TX and Category_ID beside
    ''' Category_Name_TX, but setting one never updates the other, so the two can disagree.
    ''' </summary>
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Dept_Name_TX As String
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Category_Name_TX As String
    Private m_Invoice_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' TotalMonths is Decimal, so it can hold fractional months. It is not derived here from
    ''' Start_DT or Depreciation_DT.
    ''' </summary>
    Private m_TotalMonths As Nullable(Of Decimal)
    ''' <summary>
    ''' Invoice_DT, Start_DT and Depreciation_DT are independent. No ordering among them is
    ''' enforced, and any may be Nothing.
    ''' </summary>
    Private m_Start_DT As Nullable(Of DateTime)
    Private m_Depreciation_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Qty_NR and Amnt_NR use Decimal, which keeps base-10 amounts exact: 0.1 plus 0.2 gives
    ''' exactly 0.3, with no binary rounding.
    ''' </summary>
    Private m_Qty_NR As Nullable(Of Decimal)
    Private m_Amnt_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Ext_Amnt_NR is stored separately and never recomputed. A caller multiplying Qty_NR 3 by
    ''' Amnt_NR 20 gets 60, but nothing here keeps Ext_Amnt_NR equal to that.
    ''' </summary>
    Private m_Ext_Amnt_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Invoice_ID is not tied to Invoice_DT, so either can be set while the other stays Nothing.
    ''' </summary>
    Private m_Invoice_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' No GUID is generated here. The change flags change only when a caller sets them.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The three flags start False and are independent, so IsInserted and IsDeleted can both be
    ''' True on one instance at the same time.
    ''' </summary>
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

    ''' <summary>
    ''' Properties declared without an access modifier are Public by default in Visual Basic, the
    ''' same as the flag properties above.
    ''' </summary>
    Property Cust_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Cust_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The setter accepts any value, including zero or a negative number, with no
            ' validation.
            Me.m_Cust_ID = value
        End Set
    End Property

    Property FullName() As String
        Get
            Return Me.m_FullName
        End Get
        Set(ByVal value As String)
            Me.m_FullName = value
        End Set
    End Property

    Property Card_TX() As String
        Get
            Return Me.m_Card_TX
        End Get
        Set(ByVal value As String)
            Me.m_Card_TX = value
        End Set
    End Property

    Property Item_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Item_ID = value
        End Set
    End Property

    Property UPC_TX() As String
        Get
            Return Me.m_UPC_TX
        End Get
        Set(ByVal value As String)
            Me.m_UPC_TX = value
        End Set
    End Property

    Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Name_TX = value
        End Set
    End Property

    Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Dept_ID = value
        End Set
    End Property

    Property Dept_Name_TX() As String
        Get
            Return Me.m_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Dept_Name_TX = value
        End Set
    End Property

    Property Category_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Category_ID = value
        End Set
    End Property

    Property Category_Name_TX() As String
        Get
            Return Me.m_Category_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Category_Name_TX = value
        End Set
    End Property

    Property Invoice_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_Invoice_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            Me.m_Invoice_DT = value
        End Set
    End Property

    ''' <summary>
    ''' A stored TotalMonths of 2.5 comes back as 2.5, even if Start_DT and Depreciation_DT are
    ''' three months apart.
    ''' </summary>
    Property TotalMonths() As Nullable(Of Decimal)
        Get
            Return Me.m_TotalMonths
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_TotalMonths = value
        End Set
    End Property

    Property Start_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_Start_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            Me.m_Start_DT = value
        End Set
    End Property

    Property Depreciation_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_Depreciation_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            Me.m_Depreciation_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Qty_NR may hold zero or a negative value, and nothing here checks it against Amnt_NR or
    ''' Ext_Amnt_NR.
    ''' </summary>
    Property Qty_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Qty_NR = value
        End Set
    End Property

    Property Amnt_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Amnt_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Amnt_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Ext_Amnt_NR can be Nothing while Qty_NR and Amnt_NR both hold values, so a total built from
    ''' this property can miss rows that have a quantity and price.
    ''' </summary>
    Property Ext_Amnt_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Ext_Amnt_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Ext_Amnt_NR = value
        End Set
    End Property

    Property Invoice_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Invoice_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Invoice_ID = value
        End Set
    End Property


End Class
