' Holds the header record of one Tablet_Inventory_Count as a serializable object, with each
' property passing straight through to a private field. It carries two identifiers of different
' types: a nullable Decimal Inventory_Count_ID and a String Local_Inventory_Count_ID. The class
' never links these two identifiers or fills one from the other. Status, count date and audit
' fields are stored as given, and DtoGUID and the tracking flags are left for callers to set.
Option Explicit On

Imports System
''' <summary>
''' This file contains the DTO (Data transfer Object) for the Tablet_Inventory_Count table.
''' </summary>
<Serializable()> _
Public Class dtoTabletInventoryCount
    ''' <summary>
    ''' This is Nothing until assigned, so check HasValue before reading .Value.
    ''' </summary>
    Private m_Inventory_Count_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' The status code is kept as free text; the class does not check it against any list.
    ''' </summary>
    Private m_Ref_Count_Sts_CD As String
    ''' <summary>
    ''' This is separate from Creat_DT and Mod_DT; none of the three is filled from another.
    ''' </summary>
    Private m_Inventory_Count_DT As System.Nullable(Of DateTime)
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' This is a String, not a Decimal like Inventory_Count_ID, so it can hold any text. Setting
    ''' one of the two IDs never changes the other.
    ''' </summary>
    Private m_Local_Inventory_Count_ID As String
    ''' <summary>
    ''' This changes only when assigned; updating Mod_DT leaves it as it was.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of DateTime)

    ''' <summary>
    ''' The class assigns no value here itself.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' No data setter raises this flag.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
    Public Property Inventory_Count_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Inventory_Count_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Inventory_Count_ID = Value
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Name_TX = Value
        End Set
    End Property
    Public Property Ref_Count_Sts_CD() As String
        Get
            Return m_Ref_Count_Sts_CD
        End Get
        Set(ByVal Value As String)
            m_Ref_Count_Sts_CD = Value
        End Set
    End Property
    Public Property Inventory_Count_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Inventory_Count_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_Inventory_Count_DT = Value
        End Set
    End Property
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_Creat_DT = Value
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            m_Creat_BY = Value
        End Set
    End Property
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_Mod_DT = Value
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            m_Mod_BY = Value
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the stored text unchanged, so an unset value reads as Nothing rather than
    ''' an empty string.
    ''' </summary>
    Public Property Local_Inventory_Count_ID() As String
        Get
            Return m_Local_Inventory_Count_ID
        End Get
        Set(ByVal Value As String)
            m_Local_Inventory_Count_ID = Value
        End Set
    End Property
    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_OriginalMod_DT = Value
        End Set
    End Property
End Class
