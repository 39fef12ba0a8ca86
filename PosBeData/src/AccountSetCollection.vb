Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

''' <summary>
''' <para>
''' Collection that manages and transports AccountSet objects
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

Public Class AccountSetCollection

	Inherits BindingListView(Of AccountSet)

	''' <summary>
	''' When the data manager exposes a local service it is used; otherwise the remote client is
	''' used.
	''' </summary>
	Private m_QueryHelper As New AccountSetQueryHelper
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager

	Public Sub New(ByVal dm As DataManager)
		m_DataManager = dm
	End Sub

	''' <summary>
	''' The data manager stays unset, and the load and update methods dereference it.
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
		Return NewAccountSet()
	End Function


	''' <summary>
	''' This overload provides access to a new member of the list 
	''' </summary>
	Public Function NewAccountSet() As AccountSet
		Return NewAccountSet(True)
	End Function


	''' <summary>
	''' This overload provides access to a new member of the list 
	''' </summary>
	Public Function NewAccountSet(ByVal LoadDefaults As Boolean) As AccountSet
		Dim newClass As New AccountSet
		newClass.ParentList = Me
		If LoadDefaults Then
			' MergeDtos matches saved results to members only by this GUID, so new members
			' need it before Update.
			newClass.DtoGUID = System.Guid.NewGuid
			newClass.LoadDefaults()
		End If
		Me.Add(newClass)
		Return newClass
	End Function

	''' <summary>
	''' Collection access to the QueryObject
	''' </summary>
	Public ReadOnly Property Query() As AccountSetQueryHelper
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
		Dim dtoItems As dtoAccountSet()
		Dim ds As EmitterDataService = m_DataManager.EmitterDataService
		If ds IsNot Nothing Then
			dtoItems = ds.GetAccountSets(Query.DataQuery, m_DataManager.UserAuth).ToArray
		Else
			Dim svc As PosBeServiceClient = m_DataManager.DataService
			Try
				dtoItems = svc.GetAccountSets(Query.DataQuery, m_DataManager.UserAuth)
				svc.Close()
			Catch
				svc.Abort()
				Throw
			End Try
		End If

		For Each dto As dtoAccountSet In dtoItems
			' No defaults and no new GUID here, because the dto supplies the values.
			NewAccountSet(False).LoadDataFromDto(dto)
		Next

	End Sub

	Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
		'populates first level
		Me.ClearItems()
		Dim dtoItems As dtoAccountSet()
		Dim ds As EmitterDataService = m_DataManager.EmitterDataService
		If ds IsNot Nothing Then
			dtoItems = ds.GetAccountSetWithDetails(Id, m_DataManager.UserAuth).ToArray
		Else
			Dim svc As PosBeServiceClient = m_DataManager.DataService
			' The remote service takes an Integer id. CInt rounds half to even, so 4.5 becomes
			' 4 and 5.5 becomes 6, and it throws OverflowException beyond Int32. The local
			' service receives the Decimal as is.
			Try
				dtoItems = svc.GetAccountSetWithDetails(CInt(Id), m_DataManager.UserAuth)
				svc.Close()
			Catch
				svc.Abort()
				Throw
			End Try
		End If

		For Each dto As dtoAccountSet In dtoItems
			NewAccountSet(False).LoadDataFromDto(dto)
		Next

	End Sub

	Public Overrides Sub Update()

		' Inserted and changed members come first, then deletions, sent together. An empty
		' list is still sent.
		Dim dLst As New List(Of dtoAccountSet)

		'Save inserted and Updated records
		dLst.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)

		'Save Deleted records
		dLst.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
		Dim ds As EmitterDataService = m_DataManager.EmitterDataService
		Dim dtoItems As dtoAccountSet()
		If ds IsNot Nothing Then
			dtoItems = ds.UpdateAccountSets(dLst.ToArray, m_DataManager.UserAuth).ToArray
		Else
			Dim svc As PosBeServiceClient = m_DataManager.DataService
			Try
				dtoItems = svc.UpdateAccountSets(dLst.ToArray, m_DataManager.UserAuth)
				svc.Close()
			Catch
				svc.Abort()
				Throw
			End Try
		End If
		MergeDtos(dtoItems)

	End Sub


	Public Sub MergeDtos(ByVal dtoList() As dtoAccountSet)
		For Each dto As dtoAccountSet In dtoList
			With dto
				' Deleted results clear the pending deletion. All others refresh or add a
				' member.
				If .IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					' A result with an unknown GUID becomes a new member, appended to the
					' list.
					GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub

	''' <summary>
	''' Returns a member from the collection by Dto GUID. If the member is not in the collection, a new member is added and returned
	''' </summary>
	''' <param name="g">Dto GUID to search for</param>
	''' <returns>AccountSet</returns>
	''' <remarks>
	''' This does not search the database
	''' </remarks>
	Public Function GetMatchingOrNewMemberByGUID(g As System.Guid) As AccountSet
		Dim memberFound As AccountSet = Nothing
		Dim members = From s In Me Where s.DtoGUID = g Select s
		' The query is never Nothing. Count and members(0) each run the scan again, and with
		' duplicate GUIDs the earliest member is returned.
		If members IsNot Nothing AndAlso members.Count > 0 Then
			memberFound = members(0)
		Else
			memberFound = NewAccountSet(False)
		End If
		Return memberFound

	End Function

	Private Sub RemoveDeletedItemFromCollectionByGUID(g As System.Guid)
		' Scans from the end and exits on the first match, so with duplicate GUIDs only one
		' deleted entry is dropped.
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
	Public Function GetClone() As AccountSetCollection
		' Shares the data manager. The query helper is new and the sort field is empty.
		Dim objColl As New AccountSetCollection(m_DataManager)
		For Each bo As AccountSet In Me
			objColl.Add(bo.GetClone)
		Next
		Return objColl
	End Function

End Class
