''' <summary>
''' Holds one passive row of seven values: Payment_Name_TX, Amount_NR, Pay_DT, Ref_Sale_Pay_CD,
''' Store_ID, Reg_Num_NR and Users_UserID. The shared bookkeeping flags sit alongside them, each
''' property reads or writes its own field, and nothing is computed.
''' </summary>
<Serializable> _
Public Class dtoV_GiftCardDailyReport
    Private m_Payment_Name_TX As String
    ''' <summary>
    ''' The amount is named Amount_NR here but Amnt_NR in the other card records, so code handling
    ''' both must map the names explicitly.
    ''' </summary>
    Private m_Amount_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Pay_DT keeps whatever time of day and Kind it is given, so grouping rows by day has to strip
    ''' the time, for example with Pay_DT.Value.Date after checking HasValue.
    ''' </summary>
    Private m_Pay_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Ref_Sale_Pay_CD is free text with no allowed set enforced, so comparisons on it depend on
    ''' exact spelling and case.
    ''' </summary>
    Private m_Ref_Sale_Pay_CD As String
    Private m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Store_ID, Reg_Num_NR and Users_UserID are each nullable, so a test like Store_ID = 5
    ''' evaluates to Nothing for an unset row, which an If statement treats as False.
    ''' </summary>
    Private m_Reg_Num_NR As Nullable(Of Decimal)
    Private m_Users_UserID As Nullable(Of Decimal)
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
    Public Property Payment_Name_TX() As String
        Get
            Return m_Payment_Name_TX
        End Get
        Set(ByVal value As String)
            m_Payment_Name_TX = value
        End Set
    End Property
    Public Property Amount_NR() As Nullable(Of Decimal)
        Get
            Return m_Amount_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Amount_NR = value
        End Set
    End Property
    Public Property Pay_DT() As Nullable(Of DateTime)
        Get
            Return m_Pay_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Pay_DT = value
        End Set
    End Property
    Public Property Ref_Sale_Pay_CD() As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Sale_Pay_CD = value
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
End Class
