' Carries a Ref_Discount_Type_CD code with its Name_TX, Activ_YN, creation and modification
' stamps, and change-state flags as one serializable object. All properties are plain field
' accessors: nothing is validated, derived or cross-checked, and setting one property never alters
' another. No constructor is declared, so fields begin at their type defaults.
Imports System

<Serializable()> _
Public Class dtoRefDiscountType


#Region "Member Variables"

    ''' <summary>
    ''' The Serializable attribute makes each private field, the flags and m_OriginalMod_DT
    ''' included, part of the stored form for field-based formatters, so field renames affect stored
    ''' or transmitted data.
    ''' </summary>
    Private m_DtoGUID As Guid 'GUID
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' Its name and type match Ref_Discount_Type_CD on dtoRefDiscountLevel. Any pairing of the two
    ''' happens outside this class, since no lookup or check is done here.
    ''' </summary>
    Private m_Ref_Discount_Type_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String

    Private m_OriginalMod_DT As Nullable(Of DateTime)


#End Region
#Region "Properties"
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


    Public Property Ref_Discount_Type_CD() As String
        Get
            Return m_Ref_Discount_Type_CD
        End Get
        Set(value As String)
            m_Ref_Discount_Type_CD = value
        End Set
    End Property


    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property


    ''' <summary>
    ''' Nothing is a valid state for Creat_DT and means no date has been set. Reading Value in that
    ''' state throws InvalidOperationException.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Creat_DT = value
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


    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Mod_DT = value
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


    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property


    ''' <summary>
    ''' Independent of Mod_DT; changing either leaves the other as it was.
    ''' </summary>
    Public Property OriginalMod_DT As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property
#End Region



End Class
