' Holds a bindable list of vendor/manufacturer rows that are loaded from and saved to a back-end
' data service. Each load clears the list first. It fetches DTOs through the DataManager's emitter
' service when one is present, and otherwise through a service client that is closed afterwards.
' Each DTO is then wrapped in a new row. Update sends changed, inserted and deleted rows, then
' merges the returned DTOs back by DtoGUID. The find-or-add helpers chain a query, a load, an
' optional flag change or insert, a save and a lookup-list reload into one call.
Imports System.ComponentModel
Imports GalriVik

Public Class V_VendorMfgCollection
   Inherits BindingListView(Of V_VendorMfg)

   ''' <summary>
   ''' Filters set here are what LoadDataUsingQuery sends, and they stay in place between loads
   ''' until Query.Clear is called.
   ''' </summary>
   Private m_QueryHelper As New PosCommon.V_VendorMfgQueryHelper
   Private m_OrderByField As String = ""
   Private m_DataManager As DataManager

   ''' <summary>
   ''' The DataManager supplies the services and user credentials for every load and save, so any
   ''' collection that talks to the service needs this constructor.
   ''' </summary>
   Public Sub New(ByVal dm As DataManager)
      MyBase.new()
      m_DataManager = dm
   End Sub

   ''' <summary>
   ''' Leaves the DataManager as Nothing, so LoadDataUsingQuery, LoadDataWithDetails, Update and the
   ''' find-or-add helpers would hit a null reference on a collection built this way.
   ''' </summary>
   Public Sub New()
      MyBase.new()
   End Sub

   Public ReadOnly Property DataManager() As DataManager
      Get
         Return m_DataManager
      End Get
   End Property

   ''' <summary>
   ''' Rows added through data binding take the defaulting path, so they get a fresh DtoGUID like
   ''' rows created in code.
   ''' </summary>
   Protected Overrides Function AddNewCore() As Object
      Return NewV_VendorMfg()
   End Function

   Public Function NewV_VendorMfg() As V_VendorMfg
      Return NewV_VendorMfg(True)
   End Function
   ''' <summary>
   ''' With LoadDefaults False the row gets neither a new DtoGUID nor defaults; loading and merging
   ''' use this form because LoadDataFromDto fills the row right afterwards. Either way the row is
   ''' added to this list before it is returned.
   ''' </summary>
   Public Function NewV_VendorMfg(ByVal LoadDefaults As Boolean) As V_VendorMfg
      Dim DBo As New V_VendorMfg
      DBo.ParentList = Me
      If LoadDefaults Then
         DBo.DtoGUID = Guid.NewGuid
         DBo.LoadDefaults()
      End If
      Add(DBo)
      Return DBo
   End Function


   Public ReadOnly Property Query() As PosCommon.V_VendorMfgQueryHelper
      Get
         Return m_QueryHelper
      End Get
   End Property

   Public Property OrderbyField() As String
      Get
         Return m_OrderByField
      End Get
      Set(value As String)
         m_OrderByField = value
      End Set
   End Property

   ''' <summary>
   ''' Replaces the list contents rather than appending to them: ClearItems runs first, then one row
   ''' is added per returned DTO, in the order the service returns them.
   ''' </summary>
   Public Sub LoadDataUsingQuery()
      ClearItems()
      Dim EmitterService As EmitterDataService = m_DataManager.EmitterDataService
      Dim dtoList() As PosCommon.dtoV_VendorMfg
      If EmitterService IsNot Nothing Then
         dtoList = EmitterService.GetV_VendorMfgs(Query.DataQuery, m_DataManager.UserAuth).ToArray
      Else
         Dim DService As PosBeServiceClient = m_DataManager.DataService
         ' Try/Finally closes the client even when the call throws, and the exception still
         ' propagates to the caller.
         Try
             dtoList = DService.GetV_VendorMfgs(Query.DataQuery, m_DataManager.UserAuth)
         Finally
             DService.Close()
         End Try
      End If

      For Each dto As PosCommon.dtoV_VendorMfg In dtoList
         NewV_VendorMfg(False).LoadDataFromDto(dto)
      Next
   End Sub

   ''' <summary>
   ''' On the service-client path Id goes through CInt, which rounds a fractional value and throws
   ''' OverflowException outside the Integer range; the emitter path passes the Decimal unchanged.
   ''' </summary>
   Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
      ClearItems()
      Dim EmitterService As EmitterDataService = m_DataManager.EmitterDataService
      Dim dtoList() As PosCommon.dtoV_VendorMfg
      If EmitterService IsNot Nothing Then
         dtoList = EmitterService.GetV_VendorMfgWithDetails(Id, m_DataManager.UserAuth).ToArray
      Else
         Dim DService As PosBeServiceClient = m_DataManager.DataService
         Try
             dtoList = DService.GetV_VendorMfgWithDetails(CInt(Id), m_DataManager.UserAuth)
         Finally
             DService.Close()
         End Try
      End If

      For Each dto As PosCommon.dtoV_VendorMfg In dtoList
         NewV_VendorMfg(False).LoadDataFromDto(dto)
      Next
   End Sub

   ''' <summary>
   ''' Rows that are neither changed nor inserted are left out, and pending deletions come from
   ''' DeletedItems, so the request carries only outstanding work.
   ''' </summary>
   Public Overrides Sub Update()
      Dim SendList As New List(Of PosCommon.dtoV_VendorMfg)
      SendList.AddRange((From s As V_VendorMfg In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
      SendList.AddRange((From dBo As V_VendorMfg In Me.DeletedItems Select dBo.GetDto()))

      Dim EmitterService As EmitterDataService = m_DataManager.EmitterDataService
      Dim rList() As PosCommon.dtoV_VendorMfg
      If EmitterService IsNot Nothing Then
         rList = EmitterService.UpdateV_VendorMfgs(SendList.ToArray(), m_DataManager.UserAuth).ToArray
      Else
         Dim WService As PosBeServiceClient = m_DataManager.DataService
         Try
             rList = WService.UpdateV_VendorMfgs(SendList.ToArray(), m_DataManager.UserAuth)
         Finally
             WService.Close()
         End Try
      End If

      ' Merging the reply puts server-side values onto the existing rows, matched by DtoGUID.
      MergeDtos(rList)
   End Sub

   ''' <summary>
   ''' For each returned DTO, a deleted one is dropped from DeletedItems so it is not sent again.
   ''' Any other DTO updates the row with the same DtoGUID, or is appended as a new row when no row
   ''' matches.
   ''' </summary>
   Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_VendorMfg)
      For Each s As PosCommon.dtoV_VendorMfg In dtoList
         Dim d As PosCommon.dtoV_VendorMfg = s
         If d.IsDeleted Then
            RemoveDeletedItemFromCollectionByGUID(d.DtoGUID)
         Else
            GetMatchingOrNewMemberByGUID(d.DtoGUID).LoadDataFromDto(s)
         End If
      Next
   End Sub

   ''' <summary>
   ''' Returns the first row whose DtoGUID equals g. When there is no match it adds an undefaulted
   ''' row to this list, so the call changes the list even if the caller discards the result.
   ''' </summary>
   Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_VendorMfg
      Dim Retval As V_VendorMfg = Nothing
      Dim Rows = (From s As V_VendorMfg In Me Where s.DtoGUID = g Select s)
      If Rows IsNot Nothing AndAlso Rows.Count > 0 Then
         Retval = Rows(0)
      Else
         Retval = NewV_VendorMfg(False)
      End If
      Return Retval
   End Function
   ''' <summary>
   ''' Scans backward and removes only the first match found from the end, so an earlier duplicate
   ''' GUID in DeletedItems would remain.
   ''' </summary>
   Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
      For i As Integer = DeletedItems.Count - 1 To 0 Step -1
         If DeletedItems(i).DtoGUID = g Then
            DeletedItems.RemoveAt(i)
            Return
         End If
      Next
   End Sub
   ''' <summary>
   ''' Each copy is created through NewV_VendorMfg(), so it gets defaults and a new DtoGUID instead
   ''' of the source's GUID. Only the fields assigned below are copied, and the clone shares this
   ''' collection's DataManager.
   ''' </summary>
   Public Function GetClone() As V_VendorMfgCollection
      Dim RetColl As New V_VendorMfgCollection(m_DataManager)
      For Each Dbo As V_VendorMfg In Me
         Dim NewDbo As V_VendorMfg = RetColl.NewV_VendorMfg()
         NewDbo.Vendor_ID = Dbo.Vendor_ID
         NewDbo.Vendor_Name_TX = Dbo.Vendor_Name_TX
         NewDbo.Vendor_YN = Dbo.Vendor_YN
         NewDbo.Mfg_YN = Dbo.Mfg_YN
         NewDbo.Notes_TX = Dbo.Notes_TX
         NewDbo.Creat_BY = Dbo.Creat_BY
         NewDbo.Creat_DT = Dbo.Creat_DT
         NewDbo.Mod_BY = Dbo.Mod_BY
         NewDbo.Mod_DT = Dbo.Mod_DT
         NewDbo.Activ_YN = Dbo.Activ_YN
         NewDbo.Address_TX = Dbo.Address_TX
         NewDbo.City_TX = Dbo.City_TX
         NewDbo.State_TX = Dbo.State_TX
         NewDbo.Zip_TX = Dbo.Zip_TX
         NewDbo.Country_TX = Dbo.Country_TX
         NewDbo.Ref_Address_CD = Dbo.Ref_Address_CD
         NewDbo.Home_Phone = Dbo.Home_Phone
         NewDbo.Cell_Phone = Dbo.Cell_Phone
         NewDbo.Fax_Phone = Dbo.Fax_Phone
         NewDbo.Email_TX = Dbo.Email_TX
         NewDbo.Web_TX = Dbo.Web_TX
         NewDbo.Mfg_Type_CD = Dbo.Mfg_Type_CD
         NewDbo.Name_TX = Dbo.Name_TX
      Next
      Return RetColl
   End Function

   ''' <summary>
   ''' Replaces this collection's query and contents with active rows whose Vendor_Name_TX equals
   ''' the trimmed name, then works with the first hit. A match whose Mfg_YN is "N" is switched to
   ''' "Y" and saved; with no match, a new active manufacturer row is inserted. Lookup lists are
   ''' reloaded only after a save, and a blank name returns Nothing with no query. Example: " Foo "
   ''' matching one active row with Mfg_YN "N" sets it to "Y", saves, reloads the manufacturer lists
   ''' and returns that row.
   ''' </summary>
   Public Function FindOrAddMfgByName(ByVal Name_Tx As String) As V_VendorMfg
      Dim Retval As V_VendorMfg = Nothing
      If Name_Tx <> String.Empty Then
         Query.Clear()
         Query.SetWhere_Vendor_Name_TX_Equals(Name_Tx.Trim)
         Query.SetWhere_Activ_YN_Equals("Y")
         LoadDataUsingQuery()
         If Me.Count > 0 Then
            If Me.Item(0).Mfg_YN = "N" Then
               Me.Item(0).Mfg_YN = "Y"
               Update()
               m_DataManager.BoLov.ReloadMfgs()
            End If
            Retval = Me.Item(0)
         Else
            ' The new row carries a fresh DtoGUID, so if the service echoes that GUID, Update
            ' merges the reply into this same object, which is the one returned.
            Dim NewDbo As V_VendorMfg = NewV_VendorMfg()
            NewDbo.Activ_YN = "Y"
            NewDbo.Vendor_Name_TX = Name_Tx.Trim
            NewDbo.Mfg_YN = "Y"
            Update()
            m_DataManager.BoLov.ReloadMfgs()
            Retval = NewDbo
         End If
      Else
         Retval = Nothing
      End If
      Return Retval
   End Function
   ''' <summary>
   ''' Follows the same flow as FindOrAddMfgByName, but it checks and sets Vendor_YN and reloads the
   ''' vendor lookup lists instead of the manufacturer ones.
   ''' </summary>
   Public Function FindOrAddVendorByName(ByVal Name_Tx As String) As V_VendorMfg
      Dim Retval As V_VendorMfg = Nothing
      If Name_Tx <> String.Empty Then
         'Component information does not load VENDOR collection, currently. Have to use Query instead.
         Query.Clear()
         Query.SetWhere_Vendor_Name_TX_Equals(Name_Tx.Trim)
         Query.SetWhere_Activ_YN_Equals("Y")
         LoadDataUsingQuery()
         If Me.Count > 0 Then
            If Me.Item(0).Vendor_YN = "N" Then
               Me.Item(0).Vendor_YN = "Y"
               Update()
               m_DataManager.BoLov.ReloadVVendorLOVs()
            End If
            Retval = Me.Item(0)
         Else
            Dim NewDbo As V_VendorMfg = NewV_VendorMfg()
            NewDbo.Activ_YN = "Y"
            NewDbo.Vendor_Name_TX = Name_Tx.Trim
            NewDbo.Vendor_YN = "Y"
            Update()
            m_DataManager.BoLov.ReloadVVendorLOVs()
            Retval = NewDbo
         End If
      Else
         Retval = Nothing
      End If
      Return Retval
   End Function


End Class
