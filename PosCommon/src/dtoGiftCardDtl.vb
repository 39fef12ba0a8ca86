''' <summary>
''' Holds one detail line that points to a parent record through Gift_Card_ID. It carries an amount,
''' a transaction date, payment and sale references, a register number, a description, an
''' authorization flag, audit fields and two separate link identifiers. All properties are unchecked
''' pass-throughs to private fields, so amount signs, date order and whether references are present
''' are all up to the caller. The four bookkeeping members and OriginalMod_DT are ordinary state
''' that callers read and write to track the object, and the class never updates them.
''' </summary>
<Serializable()> _
Public Class dtoGiftCardDtl

    Private m_Gift_Card_Dtl_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Nothing here checks that this identifier refers to an existing parent. It is just a nullable
    ''' number.
    ''' </summary>
    Private m_Gift_Card_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Separate from Creat_DT. The class neither fills one from the other nor compares them.
    ''' </summary>
    Private m_Trans_DT As System.Nullable(Of System.DateTime)
    Private m_Pymt_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Any Decimal is accepted, negative values included, and the field has no value until
    ''' assigned. For example, an unset amount gives HasValue False, while 0 gives HasValue True
    ''' with Value 0, so code that totals these lines must decide how to treat the unset case.
    ''' </summary>
    Private m_Amnt_NR As System.Nullable(Of Decimal)
    Private m_Reg_No_NR As System.Nullable(Of Decimal)
    Private m_Desc_TX As String
    Private m_Sale_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' A free string with no check of its contents.
    ''' </summary>
    Private m_Auth_YN As String
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Web_Link_ID and GiftCardWebLinkID are two independent fields. Writing one never updates the
    ''' other, so a caller that uses both must keep them in step.
    ''' </summary>
    Private m_Web_Link_ID As System.Nullable(Of Decimal)
    Private m_GiftCardWebLinkID As System.Nullable(Of Decimal)

    Private m_OriginalMod_DT As System.Nullable(Of System.DateTime)

    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Setting Amnt_NR, Desc_TX or any other property does not touch this flag. Only an explicit
    ''' assignment changes it.
    ''' </summary>
    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing until a caller assigns an identifier. Reading Value before then throws, so
    ''' check HasValue first.
    ''' </summary>
    Public Property Gift_Card_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Gift_Card_Dtl_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Gift_Card_Dtl_ID = value
        End Set
    End Property

    Public Property Gift_Card_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Gift_Card_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Gift_Card_ID = value
        End Set
    End Property

    Public Property Trans_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_Trans_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_Trans_DT = value
        End Set
    End Property

    Public Property Pymt_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Pymt_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Pymt_ID = value
        End Set
    End Property

    Public Property Amnt_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Amnt_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Amnt_NR = value
        End Set
    End Property

    Public Property Reg_No_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Reg_No_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Reg_No_NR = value
        End Set
    End Property

    Public Property Desc_TX() As String
        Get
            Return Me.m_Desc_TX
        End Get
        Set(value As String)
            Me.m_Desc_TX = value
        End Set
    End Property

    Public Property Sale_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Sale_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Sale_ID = value
        End Set
    End Property

    Public Property Auth_YN() As String
        Get
            Return Me.m_Auth_YN
        End Get
        Set(value As String)
            Me.m_Auth_YN = value
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(value As String)
            Me.m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(value As String)
            Me.m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(value As String)
            Me.m_Activ_YN = value
        End Set
    End Property

    Public Property Web_Link_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Web_Link_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Web_Link_ID = value
        End Set
    End Property

    Public Property GiftCardWebLinkID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_GiftCardWebLinkID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_GiftCardWebLinkID = value
        End Set
    End Property

    Public Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

End Class
