' Holds one detail row of an inventory adjustment as an editable, change-tracked object that moves
' to and from dtoInventoryAdjustDtl. Each column is kept in three copies: the current value behind
' a property, an Old copy that BeginEdit saves and CancelEdit restores, and an Org copy that
' AcceptChanges stores and the Original properties expose. LoadDataFromDto fills the properties
' and by default accepts them. GetDto builds a fresh transfer object with an insert or change
' flag, and GetClone copies the values into a new detached instance. Validate reaches through
' ParentList to its DataManager to fetch a default cost and to check a negative quantity against
' stock at the row's location.
Imports PosCommon

''' <summary>
''' Each instance is one adjustment detail line. A row that belongs to an
''' InventoryAdjustDtlCollection must have ParentList set before Validate handles Item_ID or Qty_NR,
''' because both checks dereference ParentList.DataManager.
''' </summary>
Public Class InventoryAdjustDtl
    Inherits GalriVik.BaseBizDataObject


#Region " Fields "

    ''' <summary>
    ''' Identifies this object's transfer object across calls. LoadDataFromDto takes it from the
    ''' dto, GetDto writes it back, and GetClone assigns a fresh Guid.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last transfer object loaded or built. LoadDataFromDto stores the incoming dto, and
    ''' every GetDto call replaces it with a newly created one.
    ''' </summary>
    Private m_Dto As dtoInventoryAdjustDtl
    ''' <summary>
    ''' Current column values. The properties read and write these; the full-argument constructor
    ''' and CancelEdit assign them directly without raising notifications.
    ''' </summary>
    Private m_Inventory_Adjust_Dtl_ID As Decimal?
    Private m_Inventory_Adjust_ID As Decimal?
    Private m_Item_ID As Decimal?
    Private m_Qty_NR As Decimal?
    Private m_Cost_NR As Decimal?
    Private m_Location_ID As Decimal?
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Mfg_ID As Decimal?
    Private m_Color_ID As Decimal?
    Private m_Vendor_Name_TX As String
    Private m_Color_Name_TX As String
    Private m_ItemNum As String
    Private m_Ref_Unit_CD As Decimal?
    Private m_Name_TX As String
    Private m_Ref_Adjust_CD As String
    Private m_Inventory_In_ID As Decimal?
    Private m_Serial_TX As String
    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit and written back by CancelEdit. Outside an
    ''' edit these still hold whatever the last BeginEdit saved.
    ''' </summary>
    Private m_OldInventory_Adjust_Dtl_ID As Decimal?
    Private m_OldInventory_Adjust_ID As Decimal?
    Private m_OldItem_ID As Decimal?
    Private m_OldQty_NR As Decimal?
    Private m_OldCost_NR As Decimal?
    Private m_OldLocation_ID As Decimal?
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldMfg_ID As Decimal?
    Private m_OldColor_ID As Decimal?
    Private m_OldVendor_Name_TX As String
    Private m_OldColor_Name_TX As String
    Private m_OldItemNum As String
    Private m_OldRef_Unit_CD As Decimal?
    Private m_OldName_TX As String
    Private m_OldRef_Adjust_CD As String
    Private m_OldInventory_In_ID As Decimal?
    Private m_OldSerial_TX As String
    ''' <summary>
    ''' Values as of the last AcceptChanges, exposed read-only through the Original properties. They
    ''' stay Nothing until AcceptChanges first runs, for example on an object built with the
    ''' full-argument constructor.
    ''' </summary>
    Private m_OrgInventory_Adjust_Dtl_ID As Decimal?
    Private m_OrgInventory_Adjust_ID As Decimal?
    Private m_OrgItem_ID As Decimal?
    Private m_OrgQty_NR As Decimal?
    Private m_OrgCost_NR As Decimal?
    Private m_OrgLocation_ID As Decimal?
    Private m_OrgCreat_DT As Date?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgMfg_ID As Decimal?
    Private m_OrgColor_ID As Decimal?
    Private m_OrgVendor_Name_TX As String
    Private m_OrgColor_Name_TX As String
    Private m_OrgItemNum As String
    Private m_OrgRef_Unit_CD As Decimal?
    Private m_OrgName_TX As String
    Private m_OrgRef_Adjust_CD As String
    Private m_OrgInventory_In_ID As Decimal?
    Private m_OrgSerial_TX As String

    ''' <summary>
    ''' Owning collection, declared Friend so the collection can set it directly. Validate needs it
    ''' to reach the data service and data manager, and CancelEdit uses it to drop a row that is
    ''' still new.
    ''' </summary>
    Friend m_ParentList As InventoryAdjustDtlCollection

#End Region

#Region " Defaults "
    ''' <summary>
    ''' Sets the row active by default through the Activ_YN setter, so the value is announced like
    ''' any other edit.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"

    End Sub

#End Region

#Region " Validations "

    ''' <summary>
    ''' Runs for each changed property name, after the base checks. Only two names trigger work
    ''' here: Item_ID may fill in a default cost, and Qty_NR checks that a negative adjustment does
    ''' not exceed stock.
    ''' </summary>
    Protected Overrides Sub Validate(ByVal prop As String)
        MyBase.Validate(prop)
        ' Set on the first validation; nothing in this class reads the flag.
        If Not m_RequiredFieldsInitiallized Then
            m_RequiredFieldsInitiallized = True
        End If


        ' When an item is chosen and no cost is entered yet (Nothing or 0), the cost defaults to
        ' what the service returns for that item and user. A nonzero cost already entered is kept.
        ' The test on m_Item_ID skips the lookup for a zero id.
        If prop = "Item_ID" Then
            If Cost_NR = 0 Or Cost_NR Is Nothing Then
                If m_Item_ID Then
                    ' The client comes from the parent list's data manager, so this line throws if
                    ' ParentList is Nothing.
                    Dim service As PosBeServiceClient = Me.ParentList.DataManager.DataService
                    Try
                        ' Assigned through the Cost_NR property rather than the field, so the
                        ' fetched cost raises a change notification like a user edit.
                        Cost_NR = service.GetLastCostOrCatCost(Item_ID, Me.ParentList.DataManager.UserAuth)
                    Finally
                        ' A WCF client in the Faulted state cannot be closed cleanly, so it is
                        ' aborted instead. The Finally releases the client whether or not the cost
                        ' call throws, and any exception still reaches the caller.
                        If service.State = System.ServiceModel.CommunicationState.Faulted Then
                            service.Abort()
                        Else
                            service.Close()
                        End If
                    End Try
                End If
            End If
        End If

        ' In effect this runs for Qty_NR changes. The check needs quantity, location and item. If
        ' any of them is missing, the existing Qty_NR error entry is left as it was.
        If prop = "Qty_NR" Or (prop = "Cost_NR" AndAlso prop = "Qty_NR") Then
            If Qty_NR IsNot Nothing AndAlso IsNumeric(Qty_NR) AndAlso Location_ID IsNot Nothing AndAlso Item_ID IsNot Nothing Then
                ' Builds a stock query for this item at this warehouse location through the
                ' parent's data manager. Only the first returned record's Inventory is used.
                Dim newCollection As New InventoryLocationCollection(Me.ParentList.DataManager)
                newCollection.Query.SetWhere_Item_ID_Equals(Item_ID)
                newCollection.Query.SetWhere_Warehouse_Location_ID_Equals(Location_ID)
                ' The stock is reloaded on every quantity validation; nothing is cached between
                ' calls.
                newCollection.LoadDataUsingQuery()
                If newCollection.Count > 0 Then
                    ' A negative quantity may not exceed what is on hand. Example: with Inventory
                    ' 5, Qty_NR -7 gives -7 < -5, which is an error; Qty_NR -3 gives -3 < -5,
                    ' which is false, so any earlier error is cleared. Positive quantities always
                    ' pass.
                    If (Qty_NR < 0) And (Qty_NR < (newCollection.Item(0).Inventory * -1)) Then
                        ' Removing before adding keeps the key from being added twice when the
                        ' same error is raised on consecutive edits.
                        m_ErrorList.Remove("Qty_NR")
                        m_ErrorList.Add("Qty_NR", "Insufficient Inventory")
                        ' Leaving here skips the removal below, so the error just added stays in
                        ' the list.
                        Exit Sub
                    End If
                    ' Reached when the quantity fits the stock, so an earlier insufficiency error
                    ' is dropped. When no stock record exists, nothing is added or removed.
                    m_ErrorList.Remove("Qty_NR")
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Only a positive quantity must carry a cost; a zero, negative or missing quantity needs none.
    ''' Example: Qty_NR 4 with Cost_NR Nothing gives False, and Qty_NR -4 with Cost_NR Nothing gives
    ''' True.
    ''' </summary>
    Public ReadOnly Property CostValid() As Boolean
        Get
            If Qty_NR > 0 AndAlso (Cost_NR Is Nothing Or Not IsNumeric(Cost_NR)) Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property
    ''' <summary>
    ''' Line total as quantity times unit cost, e.g. 3 × 2.50 = 7.50. A negative quantity gives a
    ''' negative total, and a missing quantity or cost gives 0 rather than Nothing.
    ''' </summary>
    Public ReadOnly Property ExtCost() As Decimal
        Get
            If Qty_NR IsNot Nothing AndAlso Cost_NR IsNot Nothing Then
                ' Both operands are known to be non-null here, so the nullable product always
                ' holds a value and CDec only unwraps it.
                Return CDec(Qty_NR * Cost_NR)
            Else
                Return 0
            End If
        End Get
    End Property

#End Region


#Region " Constructors "

    ''' <summary>
    ''' LoadNew prepares the object as a new row. GetClone also builds its copy through this
    ''' constructor.
    ''' </summary>
    Public Sub New()
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the fields directly and bypasses the setters, so no change is announced and no
    ''' validation runs. It does not call LoadNew, and the Org and Old copies stay empty until
    ''' AcceptChanges or BeginEdit runs.
    ''' </summary>
    Public Sub New(ByVal nInventory_Adjust_Dtl_ID As Decimal?, ByVal nInventory_Adjust_ID As Decimal?, ByVal nItem_ID As Decimal?, ByVal nQty_NR As Decimal?, ByVal nCost_NR As Decimal?, ByVal nLocation_ID As Decimal?, ByVal nCreat_DT As Date?, ByVal nCreat_BY As String, ByVal nMod_DT As Date?, ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nStyle_TX As String, ByVal nSize_TX As String, ByVal nMfg_ID As Decimal?, ByVal nColor_ID As Decimal?, ByVal nVendor_Name_TX As String, ByVal nColor_Name_TX As String, ByVal nItemNum As String, ByVal nRef_Unit_CD As Decimal?, ByVal nName_TX As String, ByVal nRef_Adjust_CD As String, ByVal nInventory_In_ID As Decimal?, ByVal nSerial_TX As String)

        m_Inventory_Adjust_Dtl_ID = nInventory_Adjust_Dtl_ID
        m_Inventory_Adjust_ID = nInventory_Adjust_ID
        m_Item_ID = nItem_ID
        m_Qty_NR = nQty_NR
        m_Cost_NR = nCost_NR
        m_Location_ID = nLocation_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Mfg_ID = nMfg_ID
        m_Color_ID = nColor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Color_Name_TX = nColor_Name_TX
        m_ItemNum = nItemNum
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Name_TX = nName_TX
        m_Ref_Adjust_CD = nRef_Adjust_CD
        m_Inventory_In_ID = nInventory_In_ID
        m_Serial_TX = nSerial_TX
    End Sub

    ''' <summary>
    ''' Reads and writes the same storage as the Friend field m_ParentList.
    ''' </summary>
    Public Property ParentList As InventoryAdjustDtlCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal value As InventoryAdjustDtlCollection)
            Me.m_ParentList = value
        End Set
    End Property
#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Makes the current values the new baseline and then calls the base AcceptChanges. Afterwards
    ''' each Original property equals its current property, for example OriginalQty_NR equals
    ''' Qty_NR, until the next edit.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgInventory_Adjust_Dtl_ID = m_Inventory_Adjust_Dtl_ID
        m_OrgInventory_Adjust_ID = m_Inventory_Adjust_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgLocation_ID = m_Location_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgColor_ID = m_Color_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgColor_Name_TX = m_Color_Name_TX
        m_OrgItemNum = m_ItemNum
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgName_TX = m_Name_TX
        m_OrgRef_Adjust_CD = m_Ref_Adjust_CD
        m_OrgInventory_In_ID = m_Inventory_In_ID
        m_OrgSerial_TX = m_Serial_TX

        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Only the first call of an edit takes the snapshot. Repeated BeginEdit calls before
    ''' CancelEdit therefore cannot overwrite the values that CancelEdit should restore.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then
            m_OldInventory_Adjust_Dtl_ID = m_Inventory_Adjust_Dtl_ID
            m_OldInventory_Adjust_ID = m_Inventory_Adjust_ID
            m_OldItem_ID = m_Item_ID
            m_OldQty_NR = m_Qty_NR
            m_OldCost_NR = m_Cost_NR
            m_OldLocation_ID = m_Location_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldMfg_ID = m_Mfg_ID
            m_OldColor_ID = m_Color_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldColor_Name_TX = m_Color_Name_TX
            m_OldItemNum = m_ItemNum
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldName_TX = m_Name_TX
            m_OldRef_Adjust_CD = m_Ref_Adjust_CD
            m_OldInventory_In_ID = m_Inventory_In_ID
            m_OldSerial_TX = m_Serial_TX

        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot only while an edit is open. It writes fields rather than properties,
    ''' so the reverted values raise no change notifications.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Inventory_Adjust_Dtl_ID = m_OldInventory_Adjust_Dtl_ID
            m_Inventory_Adjust_ID = m_OldInventory_Adjust_ID
            m_Item_ID = m_OldItem_ID
            m_Qty_NR = m_OldQty_NR
            m_Cost_NR = m_OldCost_NR
            m_Location_ID = m_OldLocation_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Mfg_ID = m_OldMfg_ID
            m_Color_ID = m_OldColor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Color_Name_TX = m_OldColor_Name_TX
            m_ItemNum = m_OldItemNum
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Name_TX = m_OldName_TX
            m_Ref_Adjust_CD = m_OldRef_Adjust_CD
            m_Inventory_In_ID = m_OldInventory_In_ID
            m_Serial_TX = m_OldSerial_TX

        End If
        ' A row still marked new is taken out of its owning collection on cancel, even when no
        ' edit was open, so a cancelled add leaves no row behind in the list.
        If m_NewObject And m_ParentList IsNot Nothing Then
            'Remove self from parent list
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub


#End Region

#Region " Properties "
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Every nullable property follows this pattern. The getter returns Nothing or the stored
    ''' value. The setter writes and calls NotifyPropertyChanged only on a real change: Nothing to a
    ''' value, a value to Nothing, or a different value. Setting an equal value does nothing.
    ''' </summary>
    Public Property Inventory_Adjust_Dtl_ID As Decimal?
        Get
            If m_Inventory_Adjust_Dtl_ID Is Nothing Then
                Return Nothing
            End If
            Return CDec(m_Inventory_Adjust_Dtl_ID)
        End Get
        Set(value As Decimal?)
            If Not value Is Nothing And m_Inventory_Adjust_Dtl_ID Is Nothing Then
                m_Inventory_Adjust_Dtl_ID = value
                NotifyPropertyChanged("Inventory_Adjust_Dtl_ID")
            ElseIf Not m_Inventory_Adjust_Dtl_ID Is Nothing And value Is Nothing Then
                m_Inventory_Adjust_Dtl_ID = value
                NotifyPropertyChanged("Inventory_Adjust_Dtl_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Inventory_Adjust_Dtl_ID Is Nothing AndAlso Not value.Equals(m_Inventory_Adjust_Dtl_ID) Then
                m_Inventory_Adjust_Dtl_ID = value
                NotifyPropertyChanged("Inventory_Adjust_Dtl_ID")
            End If
        End Set
    End Property


    Public Property Inventory_Adjust_ID As Decimal?
        Get
            If m_Inventory_Adjust_ID Is Nothing Then
                Return Nothing
            End If
            Return CDec(m_Inventory_Adjust_ID)
        End Get
        Set(value As Decimal?)
            If Not value Is Nothing And m_Inventory_Adjust_ID Is Nothing Then
                m_Inventory_Adjust_ID = value
                NotifyPropertyChanged("Inventory_Adjust_ID")
            ElseIf Not m_Inventory_Adjust_ID Is Nothing And value Is Nothing Then
                m_Inventory_Adjust_ID = value
                NotifyPropertyChanged("Inventory_Adjust_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Inventory_Adjust_ID Is Nothing AndAlso Not value.Equals(m_Inventory_Adjust_ID) Then
                m_Inventory_Adjust_ID = value
                NotifyPropertyChanged("Inventory_Adjust_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Changes made through this setter raise NotifyPropertyChanged("Item_ID"), the property name
    ''' that Validate answers with a cost lookup.
    ''' </summary>
    Public Property Item_ID As Decimal?
        Get
            If m_Item_ID Is Nothing Then
                Return Nothing
            End If
            Return CDec(m_Item_ID)
        End Get
        Set(value As Decimal?)
            If Not value Is Nothing And m_Item_ID Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not m_Item_ID Is Nothing And value Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Item_ID Is Nothing AndAlso Not value.Equals(m_Item_ID) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Negative values are checked against stock by Validate, and positive values need a cost
    ''' according to CostValid.
    ''' </summary>
    Public Property Qty_NR As Decimal?
        Get
            If m_Qty_NR Is Nothing Then
                Return Nothing
            End If
            Return CDec(m_Qty_NR)
        End Get
        Set(value As Decimal?)
            If Not value Is Nothing And m_Qty_NR Is Nothing Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Not m_Qty_NR Is Nothing And value Is Nothing Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Qty_NR Is Nothing AndAlso Not value.Equals(m_Qty_NR) Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Validate may fill this from the service when Item_ID changes while the cost is Nothing or 0.
    ''' </summary>
    Public Property Cost_NR As Decimal?
        Get
            If m_Cost_NR Is Nothing Then
                Return Nothing
            End If
            Return CDec(m_Cost_NR)
        End Get
        Set(value As Decimal?)
            If Not value Is Nothing And m_Cost_NR Is Nothing Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Not m_Cost_NR Is Nothing And value Is Nothing Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Cost_NR Is Nothing AndAlso Not value.Equals(m_Cost_NR) Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property


    Public Property Location_ID As Decimal?
        Get
            If m_Location_ID Is Nothing Then
                Return Nothing
            End If
            Return CDec(m_Location_ID)
        End Get
        Set(value As Decimal?)
            If Not value Is Nothing And m_Location_ID Is Nothing Then
                m_Location_ID = value
                NotifyPropertyChanged("Location_ID")
            ElseIf Not m_Location_ID Is Nothing And value Is Nothing Then
                m_Location_ID = value
                NotifyPropertyChanged("Location_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Location_ID Is Nothing AndAlso Not value.Equals(m_Location_ID) Then
                m_Location_ID = value
                NotifyPropertyChanged("Location_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Date properties use the same change-only pattern, with CDate in place of CDec.
    ''' </summary>
    Public Property Creat_DT As Date?
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            End If
            Return CDate(m_Creat_DT)
        End Get
        Set(value As Date?)
            If Not value Is Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not m_Creat_DT Is Nothing And value Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not value Is Nothing AndAlso Not m_Creat_DT Is Nothing AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property


    ''' <summary>
    ''' String properties treat Nothing and "" as the same value. Assigning "" to a Nothing field,
    ''' or Nothing to a "" field, stores nothing and raises no notification. Any other difference is
    ''' stored and announced, and String.Equals makes the comparison case-sensitive.
    ''' </summary>
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property


    Public Property Mod_DT As Date?
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            End If
            Return CDate(m_Mod_DT)
        End Get
        Set(value As Date?)
            If Not value Is Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not m_Mod_DT Is Nothing And value Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not value Is Nothing AndAlso Not m_Mod_DT Is Nothing AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property


    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property


    ''' <summary>
    ''' LoadDefaults sets this to "Y".
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property


    Public Property Style_TX As String
        Get
            Return m_Style_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not value.Equals(m_Style_TX) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property


    Public Property Size_TX As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not value.Equals(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property


    Public Property Mfg_ID As Decimal?
        Get
            If m_Mfg_ID Is Nothing Then
                Return Nothing
            End If
            Return CDec(m_Mfg_ID)
        End Get
        Set(value As Decimal?)
            If Not value Is Nothing And m_Mfg_ID Is Nothing Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf Not m_Mfg_ID Is Nothing And value Is Nothing Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Mfg_ID Is Nothing AndAlso Not value.Equals(m_Mfg_ID) Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property


    Public Property Color_ID As Decimal?
        Get
            If m_Color_ID Is Nothing Then
                Return Nothing
            End If
            Return CDec(m_Color_ID)
        End Get
        Set(value As Decimal?)
            If Not value Is Nothing And m_Color_ID Is Nothing Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf Not m_Color_ID Is Nothing And value Is Nothing Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Color_ID Is Nothing AndAlso Not value.Equals(m_Color_ID) Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property


    Public Property Vendor_Name_TX As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not value.Equals(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property


    Public Property Color_Name_TX As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Color_Name_TX) Then
                m_Color_Name_TX = value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Color_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Color_Name_TX = value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Color_Name_TX) AndAlso Not value.Equals(m_Color_Name_TX) Then
                m_Color_Name_TX = value
                NotifyPropertyChanged("Color_Name_TX")
            End If
        End Set
    End Property


    Public Property ItemNum As String
        Get
            Return m_ItemNum
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ItemNum) Then
                m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(m_ItemNum) And String.IsNullOrEmpty(value) Then
                m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ItemNum) AndAlso Not value.Equals(m_ItemNum) Then
                m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            End If
        End Set
    End Property


    Public Property Ref_Unit_CD As Decimal?
        Get
            If m_Ref_Unit_CD Is Nothing Then
                Return Nothing
            End If
            Return CDec(m_Ref_Unit_CD)
        End Get
        Set(value As Decimal?)
            If Not value Is Nothing And m_Ref_Unit_CD Is Nothing Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Not m_Ref_Unit_CD Is Nothing And value Is Nothing Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Not value Is Nothing AndAlso Not m_Ref_Unit_CD Is Nothing AndAlso Not value.Equals(m_Ref_Unit_CD) Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property


    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property


    Public Property Ref_Adjust_CD As String
        Get
            Return m_Ref_Adjust_CD
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Adjust_CD) Then
                m_Ref_Adjust_CD = value
                NotifyPropertyChanged("Ref_Adjust_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Adjust_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Adjust_CD = value
                NotifyPropertyChanged("Ref_Adjust_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Adjust_CD) AndAlso Not value.Equals(m_Ref_Adjust_CD) Then
                m_Ref_Adjust_CD = value
                NotifyPropertyChanged("Ref_Adjust_CD")
            End If
        End Set
    End Property


    Public Property Inventory_In_ID As Decimal?
        Get
            If m_Inventory_In_ID Is Nothing Then
                Return Nothing
            End If
            Return CDec(m_Inventory_In_ID)
        End Get
        Set(value As Decimal?)
            If Not value Is Nothing And m_Inventory_In_ID Is Nothing Then
                m_Inventory_In_ID = value
                NotifyPropertyChanged("Inventory_In_ID")
            ElseIf Not m_Inventory_In_ID Is Nothing And value Is Nothing Then
                m_Inventory_In_ID = value
                NotifyPropertyChanged("Inventory_In_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Inventory_In_ID Is Nothing AndAlso Not value.Equals(m_Inventory_In_ID) Then
                m_Inventory_In_ID = value
                NotifyPropertyChanged("Inventory_In_ID")
            End If
        End Set
    End Property


    Public Property Serial_TX As String
        Get
            Return m_Serial_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Serial_TX) Then
                m_Serial_TX = value
                NotifyPropertyChanged("Serial_TX")
            ElseIf Not String.IsNullOrEmpty(m_Serial_TX) And String.IsNullOrEmpty(value) Then
                m_Serial_TX = value
                NotifyPropertyChanged("Serial_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Serial_TX) AndAlso Not value.Equals(m_Serial_TX) Then
                m_Serial_TX = value
                NotifyPropertyChanged("Serial_TX")
            End If
        End Set
    End Property

#Region " Original Property Values "
    ''' <summary>
    ''' These return the values from the last AcceptChanges, not the BeginEdit snapshot that
    ''' CancelEdit uses.
    ''' </summary>
    Public ReadOnly Property OriginalInventory_Adjust_Dtl_ID As Decimal?
        Get
            Return m_OrgInventory_Adjust_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Adjust_ID As Decimal?
        Get
            Return m_OrgInventory_Adjust_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalQty_NR As Decimal?
        Get
            Return m_OrgQty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCost_NR As Decimal?
        Get
            Return m_OrgCost_NR
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_ID As Decimal?
        Get
            Return m_OrgLocation_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalStyle_TX As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSize_TX As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_ID As Decimal?
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

    Public ReadOnly Property OriginalColor_ID As Decimal?
        Get
            Return m_OrgColor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_Name_TX As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalColor_Name_TX As String
        Get
            Return m_OrgColor_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItemNum As String
        Get
            Return m_OrgItemNum
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Unit_CD As Decimal?
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Adjust_CD As String
        Get
            Return m_OrgRef_Adjust_CD
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_In_ID As Decimal?
        Get
            Return m_OrgInventory_In_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSerial_TX As String
        Get
            Return m_OrgSerial_TX
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Primary key for the base class, taken from Inventory_Adjust_Dtl_ID. It is Nothing for a row
    ''' that has no id yet.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Inventory_Adjust_Dtl_ID
        End Get
    End Property

#End Region

#Region " Friend Methods "

    ''' <summary>
    ''' Loads and accepts, so the loaded values also become the Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoInventoryAdjustDtl)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values go through the property setters between StartDataLoad and EndDataLoad. Because of the
    ''' string rule, a "" from the dto leaves a Nothing field as Nothing. With Accept False the
    ''' previous Original values remain.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoInventoryAdjustDtl, ByVal Accept As Boolean)
        Me.StartDataLoad()
        m_Dto = dto
        ' The identity and deletion flag are copied before any column.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Inventory_Adjust_Dtl_ID = dto.Inventory_Adjust_Dtl_ID
        Inventory_Adjust_ID = dto.Inventory_Adjust_ID
        Item_ID = dto.Item_ID
        Qty_NR = dto.Qty_NR
        Cost_NR = dto.Cost_NR
        Location_ID = dto.Location_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Style_TX = dto.Style_TX
        Size_TX = dto.Size_TX
        Mfg_ID = dto.Mfg_ID
        Color_ID = dto.Color_ID
        Vendor_Name_TX = dto.Vendor_Name_TX
        Color_Name_TX = dto.Color_Name_TX
        ItemNum = dto.ItemNum
        Ref_Unit_CD = dto.Ref_Unit_CD
        Name_TX = dto.Name_TX
        Ref_Adjust_CD = dto.Ref_Adjust_CD
        Inventory_In_ID = dto.Inventory_In_ID
        Serial_TX = dto.Serial_TX

        Me.EndDataLoad()
        ' Accepting comes after EndDataLoad, so the baseline is taken from the fully loaded
        ' values.
        If Accept Then Me.AcceptChanges()
        ' Child data is loaded last, after the row itself is complete and accepted.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Creates a new dto on every call and keeps it in m_Dto, so a dto returned earlier is not
    ''' changed later. IsInserted takes precedence over HasChanges: an inserted row carries only
    ''' IsInserted, and an unchanged row carries neither flag.
    ''' </summary>
    Public Function GetDto() As dtoInventoryAdjustDtl

        m_Dto = New dtoInventoryAdjustDtl
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Inventory_Adjust_Dtl_ID = Inventory_Adjust_Dtl_ID
        m_Dto.Inventory_Adjust_ID = Inventory_Adjust_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Qty_NR = Qty_NR
        m_Dto.Cost_NR = Cost_NR
        m_Dto.Location_ID = Location_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Style_TX = Style_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.Color_ID = Color_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Color_Name_TX = Color_Name_TX
        m_Dto.ItemNum = ItemNum
        m_Dto.Ref_Unit_CD = Ref_Unit_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Ref_Adjust_CD = Ref_Adjust_CD
        m_Dto.Inventory_In_ID = Inventory_In_ID
        m_Dto.Serial_TX = Serial_TX
        ' Child dtos are gathered after all columns are copied into m_Dto.
        GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' The copy gets a new DtoGUID so it is told apart from the source, but it keeps the same
    ''' Inventory_Adjust_Dtl_ID. ParentList, IsDeleted and the Original values are not copied.
    ''' Item_ID is written to its field, so no cost lookup runs through the clone's unset parent list.
    ''' </summary>
    Public Function GetClone() As InventoryAdjustDtl
        ' The initializer runs after New(), and therefore after LoadNew, and assigns through the
        ' setters. A source string that is "" therefore leaves a Nothing field in the clone as
        ' Nothing.
        Return New InventoryAdjustDtl() With {
            .DtoGUID = System.Guid.NewGuid(),
            .Inventory_Adjust_Dtl_ID = Me.Inventory_Adjust_Dtl_ID,
            .Inventory_Adjust_ID = Me.Inventory_Adjust_ID,
            .m_Item_ID = Me.Item_ID,
            .Qty_NR = Me.Qty_NR,
            .Cost_NR = Me.Cost_NR,
            .Location_ID = Me.Location_ID,
            .Creat_DT = Me.Creat_DT,
            .Creat_BY = Me.Creat_BY,
            .Mod_DT = Me.Mod_DT,
            .Mod_BY = Me.Mod_BY,
            .Activ_YN = Me.Activ_YN,
            .Style_TX = Me.Style_TX,
            .Size_TX = Me.Size_TX,
            .Mfg_ID = Me.Mfg_ID,
            .Color_ID = Me.Color_ID,
            .Vendor_Name_TX = Me.Vendor_Name_TX,
            .Color_Name_TX = Me.Color_Name_TX,
            .ItemNum = Me.ItemNum,
            .Ref_Unit_CD = Me.Ref_Unit_CD,
            .Name_TX = Me.Name_TX,
            .Ref_Adjust_CD = Me.Ref_Adjust_CD,
            .Inventory_In_ID = Me.Inventory_In_ID,
            .Serial_TX = Me.Serial_TX
        }
    End Function

#End Region

End Class
