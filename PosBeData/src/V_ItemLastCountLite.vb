' Keeps an Item_ID and Last_Count_DT pair as an editable, change-tracked object that converts to
' and from dtoV_ItemLastCountLite. LoadDataFromDto fills the values through the property setters
' and, by default, calls AcceptChanges so the Original values match what was loaded. GetDto builds
' a fresh dto from the current values and the inherited insert and change flags. BeginEdit and
' CancelEdit keep a second snapshot in the Old fields so an edit can be rolled back, and
' cancelling a new object removes it from its ParentList.
Imports PosCommon

Public Class V_ItemLastCountLite
	Inherits GalriVik.BaseBizDataObject

#Region "V_ItemLastCountLite ""The_Guid"""

    Private m_DtoGUID As Guid
    Private m_Dto As dtoV_ItemLastCountLite

    ''' <summary>
    ''' Each value has three copies: the plain field is current, the Old field holds the value taken
    ''' at the first BeginEdit for CancelEdit, and the Org field holds the value at the last
    ''' AcceptChanges.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Last_Count_DT As Nullable(Of DateTime)
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldLast_Count_DT As Nullable(Of DateTime)
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgLast_Count_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Set by the owning collection; CancelEdit uses it to take a cancelled new object out of that
    ''' collection.
    ''' </summary>
    Friend m_ParentList As V_ItemLastCountLiteCollection


#End Region

#Region "Constructors and New Instance"

	Public Sub New()
		LoadNew()
	End Sub

    ''' <summary>
    ''' Writes the fields directly, so no change notification is raised, LoadNew is not called, and
    ''' the Original values stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nLast_Count_DT As Nullable(Of DateTime))
        m_Item_ID = nItem_ID
        m_Last_Count_DT = nLast_Count_DT
    End Sub

#End Region

#Region "Getters and Setters"

	Public Property ParentList() As V_ItemLastCountLiteCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal value As V_ItemLastCountLiteCollection)
			m_ParentList = value
		End Set
    End Property


    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgLast_Count_DT = m_Last_Count_DT
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes a snapshot; a later call during the same edit keeps the
        ' earlier values, so CancelEdit returns to the state from before editing began.
        If Not m_Editing Then
            m_OldItem_ID = m_Item_ID
            m_OldLast_Count_DT = m_Last_Count_DT
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        If m_Editing Then
            ' Restores by writing the fields directly, so the rollback raises no property-change
            ' notification.
            m_Item_ID = m_OldItem_ID
            m_Last_Count_DT = m_OldLast_Count_DT
        End If

        ' Runs whether or not an edit was open, so a new object that sits in a list is dropped
        ' from it on any cancel.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If m_Item_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Notifies only on a real change: Nothing to 5, 5 to Nothing, or 5 to 7. Setting 5
            ' while it holds 5, or Nothing while it holds Nothing, matches no branch and does
            ' nothing.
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

    Public Property Last_Count_DT() As Nullable(Of DateTime)
        Get
            If m_Last_Count_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(m_Last_Count_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not m_Last_Count_DT.HasValue Then
                m_Last_Count_DT = value
                NotifyPropertyChanged("Last_Count_DT")
            ElseIf m_Last_Count_DT.HasValue And Not value.HasValue Then
                m_Last_Count_DT = value
                NotifyPropertyChanged("Last_Count_DT")
            ElseIf value.HasValue AndAlso m_Last_Count_DT.HasValue AndAlso Not value.Equals(m_Last_Count_DT) Then
                m_Last_Count_DT = value
                NotifyPropertyChanged("Last_Count_DT")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLast_Count_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_OrgLast_Count_DT
        End Get
    End Property


    ''' <summary>
    ''' The item id alone serves as the key, so it is Nothing while Item_ID is unset.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Item_ID
        End Get
    End Property

#End Region

#Region "Their Methods"

    Public Sub LoadDataFromDto(ByVal dto As dtoV_ItemLastCountLite)
        LoadDataFromDto(dto, True)
    End Sub

	''' <summary>
	''' A dto of Nothing throws NullReferenceException at the first member access.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_ItemLastCountLite, ByVal Accept As Boolean)
        ' Values go through the setters between StartDataLoad and EndDataLoad, so each setter's
        ' change check applies to the loaded values.
        Me.StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

        Item_ID = dto.Item_ID
        Last_Count_DT = dto.Last_Count_DT

        Me.EndDataLoad()

        ' With Accept True the loaded values become the Original values; with False the Original
        ' values keep what they held before the load.
        If Accept Then
            AcceptChanges()
        End If
        Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_ItemLastCountLite
        ' A new dto is built on every call and replaces the one kept in m_Dto.
        m_Dto = New dtoV_ItemLastCountLite()
		m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: an inserted object that also has changes sends only
        ' IsInserted, and HasChanges is not set here.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Item_ID = Item_ID
        m_Dto.Last_Count_DT = Last_Count_DT
        Me.GetChildDtos()
        Return m_Dto
    End Function

    Public Function GetClone() As V_ItemLastCountLite
        ' Built with the parameterless constructor and a new Guid; only the two values are copied,
        ' not IsDeleted, ParentList or the Original values.
        Dim Result As New V_ItemLastCountLite()
        Result.DtoGUID = Guid.NewGuid()
        Result.Item_ID = Item_ID
        Result.Last_Count_DT = Last_Count_DT
        Return Result
    End Function

#End Region

End Class
