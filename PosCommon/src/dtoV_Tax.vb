''' <summary>
''' Pairs a sale ID with a tax total as a serializable value holder, alongside the same DtoGUID and
''' three state flags the other DTOs carry; it performs no tax calculation.
''' </summary>
<Serializable()> Public Class dtoV_Tax

    ''' <summary>
    ''' The flags start False and are never changed by the class itself.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Private m_Sale_ID As System.Nullable(Of System.Decimal)
    ''' <summary>
    ''' TaxTotal is nullable: in VB, 5D + TaxTotal yields Nothing when TaxTotal is unset, so totals
    ''' built from it need GetValueOrDefault or a HasValue check.
    ''' </summary>
    Private m_TaxTotal As System.Nullable(Of System.Decimal)

    Public Property DtoGUID As Guid
            Get
                Return m_DtoGUID
            End Get
            Set(value As Guid)
                m_DtoGUID = value
            End Set
        End Property

        Public Property IsInserted As Boolean
            Get
                Return m_IsInserted
            End Get
            Set(value As Boolean)
                m_IsInserted = value
            End Set
        End Property

        Public Property HasChanges As Boolean
            Get
                Return m_HasChanges
            End Get
            Set(value As Boolean)
                m_HasChanges = value
            End Set
        End Property

        Public Property IsDeleted As Boolean
            Get
                Return m_IsDeleted
            End Get
            Set(value As Boolean)
                m_IsDeleted = value
            End Set
        End Property

    ''' <summary>
    ''' Gets or sets the sale id.
    ''' </summary>
    ''' <value>
    ''' The ID number of the sale associated with the tax total.
    ''' </value>
    Public Property Sale_ID As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_Sale_ID
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            m_Sale_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the Decimal as given, with no rounding or sign check.
    ''' </summary>
    Public Property TaxTotal As System.Nullable(Of System.Decimal)
        Get
            Return Me.m_TaxTotal
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            m_TaxTotal = Value
        End Set
    End Property


End Class
