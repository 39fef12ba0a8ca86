''' <summary>
''' Holds three values, Card_No_TX, Amnt_NR and Trans_DT, plus the shared bookkeeping flags. Each
''' property only stores and returns its own field, so any figure in Amnt_NR arrives already
''' computed by the code that fills the object.
''' </summary>
<Serializable> _
Public Class dtoV_GiftCardBalancesReport
    Private m_Card_No_TX As String
    ''' <summary>
    ''' Amnt_NR is held as given, with no rounding, so 12.345 stays 12.345, and rounding to currency
    ''' precision must happen before or after storage.
    ''' </summary>
    Private m_Amnt_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Trans_DT is nullable, so a row with no date holds Nothing rather than a default date.
    ''' </summary>
    Private m_Trans_DT As Nullable(Of DateTime)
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
    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Amnt_NR = value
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
End Class
