' Holds a bindable list of CostChange2 objects that is filled from the PosBeServiceClient taken
' from the DataManager and saved back through it. LoadDataUsingQuery clears the list, sends the
' query helper's DataQuery with the user's UserAuth, and turns each returned dto into a member.
' Update sends changed, inserted and deleted members, and MergeDtos folds the service's reply back
' into the list. Members are matched by DtoGUID throughout. The DataManager must come from the
' constructor before any load or update, since both read DataService and UserAuth from it.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class CostChange2Collection
    Inherits BindingListView(Of CostChange2)

#Region "Member Variables"

	Private m_QueryHelper As New CostChange2QueryHelper
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager
#End Region

#Region "Constructors"

	''' <summary>
	''' Chains to the parameterless constructor so base setup runs before the DataManager is stored.
	''' </summary>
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
        Return NewCostChange2()
    End Function

	Public Function NewCostChange2() As CostChange2
		Return NewCostChange2(True)
	End Function

	''' <summary>
	''' Every member made here gets ParentList set to this collection and is added to it. Only with
	''' LoadDefaults True does it get a fresh DtoGUID and defaults; loaders pass False and fill the
	''' object from a dto instead.
	''' </summary>
	Public Function NewCostChange2(ByVal LoadDefaults As Boolean) As CostChange2
		Dim o As New CostChange2
		o.ParentList = Me
		If LoadDefaults Then
			o.DtoGUID = System.Guid.NewGuid()
			o.LoadDefaults()
		End If
		Me.Add(o)
		Return o
	End Function

	Public ReadOnly Property Query() As CostChange2QueryHelper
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
		Dim dtoList() As dtoCostChange2
        Try
            dtoList = db.GetCostChange2s(Me.Query.DataQuery, DataManager.UserAuth)
            db.Close()
        Catch
            db.Abort()
            Throw
        End Try

        For Each dto As dtoCostChange2 In dtoList
            NewCostChange2(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()

        Dim dtoList As New List(Of dtoCostChange2)
        dtoList.AddRange((From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto()))
        ' Deleted members go out in the same batch, and the reply is merged back by DtoGUID.
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        Dim db As PosBeServiceClient = DataManager.DataService
        Dim dtoResults() As dtoCostChange2
        Try
            dtoResults = db.UpdateCostChange2s(dtoList.ToArray, DataManager.UserAuth)
            db.Close()
        Catch
            db.Abort()
            Throw
        End Try

        MergeDtos(dtoResults)
    End Sub

	Public Sub MergeDtos(ByVal dtoList As dtoCostChange2())
		For Each dto As dtoCostChange2 In dtoList
			With dto
				If dto.IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
				Else
					GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub
	Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As CostChange2
		Dim f As CostChange2 = Nothing

		' If several members share the GUID, the first one wins; an unmatched GUID appends a new
		' member without defaults.
		Dim result = From s In Me Where s.DtoGUID = g Select s
		If result IsNot Nothing AndAlso result.Count > 0 Then
			f = result(0)
		Else
			f = NewCostChange2(False)
		End If
		Return f
	End Function
	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
		' Walks backwards and stops at the first hit, so only the last entry with this GUID is
		' removed.
		For i As Integer = DeletedItems.Count - 1 To 0 Step -1
			If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
			End If
		Next
	End Sub

	''' <summary>
	''' The clone shares the DataManager, and its members are added directly rather than through
	''' NewCostChange2.
	''' </summary>
	Public Function GetClone() As CostChange2Collection
		Dim coll As New CostChange2Collection(m_DataManager)

		For Each Obj As CostChange2 In Me
			coll.Add(Obj.GetClone)
		Next
		Return coll
	End Function

#End Region

End Class
