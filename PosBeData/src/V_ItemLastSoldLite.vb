' Keeps an Item_ID and Last_Sale_DT pair as an editable, change-tracked object that converts to
' and from dtoV_ItemLastSoldLite. Loading a dto goes through the property setters and, by default,
' ends with AcceptChanges so the Original values equal the loaded ones. GetDto produces a new dto
' from the current values and the inherited insert and change flags. BeginEdit saves the Old
' snapshot that CancelEdit restores, and cancelling a new object removes it from its ParentList.
Imports PosCommon

Public Class V_ItemLastSoldLite
	Inherits GalriVik.BaseBizDataObject

#Region "V_ItemLastSoldLite ""The_Guid"""

    Private m_DtoGUID As Guid
    Private m_Dto As dtoV_ItemLastSoldLite

    ''' <summary>
    ''' Current values; the Old fields hold the rollback point for CancelEdit and the Org fields
    ''' hold the values at the last AcceptChanges.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Last_Sale_DT As Nullable(Of DateTime)
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldLast_Sale_DT As Nullable(Of DateTime)
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgLast_Sale_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Set by the owning collection; CancelEdit removes a cancelled new object from it.
    ''' </summary>
    Friend m_ParentList As V_ItemLastSoldLiteCollection


#End Region

#Region "Constructors and New Instance"

	Public Sub New()
		LoadNew()
	End Sub

    ''' <summary>
    ''' Assigns the fields without the setters, so no notification is raised, LoadNew is not called,
    ''' and the Original values remain Nothing until AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nLast_Sale_DT As Nullable(Of DateTime))
        m_Item_ID = nItem_ID
        m_Last_Sale_DT = nLast_Sale_DT
    End Sub

#End Region

#Region "Getters and Setters"

	Public Property ParentList() As V_ItemLastSoldLiteCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal value As V_ItemLastSoldLiteCollection)
			m_ParentList = value
		End Set
    End Property


    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgLast_Sale_DT = m_Last_Sale_DT
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' A second BeginEdit during an open edit does not retake the snapshot, so the rollback
        ' point stays at the start of the edit.
        If Not m_Editing Then
            m_OldItem_ID = m_Item_ID
            m_OldLast_Sale_DT = m_Last_Sale_DT
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Item_ID = m_OldItem_ID
            m_Last_Sale_DT = m_OldLast_Sale_DT
        End If

        ' Applies even without an open edit: a new object in a list is removed from it on cancel.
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
            ' Notifies only when the value really changes: Nothing to 8, 8 to Nothing, or 8 to 9.
            ' Assigning the value it already holds matches no branch.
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

    Public Property Last_Sale_DT() As Nullable(Of DateTime)
        Get
            If m_Last_Sale_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(m_Last_Sale_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' The same rule holds for the date-time: an unchanged value, including Nothing to
            ' Nothing, leaves the field and listeners untouched.
            If value.HasValue And Not m_Last_Sale_DT.HasValue Then
                m_Last_Sale_DT = value
                NotifyPropertyChanged("Last_Sale_DT")
            ElseIf m_Last_Sale_DT.HasValue And Not value.HasValue Then
                m_Last_Sale_DT = value
                NotifyPropertyChanged("Last_Sale_DT")
            ElseIf value.HasValue AndAlso m_Last_Sale_DT.HasValue AndAlso Not value.Equals(m_Last_Sale_DT) Then
                m_Last_Sale_DT = value
                NotifyPropertyChanged("Last_Sale_DT")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLast_Sale_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_OrgLast_Sale_DT
        End Get
    End Property


    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' The item id alone is the key, so it is Nothing while Item_ID is unset.
            Return Item_ID
        End Get
    End Property

#End Region

#Region "Their Methods"

    Public Sub LoadDataFromDto(ByVal dto As dtoV_ItemLastSoldLite)
        LoadDataFromDto(dto, True)
    End Sub

	Public Sub LoadDataFromDto(ByVal dto As dtoV_ItemLastSoldLite, ByVal Accept As Boolean)
        Me.StartDataLoad()
        ' The values are set through the setters inside StartDataLoad and EndDataLoad, so the
        ' setters' change checks apply; a dto of Nothing throws NullReferenceException here.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

        Item_ID = dto.Item_ID
        Last_Sale_DT = dto.Last_Sale_DT

        Me.EndDataLoad()

        ' Only with Accept True do the loaded values become the Original values.
        If Accept Then
            AcceptChanges()
        End If
        Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_ItemLastSoldLite
        m_Dto = New dtoV_ItemLastSoldLite()
		m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted wins over HasChanges, so at most one of the two flags is set on the dto.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Item_ID = Item_ID
        m_Dto.Last_Sale_DT = Last_Sale_DT
        Me.GetChildDtos()
        Return m_Dto
    End Function

    Public Function GetClone() As V_ItemLastSoldLite
        ' The copy gets a new Guid and both values through its setters; IsDeleted, ParentList and
        ' the Original values are not copied.
        Dim Result As New V_ItemLastSoldLite()
        Result.DtoGUID = Guid.NewGuid()
        Result.Item_ID = Item_ID
        Result.Last_Sale_DT = Last_Sale_DT
        Return Result
    End Function

#End Region

End Class
