Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

''' <summary>
''' <para>
''' Collection that manages and transports AccountingAccount objects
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

Public Class Accounting_AccountCollection

	Inherits BindingListView(Of Accounting_Account)

	''' <summary>
	''' The local service is preferred when the data manager has one; otherwise the remote
	''' client is used.
	''' </summary>
	Private m_QueryHelper As New Accounting_AccountQueryHelper
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager

	Public Sub New(ByVal dm As DataManager)
		m_DataManager = dm
	End Sub

	''' <summary>
	''' Leaves the data manager unset. Loading and updating dereference it, so they need the
	''' other constructor.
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
		Return NewAccounting_Account()
	End Function


	''' <summary>
	''' This overload provides access to a new member of the list 
	''' </summary>
	Public Function NewAccounting_Account() As Accounting_Account
		Return NewAccounting_Account(True)
	End Function


	''' <summary>
	''' This overload provides access to a new member of the list 
	''' </summary>
	Public Function NewAccounting_Account(ByVal LoadDefaults As Boolean) As Accounting_Account
		Dim newClass As New Accounting_Account
		newClass.ParentList = Me
		If LoadDefaults Then
			' The GUID is the only key MergeDtos uses to match saved results back to members,
			' so a new member needs one before Update.
			newClass.DtoGUID = System.Guid.NewGuid
			newClass.LoadDefaults()
		End If
		Me.Add(newClass)
		Return newClass
	End Function

	''' <summary>
	''' Collection access to the QueryObject
	''' </summary>
	Public ReadOnly Property Query() As Accounting_AccountQueryHelper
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
		Dim dtoItems As dtoAccounting_Account()
		Dim ds As EmitterDataService = m_DataManager.EmitterDataService
		If ds IsNot Nothing Then
			dtoItems = ds.GetAccounting_Accounts(Query.DataQuery, m_DataManager.UserAuth).ToArray
		Else
			Dim svc As PosBeServiceClient = m_DataManager.DataService
			Try
				dtoItems = svc.GetAccounting_Accounts(Query.DataQuery, m_DataManager.UserAuth)
			Finally
				svc.Close()
			End Try
		End If

		For Each dto As dtoAccounting_Account In dtoItems
			' Built without defaults or a fresh GUID, because the values come from the dto.
			NewAccounting_Account(False).LoadDataFromDto(dto)
		Next

	End Sub

	Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
		'populates first level
		Me.ClearItems()
		Dim dtoItems As dtoAccounting_Account()
		Dim ds As EmitterDataService = m_DataManager.EmitterDataService
		If ds IsNot Nothing Then
			dtoItems = ds.GetAccounting_AccountWithDetails(Id, m_DataManager.UserAuth).ToArray
		Else
			Dim svc As PosBeServiceClient = m_DataManager.DataService
			' The remote service takes an Integer id. CInt rounds half to even, so 2.5 becomes
			' 2 and 3.5 becomes 4, and it throws OverflowException outside the Int32 range.
			' The local service gets the Decimal unchanged.
			Try
				dtoItems = svc.GetAccounting_AccountWithDetails(CInt(Id), m_DataManager.UserAuth)
			Finally
				svc.Close()
			End Try
		End If

		For Each dto As dtoAccounting_Account In dtoItems
			NewAccounting_Account(False).LoadDataFromDto(dto)
		Next

	End Sub

	Public Overrides Sub Update()

		' Changed and inserted members go first, then pending deletions, all in one batch. An
		' empty batch is still sent.
		Dim dLst As New List(Of dtoAccounting_Account)

		'Save inserted and Updated records
		dLst.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)

		'Save Deleted records
		dLst.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
		Dim ds As EmitterDataService = m_DataManager.EmitterDataService
		Dim dtoItems As dtoAccounting_Account()
		If ds IsNot Nothing Then
			dtoItems = ds.UpdateAccounting_Accounts(dLst.ToArray, m_DataManager.UserAuth).ToArray
		Else
			Dim svc As PosBeServiceClient = m_DataManager.DataService
			Try
				dtoItems = svc.UpdateAccounting_Accounts(dLst.ToArray, m_DataManager.UserAuth)
			Finally
				svc.Close()
			End Try
		End If
		MergeDtos(dtoItems)

	End Sub


	Public Sub MergeDtos(ByVal dtoList() As dtoAccounting_Account)
		For Each dto As dtoAccounting_Account In dtoList
			With dto
				' A deleted result only clears its pending entry in DeletedItems. Every other
				' result reloads or creates a member.
				If .IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					' A saved result whose GUID matches no member is appended as a new member.
					GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub

	''' <summary>
	''' Returns a member from the collection by Dto GUID. If the member is not in the collection, a new member is added and returned
	''' </summary>
	''' <param name="g">Dto GUID to search for</param>
	''' <returns>Accounting_Account</returns>
	''' <remarks>
	''' This does not search the database
	''' </remarks>
	Public Function GetMatchingOrNewMemberByGUID(g As System.Guid) As Accounting_Account
		Dim memberFound As Accounting_Account = Nothing
		Dim members = From s In Me Where s.DtoGUID = g Select s
		' A LINQ query is never Nothing. Count and members(0) each rerun the scan, and with
		' duplicate GUIDs the first member wins.
		If members IsNot Nothing AndAlso members.Count > 0 Then
			memberFound = members(0)
		Else
			memberFound = NewAccounting_Account(False)
		End If
		Return memberFound

	End Function

	Private Sub RemoveDeletedItemFromCollectionByGUID(g As System.Guid)
		' Walks backwards and stops at the first hit, so with duplicate GUIDs only the entry
		' at the highest index is removed.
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
	Public Function GetClone() As Accounting_AccountCollection
		' The copy shares the data manager but gets a fresh query helper and an empty sort
		' field.
		Dim objColl As New Accounting_AccountCollection(m_DataManager)
		For Each bo As Accounting_Account In Me
			objColl.Add(bo.GetClone)
		Next
		Return objColl
	End Function

End Class
