''' <summary>
''' Holds one passive row with these values: Store_ID and StoreName, Ref_Discount_Level_ID with
''' Name_TX, the code Ref_Sale_Dtl_CD, Trans_DT, Amnt_Nr and Qty, and the keys Reg_Num_NR,
''' Users_UserID, User_ID and POS_Sale_NR. The shared bookkeeping flags sit alongside them. Each
''' property reads or writes its own private field and nothing is derived, so Amnt_Nr is not
''' recomputed from Qty.
''' </summary>
<Serializable>
Public Class dtoV_DiscountSummaryReport
    Private m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The store name property is StoreName here, unlike Store_Name_TX in dtoV_DeadStockReport, so
    ''' shared mapping code cannot treat the two records alike by property name.
    ''' </summary>
    Private m_StoreName As String
    Private m_Ref_Discount_Level_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' Ref_Sale_Dtl_CD is free text; the class does not restrict it to any set of codes.
    ''' </summary>
    Private m_Ref_Sale_Dtl_CD As String
    Private m_Trans_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Amnt_Nr and Qty are stored side by side with no relation enforced. Assigning Qty = 3 leaves
    ''' Amnt_Nr exactly as it was, so whether the amount is per unit or per row is decided outside
    ''' this class.
    ''' </summary>
    Private m_Amnt_Nr As Nullable(Of Decimal)
    Private m_Qty As Nullable(Of Decimal)
    Private m_Reg_Num_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Users_UserID and User_ID are two separate fields, and setting one does not copy into the
    ''' other, so a row can carry different values or only one of them.
    ''' </summary>
    Private m_Users_UserID As Nullable(Of Decimal)
    Private m_User_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' POS_Sale_NR is a nullable Decimal, so a missing sale number reads HasValue False instead of
    ''' 0.
    ''' </summary>
    Private m_POS_Sale_NR As Nullable(Of Decimal)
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
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property
    Public Property StoreName() As String
        Get
            Return m_StoreName
        End Get
        Set(ByVal value As String)
            m_StoreName = value
        End Set
    End Property
    Public Property Ref_Discount_Level_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Discount_Level_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ref_Discount_Level_ID = value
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
    Public Property Ref_Sale_Dtl_CD() As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Sale_Dtl_CD = value
        End Set
    End Property
    Public Property Trans_DT() As Nullable(Of DateTime)
        Get
            Return m_Trans_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Trans_DT = value
        End Set
    End Property
    Public Property Amnt_Nr() As Nullable(Of Decimal)
        Get
            Return m_Amnt_Nr
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Amnt_Nr = value
        End Set
    End Property
    Public Property Qty() As Nullable(Of Decimal)
        Get
            Return m_Qty
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Qty = value
        End Set
    End Property
    Public Property Reg_Num_NR() As Nullable(Of Decimal)
        Get
            Return m_Reg_Num_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Reg_Num_NR = value
        End Set
    End Property
    Public Property Users_UserID() As Nullable(Of Decimal)
        Get
            Return m_Users_UserID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Users_UserID = value
        End Set
    End Property
    Public Property User_ID() As Nullable(Of Decimal)
        Get
            Return m_User_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_User_ID = value
        End Set
    End Property
    Public Property POS_Sale_NR() As Nullable(Of Decimal)
        Get
            Return m_POS_Sale_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_POS_Sale_NR = value
        End Set
    End Property
End Class
