' Holds a bindable list of V_HousePymtSaleDtl objects that can be loaded by query, by an Id, or by
' query with a balance filter, and saved back through Update. Each data call first checks
' DataManager.EmitterDataService and uses it when present. Otherwise it takes the
' PosBeServiceClient from DataService and closes it in a Finally block, whether or not the call
' fails. Returned dtos become members through NewV_HousePymtSaleDtl(False) followed by
' LoadDataFromDto. Update's reply is merged back by DtoGUID, and entries the reply marks deleted
' are dropped from DeletedItems. The DataManager must be supplied through the constructor before
' any of these calls.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_HousePymtSaleDtlCollection
    Inherits BindingListView(Of V_HousePymtSaleDtl)

#Region "Member Variables"

	Private m_QueryHelper As New V_HousePymtSaleDtlQueryHelper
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
        Return NewV_HousePymtSaleDtl()
    End Function

	Public Function NewV_HousePymtSaleDtl() As V_HousePymtSaleDtl
		Return NewV_HousePymtSaleDtl(True)
	End Function

	''' <summary>
	''' Each new member points back to this list through ParentList and is added to it. Only with
	''' LoadDefaults True does it get a new DtoGUID and defaults; the loaders pass False because the
	''' dto supplies the data.
	''' </summary>
	Public Function NewV_HousePymtSaleDtl(ByVal LoadDefaults As Boolean) As V_HousePymtSaleDtl
		Dim o As New V_HousePymtSaleDtl
		o.ParentList = Me
		If LoadDefaults Then
			o.DtoGUID = System.Guid.NewGuid()
			o.LoadDefaults()
		End If
		Me.Add(o)
		Return o
	End Function

	Public ReadOnly Property Query() As V_HousePymtSaleDtlQueryHelper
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

        Dim dtoList() As dtoV_HousePymtSaleDtl
        Dim eds As EmitterDataService = DataManager.EmitterDataService
        If eds IsNot Nothing Then
            ' ToArray gives the emitter result the same array form the client path returns.
            dtoList = eds.GetV_HousePymtSaleDtls(Me.Query.DataQuery, DataManager.UserAuth).ToArray()
        Else
            Dim db As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = db.GetV_HousePymtSaleDtls(Me.Query.DataQuery, DataManager.UserAuth)
            Finally
                db.Close()
            End Try
        End If

        For Each dto As dtoV_HousePymtSaleDtl In dtoList
            NewV_HousePymtSaleDtl(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the list's contents with the rows the service returns for this Id, choosing the
    ''' service the same way as LoadDataUsingQuery.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        Me.ClearItems()

        Dim dtoList() As dtoV_HousePymtSaleDtl
        Dim eds As EmitterDataService = DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetV_HousePymtSaleDtlWithDetails(Id, DataManager.UserAuth).ToArray()
        Else
            Dim db As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = db.GetV_HousePymtSaleDtlWithDetails(Id, DataManager.UserAuth)
            Finally
                db.Close()
            End Try
        End If

        For Each dto As dtoV_HousePymtSaleDtl In dtoList
            NewV_HousePymtSaleDtl(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()

        Dim dtoList As New List(Of dtoV_HousePymtSaleDtl)
        ' Only changed or inserted members are sent, plus everything in DeletedItems, so untouched
        ' members cause no service traffic.
        dtoList.AddRange((From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto()))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        Dim dtoResults() As dtoV_HousePymtSaleDtl

        Dim eds As EmitterDataService = DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoResults = eds.UpdateV_HousePymtSaleDtls(dtoList.ToArray, DataManager.UserAuth).ToArray()
        Else
            Dim db As PosBeServiceClient = DataManager.DataService
            Try
                dtoResults = db.UpdateV_HousePymtSaleDtls(dtoList.ToArray, DataManager.UserAuth)
            Finally
                db.Close()
            End Try
        End If

        ' Merging the reply pulls server-side values back into the matching members and clears
        ' confirmed deletions.
        MergeDtos(dtoResults)
    End Sub

	Public Sub MergeDtos(ByVal dtoList As dtoV_HousePymtSaleDtl())
		For Each dto As dtoV_HousePymtSaleDtl In dtoList
			With dto
				If dto.IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
				Else
					GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub
	Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_HousePymtSaleDtl
		Dim f As V_HousePymtSaleDtl = Nothing

		Dim result = From s In Me Where s.DtoGUID = g Select s
		' The first member with the GUID is reused; with no match, a new member without defaults
		' is appended for the dto to fill.
		If result IsNot Nothing AndAlso result.Count > 0 Then
			f = result(0)
		Else
			f = NewV_HousePymtSaleDtl(False)
		End If
		Return f
	End Function
	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
		' Counts down and exits on the first hit, so only the last DeletedItems entry with that
		' GUID is removed and the indices stay valid.
		For i As Integer = DeletedItems.Count - 1 To 0 Step -1
			If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
			End If
		Next
	End Sub

	''' <summary>
	''' The clone keeps the same DataManager, and each member's GetClone result is added as is.
	''' </summary>
	Public Function GetClone() As V_HousePymtSaleDtlCollection
		Dim coll As New V_HousePymtSaleDtlCollection(m_DataManager)

		For Each Obj As V_HousePymtSaleDtl In Me
			coll.Add(Obj.GetClone)
		Next
		Return coll
	End Function


	''' <summary>
	''' Fetches exactly as LoadDataUsingQuery does but keeps only rows whose Ext_Price_NR differs
	''' from Payment_Dtls_NR.
	''' </summary>
	Public Sub LoadDataWithCustomFilter()
        Me.ClearItems()

        Dim dtoList() As dtoV_HousePymtSaleDtl
        Dim eds As EmitterDataService = DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetV_HousePymtSaleDtls(Me.Query.DataQuery, DataManager.UserAuth).ToArray()
        Else
            Dim db As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = db.GetV_HousePymtSaleDtls(Me.Query.DataQuery, DataManager.UserAuth)
            Finally
                db.Close()
            End Try
        End If

        For Each dto As dtoV_HousePymtSaleDtl In dtoList
            ' For example, Ext_Price_NR 50 with Payment_Dtls_NR 50 gives 0 and the row is skipped,
            ' while 50 with 20 gives 30 and the row is loaded.
            If dto.Ext_Price_NR - dto.Payment_Dtls_NR <> 0 Then
                NewV_HousePymtSaleDtl(False).LoadDataFromDto(dto)
            End If
        Next
	End Sub

#End Region

End Class
