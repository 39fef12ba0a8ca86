Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

''' <summary>
''' <para>
''' Collection that manages and transports CustomerCardRemoveChar objects
''' The following methods work over the network 
''' (all other methods work in memory on the client only or are part of the Linq Collection)
''' <br></br><br></br>
'''
''' LoadDataUsingQuery()<br></br>
''' LoadDataWithDetails(decimal Id)<br></br><br></br>
'''
''' Update()
''' </para>
''' </summary>

Public Class CustomerCardRemoveCharCollection

	Inherits BindingListView(Of CustomerCardRemoveChar)

	Private m_QueryHelper As New CustomerCardRemoveCharQueryHelper
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager

	Public Sub New(ByVal dm As DataManager)
		m_DataManager = dm
	End Sub

	''' <summary>
	''' Leaves the data manager unset, and the load and update methods dereference it.
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' This overload is used to provide access to the datamanager instance that 
	''' is being used in this application instance
	''' </summary>
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	ReadOnly Property DataManager() As DataManager
		Get
			Return m_DataManager
		End Get
	End Property

	''' <summary>
	''' This overload provides access to a new member of the list 
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewCustomerCardRemoveChar()
	End Function


	''' <summary>
	''' This overload provides access to a new member of the list 
	''' </summary>
	Public Function NewCustomerCardRemoveChar() As CustomerCardRemoveChar
		Return NewCustomerCardRemoveChar(True)
	End Function


	''' <summary>
	''' This overload provides access to a new member of the list 
	''' </summary>
	Public Function NewCustomerCardRemoveChar(ByVal LoadDefaults As Boolean) As CustomerCardRemoveChar
		Dim newClass As New CustomerCardRemoveChar
		newClass.ParentList = Me
		If LoadDefaults Then
			' This GUID is the sole key MergeDtos uses to pair saved results with members.
			newClass.DtoGUID = System.Guid.NewGuid
			newClass.LoadDefaults()
		End If
		Me.Add(newClass)
		Return newClass
	End Function

	''' <summary>
	''' Collection access to the QueryObject
	''' </summary>
	Public ReadOnly Property Query() As CustomerCardRemoveCharQueryHelper
		Get
			Return m_QueryHelper
		End Get
	End Property

	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property OrderbyField() As String
		Get
			Return m_OrderByField
		End Get
		Set
			m_OrderByField = Value
		End Set
	End Property

	''' <summary>
	''' This function loads the Result Collection with data from the database using a Dto Query.
	''' The query used for the function is set up in the Query Object subclass. The subclass
	''' is exposed through the Query property.
	''' </summary>
	''' <remarks>
	''' This function overload uses the internal instance of the Query Helper object.
	''' </remarks>
	Public Sub LoadDataUsingQuery()

		Me.ClearItems()


		' Always uses the remote client; no local service is consulted for these rules.
		Dim svc As PosBeServiceClient = m_DataManager.DataService
		Dim dtoItems As dtoCustomerCardRemoveChar() = Nothing
		Try
			dtoItems = svc.GetCustomerCardRemoveChars(Query.DataQuery, m_DataManager.UserAuth)
			svc.Close()
		Catch
			svc.Abort()
			Throw
		End Try
		For Each dto As dtoCustomerCardRemoveChar In dtoItems
			' No defaults and no new GUID; the dto provides the values.
			NewCustomerCardRemoveChar(False).LoadDataFromDto(dto)
		Next

	End Sub

	Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
		'populates first level
		Me.ClearItems()

		Dim svc As PosBeServiceClient = m_DataManager.DataService
		' CInt rounds half to even, so 6.5 becomes 6 and 7.5 becomes 8, and it throws
		' OverflowException beyond the Int32 range.
		Dim dtoItems As dtoCustomerCardRemoveChar() = Nothing
		Try
			dtoItems = svc.GetCustomerCardRemoveCharWithDetails(CInt(Id), m_DataManager.UserAuth)
			svc.Close()
		Catch
			svc.Abort()
			Throw
		End Try
		For Each dto As dtoCustomerCardRemoveChar In dtoItems
			NewCustomerCardRemoveChar(False).LoadDataFromDto(dto)
		Next

	End Sub

	Public Overrides Sub Update()

		' Inserted and changed members first, then deletions, in one call. An empty batch is
		' still sent.
		Dim dLst As New List(Of dtoCustomerCardRemoveChar)

		'Save inserted and Updated records
		dLst.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)

		'Save Deleted records
		dLst.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

		Dim svc As PosBeServiceClient = m_DataManager.DataService
		Dim dtoItems As dtoCustomerCardRemoveChar() = Nothing
		Try
			dtoItems = svc.UpdateCustomerCardRemoveChars(dLst.ToArray, m_DataManager.UserAuth)
			svc.Close()
		Catch
			svc.Abort()
			Throw
		End Try
		MergeDtos(dtoItems)

	End Sub


	Public Sub MergeDtos(ByVal dtoList() As dtoCustomerCardRemoveChar)
		For Each dto As dtoCustomerCardRemoveChar In dtoList
			With dto
				' A deleted result only removes its pending entry. All other results refresh
				' or add a member.
				If .IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					' A result with no matching GUID is appended as a new member.
					GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub

	''' <summary>
	''' Returns a member from the collection by Dto GUID. If the member is not in the collection, a new member is added and returned
	''' </summary>
	''' <param name="g">Dto GUID to search for</param>
	''' <returns>CustomerCardRemoveChar</returns>
	''' <remarks>
	''' This does not search the database
	''' </remarks>
	Public Function GetMatchingOrNewMemberByGUID(g As System.Guid) As CustomerCardRemoveChar
		Dim memberFound As CustomerCardRemoveChar = Nothing
		Dim members = From s In Me Where s.DtoGUID = g Select s
		' Never Nothing. Count and members(0) rerun the scan, and on duplicate GUIDs the first
		' member wins.
		If members IsNot Nothing AndAlso members.Count > 0 Then
			memberFound = members(0)
		Else
			memberFound = NewCustomerCardRemoveChar(False)
		End If
		Return memberFound

	End Function

	Private Sub RemoveDeletedItemFromCollectionByGUID(g As System.Guid)
		' Goes from the end and stops at the first match, so with duplicate GUIDs only one
		' entry leaves DeletedItems.
		For n As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
			If Me.DeletedItems(n).DtoGUID = g Then
				Me.DeletedItems.RemoveAt(n)
				Exit Sub
			End If
		Next
	End Sub


	''' <summary>
	''' Return a deep copy of this collection
	''' </summary>
	Public Function GetClone() As CustomerCardRemoveCharCollection
		' The copy shares the data manager, with a new query helper and an empty sort field.
		Dim objColl As New CustomerCardRemoveCharCollection(m_DataManager)
		For Each bo As CustomerCardRemoveChar In Me
			objColl.Add(bo.GetClone)
		Next
		Return objColl
	End Function

End Class
