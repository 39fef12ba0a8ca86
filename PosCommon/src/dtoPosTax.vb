' Holds one tax definition: id, code, description, rate, a minimum taxable amount, store and
' change date. The properties store values only, so no tax is computed here and the class fixes no
' unit or range for TAX_RATE. Tracking flags and DtoGUID are carried alongside and set only by
' callers.
Option Explicit On
Option Strict On

<System.Serializable()>
Public Class dtoPosTax
    Private m_TAX_ID As Decimal?
    Private m_TAX_CODE As String
    Private m_DESCRIPTION As String
    ''' <summary>
    ''' As a Decimal?, a rate such as 0.0825D is held exactly, and Nothing stays distinct from a
    ''' zero rate; multiplying an amount by a Nothing rate yields Nothing, not zero.
    ''' </summary>
    Private m_TAX_RATE As Decimal?
    ''' <summary>
    ''' Min_Taxable_NR is only stored; the class compares it with no amount, and Nothing and 0D
    ''' remain different values.
    ''' </summary>
    Private m_Min_Taxable_NR As Decimal?
    ''' <summary>
    ''' Comparing this Store_ID with another Decimal? where either side is Nothing yields Nothing,
    ''' not False, so callers need HasValue checks when matching stores.
    ''' </summary>
    Private m_Store_ID As Decimal?
    ''' <summary>
    ''' change_dt is never updated automatically; a setter call on TAX_RATE leaves it as it was.
    ''' </summary>
    Private m_change_dt As Date?

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    Public Property TAX_ID As Decimal?
        Get
            Return m_TAX_ID
        End Get
        Set(value As Decimal?)
            m_TAX_ID = value
        End Set
    End Property
    Public Property TAX_CODE As String
        Get
            Return m_TAX_CODE
        End Get
        Set(value As String)
            m_TAX_CODE = value
        End Set
    End Property
    Public Property DESCRIPTION As String
        Get
            Return m_DESCRIPTION
        End Get
        Set(value As String)
            m_DESCRIPTION = value
        End Set
    End Property
    Public Property TAX_RATE As Decimal?
        Get
            Return m_TAX_RATE
        End Get
        Set(value As Decimal?)
            m_TAX_RATE = value
        End Set
    End Property
    Public Property Min_Taxable_NR As Decimal?
        Get
            Return m_Min_Taxable_NR
        End Get
        Set(value As Decimal?)
            m_Min_Taxable_NR = value
        End Set
    End Property
    Public Property Store_ID As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(value As Decimal?)
            m_Store_ID = value
        End Set
    End Property
    Public Property change_dt As Date?
        Get
            Return m_change_dt
        End Get
        Set(value As Date?)
            m_change_dt = value
        End Set
    End Property

End Class
