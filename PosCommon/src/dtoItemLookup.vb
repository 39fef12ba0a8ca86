''' <summary>
''' Carries one item's lookup result between layers as a flat set of values: identifiers,
''' descriptive text, category and department names, a stock figure and four bookkeeping fields.
''' Every property is a plain backing-field pair with no validation, defaulting or side effects, so
''' the object holds exactly what its caller last assigned. The class is marked Serializable and has
''' no custom serialization, so runtime formatters copy its private fields by name, which ties the
''' serialized form to the m_ field names and types.
''' </summary>
<Serializable()> _
Public Class dtoItemLookup
    ''' <summary>
    ''' ItemNum is text and Item_ID is a separate nullable decimal; nothing here keeps the two
    ''' consistent, so setting one leaves the other untouched.
    ''' </summary>
    Private m_ItemNum As String
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal value As String)
            m_ItemNum = value
        End Set
    End Property

    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Nullable(Of Decimal) lets an absent key be Nothing rather than 0: for an unset Item_ID,
    ''' HasValue is False, GetValueOrDefault() yields 0, and reading .Value throws
    ''' InvalidOperationException.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Private m_Vendor_ID As Nullable(Of Decimal)
    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property

    Private m_Style_TX As String
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            m_Style_TX = value
        End Set
    End Property

    Private m_SizeUnit As String
    Public Property SizeUnit() As String
        Get
            Return m_SizeUnit
        End Get
        Set(ByVal value As String)
            m_SizeUnit = value
        End Set
    End Property

    Private m_Color As String
    Public Property Color() As String
        Get
            Return m_Color
        End Get
        Set(ByVal value As String)
            m_Color = value
        End Set
    End Property

    Private m_Ref_Item_CD As String
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Item_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Activ_YN is stored as free text rather than a Boolean, and no check limits which strings it
    ''' accepts, Nothing included.
    ''' </summary>
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    ''' <summary>
    ''' LookupSource is likewise unchecked text; this class neither sets it nor branches on it.
    ''' </summary>
    Private m_LookupSource As String
    Public Property LookupSource() As String
        Get
            Return m_LookupSource
        End Get
        Set(ByVal value As String)
            m_LookupSource = value
        End Set
    End Property

    Private m_Category_ID As Nullable(Of Decimal)
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Category_ID = value
        End Set
    End Property

    Private m_Dept_ID As Nullable(Of Decimal)
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Category_Name_TX and Dept_Name_TX sit beside Category_ID and Dept_ID without any link, so
    ''' changing an ID here does not refresh its name.
    ''' </summary>
    Private m_Category_Name_TX As String
    Public Property Category_Name_TX() As String
        Get
            Return m_Category_Name_TX
        End Get
        Set(ByVal value As String)
            m_Category_Name_TX = value
        End Set
    End Property

    Private m_Dept_Name_TX As String
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            m_Dept_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Current_Inventory_NR has no range check, so Nothing, zero, negative and fractional values
    ''' such as 2.5 are all kept as given.
    ''' </summary>
    Private m_Current_Inventory_NR As Nullable(Of Decimal)
    Public Property Current_Inventory_NR() As Nullable(Of Decimal)
        Get
            Return m_Current_Inventory_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Current_Inventory_NR = value
        End Set
    End Property

    ''' <summary>
    ''' No constructor assigns DtoGUID, so each new instance holds the default Guid until a caller
    ''' sets one, and two fresh instances compare equal on this property.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted start False and change only when assigned. No setter in
    ''' this class sets HasChanges, so editing a property does not mark the object changed.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
End Class
