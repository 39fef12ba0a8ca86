' Holds one row of item case cost data (an item ID, a parent item ID, a unit cost, a case quantity
' and a case cost) as a change-tracked object that converts to and from
' PosCommon.dtoV_ItemCaseCostLite. Unlike the keyless rows, its PkId is the current Item_ID. The
' five values are tracked in three layers: live fields changed through the setters, Old fields
' saved by BeginEdit for CancelEdit, and Org fields saved by AcceptChanges and read through the
' Original properties. A typical round trip is LoadDataFromDto, then edits through the properties,
' then GetDto to send the live values back with insert and change flags.
Imports GalriVik
Imports System
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO.Compression

<Serializable()> _
Public Class V_ItemCaseCostLite
    Inherits BaseBizDataObject

#Region " Custom Code "
#End Region

#Region " Class Members "

    Private m_DtoGUID As Guid
    Private m_Dto As PosCommon.dtoV_ItemCaseCostLite
    Private m_Item_ID As Decimal?
    Private m_Parent_Item_ID As Decimal?
    Private m_Cost_NR As Decimal?
    Private m_Case_Qty_NR As Decimal?
    ''' <summary>
    ''' Stored as given; nothing here computes it from Cost_NR and Case_Qty_NR, so the three can
    ''' disagree, for example Cost_NR 2, Case_Qty_NR 12 and Case_Cost_NR 20.
    ''' </summary>
    Private m_Case_Cost_NR As Decimal?
    ''' <summary>
    ''' Edit snapshot, filled by the first BeginEdit and copied back by CancelEdit.
    ''' </summary>
    Private m_OldItem_ID As Decimal?
    Private m_OldParent_Item_ID As Decimal?
    Private m_OldCost_NR As Decimal?
    Private m_OldCase_Qty_NR As Decimal?
    Private m_OldCase_Cost_NR As Decimal?
    ''' <summary>
    ''' Accepted values, exposed through the Original properties; they show what the row held at the
    ''' last AcceptChanges, not at the last BeginEdit.
    ''' </summary>
    Private m_OrgItem_ID As Decimal?
    Private m_OrgParent_Item_ID As Decimal?
    Private m_OrgCost_NR As Decimal?
    Private m_OrgCase_Qty_NR As Decimal?
    Private m_OrgCase_Cost_NR As Decimal?
    ''' <summary>
    ''' Friend, so the collection can set it directly; NonSerialized, so a deserialized copy has no
    ''' parent and CancelEdit cannot detach it.
    ''' </summary>
    <NonSerialized()> Friend m_ParentList As V_ItemCaseCostLiteCollection

#End Region

#Region " Constructors "

    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the five fields with no notifications and without LoadNew; the Original values
    ''' remain Nothing until AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Decimal?, ByVal nParent_Item_ID As Decimal?, ByVal nCost_NR As Decimal?, ByVal nCase_Qty_NR As Decimal?, ByVal nCase_Cost_NR As Decimal?)
        m_Item_ID = nItem_ID
        m_Parent_Item_ID = nParent_Item_ID
        m_Cost_NR = nCost_NR
        m_Case_Qty_NR = nCase_Qty_NR
        m_Case_Cost_NR = nCase_Cost_NR
    End Sub

#End Region

#Region " BaseBizDataObject Overrides "

    Public Property ParentList() As V_ItemCaseCostLiteCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_ItemCaseCostLiteCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies all five live values into the Org fields before the base class accept step.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgParent_Item_ID = m_Parent_Item_ID
        m_OrgCost_NR = m_Cost_NR
        m_OrgCase_Qty_NR = m_Case_Qty_NR
        m_OrgCase_Cost_NR = m_Case_Cost_NR
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' m_Editing guards the snapshot, so repeated BeginEdit calls within one edit do not overwrite
    ''' it with values changed mid-edit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldItem_ID = m_Item_ID
            m_OldParent_Item_ID = m_Parent_Item_ID
            m_OldCost_NR = m_Cost_NR
            m_OldCase_Qty_NR = m_Case_Qty_NR
            m_OldCase_Cost_NR = m_Case_Cost_NR
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores fields directly, bypassing the setters, so bound listeners get no notification of
    ''' the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Item_ID = m_OldItem_ID
            m_Parent_Item_ID = m_OldParent_Item_ID
            m_Cost_NR = m_OldCost_NR
            m_Case_Qty_NR = m_OldCase_Qty_NR
            m_Case_Cost_NR = m_OldCase_Cost_NR
        End If
        ' Runs even without an open edit: a new object that has a parent list is removed from it
        ' on any CancelEdit.
        If (m_NewObject) Then
            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        m_Editing = False
    End Sub

#End Region

#Region " Public Properties "

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Public Property Item_ID() As Decimal?
        Get
            If m_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Three branches cover every real change, and a repeat of the current value falls
            ' through with no assignment or notification. Example: Item_ID Nothing set to 7 takes
            ' the first branch; 7 set to Nothing takes the second; 7 set to 8 takes the third; 7
            ' set to 7.0 matches none, since Decimal equality ignores scale.
            If (Not Value Is Nothing) And (m_Item_ID Is Nothing) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (Not m_Item_ID Is Nothing) And (Value Is Nothing) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf ((Not (Value Is Nothing)) AndAlso (Not (m_Item_ID Is Nothing))) AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Public Property Parent_Item_ID() As Decimal?
        Get
            If m_Parent_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Parent_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Not Value Is Nothing) And (m_Parent_Item_ID Is Nothing) Then
                m_Parent_Item_ID = Value
                NotifyPropertyChanged("Parent_Item_ID")
            ElseIf (Not m_Parent_Item_ID Is Nothing) And (Value Is Nothing) Then
                m_Parent_Item_ID = Value
                NotifyPropertyChanged("Parent_Item_ID")
            ElseIf ((Not (Value Is Nothing)) AndAlso (Not (m_Parent_Item_ID Is Nothing))) AndAlso Not Value.Equals(m_Parent_Item_ID) Then
                m_Parent_Item_ID = Value
                NotifyPropertyChanged("Parent_Item_ID")
            End If
        End Set
    End Property

    Public Property Cost_NR() As Decimal?
        Get
            If m_Cost_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Cost_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Not Value Is Nothing) And (m_Cost_NR Is Nothing) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf (Not m_Cost_NR Is Nothing) And (Value Is Nothing) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf ((Not (Value Is Nothing)) AndAlso (Not (m_Cost_NR Is Nothing))) AndAlso Not Value.Equals(m_Cost_NR) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property

    Public Property Case_Qty_NR() As Decimal?
        Get
            If m_Case_Qty_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Case_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Not Value Is Nothing) And (m_Case_Qty_NR Is Nothing) Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf (Not m_Case_Qty_NR Is Nothing) And (Value Is Nothing) Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf ((Not (Value Is Nothing)) AndAlso (Not (m_Case_Qty_NR Is Nothing))) AndAlso Not Value.Equals(m_Case_Qty_NR) Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            End If
        End Set
    End Property

    Public Property Case_Cost_NR() As Decimal?
        Get
            If m_Case_Cost_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Case_Cost_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Not Value Is Nothing) And (m_Case_Cost_NR Is Nothing) Then
                m_Case_Cost_NR = Value
                NotifyPropertyChanged("Case_Cost_NR")
            ElseIf (Not m_Case_Cost_NR Is Nothing) And (Value Is Nothing) Then
                m_Case_Cost_NR = Value
                NotifyPropertyChanged("Case_Cost_NR")
            ElseIf ((Not (Value Is Nothing)) AndAlso (Not (m_Case_Cost_NR Is Nothing))) AndAlso Not Value.Equals(m_Case_Cost_NR) Then
                m_Case_Cost_NR = Value
                NotifyPropertyChanged("Case_Cost_NR")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalItem_ID As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalParent_Item_ID As Decimal?
        Get
            Return m_OrgParent_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCost_NR As Decimal?
        Get
            Return m_OrgCost_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCase_Qty_NR As Decimal?
        Get
            Return m_OrgCase_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCase_Cost_NR As Decimal?
        Get
            Return m_OrgCase_Cost_NR
        End Get
    End Property

    ''' <summary>
    ''' The key is read live, so it changes whenever Item_ID is set and is Nothing while Item_ID is
    ''' Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Item_ID
        End Get
    End Property

#End Region

#Region " LoadFromDto "

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_ItemCaseCostLite)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Loads through the setters between StartDataLoad and EndDataLoad, so only fields that differ
    ''' from the current values raise notifications.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_ItemCaseCostLite, ByVal Accept As Boolean)
        StartDataLoad()

        ' m_Dto keeps a reference to the given DTO itself; a null dto is stored and then fails at
        ' the DtoGUID read.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Item_ID = dto.Item_ID
        Me.Parent_Item_ID = dto.Parent_Item_ID
        Me.Cost_NR = dto.Cost_NR
        Me.Case_Qty_NR = dto.Case_Qty_NR
        Me.Case_Cost_NR = dto.Case_Cost_NR

        EndDataLoad()
        ' Accept defaults to True through the one-argument overload; passing False leaves the
        ' Original values as they were, so they can differ from the loaded ones.
        If (Accept) Then AcceptChanges()

        ' Runs after the accept step, whether or not Accept is True.
        LoadDataInChildDtos()
    End Sub

#End Region

#Region " GetDto "

    Public Function GetDto() As PosCommon.dtoV_ItemCaseCostLite
        ' A fresh DTO on each call, replacing the one held from the last load.
        m_Dto = New PosCommon.dtoV_ItemCaseCostLite
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Only one flag is set: an inserted object reports IsInserted alone, and HasChanges is set
        ' only for objects that are not inserted.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Parent_Item_ID = Me.Parent_Item_ID
        m_Dto.Cost_NR = Me.Cost_NR
        m_Dto.Case_Qty_NR = Me.Case_Qty_NR
        m_Dto.Case_Cost_NR = Me.Case_Cost_NR
        GetChildDtos()

        Return m_Dto
    End Function

#End Region

#Region " GetClone "

    Public Function GetClone() As V_ItemCaseCostLite

        ' Copies the five values through the setters onto a LoadNew-initialised object with a new
        ' DtoGUID; IsDeleted, the Original values and the parent list stay behind.
        Return New V_ItemCaseCostLite() With _
            {.DtoGUID = Guid.NewGuid, _
            .Item_ID = Me.Item_ID, _
            .Parent_Item_ID = Me.Parent_Item_ID, _
            .Cost_NR = Me.Cost_NR, _
            .Case_Qty_NR = Me.Case_Qty_NR, _
            .Case_Cost_NR = Me.Case_Cost_NR}

    End Function

#End Region

#Region " Custom Methods "

#End Region


End Class
