''' <summary>
''' Holds Dept_ID, Dept_Name_TX, an amount, a date and a count as one passive row, plus the four
''' bookkeeping values shared with the other records. Each property only stores and returns its own
''' field, so any totalling happens in the code that fills the object.
''' </summary>
<Serializable>
Public Class dtoV_Dashboard
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Dept_Name_TX As String
    ''' <summary>
    ''' Dol_Sold_NR is Decimal, so sums stay exact in base ten: 0.10 plus 0.20 gives 0.30, where
    ''' Double would give 0.30000000000000004.
    ''' </summary>
    Private m_Dol_Sold_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Sale_Dtl_DT keeps any time of day it is given; no grouping by day is done here.
    ''' </summary>
    Private m_Sale_Dtl_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Transaction_Count is typed Nullable(Of Decimal), not Integer, so it can hold fractional
    ''' values; convert explicitly where an integer count is needed.
    ''' </summary>
    Private m_Transaction_Count As Nullable(Of Decimal)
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
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            m_Dept_Name_TX = value
        End Set
    End Property
    Public Property Dol_Sold_NR() As Nullable(Of Decimal)
        Get
            Return m_Dol_Sold_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dol_Sold_NR = value
        End Set
    End Property
    Public Property Sale_Dtl_DT() As Nullable(Of DateTime)
        Get
            Return m_Sale_Dtl_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Sale_Dtl_DT = value
        End Set
    End Property
    Public Property Transaction_Count() As Nullable(Of Decimal)
        Get
            Return m_Transaction_Count
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Transaction_Count = value
        End Set
    End Property
End Class
