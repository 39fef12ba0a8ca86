Option Explicit On
Option Strict On
Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon

''' <summary>
''' Holds one order header and its detail lines. Each header field is kept in three copies: the
''' current value behind a notifying property, an original copy written by AcceptChanges, and an
''' undo copy written by BeginEdit and read back by CancelEdit. The detail lines sit in a child
''' collection that is registered with the base class and travel inside the DTO built by GetDto and
''' read by LoadDataFromDto. A new header field has to be added to every one of those copy lists, to
''' the long constructor and to GetClone, or it drops out of that path without any error.
''' </summary>
Public Class PurchaseOrder
    Inherits BaseBizDataObject

#Region " Defaults "
    ''' <summary>
    ''' Sets defaults for a new order: the current date and time, status OPEN, active flag Y, and
    ''' the current user as owner. ParentList, its DataManager and UserInfo must all be set before
    ''' this runs. If any of them is Nothing, the owner line throws a NullReferenceException.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' Now is local time and includes the time of day, not just the date.
        PO_DT = Now
        ' Defaults go through the setters, so each one raises a notification when the field was
        ' blank before.
        Ref_PO_Sts_CD = "OPEN"
        ' If ParentList, its DataManager or UserInfo is Nothing, the exception is raised on this
        ' line. By then PO_DT and Ref_PO_Sts_CD have already been set and notified, but Activ_YN
        ' has not. A caller that catches the exception is left with a partly defaulted order: the
        ' date and status are filled and the active flag is still Nothing.
        Own_BY = ParentList.DataManager.UserInfo.UserId
        ' This goes through the same setter as the others. On an order that already holds "Y",
        ' nothing is stored and nothing is raised. On an order holding "N", the value is replaced
        ' by "Y" and one notification is raised. So running LoadDefaults on a loaded order changes
        ' live values rather than only filling blanks.
        Activ_YN = "Y"
    End Sub
#End Region

#Region " Validation "
    ''' <summary>
    ''' The base checks run first, then this class's rules. Only the property name "PO_No_TX"
    ''' triggers the blank and uniqueness checks. Any other name stops after the one-time
    ''' required-field setup.
    ''' </summary>
    Protected Overrides Sub Validate(ByVal prop As String)

        ' The base checks run before the block below, so the first Validate call on an instance
        ' runs them before PO_No_TX has been added to m_RequiredFields. Whatever the base checks
        ' read from that list on the first call does not yet include PO_No_TX. From the second
        ' call on, the entry is present.
        MyBase.Validate(prop)
        ' The flag limits this to one run per instance, so PO_No_TX is added to the required list
        ' once and not on every call.
        If m_RequiredFieldsInitiallized = False Then
            ' m_RequiredFields and the flag tested above are not declared in this class. Every
            ' Validate call passes through this test, whatever property name it carries. The entry
            ' is therefore added on the first validation of any field, not only on the first
            ' validation of PO_No_TX.
            m_RequiredFields.Add("PO_No_TX")
            m_RequiredFieldsInitiallized = True
        End If
        ' A call for any other property name leaves the PO_No_TX entry in m_ErrorList as it is. A
        ' stale uniqueness or blank message therefore stays in place until PO_No_TX itself is
        ' validated again, even after the number has been changed through its setter.
        If prop = "PO_No_TX" Then
            ' VB string comparison treats Nothing as equal to String.Empty. A null order number
            ' therefore goes to the "Invalid" branch, the same as an empty one.
            If PO_No_TX <> String.Empty Then
                ' With no parent list or no data manager there is nothing to query. In that case
                ' any message already stored under PO_No_TX is left as it was.
                If Not ParentList Is Nothing AndAlso Not ParentList.DataManager Is Nothing Then

                    ' Every check builds a fresh collection and reads from the data store. Each
                    ' validation of PO_No_TX therefore costs one query, and the result reflects
                    ' stored rows only.
                    Dim ptr As PurchaseOrderCollection = New PurchaseOrderCollection(ParentList.DataManager)
                    ' The filter uses the number currently held in the property, not
                    ' OriginalPO_No_TX. It is the edited number that is checked against the store,
                    ' and the number last accepted plays no part in the check.
                    ptr.Query.SetWhere_PO_No_TX_Equals(PO_No_TX)
                    ' An order that already has a positive key excludes its own row, so
                    ' re-validating a saved order does not match itself. With PO_ID 42, the query
                    ' looks for the same number on any row other than 42. With PO_ID Nothing, 0 or
                    ' a negative value, every row with that number counts.
                    If PO_ID IsNot Nothing Then
                        ' The outer Nothing test guarantees that PO_ID has a value here, so this
                        ' comparison yields a plain True or False. A key of 0 or below is treated
                        ' like an unsaved order and adds no exclusion to the query.
                        If PO_ID > 0 Then
                            ' The getter's Nullable holds a value at this point, so the criterion
                            ' receives a boxed Decimal rather than a boxed Nullable. The exclusion
                            ' is by key only. A second unsaved order in memory carrying the same
                            ' number is not seen, because only stored rows are read.
                            ptr.Query.DataQuery.AddCriteria("PO_ID", PO_ID, DataqueryOps.NotEqual)
                        End If
                    End If
                    ' Any exception from the data store leaves Validate on this line, before
                    ' m_ErrorList is touched. The PO_No_TX entry then keeps whatever message it
                    ' held before this call, and the exception reaches the caller of Validate.
                    ptr.LoadDataUsingQuery()
                    ' One matching row is enough to fail. With the same number saved on rows 17
                    ' and 42 and this order's PO_ID at 42, only row 17 comes back. Count is then 1
                    ' and the uniqueness message is set. With the number saved only on row 42,
                    ' Count is 0 and the entry is cleared.
                    If ptr.Count > 0 Then
                        ' The entry is removed before it is added, so the error list holds one
                        ' message per key and repeated checks replace it.
                        m_ErrorList.Remove("PO_No_TX")
                        ' The entry is keyed by the property name. This message stays tied to
                        ' PO_No_TX and is only replaced or cleared by a later validation of that
                        ' same name.
                        m_ErrorList.Add("PO_No_TX", "PO Number Must Be Unique")
                    Else
                        ' Clearing here also removes a "PO Number Is Invalid" message left over
                        ' from an earlier blank value.
                        m_ErrorList.Remove("PO_No_TX")
                    End If
                End If

            Else
                ' Same remove-then-add step. This replaces a stale "must be unique" message with
                ' the blank-number message.
                m_ErrorList.Remove("PO_No_TX")
                ' This branch runs without any query and without looking at ParentList. A blank
                ' number is reported even on an order that has no parent list yet. The uniqueness
                ' branch above, by contrast, needs both ParentList and its DataManager.
                m_ErrorList.Add("PO_No_TX", "PO Number Is Invalid")
            End If
        End If

    End Sub
#End Region

#Region " Saving and Loading of child objects "

    ''' <summary>
    ''' Registers the detail collection with the base class's child collections. It must run after
    ''' m_PurchaseOrderDtls is created, or Nothing is registered. The parameterless constructor
    ''' keeps that order.
    ''' </summary>
    Public Overrides Sub LoadNew()
        ' Nothing here checks whether the collection is already in ChildCollections. Each extra
        ' call to LoadNew adds the current m_PurchaseOrderDtls again. Each constructor calls it
        ' exactly once, right after creating the collection.
        MyBase.ChildCollections.Add(m_PurchaseOrderDtls)
    End Sub


    ''' <summary>
    ''' Fills the detail array of the DTO held in m_Dto, so it must run after m_Dto is assigned, as
    ''' GetDto does. Only new or changed lines, plus deleted lines, are sent. Unchanged lines are
    ''' left out, so the array is empty when no line was touched.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        ' The list starts empty on every call, so no line from an earlier GetChildDtos is carried
        ' into the new array. The lines are read through the PurchaseOrderDtls property. A
        ' collection assigned through that setter is the one queried here, even though
        ' ChildCollections still holds the instance registered by LoadNew.
        Dim itms As New List(Of dtoPurchaseOrderDtl)
        ' A line counts when it has changes or is newly inserted. A line that is both appears
        ' once, because each line is tested once.
        itms.AddRange(From d In PurchaseOrderDtls Where d.HasChanges Or d.IsInserted Select d.GetDto)
        ' Deleted lines are read from DeletedItems. Without this step a deletion would not appear
        ' in the DTO.
        itms.AddRange(From d In PurchaseOrderDtls.DeletedItems Select d.GetDto)
        ' This replaces whatever detail array m_Dto held before. Changed or inserted lines come
        ' first, then deleted ones, and each element is built by that line's own GetDto. With two
        ' edited lines and one deleted line, the array holds three DTOs in that order.
        m_Dto.PurchaseOrderDtls = itms.ToArray
    End Sub

    ''' <summary>
    ''' Reads the detail array of the DTO last stored in m_Dto. A DTO with no detail array leaves
    ''' the current lines untouched rather than clearing them.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()

        ' This test keeps MergeDtos from being called when the DTO carries no detail array. An
        ' empty array is not Nothing, so it still reaches MergeDtos. Whether that clears anything
        ' is decided by MergeDtos, not here.
        If m_Dto.PurchaseOrderDtls IsNot Nothing Then
            ' Only the array is handed over. How lines that are missing from it, or that match
            ' existing lines, are treated is decided inside MergeDtos. This method adds no
            ' filtering of its own.
            PurchaseOrderDtls.MergeDtos(m_Dto.PurchaseOrderDtls)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' This flag is not tracked. It raises no notification, is not in the snapshots, is not carried
    ''' in DTOs or clones, and both constructors reset it to False.
    ''' </summary>
    Public Property Selected As Boolean

    ''' <summary>
    ''' Each constructor creates this collection with Me as its owner before doing anything else.
    ''' The field is therefore never Nothing right after construction, unless a caller later assigns
    ''' Nothing through the property.
    ''' </summary>
    Private m_PurchaseOrderDtls As PurchaseOrderDtlCollection
    ''' <summary>
    ''' Assigning a new collection does not change ChildCollections. The instance registered there
    ''' is the one that existed when LoadNew ran.
    ''' </summary>
    Public Property PurchaseOrderDtls() As PurchaseOrderDtlCollection
        Get
            ' Returns the stored reference itself. Callers that add or remove lines work on the
            ' live collection that GetChildDtos later reads, so their edits show up in the next
            ' DTO.
            Return m_PurchaseOrderDtls
        End Get
        Set(ByVal Value As PurchaseOrderDtlCollection)
            ' Accepts Nothing and raises no PropertyChanged. With Nothing stored, the first LINQ
            ' query in GetChildDtos has no source and throws an ArgumentNullException. A caller
            ' that swaps collections should also keep in mind that ChildCollections still holds
            ' the old one.
            m_PurchaseOrderDtls = Value
        End Set
    End Property

    ''' <summary>
    ''' This amount is outside the change tracking. It raises no notification, has no original or
    ''' undo copy, and is not carried by GetDto, LoadDataFromDto, GetClone or either constructor.
    ''' </summary>
    Private m_Unreceived_Amount_NR As Nullable(Of Decimal)
    Public Property Unreceived_Amount_NR() As Nullable(Of Decimal)
        Get
            ' An unset amount reads as zero, so callers cannot tell "not set" from a real 0.
            If m_Unreceived_Amount_NR Is Nothing Then
                ' A fresh Nullable holding 0 is returned, so HasValue is True for every caller.
                ' Code that tests HasValue to decide whether an amount was supplied always takes
                ' the "supplied" path.
                Return New Nullable(Of Decimal)(Decimal.Zero)
            Else
                ' The stored amount is returned as-is, scale included. A stored 12.50 reads back
                ' as 12.50.
                Return New Nullable(Of Decimal)(m_Unreceived_Amount_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Stores the value with no comparison and no NotifyPropertyChanged, unlike the tracked
            ' properties. Assigning Nothing stores Nothing, and the getter then reports 0 again.
            m_Unreceived_Amount_NR = Value
        End Set
    End Property

    ''' <summary>
    ''' The detail collection is created before LoadNew, because LoadNew registers that instance.
    ''' This constructor does not call LoadDefaults.
    ''' </summary>
    Public Sub New()
        ' This has to come before LoadNew, two lines below, because LoadNew registers whatever
        ' this field holds at that moment. If the order were swapped, Nothing would be added to
        ' ChildCollections.
        m_PurchaseOrderDtls = New PurchaseOrderDtlCollection(Me)
        ' Selected is an auto-property, so this raises nothing. It only makes the starting value
        ' explicit.
        Selected = False
        ' LoadDefaults is not called here. Every header field starts as Nothing until a caller
        ' runs LoadDefaults, and that needs ParentList to be set first.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Builds an order straight from stored values. Fields are written directly, so no change
    ''' notifications are raised. AcceptChanges is not called, so the Original values stay Nothing
    ''' until it is. Like the parameterless constructor, this one calls LoadNew, so the detail
    ''' collection is added to ChildCollections. Unreceived_Amount_NR is not among the
    ''' parameters and reads as zero.
    ''' </summary>
    Public Sub New(ByVal nPO_ID As Nullable(Of Decimal), ByVal nPO_No_TX As String, ByVal nVendor_ID As Nullable(Of Decimal), ByVal nVendor_Name_TX As String, ByVal nVendor_Address_ID As Nullable(Of Decimal), ByVal nRef_PO_Sts_CD As String, ByVal nPO_DT As Nullable(Of DateTime), ByVal nShip_DT As Nullable(Of DateTime), ByVal nCancel_DT As Nullable(Of DateTime), ByVal nShip_To_Warehouse_ID As Nullable(Of Decimal), ByVal nShip_To_Name_TX As String, ByVal nShip_To_Address_ID As Nullable(Of Decimal), ByVal nRef_Terms_ID As Nullable(Of Decimal), ByVal nPay_To_Vendor_ID As Nullable(Of Decimal), ByVal nPay_To_Name_TX As String, ByVal nPay_To_Address_ID As Nullable(Of Decimal), ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nVendor_Address_TX As String, ByVal nVendor_Address_City_TX As String, ByVal nVendor_Address_State_TX As String, ByVal nVendor_Address_Zip_TX As String, ByVal nVendor_Address_Country_TX As String, ByVal nShip_To_Address_TX As String, ByVal nShip_To_Address_City_TX As String, ByVal nShip_To_Address_State_TX As String, ByVal nShip_To_Address_Zip_TX As String, ByVal nShip_To_Address_Country As String, ByVal nShip_To_Phone_TX As String, ByVal nPay_To_Address_TX As String, ByVal nPay_To_Address_City_TX As String, ByVal nPay_To_Address_State_TX As String, ByVal nPay_To_Address_Zip_TX As String, ByVal nPay_To_Address_Country As String, ByVal nTotalCost_NR As Nullable(Of Decimal), ByVal nShip_Type_CD As String, ByVal nNotes_TX As String, ByVal nOwn_BY As Nullable(Of Decimal), ByVal nStatus As String, ByVal nVendor_Order_No_TX As String, ByVal nVendor_Account_TX As String, ByVal nCreated_From_Invoice_ID As Nullable(Of Decimal), ByVal ninvoiceno_tx As String, ByVal nCreated_From_Mfg_Order_ID As Nullable(Of Decimal), ByVal nMfg_Order_Name_TX As String, ByVal nShipVia As String, ByVal nTerms_Name_TX As String)
        ' Same first steps as the parameterless constructor, in the same order. The collection is
        ' registered before any stored value is written, so the field writes below cannot affect
        ' that registration.
        m_PurchaseOrderDtls = New PurchaseOrderDtlCollection(Me)
        Selected = False
        LoadNew()
        ' Direct writes skip the setter rules. An argument of "" is kept as "", whereas assigning
        ' "" through a setter onto a field holding Nothing would leave Nothing. A decimal argument
        ' keeps the exact scale passed in.
        m_PO_ID = nPO_ID
        ' No duplicate check happens here, since this constructor does not call Validate. An order
        ' built with a number that is already in use carries no error until Validate is run for
        ' "PO_No_TX".
        m_PO_No_TX = nPO_No_TX
        m_Vendor_ID = nVendor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Vendor_Address_ID = nVendor_Address_ID
        ' Ref_PO_Sts_CD and Status both come straight from the arguments. Neither is set to "OPEN"
        ' here, even when Nothing is passed.
        m_Ref_PO_Sts_CD = nRef_PO_Sts_CD
        m_PO_DT = nPO_DT
        m_Ship_DT = nShip_DT
        m_Cancel_DT = nCancel_DT
        m_Ship_To_Warehouse_ID = nShip_To_Warehouse_ID
        m_Ship_To_Name_TX = nShip_To_Name_TX
        m_Ship_To_Address_ID = nShip_To_Address_ID
        m_Ref_Terms_ID = nRef_Terms_ID
        m_Pay_To_Vendor_ID = nPay_To_Vendor_ID
        m_Pay_To_Name_TX = nPay_To_Name_TX
        m_Pay_To_Address_ID = nPay_To_Address_ID
        ' The creation and modification values are stored exactly as passed, including their
        ' DateTimeKind. This class does not fill them in on its own.
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Vendor_Address_TX = nVendor_Address_TX
        m_Vendor_Address_City_TX = nVendor_Address_City_TX
        m_Vendor_Address_State_TX = nVendor_Address_State_TX
        m_Vendor_Address_Zip_TX = nVendor_Address_Zip_TX
        m_Vendor_Address_Country_TX = nVendor_Address_Country_TX
        m_Ship_To_Address_TX = nShip_To_Address_TX
        m_Ship_To_Address_City_TX = nShip_To_Address_City_TX
        m_Ship_To_Address_State_TX = nShip_To_Address_State_TX
        m_Ship_To_Address_Zip_TX = nShip_To_Address_Zip_TX
        m_Ship_To_Address_Country = nShip_To_Address_Country
        m_Ship_To_Phone_TX = nShip_To_Phone_TX
        m_Pay_To_Address_TX = nPay_To_Address_TX
        m_Pay_To_Address_City_TX = nPay_To_Address_City_TX
        m_Pay_To_Address_State_TX = nPay_To_Address_State_TX
        m_Pay_To_Address_Zip_TX = nPay_To_Address_Zip_TX
        m_Pay_To_Address_Country = nPay_To_Address_Country
        m_TotalCost_NR = nTotalCost_NR
        m_Ship_Type_CD = nShip_Type_CD
        m_Notes_TX = nNotes_TX
        ' The owner comes from the argument and the current user is not looked up. This
        ' constructor therefore works while ParentList is still Nothing, unlike LoadDefaults.
        m_Own_BY = nOwn_BY
        m_Status = nStatus
        m_Vendor_Order_No_TX = nVendor_Order_No_TX
        m_Vendor_Account_TX = nVendor_Account_TX
        m_Created_From_Invoice_ID = nCreated_From_Invoice_ID
        m_invoiceno_tx = ninvoiceno_tx
        m_Created_From_Mfg_Order_ID = nCreated_From_Mfg_Order_ID
        m_Mfg_Order_Name_TX = nMfg_Order_Name_TX
        m_ShipVia = nShipVia
        ' This is the last field write. m_Dto, m_DtoGUID and the Org and Old copies are left
        ' untouched, so none of them reflect the values just stored.
        m_Terms_Name_TX = nTerms_Name_TX
    End Sub

    ''' <summary>
    ''' This is the back-reference used by LoadDefaults, Validate and CancelEdit. Validate and
    ''' CancelEdit accept Nothing, but LoadDefaults requires it. It is Friend, so code in the same
    ''' assembly can set it without the property.
    ''' </summary>
    Friend m_ParentList As PurchaseOrderCollection
    Public Property ParentList() As PurchaseOrderCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As PurchaseOrderCollection)
            ' Setting this does not add the order to the collection, and it does not remove it
            ' from any earlier one. It only records the reference that LoadDefaults, Validate and
            ' CancelEdit read, and it raises no PropertyChanged.
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the originals reported by the Original properties, then lets the
    ''' base class finish. Fields are copied rather than set through properties, so nothing is
    ''' raised. This method leaves the m_Old undo fields alone.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' Unreceived_Amount_NR, Selected and DtoGUID have no original copy. Nothing in this method
        ' covers them, so they cannot be compared against a baseline.
        m_OrgPO_ID = m_PO_ID
        m_OrgPO_No_TX = m_PO_No_TX
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgVendor_Address_ID = m_Vendor_Address_ID
        m_OrgRef_PO_Sts_CD = m_Ref_PO_Sts_CD
        m_OrgPO_DT = m_PO_DT
        m_OrgShip_DT = m_Ship_DT
        m_OrgCancel_DT = m_Cancel_DT
        m_OrgShip_To_Warehouse_ID = m_Ship_To_Warehouse_ID
        m_OrgShip_To_Name_TX = m_Ship_To_Name_TX
        m_OrgShip_To_Address_ID = m_Ship_To_Address_ID
        m_OrgRef_Terms_ID = m_Ref_Terms_ID
        m_OrgPay_To_Vendor_ID = m_Pay_To_Vendor_ID
        m_OrgPay_To_Name_TX = m_Pay_To_Name_TX
        m_OrgPay_To_Address_ID = m_Pay_To_Address_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgVendor_Address_TX = m_Vendor_Address_TX
        m_OrgVendor_Address_City_TX = m_Vendor_Address_City_TX
        m_OrgVendor_Address_State_TX = m_Vendor_Address_State_TX
        m_OrgVendor_Address_Zip_TX = m_Vendor_Address_Zip_TX
        m_OrgVendor_Address_Country_TX = m_Vendor_Address_Country_TX
        m_OrgShip_To_Address_TX = m_Ship_To_Address_TX
        m_OrgShip_To_Address_City_TX = m_Ship_To_Address_City_TX
        m_OrgShip_To_Address_State_TX = m_Ship_To_Address_State_TX
        m_OrgShip_To_Address_Zip_TX = m_Ship_To_Address_Zip_TX
        m_OrgShip_To_Address_Country = m_Ship_To_Address_Country
        m_OrgShip_To_Phone_TX = m_Ship_To_Phone_TX
        m_OrgPay_To_Address_TX = m_Pay_To_Address_TX
        m_OrgPay_To_Address_City_TX = m_Pay_To_Address_City_TX
        m_OrgPay_To_Address_State_TX = m_Pay_To_Address_State_TX
        m_OrgPay_To_Address_Zip_TX = m_Pay_To_Address_Zip_TX
        m_OrgPay_To_Address_Country = m_Pay_To_Address_Country
        m_OrgTotalCost_NR = m_TotalCost_NR
        m_OrgShip_Type_CD = m_Ship_Type_CD
        m_OrgNotes_TX = m_Notes_TX
        m_OrgOwn_BY = m_Own_BY
        m_OrgStatus = m_Status
        m_OrgVendor_Order_No_TX = m_Vendor_Order_No_TX
        m_OrgVendor_Account_TX = m_Vendor_Account_TX
        m_OrgCreated_From_Invoice_ID = m_Created_From_Invoice_ID
        m_Orginvoiceno_tx = m_invoiceno_tx
        m_OrgCreated_From_Mfg_Order_ID = m_Created_From_Mfg_Order_ID
        m_OrgMfg_Order_Name_TX = m_Mfg_Order_Name_TX
        m_OrgShipVia = m_ShipVia
        ' After this last copy, each Original property equals its current property. Comparing them
        ' field by field therefore shows no difference until the next edit goes through a setter
        ' or a direct field write.
        m_OrgTerms_Name_TX = m_Terms_Name_TX

        ' The base call comes after the originals already hold the current values.
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The undo snapshot is taken only on the first call. Later calls while m_Editing is True leave
    ''' it alone. Repeated BeginEdit calls for one edit therefore do not move the restore point to
    ''' partly edited values.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' m_Editing is not declared in this class. Within this class, only CancelEdit resets it to
        ' False, so the snapshot below is retaken only after a CancelEdit has run in between.
        If m_Editing = False Then
            ' PO_ID is part of the snapshot. A key assigned during the edit is rolled back by
            ' CancelEdit. For example, with PO_ID Nothing at BeginEdit and 42 assigned later,
            ' CancelEdit puts Nothing back.
            m_OldPO_ID = m_PO_ID
            m_OldPO_No_TX = m_PO_No_TX
            m_OldVendor_ID = m_Vendor_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldVendor_Address_ID = m_Vendor_Address_ID
            m_OldRef_PO_Sts_CD = m_Ref_PO_Sts_CD
            m_OldPO_DT = m_PO_DT
            m_OldShip_DT = m_Ship_DT
            m_OldCancel_DT = m_Cancel_DT
            m_OldShip_To_Warehouse_ID = m_Ship_To_Warehouse_ID
            m_OldShip_To_Name_TX = m_Ship_To_Name_TX
            m_OldShip_To_Address_ID = m_Ship_To_Address_ID
            m_OldRef_Terms_ID = m_Ref_Terms_ID
            m_OldPay_To_Vendor_ID = m_Pay_To_Vendor_ID
            m_OldPay_To_Name_TX = m_Pay_To_Name_TX
            m_OldPay_To_Address_ID = m_Pay_To_Address_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldVendor_Address_TX = m_Vendor_Address_TX
            m_OldVendor_Address_City_TX = m_Vendor_Address_City_TX
            m_OldVendor_Address_State_TX = m_Vendor_Address_State_TX
            m_OldVendor_Address_Zip_TX = m_Vendor_Address_Zip_TX
            m_OldVendor_Address_Country_TX = m_Vendor_Address_Country_TX
            m_OldShip_To_Address_TX = m_Ship_To_Address_TX
            m_OldShip_To_Address_City_TX = m_Ship_To_Address_City_TX
            m_OldShip_To_Address_State_TX = m_Ship_To_Address_State_TX
            m_OldShip_To_Address_Zip_TX = m_Ship_To_Address_Zip_TX
            m_OldShip_To_Address_Country = m_Ship_To_Address_Country
            m_OldShip_To_Phone_TX = m_Ship_To_Phone_TX
            m_OldPay_To_Address_TX = m_Pay_To_Address_TX
            m_OldPay_To_Address_City_TX = m_Pay_To_Address_City_TX
            m_OldPay_To_Address_State_TX = m_Pay_To_Address_State_TX
            m_OldPay_To_Address_Zip_TX = m_Pay_To_Address_Zip_TX
            m_OldPay_To_Address_Country = m_Pay_To_Address_Country
            m_OldTotalCost_NR = m_TotalCost_NR
            m_OldShip_Type_CD = m_Ship_Type_CD
            m_OldNotes_TX = m_Notes_TX
            m_OldOwn_BY = m_Own_BY
            m_OldStatus = m_Status
            m_OldVendor_Order_No_TX = m_Vendor_Order_No_TX
            m_OldVendor_Account_TX = m_Vendor_Account_TX
            m_OldCreated_From_Invoice_ID = m_Created_From_Invoice_ID
            m_Oldinvoiceno_tx = m_invoiceno_tx
            m_OldCreated_From_Mfg_Order_ID = m_Created_From_Mfg_Order_ID
            m_OldMfg_Order_Name_TX = m_Mfg_Order_Name_TX
            m_OldShipVia = m_ShipVia
            ' Selected, DtoGUID, Unreceived_Amount_NR and the detail lines have no snapshot.
            ' CancelEdit leaves any change to them in place.
            m_OldTerms_Name_TX = m_Terms_Name_TX
        End If

        ' This runs even when the snapshot block was skipped. Setting True over True changes
        ' nothing.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' The snapshot is written back into the fields directly, not through the setters. No
    ''' PropertyChanged is raised for the restored values, so bound controls are not told of the
    ''' restore by this class.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Outside an open edit, the m_Old fields hold an older snapshot, or Nothing if no snapshot
        ' was ever taken. Skipping the restore keeps current values from being overwritten by that
        ' stale data.
        If m_Editing Then

            ' Example: PO_No_TX is "A-1" at BeginEdit and is changed to "A-2", then CancelEdit
            ' runs. The field returns to "A-1". PropertyChanged was raised for "A-2" but is not
            ' raised for the return. Any "must be unique" message recorded for "A-2" also stays,
            ' because m_ErrorList is not touched here.
            m_PO_ID = m_OldPO_ID
            m_PO_No_TX = m_OldPO_No_TX
            m_Vendor_ID = m_OldVendor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Vendor_Address_ID = m_OldVendor_Address_ID
            m_Ref_PO_Sts_CD = m_OldRef_PO_Sts_CD
            m_PO_DT = m_OldPO_DT
            m_Ship_DT = m_OldShip_DT
            m_Cancel_DT = m_OldCancel_DT
            m_Ship_To_Warehouse_ID = m_OldShip_To_Warehouse_ID
            m_Ship_To_Name_TX = m_OldShip_To_Name_TX
            m_Ship_To_Address_ID = m_OldShip_To_Address_ID
            m_Ref_Terms_ID = m_OldRef_Terms_ID
            m_Pay_To_Vendor_ID = m_OldPay_To_Vendor_ID
            m_Pay_To_Name_TX = m_OldPay_To_Name_TX
            m_Pay_To_Address_ID = m_OldPay_To_Address_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Vendor_Address_TX = m_OldVendor_Address_TX
            m_Vendor_Address_City_TX = m_OldVendor_Address_City_TX
            m_Vendor_Address_State_TX = m_OldVendor_Address_State_TX
            m_Vendor_Address_Zip_TX = m_OldVendor_Address_Zip_TX
            m_Vendor_Address_Country_TX = m_OldVendor_Address_Country_TX
            m_Ship_To_Address_TX = m_OldShip_To_Address_TX
            m_Ship_To_Address_City_TX = m_OldShip_To_Address_City_TX
            m_Ship_To_Address_State_TX = m_OldShip_To_Address_State_TX
            m_Ship_To_Address_Zip_TX = m_OldShip_To_Address_Zip_TX
            m_Ship_To_Address_Country = m_OldShip_To_Address_Country
            m_Ship_To_Phone_TX = m_OldShip_To_Phone_TX
            m_Pay_To_Address_TX = m_OldPay_To_Address_TX
            m_Pay_To_Address_City_TX = m_OldPay_To_Address_City_TX
            m_Pay_To_Address_State_TX = m_OldPay_To_Address_State_TX
            m_Pay_To_Address_Zip_TX = m_OldPay_To_Address_Zip_TX
            m_Pay_To_Address_Country = m_OldPay_To_Address_Country
            m_TotalCost_NR = m_OldTotalCost_NR
            m_Ship_Type_CD = m_OldShip_Type_CD
            m_Notes_TX = m_OldNotes_TX
            m_Own_BY = m_OldOwn_BY
            m_Status = m_OldStatus
            m_Vendor_Order_No_TX = m_OldVendor_Order_No_TX
            m_Vendor_Account_TX = m_OldVendor_Account_TX
            m_Created_From_Invoice_ID = m_OldCreated_From_Invoice_ID
            m_invoiceno_tx = m_Oldinvoiceno_tx
            m_Created_From_Mfg_Order_ID = m_OldCreated_From_Mfg_Order_ID
            m_Mfg_Order_Name_TX = m_OldMfg_Order_Name_TX
            m_ShipVia = m_OldShipVia
            ' This is the last restored field. The Original values are not part of the restore and
            ' still hold the values from the last AcceptChanges.
            m_Terms_Name_TX = m_OldTerms_Name_TX

        End If

        ' This step runs whether or not an edit was open. A new object that has a parent list
        ' removes itself from that list on any CancelEdit call, not only on the first.
        If m_NewObject = True And Not m_ParentList Is Nothing Then
            ' m_NewObject is not declared in this class. And evaluates both operands, which is
            ' harmless here because neither one can throw. m_ParentList still refers to the
            ' collection after the removal, so a second CancelEdit on the same new order calls
            ' Remove on it again.
            m_ParentList.Remove(Me)
        End If

        ' This is cleared last, so the next BeginEdit takes a fresh snapshot of the values now in
        ' place.
        m_Editing = False

    End Sub

    ''' <summary>
    ''' Neither constructor sets this. GetClone gives each clone a fresh GUID, and LoadDataFromDto
    ''' copies one in from the DTO.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' This is the identity carried through DTO round trips: GetDto copies it out and
    ''' LoadDataFromDto copies it back. It is not in the snapshots, so CancelEdit does not restore
    ''' it.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            ' Raises no PropertyChanged and has no original copy. A change here does not show up
            ' as a field edit in this class.
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds the DTO most recently built by GetDto or loaded by LoadDataFromDto. GetChildDtos
    ''' writes into it and LoadDataInChildDtos reads from it, so both depend on which of those two
    ''' ran last.
    ''' </summary>
    Private m_Dto As dtoPurchaseOrder
    ''' <summary>
    ''' These are the backing fields. Constructors, AcceptChanges and CancelEdit write them
    ''' directly, and only the property setters below raise PropertyChanged.
    ''' </summary>
    Private m_PO_ID As Nullable(Of Decimal)
    Private m_PO_No_TX As String
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Vendor_Address_ID As Nullable(Of Decimal)
    Private m_Ref_PO_Sts_CD As String
    Private m_PO_DT As Nullable(Of DateTime)
    Private m_Ship_DT As Nullable(Of DateTime)
    Private m_Cancel_DT As Nullable(Of DateTime)
    Private m_Ship_To_Warehouse_ID As Nullable(Of Decimal)
    Private m_Ship_To_Name_TX As String
    Private m_Ship_To_Address_ID As Nullable(Of Decimal)
    Private m_Ref_Terms_ID As Nullable(Of Decimal)
    Private m_Pay_To_Vendor_ID As Nullable(Of Decimal)
    Private m_Pay_To_Name_TX As String
    Private m_Pay_To_Address_ID As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' LoadDefaults puts "Y" here. Nothing in this class limits the field to "Y" or "N". Any
    ''' non-blank string passed to the setter is stored.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Vendor_Address_TX As String
    Private m_Vendor_Address_City_TX As String
    Private m_Vendor_Address_State_TX As String
    Private m_Vendor_Address_Zip_TX As String
    Private m_Vendor_Address_Country_TX As String
    Private m_Ship_To_Address_TX As String
    Private m_Ship_To_Address_City_TX As String
    Private m_Ship_To_Address_State_TX As String
    Private m_Ship_To_Address_Zip_TX As String
    Private m_Ship_To_Address_Country As String
    Private m_Ship_To_Phone_TX As String
    Private m_Pay_To_Address_TX As String
    Private m_Pay_To_Address_City_TX As String
    Private m_Pay_To_Address_State_TX As String
    Private m_Pay_To_Address_Zip_TX As String
    Private m_Pay_To_Address_Country As String
    Private m_TotalCost_NR As Nullable(Of Decimal)
    Private m_Ship_Type_CD As String
    Private m_Notes_TX As String
    Private m_Own_BY As Nullable(Of Decimal)
    Private m_Status As String
    Private m_Vendor_Order_No_TX As String
    Private m_Vendor_Account_TX As String
    Private m_Created_From_Invoice_ID As Nullable(Of Decimal)
    Private m_invoiceno_tx As String
    Private m_Created_From_Mfg_Order_ID As Nullable(Of Decimal)
    Private m_Mfg_Order_Name_TX As String
    Private m_ShipVia As String
    Private m_Terms_Name_TX As String

    ''' <summary>
    ''' This is the value returned by PkId. Validate excludes this row from the duplicate search
    ''' only when it is greater than 0.
    ''' </summary>
    Public Property PO_ID() As Nullable(Of Decimal)
        Get
            ' Nullable is a value type, so callers get a copy and cannot change the stored field
            ' through it.
            If m_PO_ID Is Nothing Then
                ' The parameterless New gives a Nullable with no value, which is the same as
                ' Nothing to any caller.
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_PO_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' This setter stores and notifies in three cases only: Nothing to a value, a value to
            ' Nothing, or one value to a different value. Assigning Nothing over Nothing, or a
            ' value equal to the stored one, raises no PropertyChanged, so listeners see no edit.
            ' Every Nullable property below follows this pattern.
            If Not Value Is Nothing And m_PO_ID Is Nothing Then
                m_PO_ID = Value
                ' The field is written before NotifyPropertyChanged is called. A handler that
                ' reads PO_ID during the notification sees the new key, not the old one.
                NotifyPropertyChanged("PO_ID")
            ElseIf Not m_PO_ID Is Nothing And Value Is Nothing Then
                m_PO_ID = Value
                NotifyPropertyChanged("PO_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_PO_ID Is Nothing AndAlso Not Value.Equals(m_PO_ID) Then
                m_PO_ID = Value
                NotifyPropertyChanged("PO_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This is the field checked for blank and duplicate values in Validate.
    ''' </summary>
    Public Property PO_No_TX() As String
        Get
            ' Returns the stored reference unchanged. A blank is returned exactly as held, either
            ' "" or Nothing, depending on how the field was last written.
            Return m_PO_No_TX
        End Get
        Set(ByVal Value As String)
            ' Null and empty count as the same value in this setter. Assigning "" over Nothing, or
            ' Nothing over "", stores nothing and raises no notification, so the field keeps
            ' whichever of the two it already held. A value is stored and reported only when it
            ' goes from blank to non-blank, from non-blank to blank, or between two different
            ' non-blank strings. String.Equals is ordinal and case-sensitive, so "po-1" replacing
            ' "PO-1" counts as a change. Every String property below uses this same rule.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PO_No_TX) Then
                m_PO_No_TX = Value
                ' Nothing in this setter calls Validate. A new number is checked for blanks and
                ' duplicates only when Validate runs with "PO_No_TX".
                NotifyPropertyChanged("PO_No_TX")
            ElseIf Not String.IsNullOrEmpty(m_PO_No_TX) And String.IsNullOrEmpty(Value) Then
                m_PO_No_TX = Value
                NotifyPropertyChanged("PO_No_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PO_No_TX) AndAlso Not Value.Equals(m_PO_No_TX) Then
                m_PO_No_TX = Value
                NotifyPropertyChanged("PO_No_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Worked through with 7 stored: assigning 7 stores nothing and raises nothing, assigning 8
    ''' takes the third branch, and assigning Nothing takes the second branch and leaves the field
    ''' Nothing.
    ''' </summary>
    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            If m_Vendor_ID Is Nothing Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Vendor_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Vendor_ID Is Nothing Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Not m_Vendor_ID Is Nothing And Value Is Nothing Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Vendor_ID Is Nothing AndAlso Not Value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored on its own. Setting Vendor_ID does not fill or clear this name, and changing the name
    ''' does not touch the ID.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not Value.Equals(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Setting this ID leaves the vendor address text, city, state, zip and country as they are.
    ''' Each of those has its own setter and is never derived from the ID here.
    ''' </summary>
    Public Property Vendor_Address_ID() As Nullable(Of Decimal)
        Get
            If m_Vendor_Address_ID Is Nothing Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Vendor_Address_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Vendor_Address_ID Is Nothing Then
                m_Vendor_Address_ID = Value
                NotifyPropertyChanged("Vendor_Address_ID")
            ElseIf Not m_Vendor_Address_ID Is Nothing And Value Is Nothing Then
                m_Vendor_Address_ID = Value
                NotifyPropertyChanged("Vendor_Address_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Vendor_Address_ID Is Nothing AndAlso Not Value.Equals(m_Vendor_Address_ID) Then
                m_Vendor_Address_ID = Value
                NotifyPropertyChanged("Vendor_Address_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' LoadDefaults sets this to "OPEN". The comparison is case-sensitive, so "Open" replacing
    ''' "OPEN" is stored and reported as a change.
    ''' </summary>
    Public Property Ref_PO_Sts_CD() As String
        Get
            Return m_Ref_PO_Sts_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_PO_Sts_CD) Then
                m_Ref_PO_Sts_CD = Value
                NotifyPropertyChanged("Ref_PO_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_PO_Sts_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_PO_Sts_CD = Value
                NotifyPropertyChanged("Ref_PO_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_PO_Sts_CD) AndAlso Not Value.Equals(m_Ref_PO_Sts_CD) Then
                m_Ref_PO_Sts_CD = Value
                NotifyPropertyChanged("Ref_PO_Sts_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' LoadDefaults fills this with the current date and time.
    ''' </summary>
    Public Property PO_DT() As Nullable(Of DateTime)
        Get
            ' New Nullable(Of DateTime) with the stored value keeps its Kind. The local time
            ' written by LoadDefaults reads back as local time.
            If m_PO_DT Is Nothing Then
                Return New Nullable(Of DateTime)
            Else
                Return New Nullable(Of DateTime)(m_PO_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' DateTime equality compares ticks only. A new value that differs from the stored one
            ' only in its Kind is treated as unchanged and is not stored. This applies to every
            ' date setter in the class.
            If Not Value Is Nothing And m_PO_DT Is Nothing Then
                m_PO_DT = Value
                NotifyPropertyChanged("PO_DT")
            ElseIf Not m_PO_DT Is Nothing And Value Is Nothing Then
                m_PO_DT = Value
                NotifyPropertyChanged("PO_DT")
            ElseIf Not Value Is Nothing AndAlso Not m_PO_DT Is Nothing AndAlso Not Value.Equals(m_PO_DT) Then
                m_PO_DT = Value
                NotifyPropertyChanged("PO_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' No ordering is enforced between PO_DT, Ship_DT and Cancel_DT. A Ship_DT earlier than PO_DT
    ''' is stored and reported like any other value.
    ''' </summary>
    Public Property Ship_DT() As Nullable(Of DateTime)
        Get
            If m_Ship_DT Is Nothing Then
                Return New Nullable(Of DateTime)
            Else
                Return New Nullable(Of DateTime)(m_Ship_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Not Value Is Nothing And m_Ship_DT Is Nothing Then
                m_Ship_DT = Value
                NotifyPropertyChanged("Ship_DT")
            ElseIf Not m_Ship_DT Is Nothing And Value Is Nothing Then
                m_Ship_DT = Value
                NotifyPropertyChanged("Ship_DT")
            ElseIf Not Value Is Nothing AndAlso Not m_Ship_DT Is Nothing AndAlso Not Value.Equals(m_Ship_DT) Then
                m_Ship_DT = Value
                NotifyPropertyChanged("Ship_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Setting or clearing Cancel_DT changes neither Ref_PO_Sts_CD nor Status. Any link between a
    ''' cancel date and a status has to be set by the caller.
    ''' </summary>
    Public Property Cancel_DT() As Nullable(Of DateTime)
        Get
            If m_Cancel_DT Is Nothing Then
                Return New Nullable(Of DateTime)
            Else
                Return New Nullable(Of DateTime)(m_Cancel_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Not Value Is Nothing And m_Cancel_DT Is Nothing Then
                m_Cancel_DT = Value
                NotifyPropertyChanged("Cancel_DT")
            ElseIf Not m_Cancel_DT Is Nothing And Value Is Nothing Then
                m_Cancel_DT = Value
                NotifyPropertyChanged("Cancel_DT")
            ElseIf Not Value Is Nothing AndAlso Not m_Cancel_DT Is Nothing AndAlso Not Value.Equals(m_Cancel_DT) Then
                m_Cancel_DT = Value
                NotifyPropertyChanged("Cancel_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Independent of Ship_To_Address_ID and of the ship-to text fields. Choosing a warehouse here
    ''' fills in no name or address.
    ''' </summary>
    Public Property Ship_To_Warehouse_ID() As Nullable(Of Decimal)
        Get
            If m_Ship_To_Warehouse_ID Is Nothing Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Ship_To_Warehouse_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Ship_To_Warehouse_ID Is Nothing Then
                m_Ship_To_Warehouse_ID = Value
                NotifyPropertyChanged("Ship_To_Warehouse_ID")
            ElseIf Not m_Ship_To_Warehouse_ID Is Nothing And Value Is Nothing Then
                m_Ship_To_Warehouse_ID = Value
                NotifyPropertyChanged("Ship_To_Warehouse_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Ship_To_Warehouse_ID Is Nothing AndAlso Not Value.Equals(m_Ship_To_Warehouse_ID) Then
                m_Ship_To_Warehouse_ID = Value
                NotifyPropertyChanged("Ship_To_Warehouse_ID")
            End If
        End Set
    End Property
    Public Property Ship_To_Name_TX() As String
        Get
            Return m_Ship_To_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_To_Name_TX) Then
                m_Ship_To_Name_TX = Value
                NotifyPropertyChanged("Ship_To_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ship_To_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Ship_To_Name_TX = Value
                NotifyPropertyChanged("Ship_To_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Name_TX) AndAlso Not Value.Equals(m_Ship_To_Name_TX) Then
                m_Ship_To_Name_TX = Value
                NotifyPropertyChanged("Ship_To_Name_TX")
            End If
        End Set
    End Property
    Public Property Ship_To_Address_ID() As Nullable(Of Decimal)
        Get
            If m_Ship_To_Address_ID Is Nothing Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Ship_To_Address_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Ship_To_Address_ID Is Nothing Then
                m_Ship_To_Address_ID = Value
                NotifyPropertyChanged("Ship_To_Address_ID")
            ElseIf Not m_Ship_To_Address_ID Is Nothing And Value Is Nothing Then
                m_Ship_To_Address_ID = Value
                NotifyPropertyChanged("Ship_To_Address_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Ship_To_Address_ID Is Nothing AndAlso Not Value.Equals(m_Ship_To_Address_ID) Then
                m_Ship_To_Address_ID = Value
                NotifyPropertyChanged("Ship_To_Address_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Independent of Terms_Name_TX. A new terms ID leaves the stored terms name unchanged until
    ''' that property is set too.
    ''' </summary>
    Public Property Ref_Terms_ID() As Nullable(Of Decimal)
        Get
            If m_Ref_Terms_ID Is Nothing Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Ref_Terms_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Ref_Terms_ID Is Nothing Then
                m_Ref_Terms_ID = Value
                NotifyPropertyChanged("Ref_Terms_ID")
            ElseIf Not m_Ref_Terms_ID Is Nothing And Value Is Nothing Then
                m_Ref_Terms_ID = Value
                NotifyPropertyChanged("Ref_Terms_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Ref_Terms_ID Is Nothing AndAlso Not Value.Equals(m_Ref_Terms_ID) Then
                m_Ref_Terms_ID = Value
                NotifyPropertyChanged("Ref_Terms_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Not tied to Vendor_ID. The pay-to vendor may match the ordering vendor or differ from it,
    ''' and neither setter updates the other.
    ''' </summary>
    Public Property Pay_To_Vendor_ID() As Nullable(Of Decimal)
        Get
            If m_Pay_To_Vendor_ID Is Nothing Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Pay_To_Vendor_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Pay_To_Vendor_ID Is Nothing Then
                m_Pay_To_Vendor_ID = Value
                NotifyPropertyChanged("Pay_To_Vendor_ID")
            ElseIf Not m_Pay_To_Vendor_ID Is Nothing And Value Is Nothing Then
                m_Pay_To_Vendor_ID = Value
                NotifyPropertyChanged("Pay_To_Vendor_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Pay_To_Vendor_ID Is Nothing AndAlso Not Value.Equals(m_Pay_To_Vendor_ID) Then
                m_Pay_To_Vendor_ID = Value
                NotifyPropertyChanged("Pay_To_Vendor_ID")
            End If
        End Set
    End Property
    Public Property Pay_To_Name_TX() As String
        Get
            Return m_Pay_To_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Pay_To_Name_TX) Then
                m_Pay_To_Name_TX = Value
                NotifyPropertyChanged("Pay_To_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Pay_To_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Pay_To_Name_TX = Value
                NotifyPropertyChanged("Pay_To_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Pay_To_Name_TX) AndAlso Not Value.Equals(m_Pay_To_Name_TX) Then
                m_Pay_To_Name_TX = Value
                NotifyPropertyChanged("Pay_To_Name_TX")
            End If
        End Set
    End Property
    Public Property Pay_To_Address_ID() As Nullable(Of Decimal)
        Get
            If m_Pay_To_Address_ID Is Nothing Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Pay_To_Address_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Pay_To_Address_ID Is Nothing Then
                m_Pay_To_Address_ID = Value
                NotifyPropertyChanged("Pay_To_Address_ID")
            ElseIf Not m_Pay_To_Address_ID Is Nothing And Value Is Nothing Then
                m_Pay_To_Address_ID = Value
                NotifyPropertyChanged("Pay_To_Address_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Pay_To_Address_ID Is Nothing AndAlso Not Value.Equals(m_Pay_To_Address_ID) Then
                m_Pay_To_Address_ID = Value
                NotifyPropertyChanged("Pay_To_Address_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' LoadDefaults leaves Creat_DT, Creat_BY, Mod_DT and Mod_BY as Nothing, and nothing else in
    ''' this class fills them. They hold only what a constructor, a DTO or a caller supplies.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If m_Creat_DT Is Nothing Then
                Return New Nullable(Of DateTime)
            Else
                Return New Nullable(Of DateTime)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Not Value Is Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not m_Creat_DT Is Nothing And Value Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not Value Is Nothing AndAlso Not m_Creat_DT Is Nothing AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If m_Mod_DT Is Nothing Then
                Return New Nullable(Of DateTime)
            Else
                Return New Nullable(Of DateTime)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Not Value Is Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not m_Mod_DT Is Nothing And Value Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not Value Is Nothing AndAlso Not m_Mod_DT Is Nothing AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Own_BY, which LoadDefaults fills from UserId, is a Nullable(Of Decimal). Creat_BY and Mod_BY
    ''' are strings, and this class never converts between the two kinds.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' LoadDefaults sets this to "Y".
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    Public Property Vendor_Address_TX() As String
        Get
            Return m_Vendor_Address_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Address_TX) Then
                m_Vendor_Address_TX = Value
                NotifyPropertyChanged("Vendor_Address_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Address_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Address_TX = Value
                NotifyPropertyChanged("Vendor_Address_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Address_TX) AndAlso Not Value.Equals(m_Vendor_Address_TX) Then
                m_Vendor_Address_TX = Value
                NotifyPropertyChanged("Vendor_Address_TX")
            End If
        End Set
    End Property
    Public Property Vendor_Address_City_TX() As String
        Get
            Return m_Vendor_Address_City_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Address_City_TX) Then
                m_Vendor_Address_City_TX = Value
                NotifyPropertyChanged("Vendor_Address_City_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Address_City_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Address_City_TX = Value
                NotifyPropertyChanged("Vendor_Address_City_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Address_City_TX) AndAlso Not Value.Equals(m_Vendor_Address_City_TX) Then
                m_Vendor_Address_City_TX = Value
                NotifyPropertyChanged("Vendor_Address_City_TX")
            End If
        End Set
    End Property
    Public Property Vendor_Address_State_TX() As String
        Get
            Return m_Vendor_Address_State_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Address_State_TX) Then
                m_Vendor_Address_State_TX = Value
                NotifyPropertyChanged("Vendor_Address_State_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Address_State_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Address_State_TX = Value
                NotifyPropertyChanged("Vendor_Address_State_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Address_State_TX) AndAlso Not Value.Equals(m_Vendor_Address_State_TX) Then
                m_Vendor_Address_State_TX = Value
                NotifyPropertyChanged("Vendor_Address_State_TX")
            End If
        End Set
    End Property
    Public Property Vendor_Address_Zip_TX() As String
        Get
            Return m_Vendor_Address_Zip_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Address_Zip_TX) Then
                m_Vendor_Address_Zip_TX = Value
                NotifyPropertyChanged("Vendor_Address_Zip_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Address_Zip_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Address_Zip_TX = Value
                NotifyPropertyChanged("Vendor_Address_Zip_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Address_Zip_TX) AndAlso Not Value.Equals(m_Vendor_Address_Zip_TX) Then
                m_Vendor_Address_Zip_TX = Value
                NotifyPropertyChanged("Vendor_Address_Zip_TX")
            End If
        End Set
    End Property
    Public Property Vendor_Address_Country_TX() As String
        Get
            Return m_Vendor_Address_Country_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Address_Country_TX) Then
                m_Vendor_Address_Country_TX = Value
                NotifyPropertyChanged("Vendor_Address_Country_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Address_Country_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Address_Country_TX = Value
                NotifyPropertyChanged("Vendor_Address_Country_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Address_Country_TX) AndAlso Not Value.Equals(m_Vendor_Address_Country_TX) Then
                m_Vendor_Address_Country_TX = Value
                NotifyPropertyChanged("Vendor_Address_Country_TX")
            End If
        End Set
    End Property
    Public Property Ship_To_Address_TX() As String
        Get
            Return m_Ship_To_Address_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_To_Address_TX) Then
                m_Ship_To_Address_TX = Value
                NotifyPropertyChanged("Ship_To_Address_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ship_To_Address_TX) And String.IsNullOrEmpty(Value) Then
                m_Ship_To_Address_TX = Value
                NotifyPropertyChanged("Ship_To_Address_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Address_TX) AndAlso Not Value.Equals(m_Ship_To_Address_TX) Then
                m_Ship_To_Address_TX = Value
                NotifyPropertyChanged("Ship_To_Address_TX")
            End If
        End Set
    End Property
    Public Property Ship_To_Address_City_TX() As String
        Get
            Return m_Ship_To_Address_City_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_To_Address_City_TX) Then
                m_Ship_To_Address_City_TX = Value
                NotifyPropertyChanged("Ship_To_Address_City_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ship_To_Address_City_TX) And String.IsNullOrEmpty(Value) Then
                m_Ship_To_Address_City_TX = Value
                NotifyPropertyChanged("Ship_To_Address_City_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Address_City_TX) AndAlso Not Value.Equals(m_Ship_To_Address_City_TX) Then
                m_Ship_To_Address_City_TX = Value
                NotifyPropertyChanged("Ship_To_Address_City_TX")
            End If
        End Set
    End Property
    Public Property Ship_To_Address_State_TX() As String
        Get
            Return m_Ship_To_Address_State_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_To_Address_State_TX) Then
                m_Ship_To_Address_State_TX = Value
                NotifyPropertyChanged("Ship_To_Address_State_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ship_To_Address_State_TX) And String.IsNullOrEmpty(Value) Then
                m_Ship_To_Address_State_TX = Value
                NotifyPropertyChanged("Ship_To_Address_State_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Address_State_TX) AndAlso Not Value.Equals(m_Ship_To_Address_State_TX) Then
                m_Ship_To_Address_State_TX = Value
                NotifyPropertyChanged("Ship_To_Address_State_TX")
            End If
        End Set
    End Property
    Public Property Ship_To_Address_Zip_TX() As String
        Get
            Return m_Ship_To_Address_Zip_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_To_Address_Zip_TX) Then
                m_Ship_To_Address_Zip_TX = Value
                NotifyPropertyChanged("Ship_To_Address_Zip_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ship_To_Address_Zip_TX) And String.IsNullOrEmpty(Value) Then
                m_Ship_To_Address_Zip_TX = Value
                NotifyPropertyChanged("Ship_To_Address_Zip_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Address_Zip_TX) AndAlso Not Value.Equals(m_Ship_To_Address_Zip_TX) Then
                m_Ship_To_Address_Zip_TX = Value
                NotifyPropertyChanged("Ship_To_Address_Zip_TX")
            End If
        End Set
    End Property
    Public Property Ship_To_Address_Country() As String
        Get
            Return m_Ship_To_Address_Country
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_To_Address_Country) Then
                m_Ship_To_Address_Country = Value
                NotifyPropertyChanged("Ship_To_Address_Country")
            ElseIf Not String.IsNullOrEmpty(m_Ship_To_Address_Country) And String.IsNullOrEmpty(Value) Then
                m_Ship_To_Address_Country = Value
                NotifyPropertyChanged("Ship_To_Address_Country")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Address_Country) AndAlso Not Value.Equals(m_Ship_To_Address_Country) Then
                m_Ship_To_Address_Country = Value
                NotifyPropertyChanged("Ship_To_Address_Country")
            End If
        End Set
    End Property
    Public Property Ship_To_Phone_TX() As String
        Get
            Return m_Ship_To_Phone_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_To_Phone_TX) Then
                m_Ship_To_Phone_TX = Value
                NotifyPropertyChanged("Ship_To_Phone_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ship_To_Phone_TX) And String.IsNullOrEmpty(Value) Then
                m_Ship_To_Phone_TX = Value
                NotifyPropertyChanged("Ship_To_Phone_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_To_Phone_TX) AndAlso Not Value.Equals(m_Ship_To_Phone_TX) Then
                m_Ship_To_Phone_TX = Value
                NotifyPropertyChanged("Ship_To_Phone_TX")
            End If
        End Set
    End Property
    Public Property Pay_To_Address_TX() As String
        Get
            Return m_Pay_To_Address_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Pay_To_Address_TX) Then
                m_Pay_To_Address_TX = Value
                NotifyPropertyChanged("Pay_To_Address_TX")
            ElseIf Not String.IsNullOrEmpty(m_Pay_To_Address_TX) And String.IsNullOrEmpty(Value) Then
                m_Pay_To_Address_TX = Value
                NotifyPropertyChanged("Pay_To_Address_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Pay_To_Address_TX) AndAlso Not Value.Equals(m_Pay_To_Address_TX) Then
                m_Pay_To_Address_TX = Value
                NotifyPropertyChanged("Pay_To_Address_TX")
            End If
        End Set
    End Property
    Public Property Pay_To_Address_City_TX() As String
        Get
            Return m_Pay_To_Address_City_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Pay_To_Address_City_TX) Then
                m_Pay_To_Address_City_TX = Value
                NotifyPropertyChanged("Pay_To_Address_City_TX")
            ElseIf Not String.IsNullOrEmpty(m_Pay_To_Address_City_TX) And String.IsNullOrEmpty(Value) Then
                m_Pay_To_Address_City_TX = Value
                NotifyPropertyChanged("Pay_To_Address_City_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Pay_To_Address_City_TX) AndAlso Not Value.Equals(m_Pay_To_Address_City_TX) Then
                m_Pay_To_Address_City_TX = Value
                NotifyPropertyChanged("Pay_To_Address_City_TX")
            End If
        End Set
    End Property
    Public Property Pay_To_Address_State_TX() As String
        Get
            Return m_Pay_To_Address_State_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Pay_To_Address_State_TX) Then
                m_Pay_To_Address_State_TX = Value
                NotifyPropertyChanged("Pay_To_Address_State_TX")
            ElseIf Not String.IsNullOrEmpty(m_Pay_To_Address_State_TX) And String.IsNullOrEmpty(Value) Then
                m_Pay_To_Address_State_TX = Value
                NotifyPropertyChanged("Pay_To_Address_State_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Pay_To_Address_State_TX) AndAlso Not Value.Equals(m_Pay_To_Address_State_TX) Then
                m_Pay_To_Address_State_TX = Value
                NotifyPropertyChanged("Pay_To_Address_State_TX")
            End If
        End Set
    End Property
    Public Property Pay_To_Address_Zip_TX() As String
        Get
            Return m_Pay_To_Address_Zip_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Pay_To_Address_Zip_TX) Then
                m_Pay_To_Address_Zip_TX = Value
                NotifyPropertyChanged("Pay_To_Address_Zip_TX")
            ElseIf Not String.IsNullOrEmpty(m_Pay_To_Address_Zip_TX) And String.IsNullOrEmpty(Value) Then
                m_Pay_To_Address_Zip_TX = Value
                NotifyPropertyChanged("Pay_To_Address_Zip_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Pay_To_Address_Zip_TX) AndAlso Not Value.Equals(m_Pay_To_Address_Zip_TX) Then
                m_Pay_To_Address_Zip_TX = Value
                NotifyPropertyChanged("Pay_To_Address_Zip_TX")
            End If
        End Set
    End Property
    Public Property Pay_To_Address_Country() As String
        Get
            Return m_Pay_To_Address_Country
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Pay_To_Address_Country) Then
                m_Pay_To_Address_Country = Value
                NotifyPropertyChanged("Pay_To_Address_Country")
            ElseIf Not String.IsNullOrEmpty(m_Pay_To_Address_Country) And String.IsNullOrEmpty(Value) Then
                m_Pay_To_Address_Country = Value
                NotifyPropertyChanged("Pay_To_Address_Country")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Pay_To_Address_Country) AndAlso Not Value.Equals(m_Pay_To_Address_Country) Then
                m_Pay_To_Address_Country = Value
                NotifyPropertyChanged("Pay_To_Address_Country")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The total is stored as given. Nothing in this class recomputes it from the detail lines, so
    ''' adding or removing a line leaves this value unchanged.
    ''' </summary>
    Public Property TotalCost_NR() As Nullable(Of Decimal)
        Get
            If m_TotalCost_NR Is Nothing Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_TotalCost_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Decimal equality ignores scale. With 10.50 stored, assigning 10.5 counts as no
            ' change, so the field keeps 10.50 and nothing is raised. The same holds for every
            ' Nullable(Of Decimal) setter in this class, including the IDs.
            If Not Value Is Nothing And m_TotalCost_NR Is Nothing Then
                m_TotalCost_NR = Value
                NotifyPropertyChanged("TotalCost_NR")
            ElseIf Not m_TotalCost_NR Is Nothing And Value Is Nothing Then
                m_TotalCost_NR = Value
                NotifyPropertyChanged("TotalCost_NR")
            ElseIf Not Value Is Nothing AndAlso Not m_TotalCost_NR Is Nothing AndAlso Not Value.Equals(m_TotalCost_NR) Then
                m_TotalCost_NR = Value
                NotifyPropertyChanged("TotalCost_NR")
            End If
        End Set
    End Property
    Public Property Ship_Type_CD() As String
        Get
            Return m_Ship_Type_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_Type_CD) Then
                m_Ship_Type_CD = Value
                NotifyPropertyChanged("Ship_Type_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ship_Type_CD) And String.IsNullOrEmpty(Value) Then
                m_Ship_Type_CD = Value
                NotifyPropertyChanged("Ship_Type_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_Type_CD) AndAlso Not Value.Equals(m_Ship_Type_CD) Then
                m_Ship_Type_CD = Value
                NotifyPropertyChanged("Ship_Type_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Notes are compared in full and ordinally. "note" replaced by "note " (with a trailing space)
    ''' is stored and reported as a change.
    ''' </summary>
    Public Property Notes_TX() As String
        Get
            Return m_Notes_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Notes_TX) Then
                m_Notes_TX = Value
                NotifyPropertyChanged("Notes_TX")
            ElseIf Not String.IsNullOrEmpty(m_Notes_TX) And String.IsNullOrEmpty(Value) Then
                m_Notes_TX = Value
                NotifyPropertyChanged("Notes_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Notes_TX) AndAlso Not Value.Equals(m_Notes_TX) Then
                m_Notes_TX = Value
                NotifyPropertyChanged("Notes_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' LoadDefaults fills this from the current user's UserId.
    ''' </summary>
    Public Property Own_BY() As Nullable(Of Decimal)
        Get
            ' Returns a copy of the owner value. After LoadDefaults it holds the current user's
            ' UserId unless a caller or DTO replaced it.
            If m_Own_BY Is Nothing Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Own_BY.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Own_BY Is Nothing Then
                m_Own_BY = Value
                NotifyPropertyChanged("Own_BY")
            ElseIf Not m_Own_BY Is Nothing And Value Is Nothing Then
                m_Own_BY = Value
                NotifyPropertyChanged("Own_BY")
            ElseIf Not Value Is Nothing AndAlso Not m_Own_BY Is Nothing AndAlso Not Value.Equals(m_Own_BY) Then
                m_Own_BY = Value
                NotifyPropertyChanged("Own_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This is separate from Ref_PO_Sts_CD. LoadDefaults sets that field and not this one.
    ''' </summary>
    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Status) Then
                m_Status = Value
                NotifyPropertyChanged("Status")
            ElseIf Not String.IsNullOrEmpty(m_Status) And String.IsNullOrEmpty(Value) Then
                m_Status = Value
                NotifyPropertyChanged("Status")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Status) AndAlso Not Value.Equals(m_Status) Then
                m_Status = Value
                NotifyPropertyChanged("Status")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Unlike PO_No_TX, this vendor order number is never checked by Validate for blanks or
    ''' duplicates.
    ''' </summary>
    Public Property Vendor_Order_No_TX() As String
        Get
            Return m_Vendor_Order_No_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Order_No_TX) Then
                m_Vendor_Order_No_TX = Value
                NotifyPropertyChanged("Vendor_Order_No_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Order_No_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Order_No_TX = Value
                NotifyPropertyChanged("Vendor_Order_No_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Order_No_TX) AndAlso Not Value.Equals(m_Vendor_Order_No_TX) Then
                m_Vendor_Order_No_TX = Value
                NotifyPropertyChanged("Vendor_Order_No_TX")
            End If
        End Set
    End Property
    Public Property Vendor_Account_TX() As String
        Get
            Return m_Vendor_Account_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Account_TX) Then
                m_Vendor_Account_TX = Value
                NotifyPropertyChanged("Vendor_Account_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Account_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Account_TX = Value
                NotifyPropertyChanged("Vendor_Account_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Account_TX) AndAlso Not Value.Equals(m_Vendor_Account_TX) Then
                m_Vendor_Account_TX = Value
                NotifyPropertyChanged("Vendor_Account_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Independent of invoiceno_tx. Setting the invoice ID does not fill in the invoice number
    ''' text.
    ''' </summary>
    Public Property Created_From_Invoice_ID() As Nullable(Of Decimal)
        Get
            If m_Created_From_Invoice_ID Is Nothing Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Created_From_Invoice_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Created_From_Invoice_ID Is Nothing Then
                m_Created_From_Invoice_ID = Value
                NotifyPropertyChanged("Created_From_Invoice_ID")
            ElseIf Not m_Created_From_Invoice_ID Is Nothing And Value Is Nothing Then
                m_Created_From_Invoice_ID = Value
                NotifyPropertyChanged("Created_From_Invoice_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Created_From_Invoice_ID Is Nothing AndAlso Not Value.Equals(m_Created_From_Invoice_ID) Then
                m_Created_From_Invoice_ID = Value
                NotifyPropertyChanged("Created_From_Invoice_ID")
            End If
        End Set
    End Property
    Public Property invoiceno_tx() As String
        Get
            Return m_invoiceno_tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_invoiceno_tx) Then
                m_invoiceno_tx = Value
                NotifyPropertyChanged("invoiceno_tx")
            ElseIf Not String.IsNullOrEmpty(m_invoiceno_tx) And String.IsNullOrEmpty(Value) Then
                m_invoiceno_tx = Value
                NotifyPropertyChanged("invoiceno_tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_invoiceno_tx) AndAlso Not Value.Equals(m_invoiceno_tx) Then
                m_invoiceno_tx = Value
                NotifyPropertyChanged("invoiceno_tx")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Independent of Mfg_Order_Name_TX. Each of the two is set and tracked on its own.
    ''' </summary>
    Public Property Created_From_Mfg_Order_ID() As Nullable(Of Decimal)
        Get
            If m_Created_From_Mfg_Order_ID Is Nothing Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Created_From_Mfg_Order_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Created_From_Mfg_Order_ID Is Nothing Then
                m_Created_From_Mfg_Order_ID = Value
                NotifyPropertyChanged("Created_From_Mfg_Order_ID")
            ElseIf Not m_Created_From_Mfg_Order_ID Is Nothing And Value Is Nothing Then
                m_Created_From_Mfg_Order_ID = Value
                NotifyPropertyChanged("Created_From_Mfg_Order_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Created_From_Mfg_Order_ID Is Nothing AndAlso Not Value.Equals(m_Created_From_Mfg_Order_ID) Then
                m_Created_From_Mfg_Order_ID = Value
                NotifyPropertyChanged("Created_From_Mfg_Order_ID")
            End If
        End Set
    End Property
    Public Property Mfg_Order_Name_TX() As String
        Get
            Return m_Mfg_Order_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mfg_Order_Name_TX) Then
                m_Mfg_Order_Name_TX = Value
                NotifyPropertyChanged("Mfg_Order_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Mfg_Order_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Mfg_Order_Name_TX = Value
                NotifyPropertyChanged("Mfg_Order_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mfg_Order_Name_TX) AndAlso Not Value.Equals(m_Mfg_Order_Name_TX) Then
                m_Mfg_Order_Name_TX = Value
                NotifyPropertyChanged("Mfg_Order_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Independent of Ship_Type_CD. The two shipping values are stored and compared separately.
    ''' </summary>
    Public Property ShipVia() As String
        Get
            Return m_ShipVia
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ShipVia) Then
                m_ShipVia = Value
                NotifyPropertyChanged("ShipVia")
            ElseIf Not String.IsNullOrEmpty(m_ShipVia) And String.IsNullOrEmpty(Value) Then
                m_ShipVia = Value
                NotifyPropertyChanged("ShipVia")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ShipVia) AndAlso Not Value.Equals(m_ShipVia) Then
                m_ShipVia = Value
                NotifyPropertyChanged("ShipVia")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This is the last tracked property. Every property from PO_ID down to here is copied by
    ''' GetDto, LoadDataFromDto, GetClone, AcceptChanges, BeginEdit and CancelEdit.
    ''' </summary>
    Public Property Terms_Name_TX() As String
        Get
            Return m_Terms_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Terms_Name_TX) Then
                m_Terms_Name_TX = Value
                NotifyPropertyChanged("Terms_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Terms_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Terms_Name_TX = Value
                NotifyPropertyChanged("Terms_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Terms_Name_TX) AndAlso Not Value.Equals(m_Terms_Name_TX) Then
                m_Terms_Name_TX = Value
                NotifyPropertyChanged("Terms_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The originals hold the values as of the last AcceptChanges and are Nothing until the first
    ''' one. They are separate from the m_Old fields used by BeginEdit and CancelEdit.
    ''' </summary>
    Private m_OrgPO_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' There is no setter, and only AcceptChanges writes the field. Before the first AcceptChanges
    ''' this returns Nothing even when PO_ID has a value, as happens right after the long
    ''' constructor.
    ''' </summary>
    Public ReadOnly Property OriginalPO_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgPO_ID
        End Get
    End Property
    Private m_OrgPO_No_TX As String
    ''' <summary>
    ''' Validate does not read this. A saved number re-entered unchanged still goes through the
    ''' store query, and only the PO_ID exclusion keeps it from matching its own row.
    ''' </summary>
    Public ReadOnly Property OriginalPO_No_TX() As String
        Get
            Return m_OrgPO_No_TX
        End Get
    End Property
    Private m_OrgVendor_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    Private m_OrgVendor_Name_TX As String
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property
    Private m_OrgVendor_Address_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalVendor_Address_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgVendor_Address_ID
        End Get
    End Property
    Private m_OrgRef_PO_Sts_CD As String
    Public ReadOnly Property OriginalRef_PO_Sts_CD() As String
        Get
            Return m_OrgRef_PO_Sts_CD
        End Get
    End Property
    Private m_OrgPO_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Keeps the Kind that PO_DT had at the last AcceptChanges, because the copy is a plain field
    ''' assignment.
    ''' </summary>
    Public ReadOnly Property OriginalPO_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgPO_DT
        End Get
    End Property
    Private m_OrgShip_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalShip_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgShip_DT
        End Get
    End Property
    Private m_OrgCancel_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalCancel_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCancel_DT
        End Get
    End Property
    Private m_OrgShip_To_Warehouse_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalShip_To_Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgShip_To_Warehouse_ID
        End Get
    End Property
    Private m_OrgShip_To_Name_TX As String
    Public ReadOnly Property OriginalShip_To_Name_TX() As String
        Get
            Return m_OrgShip_To_Name_TX
        End Get
    End Property
    Private m_OrgShip_To_Address_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalShip_To_Address_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgShip_To_Address_ID
        End Get
    End Property
    Private m_OrgRef_Terms_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalRef_Terms_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Terms_ID
        End Get
    End Property
    Private m_OrgPay_To_Vendor_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalPay_To_Vendor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgPay_To_Vendor_ID
        End Get
    End Property
    Private m_OrgPay_To_Name_TX As String
    Public ReadOnly Property OriginalPay_To_Name_TX() As String
        Get
            Return m_OrgPay_To_Name_TX
        End Get
    End Property
    Private m_OrgPay_To_Address_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalPay_To_Address_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgPay_To_Address_ID
        End Get
    End Property
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Private m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Private m_OrgMod_BY As String
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Private m_OrgVendor_Address_TX As String
    Public ReadOnly Property OriginalVendor_Address_TX() As String
        Get
            Return m_OrgVendor_Address_TX
        End Get
    End Property
    Private m_OrgVendor_Address_City_TX As String
    Public ReadOnly Property OriginalVendor_Address_City_TX() As String
        Get
            Return m_OrgVendor_Address_City_TX
        End Get
    End Property
    Private m_OrgVendor_Address_State_TX As String
    Public ReadOnly Property OriginalVendor_Address_State_TX() As String
        Get
            Return m_OrgVendor_Address_State_TX
        End Get
    End Property
    Private m_OrgVendor_Address_Zip_TX As String
    Public ReadOnly Property OriginalVendor_Address_Zip_TX() As String
        Get
            Return m_OrgVendor_Address_Zip_TX
        End Get
    End Property
    Private m_OrgVendor_Address_Country_TX As String
    Public ReadOnly Property OriginalVendor_Address_Country_TX() As String
        Get
            Return m_OrgVendor_Address_Country_TX
        End Get
    End Property
    Private m_OrgShip_To_Address_TX As String
    Public ReadOnly Property OriginalShip_To_Address_TX() As String
        Get
            Return m_OrgShip_To_Address_TX
        End Get
    End Property
    Private m_OrgShip_To_Address_City_TX As String
    Public ReadOnly Property OriginalShip_To_Address_City_TX() As String
        Get
            Return m_OrgShip_To_Address_City_TX
        End Get
    End Property
    Private m_OrgShip_To_Address_State_TX As String
    Public ReadOnly Property OriginalShip_To_Address_State_TX() As String
        Get
            Return m_OrgShip_To_Address_State_TX
        End Get
    End Property
    Private m_OrgShip_To_Address_Zip_TX As String
    Public ReadOnly Property OriginalShip_To_Address_Zip_TX() As String
        Get
            Return m_OrgShip_To_Address_Zip_TX
        End Get
    End Property
    Private m_OrgShip_To_Address_Country As String
    Public ReadOnly Property OriginalShip_To_Address_Country() As String
        Get
            Return m_OrgShip_To_Address_Country
        End Get
    End Property
    Private m_OrgShip_To_Phone_TX As String
    Public ReadOnly Property OriginalShip_To_Phone_TX() As String
        Get
            Return m_OrgShip_To_Phone_TX
        End Get
    End Property
    Private m_OrgPay_To_Address_TX As String
    Public ReadOnly Property OriginalPay_To_Address_TX() As String
        Get
            Return m_OrgPay_To_Address_TX
        End Get
    End Property
    Private m_OrgPay_To_Address_City_TX As String
    Public ReadOnly Property OriginalPay_To_Address_City_TX() As String
        Get
            Return m_OrgPay_To_Address_City_TX
        End Get
    End Property
    Private m_OrgPay_To_Address_State_TX As String
    Public ReadOnly Property OriginalPay_To_Address_State_TX() As String
        Get
            Return m_OrgPay_To_Address_State_TX
        End Get
    End Property
    Private m_OrgPay_To_Address_Zip_TX As String
    Public ReadOnly Property OriginalPay_To_Address_Zip_TX() As String
        Get
            Return m_OrgPay_To_Address_Zip_TX
        End Get
    End Property
    Private m_OrgPay_To_Address_Country As String
    Public ReadOnly Property OriginalPay_To_Address_Country() As String
        Get
            Return m_OrgPay_To_Address_Country
        End Get
    End Property
    Private m_OrgTotalCost_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Keeps the scale that was copied. Decimal equality ignores scale, so an original of 10.50 and
    ''' a current 10.5 compare as equal.
    ''' </summary>
    Public ReadOnly Property OriginalTotalCost_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgTotalCost_NR
        End Get
    End Property
    Private m_OrgShip_Type_CD As String
    Public ReadOnly Property OriginalShip_Type_CD() As String
        Get
            Return m_OrgShip_Type_CD
        End Get
    End Property
    Private m_OrgNotes_TX As String
    Public ReadOnly Property OriginalNotes_TX() As String
        Get
            Return m_OrgNotes_TX
        End Get
    End Property
    Private m_OrgOwn_BY As Nullable(Of Decimal)
    Public ReadOnly Property OriginalOwn_BY() As Nullable(Of Decimal)
        Get
            Return m_OrgOwn_BY
        End Get
    End Property
    Private m_OrgStatus As String
    Public ReadOnly Property OriginalStatus() As String
        Get
            Return m_OrgStatus
        End Get
    End Property
    Private m_OrgVendor_Order_No_TX As String
    Public ReadOnly Property OriginalVendor_Order_No_TX() As String
        Get
            Return m_OrgVendor_Order_No_TX
        End Get
    End Property
    Private m_OrgVendor_Account_TX As String
    Public ReadOnly Property OriginalVendor_Account_TX() As String
        Get
            Return m_OrgVendor_Account_TX
        End Get
    End Property
    Private m_OrgCreated_From_Invoice_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalCreated_From_Invoice_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCreated_From_Invoice_ID
        End Get
    End Property
    Private m_Orginvoiceno_tx As String
    ''' <summary>
    ''' Copied from m_invoiceno_tx by AcceptChanges, like every other original, and has no other
    ''' writer.
    ''' </summary>
    Public ReadOnly Property Originalinvoiceno_tx() As String
        Get
            Return m_Orginvoiceno_tx
        End Get
    End Property
    Private m_OrgCreated_From_Mfg_Order_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalCreated_From_Mfg_Order_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCreated_From_Mfg_Order_ID
        End Get
    End Property
    Private m_OrgMfg_Order_Name_TX As String
    Public ReadOnly Property OriginalMfg_Order_Name_TX() As String
        Get
            Return m_OrgMfg_Order_Name_TX
        End Get
    End Property
    Private m_OrgShipVia As String
    Public ReadOnly Property OriginalShipVia() As String
        Get
            Return m_OrgShipVia
        End Get
    End Property
    Private m_OrgTerms_Name_TX As String
    Public ReadOnly Property OriginalTerms_Name_TX() As String
        Get
            ' This is the last original. DtoGUID, Selected and Unreceived_Amount_NR have no
            ' original property.
            Return m_OrgTerms_Name_TX
        End Get
    End Property

#Region "State of ID "

    ''' <summary>
    ''' This is the undo snapshot for the open edit. BeginEdit writes it and CancelEdit reads it.
    ''' AcceptChanges does not touch it.
    ''' </summary>
    Private m_OldPO_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The undo fields keep their values after CancelEdit, because nothing clears them. They hold
    ''' the last snapshot until the next fresh BeginEdit overwrites them.
    ''' </summary>
    Private m_OldPO_No_TX As String
    Private m_OldVendor_ID As Nullable(Of Decimal)
    Private m_OldVendor_Name_TX As String
    Private m_OldVendor_Address_ID As Nullable(Of Decimal)
    Private m_OldRef_PO_Sts_CD As String
    Private m_OldPO_DT As Nullable(Of DateTime)
    Private m_OldShip_DT As Nullable(Of DateTime)
    Private m_OldCancel_DT As Nullable(Of DateTime)
    Private m_OldShip_To_Warehouse_ID As Nullable(Of Decimal)
    Private m_OldShip_To_Name_TX As String
    Private m_OldShip_To_Address_ID As Nullable(Of Decimal)
    Private m_OldRef_Terms_ID As Nullable(Of Decimal)
    Private m_OldPay_To_Vendor_ID As Nullable(Of Decimal)
    Private m_OldPay_To_Name_TX As String
    Private m_OldPay_To_Address_ID As Nullable(Of Decimal)
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldVendor_Address_TX As String
    Private m_OldVendor_Address_City_TX As String
    Private m_OldVendor_Address_State_TX As String
    Private m_OldVendor_Address_Zip_TX As String
    Private m_OldVendor_Address_Country_TX As String
    Private m_OldShip_To_Address_TX As String
    Private m_OldShip_To_Address_City_TX As String
    Private m_OldShip_To_Address_State_TX As String
    Private m_OldShip_To_Address_Zip_TX As String
    Private m_OldShip_To_Address_Country As String
    Private m_OldShip_To_Phone_TX As String
    Private m_OldPay_To_Address_TX As String
    Private m_OldPay_To_Address_City_TX As String
    Private m_OldPay_To_Address_State_TX As String
    Private m_OldPay_To_Address_Zip_TX As String
    Private m_OldPay_To_Address_Country As String
    Private m_OldTotalCost_NR As Nullable(Of Decimal)
    Private m_OldShip_Type_CD As String
    Private m_OldNotes_TX As String
    Private m_OldOwn_BY As Nullable(Of Decimal)
    Private m_OldStatus As String
    Private m_OldVendor_Order_No_TX As String
    Private m_OldVendor_Account_TX As String
    Private m_OldCreated_From_Invoice_ID As Nullable(Of Decimal)
    Private m_Oldinvoiceno_tx As String
    Private m_OldCreated_From_Mfg_Order_ID As Nullable(Of Decimal)
    Private m_OldMfg_Order_Name_TX As String
    Private m_OldShipVia As String
    ''' <summary>
    ''' This is the last undo field. The set matches the fields copied by BeginEdit and restored by
    ''' CancelEdit.
    ''' </summary>
    Private m_OldTerms_Name_TX As String

#End Region

    ''' <summary>
    ''' Boxes PO_ID, so an order without a key yields Nothing, not 0.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' A Nullable that holds a value boxes to a plain Decimal. So PkId.Equals(42D) is True
            ' while PkId.Equals(42), with an Integer, is False, because Decimal.Equals requires a
            ' Decimal.
            Return PO_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts, so the loaded values become the originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoPurchaseOrder)
        ' Passing True means that, after loading, every Original property equals the value just
        ' loaded from the DTO.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing. Values pass through the property setters, so the setter rules
    ''' apply. A "" in the DTO over a field holding Nothing leaves Nothing in place. A decimal that
    ''' differs only in scale, for example 5.0 over 5.00, leaves the old scale.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoPurchaseOrder, ByVal Accept As Boolean)
        ' StartDataLoad comes before m_Dto is set and before any setter runs, and EndDataLoad
        ' comes after the last one, so every header assignment falls between the two. The setters
        ' still call NotifyPropertyChanged. What the pair changes about that is decided outside
        ' this class.
        StartDataLoad()
        ' m_Dto is set first because LoadDataInChildDtos reads its detail array at the end of this
        ' method.
        m_Dto = dto
        ' With dto Nothing, this line throws after StartDataLoad has run and after m_Dto has been
        ' set to Nothing. EndDataLoad is then never reached.
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the DTO. Its insert and change flags are not read here.
        Me.IsDeleted = dto.IsDeleted
        ' A DTO with PO_ID Nothing clears an existing key, because the setter stores Nothing over
        ' a value. String fields behave alike: "X" followed by "" stores "".
        Me.PO_ID = dto.PO_ID
        ' The number is assigned through the setter, which does not call Validate. Loading a DTO
        ' therefore runs no uniqueness check on its own.
        Me.PO_No_TX = dto.PO_No_TX
        Me.Vendor_ID = dto.Vendor_ID
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.Vendor_Address_ID = dto.Vendor_Address_ID
        Me.Ref_PO_Sts_CD = dto.Ref_PO_Sts_CD
        Me.PO_DT = dto.PO_DT
        Me.Ship_DT = dto.Ship_DT
        Me.Cancel_DT = dto.Cancel_DT
        Me.Ship_To_Warehouse_ID = dto.Ship_To_Warehouse_ID
        Me.Ship_To_Name_TX = dto.Ship_To_Name_TX
        Me.Ship_To_Address_ID = dto.Ship_To_Address_ID
        Me.Ref_Terms_ID = dto.Ref_Terms_ID
        Me.Pay_To_Vendor_ID = dto.Pay_To_Vendor_ID
        Me.Pay_To_Name_TX = dto.Pay_To_Name_TX
        Me.Pay_To_Address_ID = dto.Pay_To_Address_ID
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        ' A non-blank value in the DTO overwrites the "Y" from LoadDefaults. A blank value clears
        ' it only when the field held a non-blank value.
        Me.Activ_YN = dto.Activ_YN
        Me.Vendor_Address_TX = dto.Vendor_Address_TX
        Me.Vendor_Address_City_TX = dto.Vendor_Address_City_TX
        Me.Vendor_Address_State_TX = dto.Vendor_Address_State_TX
        Me.Vendor_Address_Zip_TX = dto.Vendor_Address_Zip_TX
        Me.Vendor_Address_Country_TX = dto.Vendor_Address_Country_TX
        Me.Ship_To_Address_TX = dto.Ship_To_Address_TX
        Me.Ship_To_Address_City_TX = dto.Ship_To_Address_City_TX
        Me.Ship_To_Address_State_TX = dto.Ship_To_Address_State_TX
        Me.Ship_To_Address_Zip_TX = dto.Ship_To_Address_Zip_TX
        Me.Ship_To_Address_Country = dto.Ship_To_Address_Country
        Me.Ship_To_Phone_TX = dto.Ship_To_Phone_TX
        Me.Pay_To_Address_TX = dto.Pay_To_Address_TX
        Me.Pay_To_Address_City_TX = dto.Pay_To_Address_City_TX
        Me.Pay_To_Address_State_TX = dto.Pay_To_Address_State_TX
        Me.Pay_To_Address_Zip_TX = dto.Pay_To_Address_Zip_TX
        Me.Pay_To_Address_Country = dto.Pay_To_Address_Country
        Me.TotalCost_NR = dto.TotalCost_NR
        Me.Ship_Type_CD = dto.Ship_Type_CD
        Me.Notes_TX = dto.Notes_TX
        Me.Own_BY = dto.Own_BY
        Me.Status = dto.Status
        Me.Vendor_Order_No_TX = dto.Vendor_Order_No_TX
        Me.Vendor_Account_TX = dto.Vendor_Account_TX
        Me.Created_From_Invoice_ID = dto.Created_From_Invoice_ID
        Me.invoiceno_tx = dto.invoiceno_tx
        Me.Created_From_Mfg_Order_ID = dto.Created_From_Mfg_Order_ID
        Me.Mfg_Order_Name_TX = dto.Mfg_Order_Name_TX
        Me.ShipVia = dto.ShipVia
        Me.Terms_Name_TX = dto.Terms_Name_TX
        ' EndDataLoad runs before AcceptChanges and before the lines are merged. The pair brackets
        ' only the header setters.
        EndDataLoad()
        ' When Accept is False, the previous originals stay. The loaded values then compare
        ' against those earlier originals instead of becoming the new baseline.
        If Accept Then
            ' This calls the override above, which copies the originals and then runs the base
            ' AcceptChanges.
            AcceptChanges()
        End If
        ' Lines are merged after the header values are loaded and, when requested, accepted.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on each call and replaces m_Dto with it. A later LoadDataInChildDtos then
    ''' reads this DTO's details, not the last loaded one.
    ''' </summary>
    Public Function GetDto() As dtoPurchaseOrder
        ' The previous DTO, detail array included, stops being held in m_Dto from this line on.
        m_Dto = New dtoPurchaseOrder
        ' The DTO carries this order's GUID. LoadDataFromDto copies it back, so a DTO sent out and
        ' returned keeps the same identity.
        m_Dto.DtoGUID = Me.DtoGUID
        ' IsDeleted is copied whatever the insert and change flags say. A new order that was then
        ' deleted yields a DTO with both IsDeleted and IsInserted set to True.
        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes precedence over changed. A new record is flagged only IsInserted even if
        ' it has edits, and a saved record with no changes gets neither flag.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Unreceived_Amount_NR and Selected are not copied into the DTO.
        m_Dto.PO_ID = PO_ID
        ' Header values are read through the public getters. For these fields the getters return
        ' the stored value unchanged, so the DTO mirrors the fields, blanks included.
        m_Dto.PO_No_TX = PO_No_TX
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Vendor_Address_ID = Vendor_Address_ID
        m_Dto.Ref_PO_Sts_CD = Ref_PO_Sts_CD
        m_Dto.PO_DT = PO_DT
        m_Dto.Ship_DT = Ship_DT
        m_Dto.Cancel_DT = Cancel_DT
        m_Dto.Ship_To_Warehouse_ID = Ship_To_Warehouse_ID
        m_Dto.Ship_To_Name_TX = Ship_To_Name_TX
        m_Dto.Ship_To_Address_ID = Ship_To_Address_ID
        m_Dto.Ref_Terms_ID = Ref_Terms_ID
        m_Dto.Pay_To_Vendor_ID = Pay_To_Vendor_ID
        m_Dto.Pay_To_Name_TX = Pay_To_Name_TX
        m_Dto.Pay_To_Address_ID = Pay_To_Address_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Vendor_Address_TX = Vendor_Address_TX
        m_Dto.Vendor_Address_City_TX = Vendor_Address_City_TX
        m_Dto.Vendor_Address_State_TX = Vendor_Address_State_TX
        m_Dto.Vendor_Address_Zip_TX = Vendor_Address_Zip_TX
        m_Dto.Vendor_Address_Country_TX = Vendor_Address_Country_TX
        m_Dto.Ship_To_Address_TX = Ship_To_Address_TX
        m_Dto.Ship_To_Address_City_TX = Ship_To_Address_City_TX
        m_Dto.Ship_To_Address_State_TX = Ship_To_Address_State_TX
        m_Dto.Ship_To_Address_Zip_TX = Ship_To_Address_Zip_TX
        m_Dto.Ship_To_Address_Country = Ship_To_Address_Country
        m_Dto.Ship_To_Phone_TX = Ship_To_Phone_TX
        m_Dto.Pay_To_Address_TX = Pay_To_Address_TX
        m_Dto.Pay_To_Address_City_TX = Pay_To_Address_City_TX
        m_Dto.Pay_To_Address_State_TX = Pay_To_Address_State_TX
        m_Dto.Pay_To_Address_Zip_TX = Pay_To_Address_Zip_TX
        m_Dto.Pay_To_Address_Country = Pay_To_Address_Country
        m_Dto.TotalCost_NR = TotalCost_NR
        m_Dto.Ship_Type_CD = Ship_Type_CD
        m_Dto.Notes_TX = Notes_TX
        m_Dto.Own_BY = Own_BY
        m_Dto.Status = Status
        m_Dto.Vendor_Order_No_TX = Vendor_Order_No_TX
        m_Dto.Vendor_Account_TX = Vendor_Account_TX
        m_Dto.Created_From_Invoice_ID = Created_From_Invoice_ID
        m_Dto.invoiceno_tx = invoiceno_tx
        m_Dto.Created_From_Mfg_Order_ID = Created_From_Mfg_Order_ID
        m_Dto.Mfg_Order_Name_TX = Mfg_Order_Name_TX
        m_Dto.ShipVia = ShipVia
        ' This is the last header copy. The DTO's detail array is still unset at this point.
        m_Dto.Terms_Name_TX = Terms_Name_TX
        ' This runs last because it adds the detail array to the DTO just assigned to m_Dto.
        GetChildDtos()
        ' Returns the DTO just stored in m_Dto, with its detail array already filled by
        ' GetChildDtos.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the header values into a new order. The clone gets a new DtoGUID but keeps PO_ID, so
    ''' it carries the same key as the source. Detail lines are not copied, ParentList stays
    ''' Nothing, and AcceptChanges is not called, so the clone's Original values are Nothing.
    ''' </summary>
    Public Function GetClone() As PurchaseOrder
        ' This runs the parameterless constructor. The clone gets a fresh, empty detail collection
        ' registered by LoadNew and Selected set to False. LoadDefaults is not called, so every
        ' field is Nothing before the copies below.
        Dim b As New PurchaseOrder
        ' A fresh GUID means the clone and the source do not share a DTO identity.
        b.DtoGUID = System.Guid.NewGuid
        ' The clone starts with PO_ID Nothing, so a source key such as 42 is stored and raises a
        ' notification. Once the clone is given a ParentList, its Validate excludes row 42 as
        ' well, so the source's saved number is not reported as a duplicate for the clone.
        b.PO_ID = PO_ID
        ' These go through the clone's setters onto Nothing fields. A "" in the source therefore
        ' arrives as Nothing in the clone, and each non-blank value raises a notification on the
        ' clone.
        b.PO_No_TX = PO_No_TX
        b.Vendor_ID = Vendor_ID
        b.Vendor_Name_TX = Vendor_Name_TX
        b.Vendor_Address_ID = Vendor_Address_ID
        b.Ref_PO_Sts_CD = Ref_PO_Sts_CD
        b.PO_DT = PO_DT
        b.Ship_DT = Ship_DT
        b.Cancel_DT = Cancel_DT
        b.Ship_To_Warehouse_ID = Ship_To_Warehouse_ID
        b.Ship_To_Name_TX = Ship_To_Name_TX
        b.Ship_To_Address_ID = Ship_To_Address_ID
        b.Ref_Terms_ID = Ref_Terms_ID
        b.Pay_To_Vendor_ID = Pay_To_Vendor_ID
        b.Pay_To_Name_TX = Pay_To_Name_TX
        b.Pay_To_Address_ID = Pay_To_Address_ID
        b.Creat_DT = Creat_DT
        b.Creat_BY = Creat_BY
        b.Mod_DT = Mod_DT
        b.Mod_BY = Mod_BY
        ' Activ_YN is copied but IsDeleted is not. A clone of a deleted order is not marked
        ' deleted.
        b.Activ_YN = Activ_YN
        b.Vendor_Address_TX = Vendor_Address_TX
        b.Vendor_Address_City_TX = Vendor_Address_City_TX
        b.Vendor_Address_State_TX = Vendor_Address_State_TX
        b.Vendor_Address_Zip_TX = Vendor_Address_Zip_TX
        b.Vendor_Address_Country_TX = Vendor_Address_Country_TX
        b.Ship_To_Address_TX = Ship_To_Address_TX
        b.Ship_To_Address_City_TX = Ship_To_Address_City_TX
        b.Ship_To_Address_State_TX = Ship_To_Address_State_TX
        b.Ship_To_Address_Zip_TX = Ship_To_Address_Zip_TX
        b.Ship_To_Address_Country = Ship_To_Address_Country
        b.Ship_To_Phone_TX = Ship_To_Phone_TX
        b.Pay_To_Address_TX = Pay_To_Address_TX
        b.Pay_To_Address_City_TX = Pay_To_Address_City_TX
        b.Pay_To_Address_State_TX = Pay_To_Address_State_TX
        b.Pay_To_Address_Zip_TX = Pay_To_Address_Zip_TX
        b.Pay_To_Address_Country = Pay_To_Address_Country
        b.TotalCost_NR = TotalCost_NR
        b.Ship_Type_CD = Ship_Type_CD
        b.Notes_TX = Notes_TX
        b.Own_BY = Own_BY
        b.Status = Status
        b.Vendor_Order_No_TX = Vendor_Order_No_TX
        b.Vendor_Account_TX = Vendor_Account_TX
        b.Created_From_Invoice_ID = Created_From_Invoice_ID
        b.invoiceno_tx = invoiceno_tx
        b.Created_From_Mfg_Order_ID = Created_From_Mfg_Order_ID
        b.Mfg_Order_Name_TX = Mfg_Order_Name_TX
        b.ShipVia = ShipVia
        b.Terms_Name_TX = Terms_Name_TX
        ' The clone has no ParentList, no m_Dto and no Original values. Selected and
        ' Unreceived_Amount_NR are not carried over from the source.
        Return b
    End Function

End Class
