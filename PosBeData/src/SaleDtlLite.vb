''' <summary>
''' Carries five nullable values for one sale detail row: three decimal ids, a transaction date-time
''' and a decimal price. Because every field is nullable, a value that was never set reads as
''' Nothing rather than zero or a default date, so callers must check HasValue before using it. Each
''' property only stores and returns its backing field, with no validation or conversion.
''' </summary>
Public Class SaleDtlLite

#Region " Member Variables "

    Private _Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private _Sale_ID As System.Nullable(Of Decimal)
    Private _Dept_ID As System.Nullable(Of Decimal)
    Private _Trans_DT As System.Nullable(Of DateTime)
    Private _Ext_Price_NR As System.Nullable(Of Decimal)

#End Region

#Region "Constructor(s)"

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region " Public Properties "

    Public Property Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me._Sale_Dtl_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            _Sale_Dtl_ID = Value
        End Set
    End Property

    Public Property Sale_ID() As System.Nullable(Of Decimal)
        Get
            Return Me._Sale_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            _Sale_ID = Value
        End Set
    End Property

    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            Return Me._Dept_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            _Dept_ID = Value
        End Set
    End Property

    Public Property Trans_DT() As System.Nullable(Of DateTime)
        Get
            Return Me._Trans_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            _Trans_DT = Value
        End Set
    End Property

    Public Property Ext_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return Me._Ext_Price_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            _Ext_Price_NR = Value
        End Set
    End Property

#End Region

End Class
