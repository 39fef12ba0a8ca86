' Holds one row with two nullable decimal and two string values. For each value it tracks the live
' field, a BeginEdit snapshot that CancelEdit restores, and an accepted copy set by AcceptChanges.
' Data comes in through LoadDataFromDto, which routes the dto values through the setters inside
' StartDataLoad and EndDataLoad and then accepts them unless told not to. Data goes out through
' GetDto, which builds a new dto carrying the inserted or changed flag. PkId gives the Item_ID
' value as the row's key.
Imports GalriVik
Imports PosCommon

Public Class V_OpenReceivingDocs
    Inherits Global.GalriVik.BaseBizDataObject

#Region "Declarations"

    Private m_DtoGUID As Guid
    Private m_Dto As dtoV_OpenReceivingDocs
    Private m_Inventory_Receive_ID As Decimal?
    Private m_Ref_Receive_Sts_CD As String
    Private m_Item_ID As Decimal?
    Private m_Activ_YN As String

    ''' <summary>
    ''' Snapshot for CancelEdit, written only on the first BeginEdit of an edit.
    ''' </summary>
    Private m_OldInventory_Receive_ID As Decimal?
    Private m_OldRef_Receive_Sts_CD As String
    Private m_OldItem_ID As Decimal?
    Private m_OldActiv_YN As String

    ''' <summary>
    ''' Accepted values returned by the Original properties; Nothing until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgInventory_Receive_ID As Decimal?
    Private m_OrgRef_Receive_Sts_CD As String
    Private m_OrgItem_ID As Decimal?
    Private m_OrgActiv_YN As String

#End Region

#Region "Constructors"

    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fields are set directly with no change notification and without LoadNew, unlike the
    ''' parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal nInventory_Receive_ID As Decimal?, ByVal nRef_Receive_Sts_CD As String, ByVal nItem_ID As Decimal?, ByVal nActiv_YN As String)
        m_Inventory_Receive_ID = nInventory_Receive_ID
        m_Ref_Receive_Sts_CD = nRef_Receive_Sts_CD
        m_Item_ID = nItem_ID
        m_Activ_YN = nActiv_YN
    End Sub

#End Region

#Region "Parent"

    Friend m_ParentList As V_OpenReceivingDocsCollection
    ''' <summary>
    ''' Parent List
    ''' </summary>
    Public Property ParentList() As V_OpenReceivingDocsCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_OpenReceivingDocsCollection)
            m_ParentList = value
        End Set
    End Property
#End Region

#Region "Methods"
    Public Overrides Sub AcceptChanges()
        m_OrgInventory_Receive_ID = m_Inventory_Receive_ID
        m_OrgRef_Receive_Sts_CD = m_Ref_Receive_Sts_CD
        m_OrgItem_ID = m_Item_ID
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' A repeated BeginEdit leaves the first snapshot in place.
        If Not m_Editing Then
            m_OldInventory_Receive_ID = m_Inventory_Receive_ID
            m_OldRef_Receive_Sts_CD = m_Ref_Receive_Sts_CD
            m_OldItem_ID = m_Item_ID
            m_OldActiv_YN = m_Activ_YN
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Rollback writes the fields, not the properties, so no change is reported.
        If m_Editing Then
            m_Inventory_Receive_ID = m_OldInventory_Receive_ID
            m_Ref_Receive_Sts_CD = m_OldRef_Receive_Sts_CD
            m_Item_ID = m_OldItem_ID
            m_Activ_YN = m_OldActiv_YN
        End If

        ' Applies even when no edit was open, as long as the object is new and has a parent list.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        m_Editing = False
    End Sub

#End Region

#Region "Properties"

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Inventory_Receive_ID As Decimal?
        Get
            If Not m_Inventory_Receive_ID.HasValue Then Return Nothing
            Return m_Inventory_Receive_ID.Value
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Inventory_Receive_ID.HasValue Then
                m_Inventory_Receive_ID = value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf m_Inventory_Receive_ID.HasValue And Not value.HasValue Then
                m_Inventory_Receive_ID = value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf value.HasValue AndAlso m_Inventory_Receive_ID.HasValue AndAlso Not value.Equals(m_Inventory_Receive_ID) Then
                m_Inventory_Receive_ID = value
                NotifyPropertyChanged("Inventory_Receive_ID")
            End If
        End Set
    End Property

    Public Property Ref_Receive_Sts_CD As String
        Get
            Return m_Ref_Receive_Sts_CD
        End Get
        Set(ByVal value As String)
            ' IsNullOrEmpty treats Nothing and the empty string alike, so moving between them
            ' neither stores nor notifies: a field holding Nothing stays Nothing when set to an
            ' empty string. Non-empty values compare with ordinal, case-sensitive Equals, so
            ' changing A to a counts as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Receive_Sts_CD) Then
                m_Ref_Receive_Sts_CD = value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Receive_Sts_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Receive_Sts_CD = value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Receive_Sts_CD) AndAlso Not value.Equals(m_Ref_Receive_Sts_CD) Then
                m_Ref_Receive_Sts_CD = value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            End If
        End Set
    End Property

    Public Property Item_ID As Decimal?
        Get
            If Not m_Item_ID.HasValue Then Return Nothing
            Return m_Item_ID.Value
        End Get
        Set(ByVal value As Decimal?)
            ' Stores and notifies only for empty to value, value to empty, or a different value;
            ' equal decimals such as 5 and 5.0 count as the same.
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalInventory_Receive_ID as Decimal?
        Get 
            Return m_OrgInventory_Receive_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Receive_Sts_CD as String
        Get 
            Return m_OrgRef_Receive_Sts_CD
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID as Decimal?
        Get 
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN as String
        Get 
            Return m_OrgActiv_YN
        End Get
    End Property


    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Returns the Item_ID as an object: Nothing when the field is empty, otherwise the
            ' boxed decimal.
            Return Item_ID
        End Get
    End Property
#End Region

#Region "Load/Collect"

    Public Sub LoadDataFromDto(ByVal dto As dtoV_OpenReceivingDocs)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' A Nothing dto fails at the first read of DtoGUID, before any value is copied.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_OpenReceivingDocs, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Inventory_Receive_ID = dto.Inventory_Receive_ID
        Ref_Receive_Sts_CD = dto.Ref_Receive_Sts_CD
        Item_ID = dto.Item_ID
        Activ_YN = dto.Activ_YN
        EndDataLoad()
        ' Accepting happens after EndDataLoad, so the Original values match what was just loaded;
        ' with Accept False they keep the earlier accepted values.
        If Accept Then AcceptChanges()
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_OpenReceivingDocs
        ' Creates a new dto on every call and stores it in m_Dto before filling it.
        m_Dto = New dtoV_OpenReceivingDocs()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted wins over HasChanges: a changed object that is not inserted gets HasChanges
        ' True, and an unchanged one leaves the flag unset here.
        If Me.IsInserted() Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.Inventory_Receive_ID = Inventory_Receive_ID
        m_Dto.Ref_Receive_Sts_CD = Ref_Receive_Sts_CD
        m_Dto.Item_ID = Item_ID
        m_Dto.Activ_YN = Activ_YN

        ' Called only after m_Dto holds the new, filled dto.
        GetChildDtos()

        Return m_Dto
    End Function

#End Region

    Public Function GetClone() As V_OpenReceivingDocs
        ' Gives the copy a fresh GUID and copies the four values through the setters; the parent
        ' list, deleted flag and Original values are not carried over.
        Dim o As V_OpenReceivingDocs = New V_OpenReceivingDocs()
        o.DtoGUID = Guid.NewGuid()
        o.Inventory_Receive_ID = Inventory_Receive_ID
        o.Ref_Receive_Sts_CD = Ref_Receive_Sts_CD
        o.Item_ID = Item_ID
        o.Activ_YN = Activ_YN
        Return o
    End Function
    
End Class
