' Carries one gift-card record and an array of its detail rows as a bundle of plain get/set pairs
' with no logic of its own. Serializers that honour the Serializable attribute copy the private m_
' fields rather than the properties, so every field declared here is part of the serialized form,
' including the four state fields at the end. No setter checks its input or touches another
' member. Any agreement between the state flags, the audit dates and the detail array has to be
' kept by the caller.
Imports System.ServiceModel

<Serializable()>
Public Class dtoGiftCard
    ''' <summary>
    ''' Holds this card's detail rows. It starts as Nothing rather than an empty array, so callers
    ''' must test for Nothing before looping over it.
    ''' </summary>
    Private m_GiftCardDtls As dtoGiftCardDtl()

    ''' <summary>
    ''' The getter hands back the stored array itself, and the setter keeps the caller's array
    ''' without copying it. Editing an element through either side therefore edits this object's
    ''' data.
    ''' </summary>
    Public Property GiftCardDtls() As dtoGiftCardDtl()
        Get
            Return m_GiftCardDtls
        End Get
        Set(ByVal value As dtoGiftCardDtl())
            m_GiftCardDtls = value
        End Set
    End Property

    ''' <summary>
    ''' The class never assigns this GUID itself, so it holds whatever a caller last set.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are independent Booleans that start False. No other
    ''' setter raises HasChanges when a field changes, so callers must set it themselves, and
    ''' nothing stops all three from being True at once.
    ''' </summary>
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

    ''' <summary>
    ''' Nullable, so a card with no key yet reads back with HasValue False. Reading .Value in that
    ''' state throws InvalidOperationException; use HasValue or GetValueOrDefault instead.
    ''' </summary>
    Private m_Gift_Card_ID As System.Nullable(Of Decimal)


    Public Property Gift_Card_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Gift_Card_ID)
        End Get
        Set
            Me.m_Gift_Card_ID = value
        End Set
    End Property


    Private m_card_no_tx As String


    Public Property card_no_tx() As String

        Get
            Return (Me.m_card_no_tx)
        End Get
        Set
            Me.m_card_no_tx = value
        End Set
    End Property


    Private m_name_tx As String


    Public Property name_tx() As String

        Get
            Return (Me.m_name_tx)
        End Get
        Set
            Me.m_name_tx = value
        End Set
    End Property


    Private m_Creat_DT As System.Nullable(Of Date)


    Public Property Creat_DT() As System.Nullable(Of Date)

        Get
            Return (Me.m_Creat_DT)
        End Get
        Set
            Me.m_Creat_DT = value
        End Set
    End Property


    Private m_Creat_BY As String


    Public Property Creat_BY() As String

        Get
            Return (Me.m_Creat_BY)
        End Get
        Set
            Me.m_Creat_BY = value
        End Set
    End Property


    Private m_Mod_DT As System.Nullable(Of Date)


    Public Property Mod_DT() As System.Nullable(Of Date)

        Get
            Return (Me.m_Mod_DT)
        End Get
        Set
            Me.m_Mod_DT = value
        End Set
    End Property


    Private m_Mod_BY As String


    Public Property Mod_BY() As String

        Get
            Return (Me.m_Mod_BY)
        End Get
        Set
            Me.m_Mod_BY = value
        End Set
    End Property


    ''' <summary>
    ''' A free-form string. The setter accepts any text, including Nothing, without checking for a Y
    ''' or N value.
    ''' </summary>
    Private m_Activ_YN As String


    Public Property Activ_YN() As String

        Get
            Return (Me.m_Activ_YN)
        End Get
        Set
            Me.m_Activ_YN = value
        End Set
    End Property


    ''' <summary>
    ''' Stored as a nullable Decimal here, while dtoInvoiceDtl keeps its Web_Link_ID as a String.
    ''' Moving the value between the two types needs a conversion.
    ''' </summary>
    Private m_Web_Link_ID As System.Nullable(Of Decimal)


    Public Property Web_Link_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Web_Link_ID)
        End Get
        Set
            Me.m_Web_Link_ID = value
        End Set
    End Property


    ''' <summary>
    ''' The balance is kept exactly as set. Nothing clamps it, rounds it or derives it from the
    ''' detail rows.
    ''' </summary>
    Private m_Bal_NR As System.Nullable(Of Decimal)


    Public Property Bal_NR() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Bal_NR)
        End Get
        Set
            Me.m_Bal_NR = value
        End Set
    End Property


    Private m_Issue_DT As System.Nullable(Of Date)


    Public Property Issue_DT() As System.Nullable(Of Date)

        Get
            Return (Me.m_Issue_DT)
        End Get
        Set
            Me.m_Issue_DT = value
        End Set
    End Property


    Private m_Last_Activity_DT As System.Nullable(Of Date)


    Public Property Last_Activity_DT() As System.Nullable(Of Date)

        Get
            Return (Me.m_Last_Activity_DT)
        End Get
        Set
            Me.m_Last_Activity_DT = value
        End Set
    End Property


    Private m_Last_Activity_Mod_DT As System.Nullable(Of Date)


    Public Property Last_Activity_Mod_DT() As System.Nullable(Of Date)

        Get
            Return (Me.m_Last_Activity_Mod_DT)
        End Get
        Set
            Me.m_Last_Activity_Mod_DT = value
        End Set
    End Property


    ''' <summary>
    ''' Kept apart from Mod_DT: assigning one never changes the other, so each must be filled on its
    ''' own.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of Date)


    Public Property OriginalMod_DT() As System.Nullable(Of Date)

        Get
            Return (Me.m_OriginalMod_DT)
        End Get
        Set
            Me.m_OriginalMod_DT = value
        End Set
    End Property

    ''' <summary>
    ''' These four state fields sit after the properties that use them, which VB allows.
    ''' Serialization still includes them with the other private fields.
    ''' </summary>
    Private m_DtoGUID As Guid

    Private m_IsInserted As Boolean

    Private m_HasChanges As Boolean

    Private m_IsDeleted As Boolean

End Class
