' Carries one mix-and-match record with its array of criteria objects, as plain get/set pairs.
' Each dtoMixMatchCriteria also has its own Mix_Match_ID, but this class never copies its ID into
' them, so the link holds only if the caller sets both sides. Serializers that honour the
' Serializable attribute copy the private m_ fields, including the four state fields at the end.
Imports System.ServiceModel

<Serializable()>
Public Class dtoMixMatch
    ''' <summary>
    ''' Starts as Nothing rather than an empty array, so callers must check before iterating.
    ''' </summary>
    Private m_MixMatchCriterias As dtoMixMatchCriteria()

    ''' <summary>
    ''' The getter returns the stored array itself, and the setter keeps the caller's array without
    ''' copying. Changes to elements are seen by every holder of that array.
    ''' </summary>
    Public Property MixMatchCriterias() As dtoMixMatchCriteria()
        Get
            Return m_MixMatchCriterias
        End Get
        Set(ByVal value As dtoMixMatchCriteria())
            m_MixMatchCriterias = value
        End Set
    End Property

    ''' <summary>
    ''' Not assigned anywhere in the class.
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
    ''' Independent flags that start False. None is changed by any other setter, so HasChanges stays
    ''' False unless a caller raises it.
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
    ''' A nullable key. Reading .Value while HasValue is False throws InvalidOperationException.
    ''' </summary>
    Private m_Mix_Match_ID As System.Nullable(Of Decimal)


    Public Property Mix_Match_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Mix_Match_ID)
        End Get
        Set
            Me.m_Mix_Match_ID = value
        End Set
    End Property


    Private m_Name_TX As String


    Public Property Name_TX() As String

        Get
            Return (Me.m_Name_TX)
        End Get
        Set
            Me.m_Name_TX = value
        End Set
    End Property


    Private m_Ref_Mix_Match_CD As String


    Public Property Ref_Mix_Match_CD() As String

        Get
            Return (Me.m_Ref_Mix_Match_CD)
        End Get
        Set
            Me.m_Ref_Mix_Match_CD = value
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
    ''' Coupon_TX, Ref_Discount_ID and Discount_All_Items_YN are stored independently, and nothing
    ''' here relates them to each other.
    ''' </summary>
    Private m_Coupon_TX As String


    Public Property Coupon_TX() As String

        Get
            Return (Me.m_Coupon_TX)
        End Get
        Set
            Me.m_Coupon_TX = value
        End Set
    End Property


    Private m_Ref_Discount_ID As System.Nullable(Of Decimal)


    Public Property Ref_Discount_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Ref_Discount_ID)
        End Get
        Set
            Me.m_Ref_Discount_ID = value
        End Set
    End Property


    Private m_Discount_All_Items_YN As String


    Public Property Discount_All_Items_YN() As String

        Get
            Return (Me.m_Discount_All_Items_YN)
        End Get
        Set
            Me.m_Discount_All_Items_YN = value
        End Set
    End Property


    ''' <summary>
    ''' Separate from Mod_DT: neither setter changes the other.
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

    Private m_DtoGUID As Guid

    Private m_IsInserted As Boolean

    Private m_HasChanges As Boolean

    Private m_IsDeleted As Boolean

End Class
