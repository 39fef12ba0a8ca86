''' <summary>
''' Holds one summarised sales figure tied to a sale id, a date and a store, with getters and
''' setters that pass values straight through. All numeric and date members are Nullable, so an
''' absent figure reads as Nothing, not zero. It has the same DtoGUID and IsInserted, HasChanges and
''' IsDeleted members as the other transfer objects, and only outside code maintains them.
''' </summary>
<Serializable()> _
Public Class dtoSalesSumByDate

    Private m_sale_id As System.Nullable(Of Decimal)
    Private m_Sales_NR As System.Nullable(Of Decimal)
    Private m_sale_dt As System.Nullable(Of Date)
    Private m_store_id As System.Nullable(Of Decimal)
    Private m_Exclude_From_Report_YN As String


    Private m_DtoGUID As System.Guid
    Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    Private m_HasChanges As Boolean
    Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsDeleted = Value
        End Set
    End Property



    Public Sub New()

    End Sub


    Public Property sale_id() As System.Nullable(Of Decimal)
        Get
            Return Me.m_sale_id
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_sale_id = Value
        End Set
    End Property

    ''' <summary>
    ''' A stored total, not a sum the class computes. Code that adds up several instances must skip
    ''' those holding Nothing, because adding Nothing to a Nullable Decimal gives Nothing.
    ''' </summary>
    Public Property Sales_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Sales_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Sales_NR = Value
        End Set
    End Property

    ''' <summary>
    ''' Keeps any time-of-day portion it is given. Nothing truncates it to midnight, so grouping by
    ''' calendar day is up to the caller.
    ''' </summary>
    Public Property sale_dt() As System.Nullable(Of Date)
        Get
            Return Me.m_sale_dt
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_sale_dt = Value
        End Set
    End Property

    Public Property store_id() As System.Nullable(Of Decimal)
        Get
            Return Me.m_store_id
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_store_id = Value
        End Set
    End Property

    Public Property Exclude_From_Report_YN() As String
        Get
            Return Me.m_Exclude_From_Report_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Exclude_From_Report_YN = Value
        End Set
    End Property


End Class
