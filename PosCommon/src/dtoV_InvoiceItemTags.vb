' Holds one option tag on an invoice line: its own ID, the invoice detail and item it belongs to,
' the option value and option category with their names, notes, an active marker, and creation and
' modification audit fields. Properties store and return their fields unchanged with no side
' effects, so nothing here stamps dates or users. OriginalMod_DT is kept beside Mod_DT as a
' separate date that no member copies from the other, and the tracking flags are stored only as
' assigned.
Imports GalriVik

<Serializable()> _
Public Class dtoV_InvoiceItemTags 

#Region "Constructor"

    Public Sub New ()
    End Sub

#End Region

#Region "Properties"
Private m_Invoice_Item_Tags_ID As Decimal?
''' <summary>
''' Invoice_Dtl_ID and Item_ID are stored independently, and nothing checks that the item matches
''' the invoice line.
''' </summary>
Private m_Invoice_Dtl_ID As Decimal?
Private m_Options_Value_ID As Decimal?
''' <summary>
''' Creat_DT, Creat_BY, Mod_DT and Mod_BY are plain properties; no setter fills in the time or user,
''' so the caller must set them on every insert or edit.
''' </summary>
Private m_Creat_DT As Date?
Private m_Creat_BY As String
Private m_Mod_DT As Date?
Private m_Mod_BY As String
''' <summary>
''' Activ_YN is a free String with no enforced set of values, so callers comparing it must also
''' expect Nothing.
''' </summary>
Private m_Activ_YN As String
Private m_Item_ID As Decimal?
Private m_Options_Value_Name_TX As String
Private m_Options_Category_ID As Decimal?
Private m_Options_Category_Name_TX As String
Private m_Notes_TX As String
''' <summary>
''' OriginalMod_DT is not refreshed when Mod_DT changes; it keeps whatever value it was last given.
''' </summary>
Private m_OriginalMod_DT As Date?

#End Region

#Region "DTO Properties"

#Region "DataSturcture"
Private m_DtoGUID As Guid
Private m_IsInserted As Boolean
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

''' <summary>
''' Editing a tag does not raise HasChanges, so callers must set it.
''' </summary>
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
#End Region

#Region "DTO variables"
Public Property Invoice_Item_Tags_ID As Decimal?
    Get
        Return m_Invoice_Item_Tags_ID
    End Get
    Set(value As Decimal?)
        m_Invoice_Item_Tags_ID = value
    End Set
End Property

Public Property Invoice_Dtl_ID As Decimal?
    Get
        Return m_Invoice_Dtl_ID
    End Get
    Set(value As Decimal?)
        m_Invoice_Dtl_ID = value
    End Set
End Property

Public Property Options_Value_ID As Decimal?
    Get
        Return m_Options_Value_ID
    End Get
    Set(value As Decimal?)
        m_Options_Value_ID = value
    End Set
End Property

Public Property Creat_DT As Date?
    Get
        Return m_Creat_DT
    End Get
    Set(value As Date?)
        m_Creat_DT = value
    End Set
End Property

Public Property Creat_BY As String
    Get
        Return m_Creat_BY
    End Get
    Set(value As String)
        m_Creat_BY = value
    End Set
End Property

Public Property Mod_DT As Date?
    Get
        Return m_Mod_DT
    End Get
    Set(value As Date?)
        m_Mod_DT = value
    End Set
End Property

Public Property Mod_BY As String
    Get
        Return m_Mod_BY
    End Get
    Set(value As String)
        m_Mod_BY = value
    End Set
End Property

Public Property Activ_YN As String
    Get
        Return m_Activ_YN
    End Get
    Set(value As String)
        m_Activ_YN = value
    End Set
End Property

Public Property Item_ID As Decimal?
    Get
        Return m_Item_ID
    End Get
    Set(value As Decimal?)
        m_Item_ID = value
    End Set
End Property

Public Property Options_Value_Name_TX As String
    Get
        Return m_Options_Value_Name_TX
    End Get
    Set(value As String)
        m_Options_Value_Name_TX = value
    End Set
End Property

Public Property Options_Category_ID As Decimal?
    Get
        Return m_Options_Category_ID
    End Get
    Set(value As Decimal?)
        m_Options_Category_ID = value
    End Set
End Property

Public Property Options_Category_Name_TX As String
    Get
        Return m_Options_Category_Name_TX
    End Get
    Set(value As String)
        m_Options_Category_Name_TX = value
    End Set
End Property

Public Property Notes_TX As String
    Get
        Return m_Notes_TX
    End Get
    Set(value As String)
        m_Notes_TX = value
    End Set
End Property

Public Property OriginalMod_DT As Date?
    Get
        Return m_OriginalMod_DT
    End Get
    Set(value As Date?)
        m_OriginalMod_DT = value
    End Set
End Property

#End Region

#End Region

End Class
