' Keeps an Item_ID, Store_ID and Last_Sale_DT triple as an editable, change-tracked object that
' converts to and from dtoV_ItemLastSold. A dto is loaded through the property setters, and by
' default AcceptChanges then records the loaded values as the Original ones. GetDto copies the
' current values and the inherited insert and change flags into a new dto. BeginEdit saves the Old
' snapshot that CancelEdit restores, and cancelling a new object removes it from its ParentList.
Imports PosCommon

Public Class V_ItemLastSold
	Inherits GalriVik.BaseBizDataObject

#Region "V_ItemLastSold ""The_Guid"""

    Private m_DtoGUID As Guid
    Private m_Dto As dtoV_ItemLastSold

    ''' <summary>
    ''' Current values; the Old fields are the rollback point for CancelEdit and the Org fields are
    ''' the values at the last AcceptChanges, reported by the Original properties.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Last_Sale_DT As Nullable(Of DateTime)
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldLast_Sale_DT As Nullable(Of DateTime)
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgLast_Sale_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Set by the owning collection so that CancelEdit can remove a new object from it.
    ''' </summary>
    Friend m_ParentList As V_ItemLastSoldCollection


#End Region

#Region "Constructors and New Instance"

	Public Sub New()
		LoadNew()
	End Sub

    ''' <summary>
    ''' Fills the fields without the setters, so no notifications are raised, LoadNew is skipped,
    ''' and OriginalItem_ID, OriginalStore_ID and OriginalLast_Sale_DT stay Nothing until
    ''' AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nStore_ID As Nullable(Of Decimal), ByVal nLast_Sale_DT As Nullable(Of DateTime))
        m_Item_ID = nItem_ID
        m_Store_ID = nStore_ID
        m_Last_Sale_DT = nLast_Sale_DT
    End Sub

#End Region

#Region "Getters and Setters"

	Public Property ParentList() As V_ItemLastSoldCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal value As V_ItemLastSoldCollection)
			m_ParentList = value
		End Set
    End Property


    ''' <summary>
    ''' All three Org fields are copied before the base call, so the Original properties and the
    ''' base state agree on when changes were last accepted.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgStore_ID = m_Store_ID
        m_OrgLast_Sale_DT = m_Last_Sale_DT
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when no edit is open, so repeated BeginEdit calls cannot move
        ' the rollback point forward.
        If Not m_Editing Then
            m_OldItem_ID = m_Item_ID
            m_OldStore_ID = m_Store_ID
            m_OldLast_Sale_DT = m_Last_Sale_DT
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        If m_Editing Then
            ' Writes the fields directly, so restoring raises no property-change notification.
            m_Item_ID = m_OldItem_ID
            m_Store_ID = m_OldStore_ID
            m_Last_Sale_DT = m_OldLast_Sale_DT
        End If

        ' Checked even when no edit was open: a new object that belongs to a list leaves it on
        ' cancel.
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
            ' The three branches cover Nothing to a value, a value to Nothing, and one value to
            ' another. For example, 3 to 3 or Nothing to Nothing raises no notification, while 3
            ' to 4 does.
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

    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If m_Store_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Store_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Same rule as Item_ID: the field changes and Store_ID is notified only when the new
            ' value differs from the old one.
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not value.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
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
            ' Two set date-times that are equal compare as equal here, so assigning the same
            ' moment again raises no notification.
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

    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLast_Sale_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_OrgLast_Sale_DT
        End Get
    End Property


    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Gives Nothing for this type, so neither id is offered as a key through PkId.
            Return Nothing
        End Get
    End Property

#End Region

#Region "Their Methods"

    Public Sub LoadDataFromDto(ByVal dto As dtoV_ItemLastSold)
        LoadDataFromDto(dto, True)
    End Sub

	''' <summary>
	''' A dto of Nothing throws NullReferenceException when its DtoGUID is read.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_ItemLastSold, ByVal Accept As Boolean)
        ' The three values are assigned through the setters inside StartDataLoad and EndDataLoad,
        ' so each setter's change check runs for the loaded values.
        Me.StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

        Item_ID = dto.Item_ID
        Store_ID = dto.Store_ID
        Last_Sale_DT = dto.Last_Sale_DT

        Me.EndDataLoad()

        ' Passing False keeps the earlier Original values, so the loaded values can still read as
        ' changed against them.
        If Accept Then
            AcceptChanges()
        End If
        Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_ItemLastSold
        ' Each call builds a new dto and overwrites m_Dto with it.
        m_Dto = New dtoV_ItemLastSold()
		m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Only one flag is sent: an inserted object never also sets HasChanges here.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Item_ID = Item_ID
        m_Dto.Store_ID = Store_ID
        m_Dto.Last_Sale_DT = Last_Sale_DT
        Me.GetChildDtos()
        Return m_Dto
    End Function

    Public Function GetClone() As V_ItemLastSold
        ' The copy gets a new Guid and the three values through its setters; IsDeleted, ParentList
        ' and the Original values are not carried over.
        Dim Result As New V_ItemLastSold()
        Result.DtoGUID = Guid.NewGuid()
        Result.Item_ID = Item_ID
        Result.Store_ID = Store_ID
        Result.Last_Sale_DT = Last_Sale_DT
        Return Result
    End Function

#End Region

End Class
