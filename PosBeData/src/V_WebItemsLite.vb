' Holds one web-item row as an editable business object that tracks its values in three sets:
' current fields, an "Old" copy taken by BeginEdit for CancelEdit to restore, and an "Org" copy
' taken by AcceptChanges that the Original* properties expose. Data arrives through
' LoadDataFromDto, which pushes each DTO value through the property setters between the base
' StartDataLoad and EndDataLoad calls. It can then accept the loaded values as the baseline. Edits
' go through setters that notify only on a real change. GetDto later builds a fresh DTO carrying
' the current values plus an inserted-or-changed flag. ParentList links the row back to its
' collection so that cancelling an edit on a new row can take it out again.
Imports System.ComponentModel
Imports GalriVik

Public Class V_WebItemsLite
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity copied to and from the DTO; GetClone gives the copy a new one, so it is not a
    ''' database key.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last DTO loaded or built; GetDto replaces it on every call before GetChildDtos runs.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_WebItemsLite
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Web_Link_ID As Nullable(Of Decimal)
    Private m_Web_Item_YN As String
    Private m_Web_Inventory_Item_ID As String
    Private m_Activ_YN As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Edit buffer written by BeginEdit and read back by CancelEdit; it is meaningful only while
    ''' m_Editing is True.
    ''' </summary>
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldWeb_Link_ID As Nullable(Of Decimal)
    Private m_OldWeb_Item_YN As String
    Private m_OldWeb_Inventory_Item_ID As String
    Private m_OldActiv_YN As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Baseline written only by AcceptChanges and returned by the Original* properties; it stays
    ''' unset until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgWeb_Link_ID As Nullable(Of Decimal)
    Private m_OrgWeb_Item_YN As String
    Private m_OrgWeb_Inventory_Item_ID As String
    Private m_OrgActiv_YN As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Collection that owns this row; CancelEdit uses it to remove a new row, and when it is
    ''' Nothing that removal is skipped.
    ''' </summary>
    Friend m_ParentList As V_WebItemsLiteCollection

    ''' <summary>
    ''' Goes through the base LoadNew, which the field-filling constructor below does not call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly instead of through the setters, so no change notifications fire,
    ''' and the Old and Org copies stay unset.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nWeb_Link_ID As Nullable(Of Decimal), ByVal nWeb_Item_YN As String, ByVal nWeb_Inventory_Item_ID As String, ByVal nActiv_YN As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_BY As String, ByVal nMod_DT As Nullable(Of DateTime))
        MyBase.New()
        m_Item_ID = nItem_ID
        m_Web_Link_ID = nWeb_Link_ID
        m_Web_Item_YN = nWeb_Item_YN
        m_Web_Inventory_Item_ID = nWeb_Inventory_Item_ID
        m_Activ_YN = nActiv_YN
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
    End Sub


    Public Property ParentList() As V_WebItemsLiteCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal value As V_WebItemsLiteCollection)
            Me.m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline for the Original* properties before the base class
    ''' finishes its own accept step; LoadDataFromDto calls this after loading unless the row is
    ''' inserted.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        Me.m_OrgItem_ID = Me.m_Item_ID
        Me.m_OrgWeb_Link_ID = Me.m_Web_Link_ID
        Me.m_OrgWeb_Item_YN = Me.m_Web_Item_YN
        Me.m_OrgWeb_Inventory_Item_ID = Me.m_Web_Inventory_Item_ID
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only on the first call of an edit, so nested BeginEdit calls keep the
    ''' values from before the outermost edit began.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not Me.m_Editing Then
            Me.m_OldItem_ID = Me.m_Item_ID
            Me.m_OldWeb_Link_ID = Me.m_Web_Link_ID
            Me.m_OldWeb_Item_YN = Me.m_Web_Item_YN
            Me.m_OldWeb_Inventory_Item_ID = Me.m_Web_Inventory_Item_ID
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
        End If
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the BeginEdit snapshot only if an edit is open. The new-row removal below runs even
    ''' without an open edit, so cancelling a new row drops it from its parent list whenever one is
    ''' set.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            Me.m_Item_ID = Me.m_OldItem_ID
            Me.m_Web_Link_ID = Me.m_OldWeb_Link_ID
            Me.m_Web_Item_YN = Me.m_OldWeb_Item_YN
            Me.m_Web_Inventory_Item_ID = Me.m_OldWeb_Inventory_Item_ID
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
        End If
        ' VB binds Is tighter than Not, so this reads as m_NewObject And (m_ParentList IsNot
        ' Nothing); And evaluates both sides.
        If Me.m_NewObject And Not Me.m_ParentList Is Nothing Then
            Me.m_ParentList.Remove(Me)
        End If
        ' Closes the edit, so the next BeginEdit takes a fresh snapshot.
        Me.m_Editing = False
    End Sub


    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Both getter branches return the field as it is; a field without a value comes back as an
    ''' empty Nullable.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If (Me.m_Item_ID Is Nothing) Then
                Return Nothing
            Else
                Return Me.m_Item_ID
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The three branches cover null-to-value, value-to-null and value-to-different-value;
            ' setting the same value, or null over null, changes nothing and raises no
            ' notification. For example, 5 to 7 takes the third branch and notifies, and 5 to 5
            ' does nothing.
            If (value.HasValue And (Not Me.m_Item_ID.HasValue)) Then
                Me.m_Item_ID = value
                Me.NotifyPropertyChanged("Item_ID")
            Else
                If (Me.m_Item_ID.HasValue And (Not value.HasValue)) Then
                    Me.m_Item_ID = value
                    Me.NotifyPropertyChanged("Item_ID")
                Else
                    If (value.HasValue AndAlso Me.m_Item_ID.HasValue AndAlso (Not value.Equals(Me.m_Item_ID))) Then
                        Me.m_Item_ID = value
                        Me.NotifyPropertyChanged("Item_ID")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-branch change test as Item_ID, so only a real change stores the value
    ''' and notifies.
    ''' </summary>
    Public Property Web_Link_ID() As Nullable(Of Decimal)
        Get
            If (Me.m_Web_Link_ID Is Nothing) Then
                Return Nothing
            Else
                Return Me.m_Web_Link_ID
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue And (Not Me.m_Web_Link_ID.HasValue)) Then
                Me.m_Web_Link_ID = value
                Me.NotifyPropertyChanged("Web_Link_ID")
            Else
                If (Me.m_Web_Link_ID.HasValue And (Not value.HasValue)) Then
                    Me.m_Web_Link_ID = value
                    Me.NotifyPropertyChanged("Web_Link_ID")
                Else
                    If (value.HasValue AndAlso Me.m_Web_Link_ID.HasValue AndAlso (Not value.Equals(Me.m_Web_Link_ID))) Then
                        Me.m_Web_Link_ID = value
                        Me.NotifyPropertyChanged("Web_Link_ID")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null and empty count as the same value here, so a move between Nothing and "" neither stores
    ''' nor notifies, and the field keeps whichever of the two it held. "Y" to "N" takes the third
    ''' branch, and "Y" to "" takes the second, which stores "" and notifies.
    ''' </summary>
    Public Property Web_Item_YN() As String
        Get
            Return Me.m_Web_Item_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Web_Item_YN) Then
                Me.m_Web_Item_YN = value
                Me.NotifyPropertyChanged("Web_Item_YN")
            Else
                If Not String.IsNullOrEmpty(Me.m_Web_Item_YN) And String.IsNullOrEmpty(value) Then
                    Me.m_Web_Item_YN = value
                    Me.NotifyPropertyChanged("Web_Item_YN")
                Else
                    ' String.Equals is ordinal and case-sensitive, so "y" over "Y" counts as a
                    ' change.
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Web_Item_YN) AndAlso Not value.Equals(Me.m_Web_Item_YN) Then
                        Me.m_Web_Item_YN = value
                        Me.NotifyPropertyChanged("Web_Item_YN")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same null-equals-empty change test as Web_Item_YN.
    ''' </summary>
    Public Property Web_Inventory_Item_ID() As String
        Get
            Return Me.m_Web_Inventory_Item_ID
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Web_Inventory_Item_ID) Then
                Me.m_Web_Inventory_Item_ID = value
                Me.NotifyPropertyChanged("Web_Inventory_Item_ID")
            Else
                If Not String.IsNullOrEmpty(Me.m_Web_Inventory_Item_ID) And String.IsNullOrEmpty(value) Then
                    Me.m_Web_Inventory_Item_ID = value
                    Me.NotifyPropertyChanged("Web_Inventory_Item_ID")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Web_Inventory_Item_ID) AndAlso Not value.Equals(Me.m_Web_Inventory_Item_ID) Then
                        Me.m_Web_Inventory_Item_ID = value
                        Me.NotifyPropertyChanged("Web_Inventory_Item_ID")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same null-equals-empty change test as Web_Item_YN.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                Me.m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            Else
                If Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(value) Then
                    Me.m_Activ_YN = value
                    Me.NotifyPropertyChanged("Activ_YN")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso Not value.Equals(Me.m_Activ_YN) Then
                        Me.m_Activ_YN = value
                        Me.NotifyPropertyChanged("Activ_YN")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-branch change test as the Decimal properties; DateTime equality compares
    ''' ticks, so any difference in time of day counts as a change.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If (Me.m_Creat_DT Is Nothing) Then
                Return Nothing
            Else
                Return Me.m_Creat_DT
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If (value.HasValue And (Not Me.m_Creat_DT.HasValue)) Then
                Me.m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            Else
                If (Me.m_Creat_DT.HasValue And (Not value.HasValue)) Then
                    Me.m_Creat_DT = value
                    Me.NotifyPropertyChanged("Creat_DT")
                Else
                    If (value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso (Not value.Equals(Me.m_Creat_DT))) Then
                        Me.m_Creat_DT = value
                        Me.NotifyPropertyChanged("Creat_DT")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same null-equals-empty change test as Web_Item_YN.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                Me.m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            Else
                If Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(value) Then
                    Me.m_Creat_BY = value
                    Me.NotifyPropertyChanged("Creat_BY")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso Not value.Equals(Me.m_Creat_BY) Then
                        Me.m_Creat_BY = value
                        Me.NotifyPropertyChanged("Creat_BY")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same null-equals-empty change test as Web_Item_YN.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                Me.m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            Else
                If Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(value) Then
                    Me.m_Mod_BY = value
                    Me.NotifyPropertyChanged("Mod_BY")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso Not value.Equals(Me.m_Mod_BY) Then
                        Me.m_Mod_BY = value
                        Me.NotifyPropertyChanged("Mod_BY")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-branch change test as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If (Me.m_Mod_DT Is Nothing) Then
                Return Nothing
            Else
                Return Me.m_Mod_DT
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If (value.HasValue And (Not Me.m_Mod_DT.HasValue)) Then
                Me.m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            Else
                If (Me.m_Mod_DT.HasValue And (Not value.HasValue)) Then
                    Me.m_Mod_DT = value
                    Me.NotifyPropertyChanged("Mod_DT")
                Else
                    If (value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso (Not value.Equals(Me.m_Mod_DT))) Then
                        Me.m_Mod_DT = value
                        Me.NotifyPropertyChanged("Mod_DT")
                    End If
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Returns the value captured at the last AcceptChanges, not the one loaded most recently; it
    ''' stays Nothing if AcceptChanges has never run.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Link_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgWeb_Link_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Item_YN() As String
        Get
            Return Me.m_OrgWeb_Item_YN
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Inventory_Item_ID() As String
        Get
            Return Me.m_OrgWeb_Inventory_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property


    ''' <summary>
    ''' The key is Item_ID boxed as Object, so a row whose Item_ID has no value yields Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Item_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads the DTO and always asks for its values to be accepted as the baseline.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_WebItemsLite)
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values pass through the public setters, so the change rules above apply: a DTO string of ""
    ''' over a field holding Nothing leaves the field as Nothing. IsDeleted is set before the data
    ''' fields.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_WebItemsLite, ByVal Accept As Boolean)
        MyBase.StartDataLoad()
        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Item_ID = dto.Item_ID
        Me.Web_Link_ID = dto.Web_Link_ID
        Me.Web_Item_YN = dto.Web_Item_YN
        Me.Web_Inventory_Item_ID = dto.Web_Inventory_Item_ID
        Me.Activ_YN = dto.Activ_YN
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_BY = dto.Mod_BY
        Me.Mod_DT = dto.Mod_DT
        MyBase.EndDataLoad()
        ' An inserted row is not accepted, so its Original* values stay unset; with Accept False,
        ' the loaded values stay pending against the previous baseline.
        If Accept AndAlso Not Me.IsInserted Then
            Me.AcceptChanges()
        End If
        ' Child DTOs load only after the parent's own fields and accept step are done.
        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call, so a caller that holds an earlier one does not see later
    ''' changes.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_WebItemsLite
        Me.m_Dto = New PosCommon.dtoV_WebItemsLite()
        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted wins over HasChanges, so an inserted row never sends HasChanges True. A row
        ' that is neither inserted nor changed leaves both flags at the DTO's defaults.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                Me.m_Dto.HasChanges = True
            End If
        End If
        Me.m_Dto.Item_ID = Me.Item_ID
        Me.m_Dto.Web_Link_ID = Me.Web_Link_ID
        Me.m_Dto.Web_Item_YN = Me.Web_Item_YN
        Me.m_Dto.Web_Inventory_Item_ID = Me.Web_Inventory_Item_ID
        Me.m_Dto.Activ_YN = Me.Activ_YN
        Me.m_Dto.Creat_DT = Me.Creat_DT
        Me.m_Dto.Creat_BY = Me.Creat_BY
        Me.m_Dto.Mod_BY = Me.Mod_BY
        Me.m_Dto.Mod_DT = Me.Mod_DT
        ' Runs after m_Dto is filled, so child DTO handling sees the finished parent DTO.
        Me.GetChildDtos()
        Return Me.m_Dto
    End Function

    ''' <summary>
    ''' The copy is built by the parameterless constructor and then the setters; it gets a new
    ''' DtoGUID and carries no Original* values, IsDeleted state, parent list or open edit.
    ''' </summary>
    Public Function GetClone() As V_WebItemsLite
        Return New V_WebItemsLite With {
            .DtoGUID = Guid.NewGuid,
            .Item_ID = Item_ID,
            .Web_Link_ID = Web_Link_ID,
            .Web_Item_YN = Web_Item_YN,
            .Web_Inventory_Item_ID = Web_Inventory_Item_ID,
            .Activ_YN = Activ_YN,
            .Creat_DT = Creat_DT,
            .Creat_BY = Creat_BY,
            .Mod_BY = Mod_BY,
            .Mod_DT = Mod_DT
        }
    End Function

End Class
