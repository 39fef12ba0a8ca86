' Holds a bindable list of V_NutritionFact items that is filled from and saved to a data service
' through DTOs. Both loaders empty the list, get DTOs from DataManager.EmitterDataService if it is
' set and from DataManager.DataService otherwise, and wrap each DTO in a new item. Update gathers
' changed, inserted and deleted items into one DTO array and passes the server's reply to
' MergeDtos, which matches items by DtoGUID. GetClone builds a copy by creating defaulted items
' and copying every described property onto them.
Imports System.ServiceModel
Imports GalriVik
Imports PosCommon
Imports System.Reflection

Public Class V_NutritionFactCollection
    Inherits BindingListView(Of V_NutritionFact)

    Private m_QueryHelper As New PosCommon.V_NutritionFactQueryHelper
    ''' <summary>
    ''' Starts as the text Sort_Order_TX; the setter replaces it without checks.
    ''' </summary>
    Private m_OrderByField As String = "Sort_Order_TX"
    Private m_DataManager As DataManager
    Private m_ParentV_Item As V_Item

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Child list of a V_Item; the DataManager property reaches the data manager through that
    ''' item's ParentList.
    ''' </summary>
    Public Sub New(ByVal parentO As V_Item)
        m_ParentV_Item = parentO

    End Sub
    Public Sub New() 'Used for deserialization
    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            ' When no DataManager was passed in, the parent V_Item and its ParentList must be set,
            ' or this Get throws.
            If m_DataManager Is Nothing Then
                Return m_ParentV_Item.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    ''' <summary>
    ''' AddNew goes through the True overload, so a row added by binding gets a new DtoGUID and
    ''' LoadDefaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object

        Return NewV_NutritionFact()

    End Function

    Public Function NewV_NutritionFact() As V_NutritionFact

        Return NewV_NutritionFact(True)

    End Function

    Public Function NewV_NutritionFact(ByVal LoadDefaults As Boolean) As V_NutritionFact

        Dim oNewV_NutritionFact As New V_NutritionFact

        oNewV_NutritionFact.ParentList = Me

        ' With False, the item keeps whatever GUID LoadDataFromDto gives it afterwards.
        If LoadDefaults = True Then

            oNewV_NutritionFact.DtoGUID = System.Guid.NewGuid
            oNewV_NutritionFact.LoadDefaults()

        End If

        Me.Add(oNewV_NutritionFact)

        Return oNewV_NutritionFact

    End Function

    Public ReadOnly Property Query() As PosCommon.V_NutritionFactQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property


    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property
    Public Sub LoadDataUsingQuery()

        ' Emptying first makes each load a full replacement.
        Me.ClearItems()

        Dim oS = DataManager.EmitterDataService
        Dim oDto() As PosCommon.dtoV_NutritionFact
        If oS IsNot Nothing Then
            oDto = oS.GetV_NutritionFacts(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim oD = DataManager.DataService
            Try
                oDto = oD.GetV_NutritionFacts(Query.DataQuery, DataManager.UserAuth)
            Finally
                ' Closing in Finally releases the plain client even if the call fails; the emitter
                ' path is not closed here.
                oD.Close()
            End Try
        End If

        For Each odt As PosCommon.dtoV_NutritionFact In oDto
            Me.NewV_NutritionFact(False).LoadDataFromDto(odt)
        Next

    End Sub

    Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        Me.ClearItems()
        Dim oS = DataManager.EmitterDataService
        Dim oDto() As PosCommon.dtoV_NutritionFact
        If oS IsNot Nothing Then
            oDto = oS.GetV_NutritionFactWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim oD = DataManager.DataService
            Try
                oDto = oD.GetV_NutritionFactWithDetails(Id, DataManager.UserAuth)
            Finally
                oD.Close()
            End Try
        End If

        For Each oV_NutritionFact As PosCommon.dtoV_NutritionFact In oDto
            Me.NewV_NutritionFact(False).LoadDataFromDto(oV_NutritionFact)
        Next

    End Sub

    Overrides Sub Update()

        Dim olstV_NutritionFactDto As New System.Collections.Generic.List(Of PosCommon.dtoV_NutritionFact)
        ' Only modified or inserted live items and all DeletedItems are sent, so an untouched list
        ' with no deletions sends an empty array.
        olstV_NutritionFactDto.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        olstV_NutritionFactDto.AddRange((From dBo As V_NutritionFact In Me.DeletedItems Select dBo.GetDto))
        Dim oS = DataManager.EmitterDataService

        Dim o() As PosCommon.dtoV_NutritionFact
        If oS IsNot Nothing Then
            o = oS.UpdateV_NutritionFacts(olstV_NutritionFactDto.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim oD = DataManager.DataService
            Try
                o = oD.UpdateV_NutritionFacts(olstV_NutritionFactDto.ToArray, DataManager.UserAuth)
            Finally
                oD.Close()
            End Try
        End If
        MergeDtos(o)

    End Sub
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_NutritionFact)

        For Each odto As PosCommon.dtoV_NutritionFact In dtoList
            With odto
                ' Deleted DTOs clear the matching DeletedItems entry; the others refresh the item
                ' with the same GUID or add a new one.
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(odto)

                End If

            End With
        Next

    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_NutritionFact

        Dim oV_NutritionFact As V_NutritionFact = Nothing
        Dim oMatching = (From s In Me Where s.DtoGUID = g Select s)
        ' The first GUID match wins; without one, a blank item is appended for the caller to load.
        If oMatching IsNot Nothing AndAlso oMatching.Count > 0 Then
            oV_NutritionFact = oMatching(0)
        Else
            oV_NutritionFact = NewV_NutritionFact(False)
        End If

        Return oV_NutritionFact

    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)

        ' Scans backwards and exits on the first match, so one entry is removed per deleted DTO.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1

            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If

        Next

    End Sub
    Public Function GetClone() As V_NutritionFactCollection

        Dim oV_NutritionFactColl As New V_NutritionFactCollection(m_DataManager)
        oV_NutritionFactColl.m_ParentV_Item = m_ParentV_Item

        Dim DescriptorCollection As System.ComponentModel.PropertyDescriptorCollection
        ' A throwaway V_NutritionFact is created only to read the type's property descriptors once
        ' for the loop below.
        DescriptorCollection = System.ComponentModel.TypeDescriptor.GetProperties(New PosBeData.V_NutritionFact)
        For Each oV_NutritionFact In Me
            ' The parameterless overload applies defaults and a new GUID, sets ParentList and adds
            ' the item before the property copy writes over those values.
            Dim oClone As PosBeData.V_NutritionFact = oV_NutritionFactColl.NewV_NutritionFact

            For Each prop As System.ComponentModel.PropertyDescriptor In DescriptorCollection

                ' Each property is read from the source item and written to the clone in
                ' descriptor order.
                prop.SetValue(oClone, prop.GetValue(oV_NutritionFact))

            Next
        Next
        Return oV_NutritionFactColl
    End Function
End Class
