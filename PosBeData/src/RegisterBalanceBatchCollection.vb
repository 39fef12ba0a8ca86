''' <summary>
''' Three list collections keep register balance batch deposits, settles and setups as bindable
''' business objects, kept in step with a back-end service through DTOs. Callers set criteria on
''' Query, then LoadDataUsingQuery clears the list and rebuilds it from the DTOs the service
''' returns; each DTO is wrapped by the New...(False) factory and filled by LoadDataFromDto. Update
''' sends new, changed and deleted items as one DTO array and hands the saved DTOs back to
''' MergeDtos, which matches them to members by DtoGUID. Load and save prefer the DataManager's
''' EmitterDataService; otherwise they use a PosBeServiceClient that is closed in a Finally block
''' even when the call throws. The ReCalcBatches methods go straight to the PosBeServiceClient to
''' have totals recalculated by the service.
''' </summary>
Public Class RegBalBatchDepositCollection
  Inherits GalriVik.BindingListView(Of RegBalBatchDeposit)

#Region "Member Variables"

  Private m_QueryHelper As New PosCommon.RegBalBatchDepositQueryHelper
  Private m_OrderByField As String = "Order_NR" ' Default the order
  ''' <summary>
  ''' Supplies the data services and UserAuth for every load, save and recalculation. It stays
  ''' Nothing when the parameterless constructor is used; MergeDtos never reads it.
  ''' </summary>
  Private m_DataManager As DataManager

#End Region

#Region "Constructors"

  Public Sub New(ByVal dm As DataManager)
    Me.m_DataManager = dm
  End Sub

  Public Sub New()
    'nb. cannot do add functions with this type of object... needs datamanager
    'only use for merging dtos
  End Sub

#End Region

#Region "Properties"

  Public ReadOnly Property DataManager() As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

#End Region

#Region "New/Load/Update"

  ''' <summary>
  ''' Routes the binding list's AddNew through the defaulting factory, so rows created from a bound
  ''' grid get a fresh GUID and default values.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return Me.NewRegBalBatchDeposit()
  End Function

  Public Function NewRegBalBatchDeposit() As RegBalBatchDeposit
    Return Me.NewRegBalBatchDeposit(True)
  End Function

  ''' <summary>
  ''' With LoadDefaults False, neither a GUID nor defaults are set, because the caller copies both
  ''' from a DTO right after. With True, the item gets a new DtoGUID, which is the key MergeDtos
  ''' matches on. In both cases the item is appended to this list and linked back through
  ''' ParentList.
  ''' </summary>
  Public Function NewRegBalBatchDeposit(ByVal LoadDefaults As Boolean) As RegBalBatchDeposit
    Dim t As New RegBalBatchDeposit
    t.ParentList = Me
    If LoadDefaults Then
      t.DtoGUID = Guid.NewGuid
      t.LoadDefaults()
    End If
    Me.Add(t)
    Return t
  End Function

  Public ReadOnly Property Query() As PosCommon.RegBalBatchDepositQueryHelper
    Get
      Return Me.m_QueryHelper
    End Get
  End Property

  Public Property OrderbyField() As String
    Get
      Return Me.m_OrderByField
    End Get
    Set(ByVal value As String)
      Me.m_OrderByField = value
    End Set
  End Property

  ''' <summary>
  ''' Existing members are cleared first, so a load replaces rather than appends. The service call
  ''' finishes, and the client is closed, before any item is built.
  ''' </summary>
  Public Sub LoadDataUsingQuery()
    Me.ClearItems()

    Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
    Dim objDtoArr() As PosCommon.dtoRegBalBatchDeposit
    If eds IsNot Nothing Then
      ' The emitter's result is converted with ToArray, while the service client already returns
      ' an array.
      objDtoArr = eds.GetRegBalBatchDeposits(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
    Else
      Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
      Try
          objDtoArr = ds.GetRegBalBatchDeposits(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
      Finally
          ds.Close()
      End Try
    End If

    ' An empty result leaves the list empty. Each DTO becomes exactly one member, built without
    ' defaults.
    For Each objDto As PosCommon.dtoRegBalBatchDeposit In objDtoArr
      Me.NewRegBalBatchDeposit(False).LoadDataFromDto(objDto)
    Next
  End Sub

  ''' <summary>
  ''' Only members flagged HasChanges or IsInserted are sent, together with every entry in
  ''' DeletedItems; unchanged members are skipped. If nothing changed, an empty array is still sent
  ''' to the service.
  ''' </summary>
  Public Overrides Sub Update()

    'create list of all dtos that have changes or are new
    Dim updateDtos As New List(Of PosCommon.dtoRegBalBatchDeposit)
    updateDtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
    updateDtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))


    'passes dtos as an array; webservice will return the saved dtos
    Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
    Dim savedDtos() As PosCommon.dtoRegBalBatchDeposit
    If eds IsNot Nothing Then
      savedDtos = eds.UpdateRegBalBatchDeposits(updateDtos.ToArray, Me.m_DataManager.UserAuth).ToArray
    Else
      Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
      Try
          savedDtos = ds.UpdateRegBalBatchDeposits(updateDtos.ToArray, Me.m_DataManager.UserAuth)
      Finally
          ds.Close()
      End Try
    End If

    ' Member state after the save comes only from the returned DTOs. If the call throws, this
    ' merge is never reached.
    Me.MergeDtos(savedDtos)
  End Sub

  ''' <summary>
  ''' A deleted DTO only drops its match from DeletedItems. Any other DTO overwrites the member with
  ''' the same DtoGUID or, when none exists, is appended. Example: saving edited row A and deleted
  ''' row B returns two DTOs; A's data is reloaded into A, and B leaves DeletedItems.
  ''' </summary>
  Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRegBalBatchDeposit)

    For Each Dto As PosCommon.dtoRegBalBatchDeposit In dtoList
      With Dto
        If .IsDeleted Then
          Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)  'need this to remove all children
        Else
          Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(Dto)
        End If
      End With
    Next
  End Sub

  ''' <summary>
  ''' Only the first member with the GUID is used, so later duplicates are never updated. The query
  ''' result is never Nothing; Count walks the list before the first element is taken.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RegBalBatchDeposit

    Dim lItem As RegBalBatchDeposit = Nothing
    Dim lCol As IEnumerable(Of RegBalBatchDeposit) = From s In Me Where s.DtoGUID = g Select s
    If lCol IsNot Nothing AndAlso lCol.Count > 0 Then
      lItem = lCol(0)
    Else
      lItem = Me.NewRegBalBatchDeposit(False)
    End If

    Return lItem
  End Function

  ''' <summary>
  ''' Scans from the end and stops at the first hit, so each call removes only one entry per GUID.
  ''' </summary>
  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit For
      End If
    Next
  End Sub


  ''' <summary>
  ''' Unlike load and save, this always uses the PosBeServiceClient, even when an EmitterDataService
  ''' exists. It returns the total computed by the service, and the flag string is passed through as
  ''' given.
  ''' </summary>
  Public Function ReCalcBatches(ByVal BatchDt As DateTime, ByVal CreateAccountingBatchYN As String) As Decimal
    Dim lTotal As Decimal

    Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
    Try
        lTotal = ds.CalcRegBalDepositBatchTotals(BatchDt, Me.m_DataManager.UserAuth, CreateAccountingBatchYN)
    Finally
        ds.Close()
    End Try
    Return lTotal
  End Function
#End Region
End Class

''' <summary>
''' Uses the same load, save and merge cycle as the deposit collection, for settle items; its
''' recalculation returns nothing.
''' </summary>
Public Class RegBalBatchSettleCollection
  Inherits GalriVik.BindingListView(Of RegBalBatchSettle)

#Region "Member Variables"

  Private m_QueryHelper As New PosCommon.RegBalBatchSettleQueryHelper
  Private m_OrderByField As String = "Order_NR" ' Default the order
  Private m_DataManager As DataManager

#End Region

#Region "Constructors"

  Public Sub New(ByVal dm As DataManager)
    Me.m_DataManager = dm
  End Sub

  Public Sub New()
    'nb. cannot do add functions with this type of object... needs datamanager
    'only use for merging dtos
  End Sub

#End Region

#Region "Properties"

  Public ReadOnly Property DataManager() As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

#End Region

#Region "New/Load/Update"

  Protected Overrides Function AddNewCore() As Object
    Return Me.NewRegBalBatchSettle()
  End Function

  Public Function NewRegBalBatchSettle() As RegBalBatchSettle
    Return Me.NewRegBalBatchSettle(True)
  End Function

  Public Function NewRegBalBatchSettle(ByVal LoadDefaults As Boolean) As RegBalBatchSettle
    Dim t As New RegBalBatchSettle
    t.ParentList = Me
    If LoadDefaults Then
      t.DtoGUID = Guid.NewGuid
      t.LoadDefaults()
    End If
    Me.Add(t)
    Return t
  End Function

  Public ReadOnly Property Query() As PosCommon.RegBalBatchSettleQueryHelper
    Get
      Return Me.m_QueryHelper
    End Get
  End Property

  Public Property OrderbyField() As String
    Get
      Return Me.m_OrderByField
    End Get
    Set(ByVal value As String)
      Me.m_OrderByField = value
    End Set
  End Property

  ''' <summary>
  ''' Replaces the list with the settle DTOs matching Query, one member each, built without
  ''' defaults.
  ''' </summary>
  Public Sub LoadDataUsingQuery()
    Me.ClearItems()

    Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
    Dim objDtoArr() As PosCommon.dtoRegBalBatchSettle
    If eds IsNot Nothing Then
      objDtoArr = eds.GetRegBalBatchSettles(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
    Else
      Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
      Try
          objDtoArr = ds.GetRegBalBatchSettles(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
      Finally
          ds.Close()
      End Try
    End If

    For Each objDto As PosCommon.dtoRegBalBatchSettle In objDtoArr
      Me.NewRegBalBatchSettle(False).LoadDataFromDto(objDto)
    Next
  End Sub

  ''' <summary>
  ''' Sends inserted, changed and deleted settles in one call. The returned array alone feeds
  ''' MergeDtos.
  ''' </summary>
  Public Overrides Sub Update()

    'create list of all dtos that have changes or are new
    Dim updateDtos As New List(Of PosCommon.dtoRegBalBatchSettle)
    updateDtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
    updateDtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))


    'passes dtos as an array; webservice will return the saved dtos
    Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
    Dim savedDtos() As PosCommon.dtoRegBalBatchSettle
    If eds IsNot Nothing Then
      savedDtos = eds.UpdateRegBalBatchSettles(updateDtos.ToArray, Me.m_DataManager.UserAuth).ToArray
    Else
      Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
      Try
          savedDtos = ds.UpdateRegBalBatchSettles(updateDtos.ToArray, Me.m_DataManager.UserAuth)
      Finally
          ds.Close()
      End Try
    End If

    Me.MergeDtos(savedDtos)
  End Sub

  ''' <summary>
  ''' Follows the same matching rule as the deposit merge: deleted DTOs leave DeletedItems, and the
  ''' rest update or append by DtoGUID.
  ''' </summary>
  Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRegBalBatchSettle)

    For Each Dto As PosCommon.dtoRegBalBatchSettle In dtoList
      With Dto
        If .IsDeleted Then
          Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)  'need this to remove all children
        Else
          Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(Dto)
        End If
      End With
    Next
  End Sub

  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RegBalBatchSettle

    Dim lItem As RegBalBatchSettle = Nothing
    Dim lCol As IEnumerable(Of RegBalBatchSettle) = From s In Me Where s.DtoGUID = g Select s
    If lCol IsNot Nothing AndAlso lCol.Count > 0 Then
      lItem = lCol(0)
    Else
      lItem = Me.NewRegBalBatchSettle(False)
    End If

    Return lItem
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit For
      End If
    Next
  End Sub


  ''' <summary>
  ''' The string literal is converted to a DateTime for the comparison, so only batch dates after
  ''' that threshold reach the service. The default DateTime value, for example, is earlier, so the
  ''' call is skipped without any error.
  ''' </summary>
  Public Sub ReCalcBatches(ByVal BatchDt As DateTime)
    If BatchDt > "1/1/2000" Then
      Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
      Try
          ds.CalcRegBalSettleBatchTotals(BatchDt, Me.m_DataManager.UserAuth)
      Finally
          ds.Close()
      End Try
    End If
  End Sub

#End Region


End Class

''' <summary>
''' The setup collection follows the same pattern, starts with no sort field, adds a details load
''' keyed by Id, and holds a default setup code for callers.
''' </summary>
Public Class RegBalBatchSetupCollection
  Inherits GalriVik.BindingListView(Of RegBalBatchSetup)

#Region "Member Variables"

  Private m_QueryHelper As New PosCommon.RegBalBatchSetupQueryHelper
  Private m_OrderByField As String = "" ' Default the order
  Private m_DataManager As DataManager

  ''' <summary>
  ''' Starts empty and is set and read by callers through DefaultRegBalBatchSetupCode.
  ''' </summary>
  Private m_DefaultRegBalBatchSetupCode As String = String.Empty

#End Region

#Region "Constructors"

  Public Sub New(ByVal dm As DataManager)
    Me.m_DataManager = dm
  End Sub

  Public Sub New()
    'nb. cannot do add functions with this type of object... needs datamanager
    'only use for merging dtos
  End Sub

#End Region

#Region "Properties"

  Public ReadOnly Property DataManager() As DataManager
    Get
      Return m_DataManager
    End Get
  End Property


#End Region

#Region "New/Load/Update"

  Protected Overrides Function AddNewCore() As Object
    Return Me.NewRegBalBatchSetup()
  End Function

  Public Function NewRegBalBatchSetup() As RegBalBatchSetup
    Return Me.NewRegBalBatchSetup(True)
  End Function

  ''' <summary>
  ''' Follows the same factory rule as the other collections: False skips the GUID and defaults for
  ''' DTO loading, and True prepares a new row. Either way the item joins this list.
  ''' </summary>
  Public Function NewRegBalBatchSetup(ByVal LoadDefaults As Boolean) As RegBalBatchSetup
    Dim t As New RegBalBatchSetup
    t.ParentList = Me
    If LoadDefaults Then
      t.DtoGUID = Guid.NewGuid
      t.LoadDefaults()
    End If
    Me.Add(t)
    Return t
  End Function

  Public ReadOnly Property Query() As PosCommon.RegBalBatchSetupQueryHelper
    Get
      Return Me.m_QueryHelper
    End Get
  End Property

  Public Property OrderbyField() As String
    Get
      Return Me.m_OrderByField
    End Get
    Set(ByVal value As String)
      Me.m_OrderByField = value
    End Set
  End Property

  Public Sub LoadDataUsingQuery()
    Me.ClearItems()

    Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
    Dim objDtoArr() As PosCommon.dtoRegBalBatchSetup
    If eds IsNot Nothing Then
      objDtoArr = eds.GetRegBalBatchSetups(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
    Else
      Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
      Try
          objDtoArr = ds.GetRegBalBatchSetups(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
      Finally
          ds.Close()
      End Try
    End If

    For Each objDto As PosCommon.dtoRegBalBatchSetup In objDtoArr
      Me.NewRegBalBatchSetup(False).LoadDataFromDto(objDto)
    Next
  End Sub

  ''' <summary>
  ''' Loads by a single Id instead of by Query, and also clears the list first. The emitter receives
  ''' the Decimal as is, while the service client receives CInt(Id). CInt rounds halves to the even
  ''' value (2.5 becomes 2, 3.5 becomes 4) and throws OverflowException outside the Integer range.
  ''' </summary>
  Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
    Me.ClearItems()

    Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
    Dim objDtoArr() As PosCommon.dtoRegBalBatchSetup
    If eds IsNot Nothing Then
      objDtoArr = eds.GetRegBalBatchSetupWithDetails(Id, Me.m_DataManager.UserAuth).ToArray
    Else
      Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
      Try
          objDtoArr = ds.GetRegBalBatchSetupWithDetails(CInt(Id), Me.m_DataManager.UserAuth)
      Finally
          ds.Close()
      End Try
    End If

    ' Every returned DTO becomes a member; an empty array leaves the list empty.
    For Each objDto As PosCommon.dtoRegBalBatchSetup In objDtoArr
      Me.NewRegBalBatchSetup(False).LoadDataFromDto(objDto)
    Next
  End Sub

  ''' <summary>
  ''' Follows the same save cycle. Deleted setups are sent from DeletedItems and leave it only when
  ''' the service returns them flagged IsDeleted.
  ''' </summary>
  Public Overrides Sub Update()

    'create list of all dtos that have changes or are new
    Dim updateDtos As New List(Of PosCommon.dtoRegBalBatchSetup)
    updateDtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
    updateDtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))


    'passes dtos as an array; webservice will return the saved dtos
    Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
    Dim savedDtos() As PosCommon.dtoRegBalBatchSetup
    If eds IsNot Nothing Then
      savedDtos = eds.UpdateRegBalBatchSetups(updateDtos.ToArray, Me.m_DataManager.UserAuth).ToArray
    Else
      Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
      Try
          savedDtos = ds.UpdateRegBalBatchSetups(updateDtos.ToArray, Me.m_DataManager.UserAuth)
      Finally
          ds.Close()
      End Try
    End If

    Me.MergeDtos(savedDtos)
  End Sub

  Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRegBalBatchSetup)

    For Each Dto As PosCommon.dtoRegBalBatchSetup In dtoList
      With Dto
        If .IsDeleted Then
          Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)  'need this to remove all children
        Else
          Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(Dto)
        End If
      End With
    Next
  End Sub

  ''' <summary>
  ''' Returns the first member with the GUID, or appends an empty, undefaulted member that the
  ''' caller must fill.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RegBalBatchSetup

    Dim lItem As RegBalBatchSetup = Nothing
    Dim lCol As IEnumerable(Of RegBalBatchSetup) = From s In Me Where s.DtoGUID = g Select s
    If lCol IsNot Nothing AndAlso lCol.Count > 0 Then
      lItem = lCol(0)
    Else
      lItem = Me.NewRegBalBatchSetup(False)
    End If

    Return lItem
  End Function

  ''' <summary>
  ''' Scans backward and stops at the first match, so one entry is removed per call.
  ''' </summary>
  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit For
      End If
    Next
  End Sub

  Public Property DefaultRegBalBatchSetupCode() As String
    Get
      Return Me.m_DefaultRegBalBatchSetupCode
    End Get
    Set(ByVal value As String)
      Me.m_DefaultRegBalBatchSetupCode = value
    End Set
  End Property
#End Region
End Class
