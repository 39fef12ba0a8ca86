''' <summary>
''' Holds one passive row of eight values: Card_No_TX, Activ_YN, Trans_DT, Amnt_NR, Reg_No_NR,
''' Auth_YN, Desc_Tx and Sale_ID. The shared bookkeeping flags sit alongside them, and every
''' property is a direct get/set over its own field.
''' </summary>
<Serializable> _
Public Class dtoV_GiftCardActivityReport
    ''' <summary>
    ''' Card_No_TX is a String, so a card number keeps leading zeros and any separators exactly as
    ''' given.
    ''' </summary>
    Private m_Card_No_TX As String
    Private m_Activ_YN As String
    Private m_Trans_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Amnt_NR is a nullable Decimal with no sign check, so positive and negative amounts are both
    ''' accepted as stored.
    ''' </summary>
    Private m_Amnt_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' This key is named Reg_No_NR, not Reg_Num_NR as in dtoV_DeptSalesTotal and
    ''' dtoV_GiftCardDailyReport, so mapping code keyed on property names must treat it separately.
    ''' </summary>
    Private m_Reg_No_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Auth_YN, like Activ_YN, is a String, so any text is stored, and comparisons are
    ''' case-sensitive under VB's default Option Compare Binary.
    ''' </summary>
    Private m_Auth_YN As String
    Private m_Desc_Tx As String
    ''' <summary>
    ''' Sale_ID is nullable, so an unset value reads HasValue False and is distinct from an ID of 0.
    ''' </summary>
    Private m_Sale_ID As Nullable(Of Decimal)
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
    Public Property Card_No_TX() As String
        Get
            Return m_Card_No_TX
        End Get
        Set(ByVal value As String)
            m_Card_No_TX = value
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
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
    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Amnt_NR = value
        End Set
    End Property
    Public Property Reg_No_NR() As Nullable(Of Decimal)
        Get
            Return m_Reg_No_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Reg_No_NR = value
        End Set
    End Property
    Public Property Auth_YN() As String
        Get
            Return m_Auth_YN
        End Get
        Set(ByVal value As String)
            m_Auth_YN = value
        End Set
    End Property
    Public Property Desc_Tx() As String
        Get
            Return m_Desc_Tx
        End Get
        Set(ByVal value As String)
            m_Desc_Tx = value
        End Set
    End Property
    Public Property Sale_ID() As Nullable(Of Decimal)
        Get
            Return m_Sale_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Sale_ID = value
        End Set
    End Property
End Class
