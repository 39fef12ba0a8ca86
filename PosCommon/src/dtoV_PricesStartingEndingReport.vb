''' <summary>
''' Holds one row of a pricing report. It carries department, category, sub-category and item
''' details together with a stored amount, a previous price, a regular price, a start time, an end
''' time and a price code. Each property only stores and returns its private field, so every value
''' comes straight from whatever filled the object. Nothing here computes a price difference or
''' checks the date range. The DtoGUID and state flags follow the same pass-through pattern and are
''' never set by the class itself.
''' </summary>
<Serializable>
Public Class dtoV_PricesStartingEndingReport

    ''' <summary>
    ''' A formatter that honors &lt;Serializable&gt; writes these private fields by their names.
    ''' Renaming or retyping one breaks reading data serialized before the change.
    ''' </summary>
    Private m_Dept_ID As Decimal?
    Private m_DeptnameTx As String
    Private m_Category_ID As Decimal?
    Private m_CatNameTx As String
    Private m_Sub_Category_ID As Decimal?
    Private m_Sub_Category_Name_TX As String
    Private m_UPC_TX As String
    Private m_ItemNameTx As String
    Private m_Size_TX As String
    Private m_Unit_Name_TX As String
    Private m_Mfg_ID As Decimal?
    Private m_Mfg_Name_TX As String
    Private m_Amnt_NR As Decimal?
    Private m_Start_Time_DT As DateTime?
    Private m_End_Time_DT As DateTime?
    Private m_Ref_Price_CD As String
    Private m_PrevPrice As Decimal?
    Private m_RegPrice As Decimal?

    ''' <summary>
    ''' Nothing in the class assigns this member, so it stays at the Guid default until a caller
    ''' sets an identity.
    ''' </summary>
    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property
    Private m_DtoGUID As System.Guid

    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            ' VB is case-insensitive, so Value here is the setter's value parameter.
            m_IsInserted = Value
        End Set
    End Property
    Private m_IsInserted As Boolean

    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Private m_HasChanges As Boolean

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    Private m_IsDeleted As Boolean

    Public Property Dept_ID() As Decimal?
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Dept_ID = value
        End Set
    End Property
    ''' <summary>
    ''' Each name member sits beside its id but is not derived from it. DeptnameTx, CatNameTx and
    ''' Sub_Category_Name_TX change only when set directly.
    ''' </summary>
    Public Property DeptnameTx() As String
        Get
            Return m_DeptnameTx
        End Get
        Set(ByVal value As String)
            m_DeptnameTx = value
        End Set
    End Property
    Public Property Category_ID() As Decimal?
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Category_ID = value
        End Set
    End Property
    Public Property CatNameTx() As String
        Get
            Return m_CatNameTx
        End Get
        Set(ByVal value As String)
            m_CatNameTx = value
        End Set
    End Property
    Public Property Sub_Category_ID() As Decimal?
        Get
            Return m_Sub_Category_ID
        End Get
        Set(ByVal value As Decimal?)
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
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            m_UPC_TX = value
        End Set
    End Property
    Public Property ItemNameTx() As String
        Get
            Return m_ItemNameTx
        End Get
        Set(ByVal value As String)
            m_ItemNameTx = value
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
    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            m_Unit_Name_TX = value
        End Set
    End Property
    Public Property Mfg_ID() As Decimal?
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Mfg_ID = value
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
    ''' <summary>
    ''' Amnt_NR, PrevPrice and RegPrice are three unrelated stored values. Any difference, for
    ''' example 2.99 against a PrevPrice of 3.49, has to be computed by the report code, and a
    ''' Nothing in either operand makes a nullable subtraction Nothing.
    ''' </summary>
    Public Property Amnt_NR() As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Amnt_NR = value
        End Set
    End Property
    ''' <summary>
    ''' Start_Time_DT and End_Time_DT are stored as given. No check keeps the end after the start,
    ''' and either can be Nothing.
    ''' </summary>
    Public Property Start_Time_DT() As DateTime?
        Get
            Return m_Start_Time_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Start_Time_DT = value
        End Set
    End Property
    Public Property End_Time_DT() As DateTime?
        Get
            Return m_End_Time_DT
        End Get
        Set(ByVal value As DateTime?)
            m_End_Time_DT = value
        End Set
    End Property
    ''' <summary>
    ''' This is held as free text. No list of allowed codes is enforced here.
    ''' </summary>
    Public Property Ref_Price_CD() As String
        Get
            Return m_Ref_Price_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Price_CD = value
        End Set
    End Property
    Public Property PrevPrice() As Decimal?
        Get
            Return m_PrevPrice
        End Get
        Set(ByVal value As Decimal?)
            m_PrevPrice = value
        End Set
    End Property
    Public Property RegPrice() As Decimal?
        Get
            Return m_RegPrice
        End Get
        Set(ByVal value As Decimal?)
            m_RegPrice = value
        End Set
    End Property

End Class
