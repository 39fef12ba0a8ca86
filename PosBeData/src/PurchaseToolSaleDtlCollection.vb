' Keeps a bindable list of PurchaseToolSaleDtl rows in step with a data service, using the same
' load, update and merge flow as the item list. The list may hang off a parent
' PurchaseToolItemDtl, in which case it borrows the DataManager of the list that parent belongs
' to. Loads clear the list and refill it from DTOs fetched from EmitterDataService, or from
' DataService when no emitter exists. Update sends changed, inserted and deleted rows and merges
' the server's answer back by DtoGUID.
Imports PosCommon
Imports PosCommon.ApplicationAndUserSettingsCommon
Imports GalriVik

Public Class PurchaseToolSaleDtlCollection
	Inherits BindingListView(Of PurchaseToolSaleDtl)
    Private m_QueryHelper As New PurchaseToolSaleDtlQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
	Private m_ParentPurchaseToolItemDtl As PurchaseToolItemDtl

	Public Sub New(ByVal dm As DataManager)
		m_DataManager = dm

	End Sub

	''' <summary>
	''' A list made this way has no DataManager of its own; DataManager resolves it through
	''' parentO.ParentList.
	''' </summary>
	Public Sub New(ByVal parentO As PurchaseToolItemDtl)
		m_ParentPurchaseToolItemDtl = parentO

	End Sub

	Public Sub New()

	End Sub

	Public ReadOnly Property DataManager As DataManager
		Get
			' Falls back to parent.ParentList.DataManager. This needs a parent whose ParentList is
			' set, as NewPurchaseToolItemDtl does. The parameterless constructor sets neither.
			If m_DataManager Is Nothing Then
				Return m_ParentPurchaseToolItemDtl.ParentList.DataManager
			Else
				Return m_DataManager
			End If
		End Get
	End Property

    ''' <summary>
    ''' Binding adds go through NewPurchaseToolSaleDtl, so new rows get a GUID, defaults and this
    ''' list as parent.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewPurchaseToolSaleDtl()
    End Function

    Public Function NewPurchaseToolSaleDtl() As PurchaseToolSaleDtl
        Return NewPurchaseToolSaleDtl(True)
    End Function
    ''' <summary>
    ''' With LoadDefaults False the caller fills the row, normally from a DTO. Either way the row is
    ''' already added on return.
    ''' </summary>
    Public Function NewPurchaseToolSaleDtl(ByVal LoadDefaults As Boolean) As PurchaseToolSaleDtl

        Dim retVal As New PurchaseToolSaleDtl
        ' Linked before Add so the row can find this list, and through it DataManager, as soon as
        ' it joins.
        retVal.ParentList = Me

        If LoadDefaults Then
			retVal.DtoGUID = System.Guid.NewGuid()
			retVal.LoadDefaults()
		End If
		Me.Add(retVal)
        Return retVal
    End Function

    Public ReadOnly Property Query As PurchaseToolSaleDtlQueryHelper
        Get

            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()

        MyBase.ClearItems() ' maybe should update  and add any backing list items not just remove them

        Dim dtoList() As dtoPurchaseToolSaleDtl

        ' The emitter branch converts its result with ToArray. The DataService branch returns an
        ' array that is used directly.
        Dim EmitterDataService = Me.DataManager.EmitterDataService
        If EmitterDataService IsNot Nothing Then
            dtoList = EmitterDataService.GetPurchaseToolSaleDtls(Query.DataQuery, Me.DataManager.UserAuth).ToArray
        Else
            With Me.DataManager.DataService
                Try
                    dtoList = .GetPurchaseToolSaleDtls(Query.DataQuery, Me.DataManager.UserAuth)
                Finally
                    ' Close runs in Finally, so the service is released even if the fetch throws.
                    .Close()
                End Try
            End With
        End If

        ' Rows come in with False because each DTO carries the GUID that later merges use for
        ' matching.
        For Each dto In dtoList
            NewPurchaseToolSaleDtl(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        MyBase.ClearItems() ' maybe should update  and add any backing list items not just remove them

        Dim dtoList() As dtoPurchaseToolSaleDtl

        Dim EmitterDataService = Me.DataManager.EmitterDataService
        If EmitterDataService IsNot Nothing Then
            dtoList = EmitterDataService.GetPurchaseToolSaleDtlWithDetails(Id, Me.DataManager.UserAuth).ToArray
        Else
            With Me.DataManager.DataService
                Try
                    dtoList = .GetPurchaseToolSaleDtlWithDetails(Id, Me.DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto In dtoList
            NewPurchaseToolSaleDtl(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()

        Dim changeList As New List(Of dtoPurchaseToolSaleDtl)
        ' Inserted rows are sent even when HasChanges is False. Example: three rows with one new
        ' and none edited, plus two deleted, sends three DTOs.
        changeList.AddRange((From dBo In Me Where dBo.HasChanges = True Or dBo.IsInserted = True Select dBo.GetDto))
        changeList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim resultList() As dtoPurchaseToolSaleDtl

        Dim EmitterDataService = Me.DataManager.EmitterDataService
        If EmitterDataService IsNot Nothing Then
            resultList = EmitterDataService.UpdatePurchaseToolSaleDtls(changeList.ToArray, Me.DataManager.UserAuth).ToArray
        Else
            With Me.DataManager.DataService
                Try
                    resultList = .UpdatePurchaseToolSaleDtls(changeList.ToArray, Me.DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        ' The returned DTOs update or add live rows and clear acknowledged deletions.
        MergeDtos(resultList)

    End Sub

    ''' <summary>
    ''' Example: a returned DTO marked deleted with GUID g removes g from DeletedItems. An unmarked
    ''' DTO with an unknown GUID appends a new row.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoPurchaseToolSaleDtl)
        For Each dto In dtoList
            Dim d = dto
            If d.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(d.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(d.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As PurchaseToolSaleDtl

        Dim retVal As PurchaseToolSaleDtl = Nothing
        ' The query is evaluated again by Count and by the index, and the first matching row is
        ' used.
        Dim trialVal = (From s In Me Where s.DtoGUID = g Select s)
        If trialVal IsNot Nothing AndAlso trialVal.Count > 0 Then
            retVal = trialVal(0)
        Else
            retVal = NewPurchaseToolSaleDtl(False)
        End If

        Return retVal
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks DeletedItems from the end and leaves after one removal, so one entry goes per
        ' returned DTO.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' The clone is built from the DataManager field and also gets the parent, so a list created
    ''' from a parent yields a clone that still finds its DataManager. Deleted items, the query and
    ''' the sort field start fresh.
    ''' </summary>
    Public Function GetClone() As PurchaseToolSaleDtlCollection
        Dim cloneIt As New PurchaseToolSaleDtlCollection(Me.m_DataManager)
        ' Copying the parent keeps the parent fallback working when the DataManager field is
        ' Nothing.
        cloneIt.m_ParentPurchaseToolItemDtl = m_ParentPurchaseToolItemDtl
        For Each dBo In Me
            cloneIt.Add(dBo.GetClone)

        Next
        Return cloneIt
    End Function

End Class
