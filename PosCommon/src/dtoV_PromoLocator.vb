' Carries a promotion's header values (identity, store, dates, type, active text and audit stamps)
' together with store name and type name text. Everything is exposed through pass-through
' properties on a serializable object. The tracking flags and DtoGUID are set only by callers, and
' no setter marks the object as changed.
Option Strict On

Imports System

<Serializable()> _
    Public Class dtoV_PromoLocator
    Inherits Object

    ''' <summary>
    ''' Promo_Type and Promo_Type_Name_TX, like Store_ID and Store_Name_TX, are stored separately.
    ''' The class never derives one from the other, so they agree only if the code filling them
    ''' makes them agree.
    ''' </summary>
    Private m_Promo_ID As Decimal?
    Private m_Promo_Name_TX As String
    Private m_Store_ID As Decimal?
    ''' <summary>
    ''' Start_DT and End_DT are independent nullable dates. No ordering between them is checked, and
    ''' either may be Nothing.
    ''' </summary>
    Private m_Start_DT As Date?
    Private m_End_DT As Date?
    Private m_Promo_Type As String
    Private m_Activ_YN As String
    Private m_Store_Name_TX As String
    Private m_Mod_BY As String
    Private m_Mod_DT As Date?
    Private m_Creat_BY As String
    Private m_Creat_DT As Date?
    Private m_Promo_Type_Name_TX As String
    ''' <summary>
    ''' OriginalMod_DT is not copied from Mod_DT here; both change only through their own setters.
    ''' </summary>
    Private m_OriginalMod_DT As Date?

    ''' <summary>
    ''' The constructor leaves DtoGUID unassigned, so callers needing a distinct identity per
    ''' instance must set it.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted start False and are independent. No setter changes any
    ''' of them, so callers must keep them accurate.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsInserted = value
        End Set

    End Property


    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = value
        End Set

    End Property


    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = value
        End Set

    End Property

    ''' <summary>
    ''' Sets nothing beyond the Object constructor, leaving every field at Nothing or False.
    ''' </summary>
    Public Sub New()
        MyBase.New()

    End Sub

    Public Property Promo_ID() As Decimal?
        Get
            Return m_Promo_ID
        End Get
        Set(value As Decimal?)
            m_Promo_ID = value
        End Set
    End Property

    Public Property Promo_Name_TX() As String
        Get
            Return m_Promo_Name_TX
        End Get
        Set(value As String)
            m_Promo_Name_TX = value
        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(value As Decimal?)
            m_Store_ID = value
        End Set
    End Property

    Public Property Start_DT() As Date?
        Get
            Return m_Start_DT
        End Get
        Set(value As Date?)
            m_Start_DT = value
        End Set
    End Property

    Public Property End_DT() As Date?
        Get
            Return m_End_DT
        End Get
        Set(value As Date?)
            m_End_DT = value
        End Set
    End Property

    Public Property Promo_Type() As String
        Get
            Return m_Promo_Type
        End Get
        Set(value As String)
            m_Promo_Type = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Store_Name_TX() As String
        Get
            Return m_Store_Name_TX
        End Get
        Set(value As String)
            m_Store_Name_TX = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Mod_DT() As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(value As Date?)
            m_Mod_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Creat_DT() As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(value As Date?)
            m_Creat_DT = value
        End Set
    End Property

    Public Property Promo_Type_Name_TX() As String
        Get
            Return m_Promo_Type_Name_TX
        End Get
        Set(value As String)
            m_Promo_Type_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Comparing this with Mod_DT gives Nothing when either side lacks a value, so code deciding on
    ''' that comparison must handle the missing case.
    ''' </summary>
    Public Property OriginalMod_DT() As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
