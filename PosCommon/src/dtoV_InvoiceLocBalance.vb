''' <summary>
''' Holds three nullable decimal values and four bookkeeping values as a plain serializable object
''' with no behavior of its own. Each property reads and writes its backing field directly. Nothing
''' here validates input or computes a value, and no setter raises HasChanges, so whatever code
''' fills or saves these objects owns those flags.
''' </summary>
<Serializable()> Public Class dtoV_InvoiceLocBalance

    ''' <summary>
    ''' Declared with lowercase decimal, which Visual Basic treats as the same Decimal type the
    ''' properties use, because keywords are case-insensitive.
    ''' </summary>
    Private m_Invoice_ID As Nullable(Of decimal)
    Private m_Pymt_Amnt_NR As Nullable(Of decimal)
    Private m_Grand_Total_NR As Nullable(Of decimal)

    ''' <summary>
    ''' Nothing in the class generates this value, so a caller must assign one if instances are to
    ''' be told apart by it.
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

    ''' <summary>
    ''' Declared without an access modifier, so it is Public, like the explicitly Public tracking
    ''' properties above.
    ''' </summary>
    Property Invoice_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Invoice_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Invoice_ID = value
        End Set
    End Property

    Property Pymt_Amnt_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Pymt_Amnt_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Pymt_Amnt_NR = value
        End Set
    End Property

    Property Grand_Total_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Grand_Total_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Grand_Total_NR = value
        End Set
    End Property

End Class
