' Carries one criteria group of a mix-and-match record, with an array of detail rows of the
' dtoV_MixMatchCriteriaDtl type, as plain serializable properties. It holds its own
' Mix_Match_Group_ID alongside the Mix_Match_ID that dtoMixMatch also carries. Neither key is
' checked against the dtoMixMatch whose array lists this object. Serializers that honour the
' Serializable attribute copy the private m_ fields, including the state fields at the end.
Imports System.ServiceModel

<Serializable()>
Public Class dtoMixMatchCriteria
    ''' <summary>
    ''' Starts as Nothing, so callers must check before iterating.
    ''' </summary>
    Private m_MixMatchCriteriaDtls As dtoV_MixMatchCriteriaDtl()

    ''' <summary>
    ''' Returns and stores the array reference itself. Two criteria given the same array share every
    ''' edit to its elements.
    ''' </summary>
    Public Property MixMatchCriteriaDtls() As dtoV_MixMatchCriteriaDtl()
        Get
            Return m_MixMatchCriteriaDtls
        End Get
        Set(ByVal value As dtoV_MixMatchCriteriaDtl())
            m_MixMatchCriteriaDtls = value
        End Set
    End Property

    ''' <summary>
    ''' Never set inside the class, so it holds whatever a caller assigns.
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
    ''' Three independent flags, all False until a caller sets them. No other setter touches them.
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
    ''' This object's own key, while Mix_Match_ID below matches the field of the same name on
    ''' dtoMixMatch. Both are nullable and can lack a value before saving.
    ''' </summary>
    Private m_Mix_Match_Group_ID As System.Nullable(Of Decimal)


    Public Property Mix_Match_Group_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Mix_Match_Group_ID)
        End Get
        Set
            Me.m_Mix_Match_Group_ID = value
        End Set
    End Property


    Private m_Mix_Match_ID As System.Nullable(Of Decimal)


    Public Property Mix_Match_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Mix_Match_ID)
        End Get
        Set
            Me.m_Mix_Match_ID = value
        End Set
    End Property


    ''' <summary>
    ''' Nullable, so VB arithmetic on it yields Nothing when it has no value: Qty * 2 is then
    ''' Nothing, not 0.
    ''' </summary>
    Private m_Qty As System.Nullable(Of Decimal)


    Public Property Qty() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Qty)
        End Get
        Set
            Me.m_Qty = value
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
    ''' A plain string, with no check against any set of codes.
    ''' </summary>
    Private m_Ref_Mix_Match_Criteria_CD As String


    Public Property Ref_Mix_Match_Criteria_CD() As String

        Get
            Return (Me.m_Ref_Mix_Match_Criteria_CD)
        End Get
        Set
            Me.m_Ref_Mix_Match_Criteria_CD = value
        End Set
    End Property


    ''' <summary>
    ''' Kept apart from Mod_DT, so each must be assigned on its own.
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
