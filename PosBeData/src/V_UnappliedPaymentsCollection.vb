' Holds a bindable list of V_UnappliedPayments objects loaded from the PosBeServiceClient taken
' from the DataManager and saved back through it. Both loaders clear the list first, then send the
' query helper's DataQuery with UserAuth and close the client in a Finally block.
' LoadDataWithCustomFilter also drops rows whose Unit_Price_NR equals Payment_Dtls_NR. Update
' sends changed, inserted and deleted members, and MergeDtos applies the reply by DtoGUID. The
' DataManager must be passed to the constructor before any load or update.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_UnappliedPaymentsCollection
    Inherits BindingListView(Of V_UnappliedPayments)

#Region "Member Variables"

	Private m_QueryHelper As New V_UnappliedPaymentsQueryHelper
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager
#End Region

#Region "Constructors"

	Public Sub New(ByVal dm As DataManager)
		Me.New()
		m_DataManager = dm
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#End Region

#Region "Properties"

    Protected Overrides Function AddNewCore() As Object
        Return NewV_UnappliedPayments()
    End Function

	Public Function NewV_UnappliedPayments() As V_UnappliedPayments
		Return NewV_UnappliedPayments(True)
	End Function

	''' <summary>
	''' Members always get ParentList and are added here; a fresh DtoGUID and defaults come only
	''' with LoadDefaults True.
	''' </summary>
	Public Function NewV_UnappliedPayments(ByVal LoadDefaults As Boolean) As V_UnappliedPayments
		Dim o As New V_UnappliedPayments
		o.ParentList = Me
		If LoadDefaults Then
			o.DtoGUID = System.Guid.NewGuid()
			o.LoadDefaults()
		End If
		Me.Add(o)
		Return o
	End Function

	Public ReadOnly Property Query() As V_UnappliedPaymentsQueryHelper
		Get
			Return m_QueryHelper
		End Get
	End Property
	Public Property OrderbyField() As String
		Get
			Return m_OrderByField
		End Get
		Set(ByVal value As String)
			m_OrderByField = value
		End Set
	End Property

	Public Sub LoadDataUsingQuery()
        Me.ClearItems()
		Dim db As PosBeServiceClient = DataManager.DataService
		Dim dtoList() As dtoV_UnappliedPayments = Nothing
		' If the service call throws, Close still runs and the exception propagates before the
		' loop, leaving the list empty.
		Try
		    dtoList = db.GetV_UnappliedPaymentss(Me.Query.DataQuery, DataManager.UserAuth)
		Finally
		    db.Close()
		End Try

        For Each dto As dtoV_UnappliedPayments In dtoList
            NewV_UnappliedPayments(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()

        Dim dtoList As New List(Of dtoV_UnappliedPayments)
        ' Unchanged members are left out; deleted ones are sent from DeletedItems so the service
        ' can remove them.
        dtoList.AddRange((From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto()))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        Dim db As PosBeServiceClient = DataManager.DataService
        Dim dtoResults() As dtoV_UnappliedPayments = Nothing
        Try
            dtoResults = db.UpdateV_UnappliedPaymentss(dtoList.ToArray, DataManager.UserAuth)
        Finally
            db.Close()
        End Try

        MergeDtos(dtoResults)
    End Sub

	Public Sub MergeDtos(ByVal dtoList As dtoV_UnappliedPayments())
		For Each dto As dtoV_UnappliedPayments In dtoList
			With dto
				If dto.IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
				Else
					GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub
	''' <summary>
	''' Reuses the first member carrying the GUID, or appends a new one without defaults when none
	''' matches.
	''' </summary>
	Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_UnappliedPayments
		Dim f As V_UnappliedPayments = Nothing

		Dim result = From s In Me Where s.DtoGUID = g Select s
		If result IsNot Nothing AndAlso result.Count > 0 Then
			f = result(0)
		Else
			f = NewV_UnappliedPayments(False)
		End If
		Return f
	End Function
	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
		' Backward scan with an early exit removes just one entry, the last one whose GUID
		' matches.
		For i As Integer = DeletedItems.Count - 1 To 0 Step -1
			If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
			End If
		Next
	End Sub

	''' <summary>
	''' Copies each member through GetClone into a new collection sharing the same DataManager.
	''' </summary>
	Public Function GetClone() As V_UnappliedPaymentsCollection
		Dim coll As New V_UnappliedPaymentsCollection(m_DataManager)

		For Each Obj As V_UnappliedPayments In Me
			coll.Add(Obj.GetClone)
		Next
		Return coll
	End Function


	Public Sub LoadDataWithCustomFilter()
        Me.ClearItems()

		Dim db As PosBeServiceClient = DataManager.DataService
		Dim dtoList() As dtoV_UnappliedPayments = Nothing
		Try
		    dtoList = db.GetV_UnappliedPaymentss(Me.Query.DataQuery, DataManager.UserAuth)
		Finally
		    db.Close()
		End Try

		For Each dto As dtoV_UnappliedPayments In dtoList
			' Unit_Price_NR 10 with Payment_Dtls_NR 4 leaves 6, so the row is kept; 10 with 10
			' leaves 0, so it is skipped.
			If dto.Unit_Price_NR - dto.Payment_Dtls_NR <> 0 Then
				NewV_UnappliedPayments(False).LoadDataFromDto(dto)
			End If
		Next
	End Sub

#End Region

End Class
