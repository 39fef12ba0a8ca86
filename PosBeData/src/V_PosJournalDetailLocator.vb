Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

''' <summary>
''' One sales journal line with its sale, item, tax and customer fields. It keeps three sets of
''' values: current, Old* from the first BeginEdit, and Org* from the last AcceptChanges.
''' </summary>
Public Class V_PosJournalDetailLocator
    Inherits BaseBizDataObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' Copied to and from the dto. GetClone gives each clone a new value.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' The dto last passed to LoadDataFromDto or last built by GetDto.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_PosJournalDetailLocator

    ''' <summary>
    ''' Current values. These fields change through the property setters, the parameterized
    ''' constructor and CancelEdit.
    ''' </summary>
    Private m_Sale_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Each nullable Decimal field keeps Nothing apart from zero. Through the setters, 0 assigned
    ''' over Nothing counts as a change, is stored and notifies, and Nothing assigned over 0 does
    ''' the same. A cleared value and a zero amount therefore stay distinguishable in every field of
    ''' this type, and any code that reads them has to treat the two separately.
    ''' </summary>
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_POS_Sale_NR As Nullable(Of Decimal)
    Private m_Reg_Num_NR As Nullable(Of Decimal)
    Private m_User_ID As Nullable(Of Decimal)
    Private m_Cust_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Dates are held as Nullable(Of DateTime), and no code in this class converts them to or from
    ''' local time. A value keeps the Kind it had when first stored, whether it came from a setter,
    ''' the parameterized constructor, LoadDataFromDto or GetClone.
    ''' </summary>
    Private m_Sale_DT As Nullable(Of DateTime)
    Private m_Trans_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' The *_YN fields are ordinary strings. No code in this class limits them to particular
    ''' letters or lengths, so any text, Nothing or "" can be stored, and every reader has to handle
    ''' all three.
    ''' </summary>
    Private m_Void_YN As String
    Private m_Sale_Activ_YN As String
    Private m_Sale_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' One of the two inputs to Margin, together with m_Cost_NR. Margin reads both through their
    ''' properties each time it runs, so a change here shows up in the next Margin read even though
    ''' no notice names Margin.
    ''' </summary>
    Private m_Dol_Sold_NR As Nullable(Of Decimal)
    Private m_Qty_Sold_NR As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_ERRCRCT_YN As String
    Private m_Sale_Dtl_DT As Nullable(Of DateTime)
    Private m_Sale_Dtl_Activ_YN As String
    Private m_Ref_Sale_Dtl_CD As String
    Private m_Tax_YN As String
    Private m_Sku_TX As String
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Modifiers_TX As String
    ''' <summary>
    ''' Stored on its own like the other price fields. No code here multiplies Unit_Price_NR by
    ''' Qty_Sold_NR or otherwise keeps Ext_Price_NR, Unit_Price_NR and Qty_Sold_NR in step, so
    ''' changing one leaves the others untouched.
    ''' </summary>
    Private m_Ext_Price_NR As Nullable(Of Decimal)
    Private m_Unit_Price_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Six separate tax ID slots follow. Each has its own setter, edit snapshot and accepted value,
    ''' and nothing in this class checks them against one another or against Tax_YN, so any mix of
    ''' set and empty slots is allowed.
    ''' </summary>
    Private m_Tax1_ID As Nullable(Of Decimal)
    Private m_Tax2_ID As Nullable(Of Decimal)
    Private m_Tax3_ID As Nullable(Of Decimal)
    Private m_Tax4_ID As Nullable(Of Decimal)
    Private m_Tax5_ID As Nullable(Of Decimal)
    Private m_Tax6_ID As Nullable(Of Decimal)
    Private m_Cost_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' A current value despite its name, handled like every other data field. Its edit snapshot is
    ''' m_OldOld_Price_NR and its accepted value is m_OrgOld_Price_NR. A search for the Old prefix
    ''' also finds this field, and it must not be treated as part of the snapshot set.
    ''' </summary>
    Private m_Old_Price_NR As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Typed Nullable(Of Decimal) although the other *_CD fields here are strings. Its setter
    ''' follows the numeric rule, where Nothing and 0 differ and equal amounts count as unchanged.
    ''' It does not follow the string rule, where Nothing and "" count as the same.
    ''' </summary>
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_Style_TX As String
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Size_TX As String
    Private m_Cust_Info_TX As String
    ''' <summary>
    ''' Only Location_NonInventory_Name_TX interprets this text, as a comma-separated list of
    ''' location IDs. Everywhere else it is copied as plain text with no trimming, parsing or ID
    ''' check: in the setter, the constructor, the snapshots, GetDto and GetClone.
    ''' </summary>
    Private m_Location_No_Inventory_TX As String
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Dept_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Text, kept apart from the numeric m_Store_ID. Nothing in this class derives one from the
    ''' other or checks that they agree, so they can disagree after any setter call or load.
    ''' </summary>
    Private m_Store_Number_TX As String
    Private m_Suspended_YN As String
    Private m_Suspend_Sale_Status_CD As String
    ''' <summary>
    ''' The customer name and address fields are plain strings stored as given. m_Cust_ID is never
    ''' used to fill or check them here, so changing the customer ID leaves these fields as they
    ''' were.
    ''' </summary>
    Private m_Cust_Name As String
    Private m_Cust_Street_Address As String
    Private m_Cust_City As String
    Private m_Cust_State As String
    Private m_Cust_Zip As String
    Private m_Cust_Phone As String

    ''' <summary>
    ''' Edit snapshot, taken by the first BeginEdit and written back by CancelEdit.
    ''' </summary>
    Private m_OldSale_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Each Old* field mirrors the current field with the same suffix. BeginEdit copies current to
    ''' Old* and CancelEdit copies back, one statement per field. A field added to the current set
    ''' needs a line in both methods, or an edit of that field will not be undone.
    ''' </summary>
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldPOS_Sale_NR As Nullable(Of Decimal)
    Private m_OldReg_Num_NR As Nullable(Of Decimal)
    Private m_OldUser_ID As Nullable(Of Decimal)
    Private m_OldCust_ID As Nullable(Of Decimal)
    Private m_OldSale_DT As Nullable(Of DateTime)
    Private m_OldTrans_DT As Nullable(Of DateTime)
    Private m_OldVoid_YN As String
    Private m_OldSale_Activ_YN As String
    Private m_OldSale_Dtl_ID As Nullable(Of Decimal)
    Private m_OldDol_Sold_NR As Nullable(Of Decimal)
    Private m_OldQty_Sold_NR As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldERRCRCT_YN As String
    Private m_OldSale_Dtl_DT As Nullable(Of DateTime)
    Private m_OldSale_Dtl_Activ_YN As String
    Private m_OldRef_Sale_Dtl_CD As String
    Private m_OldTax_YN As String
    Private m_OldSku_TX As String
    Private m_OldSub_Category_ID As Nullable(Of Decimal)
    Private m_OldModifiers_TX As String
    Private m_OldExt_Price_NR As Nullable(Of Decimal)
    Private m_OldUnit_Price_NR As Nullable(Of Decimal)
    Private m_OldTax1_ID As Nullable(Of Decimal)
    Private m_OldTax2_ID As Nullable(Of Decimal)
    Private m_OldTax3_ID As Nullable(Of Decimal)
    Private m_OldTax4_ID As Nullable(Of Decimal)
    Private m_OldTax5_ID As Nullable(Of Decimal)
    Private m_OldTax6_ID As Nullable(Of Decimal)
    Private m_OldCost_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' The edit snapshot of m_Old_Price_NR, formed from the Old prefix of this set joined to the
    ''' field name Old_Price_NR. CancelEdit writes it back into m_Old_Price_NR, not into any other
    ''' price field.
    ''' </summary>
    Private m_OldOld_Price_NR As Nullable(Of Decimal)
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldRef_Unit_CD As Nullable(Of Decimal)
    Private m_OldStyle_TX As String
    Private m_OldMfg_ID As Nullable(Of Decimal)
    Private m_OldSize_TX As String
    Private m_OldCust_Info_TX As String
    Private m_OldLocation_No_Inventory_TX As String
    Private m_OldVendor_ID As Nullable(Of Decimal)
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldStore_Number_TX As String
    Private m_OldSuspended_YN As String
    Private m_OldSuspend_Sale_Status_CD As String
    Private m_OldCust_Name As String
    Private m_OldCust_Street_Address As String
    Private m_OldCust_City As String
    Private m_OldCust_State As String
    Private m_OldCust_Zip As String
    Private m_OldCust_Phone As String

    ''' <summary>
    ''' Accepted values, taken by AcceptChanges and exposed through the Original* properties. They
    ''' stay Nothing until the first AcceptChanges.
    ''' </summary>
    Private m_OrgSale_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Each Org* field mirrors the current field with the same suffix and is written in exactly one
    ''' place, AcceptChanges. A field added to the current set needs its own Org* field, a copy line
    ''' in AcceptChanges and an Original* property, or its accepted value is never kept.
    ''' </summary>
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgPOS_Sale_NR As Nullable(Of Decimal)
    Private m_OrgReg_Num_NR As Nullable(Of Decimal)
    Private m_OrgUser_ID As Nullable(Of Decimal)
    Private m_OrgCust_ID As Nullable(Of Decimal)
    Private m_OrgSale_DT As Nullable(Of DateTime)
    Private m_OrgTrans_DT As Nullable(Of DateTime)
    Private m_OrgVoid_YN As String
    Private m_OrgSale_Activ_YN As String
    Private m_OrgSale_Dtl_ID As Nullable(Of Decimal)
    Private m_OrgDol_Sold_NR As Nullable(Of Decimal)
    Private m_OrgQty_Sold_NR As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgERRCRCT_YN As String
    Private m_OrgSale_Dtl_DT As Nullable(Of DateTime)
    Private m_OrgSale_Dtl_Activ_YN As String
    Private m_OrgRef_Sale_Dtl_CD As String
    Private m_OrgTax_YN As String
    Private m_OrgSku_TX As String
    Private m_OrgSub_Category_ID As Nullable(Of Decimal)
    Private m_OrgModifiers_TX As String
    Private m_OrgExt_Price_NR As Nullable(Of Decimal)
    Private m_OrgUnit_Price_NR As Nullable(Of Decimal)
    Private m_OrgTax1_ID As Nullable(Of Decimal)
    Private m_OrgTax2_ID As Nullable(Of Decimal)
    Private m_OrgTax3_ID As Nullable(Of Decimal)
    Private m_OrgTax4_ID As Nullable(Of Decimal)
    Private m_OrgTax5_ID As Nullable(Of Decimal)
    Private m_OrgTax6_ID As Nullable(Of Decimal)
    Private m_OrgCost_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' The accepted value of m_Old_Price_NR, returned by OriginalOld_Price_NR. It is unrelated to
    ''' the edit snapshot m_OldOld_Price_NR, and the two can hold different values at the same time.
    ''' </summary>
    Private m_OrgOld_Price_NR As Nullable(Of Decimal)
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgRef_Unit_CD As Nullable(Of Decimal)
    Private m_OrgStyle_TX As String
    Private m_OrgMfg_ID As Nullable(Of Decimal)
    Private m_OrgSize_TX As String
    Private m_OrgCust_Info_TX As String
    Private m_OrgLocation_No_Inventory_TX As String
    Private m_OrgVendor_ID As Nullable(Of Decimal)
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgStore_Number_TX As String
    Private m_OrgSuspended_YN As String
    Private m_OrgSuspend_Sale_Status_CD As String
    Private m_OrgCust_Name As String
    Private m_OrgCust_Street_Address As String
    Private m_OrgCust_City As String
    Private m_OrgCust_State As String
    Private m_OrgCust_Zip As String
    Private m_OrgCust_Phone As String
#End Region ' Class Member Declarations

    ''' <summary>
    ''' Names of the warehouse locations whose IDs are listed in Location_No_Inventory_TX, joined
    ''' with ", ". The result is "" when the list is empty.
    ''' </summary>
    Public ReadOnly Property Location_NonInventory_Name_TX As String
        Get
            ' Covers Nothing as well as blank text, so Split is never called on Nothing.
            If String.IsNullOrWhiteSpace(Location_No_Inventory_TX) Then
                ' For example Nothing, "" and "   " all end here, with no access to ParentList and
                ' no load. This property can therefore be read on any record, even one without a
                ' data source, as long as the text is blank.
                Return String.Empty
            End If

            ' The field is taken as a comma-separated ID list. For example, "3, ,7," splits into
            ' "3", " ", "7" and "".
            Dim locationIds = Location_No_Inventory_TX.Split(","c)

            ' Trim each ID
            Dim trimmedIds = locationIds.Select(Function(s) s.Trim())

            ' Filter trimmedIds list
            Dim requestLocationsList = trimmedIds.Where(Function(s) Not String.IsNullOrEmpty(s)).ToList()
            ' In the example above only "3" and "7" remain. A list of only commas and blanks
            ' returns "" here without any load. Duplicates and non-numeric tokens are not removed
            ' and go to the query as they are.
            If requestLocationsList.Count = 0 Then Return String.Empty

            ' The DataManager comes from ParentList. A record made by either constructor and never
            ' added to a collection has no ParentList, so it returns "" here without any load.
            If Me.ParentList Is Nothing Then Return String.Empty
            ' The lookup uses the DataManager held by the parent collection, because this record
            ' keeps no data source of its own. Records in different collections with different
            ' DataManagers can therefore resolve the same ID text against different data.
            Dim names As New WarehouseLocationCollection(Me.ParentList.DataManager)
            ' The trimmed tokens are passed as strings and are not converted to numbers here. For
            ' "3, ,7," the list holds "3" and "7", while "07" and "7" would stay two different
            ' tokens; how each token is matched against location IDs is decided by the query
            ' method.
            names.Query.SetWhere_Warehouse_Location_ID_IN_List(requestLocationsList)
            ' Every read builds a new collection and loads it. Nothing is cached, so each row that
            ' shows this value causes its own load, every time it is read.
            names.LoadDataUsingQuery()

            ' Names come in the order of the loaded collection, not the order of the IDs in the
            ' text. An ID with no matching location adds nothing. A null name adds an empty entry
            ' between separators.
            Return String.Join(", ", names.Select(Function(loc) loc.Location_Name_TX))
        End Get
    End Property
    ''' <summary>
    ''' Computed on every read from Dol_Sold_NR and Cost_NR. Nothing is stored, and no change notice
    ''' is raised for it.
    ''' </summary>
    Public ReadOnly Property Margin As Decimal
        Get
            ' If Dol_Sold_NR is Nothing, the nullable subtraction and comparisons yield Nothing,
            ' and If treats that as False, so the result is 0. A missing cost also gives 0, not 1.
            ' A zero sales amount returns 0 before the division can throw. Equal cost and sales
            ' would give 0 anyway.
            If Cost_NR IsNot Nothing AndAlso (Dol_Sold_NR - Cost_NR) <> 0 AndAlso Dol_Sold_NR <> 0 Then
                ' The result is a fraction of the sales amount, not a percentage. Sales 80 and
                ' cost 50 give 30 / 80 = 0.375. Sales 40 and cost 50 give -0.25. Sales -80 and
                ' cost 50 give -130 / -80 = 1.625.
                Return ((Dol_Sold_NR - Cost_NR) / Dol_Sold_NR)
            End If
            ' Callers cannot tell a true zero margin from a missing input, since each of these
            ' cases ends here with 0. For example, sales 50 with cost Nothing and sales 50 with
            ' cost 50 both return 0.
            Return 0
        End Get
    End Property

#Region " Public Constructors "
    ''' <summary>
    ''' This is the only constructor that calls LoadNew. GetClone relies on it.
    ''' </summary>
    Public Sub New()
        ' Runs the inherited LoadNew before any field is assigned. The private fields of this
        ' class are still Nothing at that point and stay so afterwards, since the base class
        ' cannot reach them. GetClone then fills them through the setters, so each non-empty value
        ' it copies takes the "Nothing to a value" branch.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fields are assigned directly, so no change notifications are raised. LoadNew is not called
    ''' here, unlike in the parameterless constructor. DtoGUID is not set, and the Org* and Old*
    ''' values stay Nothing until AcceptChanges or BeginEdit runs.
    ''' </summary>
    Public Sub New( _
                    ByVal nSale_ID As Nullable(Of Decimal), _
                    ByVal nStore_ID As Nullable(Of Decimal), _
                    ByVal nPOS_Sale_NR As Nullable(Of Decimal), _
                    ByVal nReg_Num_NR As Nullable(Of Decimal), _
                    ByVal nUser_ID As Nullable(Of Decimal), _
                    ByVal nCust_ID As Nullable(Of Decimal), _
                    ByVal nSale_DT As Nullable(Of DateTime), _
                    ByVal nTrans_DT As Nullable(Of DateTime), _
                    ByVal nVoid_YN As String, _
                    ByVal nSale_Activ_YN As String, _
                    ByVal nSale_Dtl_ID As Nullable(Of Decimal), _
                    ByVal nDol_Sold_NR As Nullable(Of Decimal), _
                    ByVal nQty_Sold_NR As Nullable(Of Decimal), _
                    ByVal nName_TX As String, _
                    ByVal nERRCRCT_YN As String, _
                    ByVal nSale_Dtl_DT As Nullable(Of DateTime), _
                    ByVal nSale_Dtl_Activ_YN As String, _
                    ByVal nRef_Sale_Dtl_CD As String, _
                    ByVal nTax_YN As String, _
                    ByVal nSku_TX As String, _
                    ByVal nSub_Category_ID As Nullable(Of Decimal), _
                    ByVal nModifiers_TX As String, _
                    ByVal nExt_Price_NR As Nullable(Of Decimal), _
                    ByVal nUnit_Price_NR As Nullable(Of Decimal), _
                    ByVal nTax1_ID As Nullable(Of Decimal), _
                    ByVal nTax2_ID As Nullable(Of Decimal), _
                    ByVal nTax3_ID As Nullable(Of Decimal), _
                    ByVal nTax4_ID As Nullable(Of Decimal), _
                    ByVal nTax5_ID As Nullable(Of Decimal), _
                    ByVal nTax6_ID As Nullable(Of Decimal), _
                    ByVal nCost_NR As Nullable(Of Decimal), _
                    ByVal nOld_Price_NR As Nullable(Of Decimal), _
                    ByVal nItem_ID As Nullable(Of Decimal), _
                    ByVal nRef_Unit_CD As Nullable(Of Decimal), _
                    ByVal nStyle_TX As String, _
                    ByVal nMfg_ID As Nullable(Of Decimal), _
                    ByVal nSize_TX As String, _
                    ByVal nCust_Info_TX As String, _
                    ByVal nLocation_No_Inventory_TX As String, _
                    ByVal nVendor_ID As Nullable(Of Decimal), _
                    ByVal nCategory_ID As Nullable(Of Decimal), _
                    ByVal nDept_ID As Nullable(Of Decimal), _
                    ByVal nStore_Number_TX As String, _
                    ByVal nSuspended_YN As String, _
                    ByVal nSuspend_Sale_Status_CD As String, _
                    ByVal nCust_Name As String, _
                    ByVal nCust_Street_Address As String, _
                    ByVal nCust_City As String, _
                    ByVal nCust_State As String, _
                    ByVal nCust_Zip As String, _
                    ByVal nCust_Phone As String _
                        )
        ' The parameters match the field declarations one to one and in order. Many share a type,
        ' so two swapped arguments of the same type, such as nStore_ID and nPOS_Sale_NR, still
        ' compile and land in the wrong fields. Named arguments at the call site avoid that.
        m_Sale_ID = nSale_ID
        m_Store_ID = nStore_ID
        m_POS_Sale_NR = nPOS_Sale_NR
        m_Reg_Num_NR = nReg_Num_NR
        m_User_ID = nUser_ID
        m_Cust_ID = nCust_ID
        m_Sale_DT = nSale_DT
        m_Trans_DT = nTrans_DT
        ' Strings are stored exactly as passed, so "" and Nothing stay distinct here. Through the
        ' Void_YN setter a "" could not replace Nothing, but through this constructor the field
        ' can start as either, and the two starting states then behave differently in later setter
        ' calls.
        m_Void_YN = nVoid_YN
        m_Sale_Activ_YN = nSale_Activ_YN
        m_Sale_Dtl_ID = nSale_Dtl_ID
        ' Stored as given, including Nothing, zero or a negative amount. Margin returns 0 for
        ' Nothing and zero, and a negative amount yields a signed fraction as traced there.
        m_Dol_Sold_NR = nDol_Sold_NR
        m_Qty_Sold_NR = nQty_Sold_NR
        m_Name_TX = nName_TX
        m_ERRCRCT_YN = nERRCRCT_YN
        m_Sale_Dtl_DT = nSale_Dtl_DT
        m_Sale_Dtl_Activ_YN = nSale_Dtl_Activ_YN
        m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
        m_Tax_YN = nTax_YN
        m_Sku_TX = nSku_TX
        m_Sub_Category_ID = nSub_Category_ID
        m_Modifiers_TX = nModifiers_TX
        m_Ext_Price_NR = nExt_Price_NR
        m_Unit_Price_NR = nUnit_Price_NR
        m_Tax1_ID = nTax1_ID
        m_Tax2_ID = nTax2_ID
        m_Tax3_ID = nTax3_ID
        m_Tax4_ID = nTax4_ID
        m_Tax5_ID = nTax5_ID
        m_Tax6_ID = nTax6_ID
        m_Cost_NR = nCost_NR
        m_Old_Price_NR = nOld_Price_NR
        m_Item_ID = nItem_ID
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Style_TX = nStyle_TX
        m_Mfg_ID = nMfg_ID
        m_Size_TX = nSize_TX
        m_Cust_Info_TX = nCust_Info_TX
        ' Kept exactly as passed, spaces and empty tokens included. Trimming and filtering happen
        ' only when Location_NonInventory_Name_TX is read, and the stored text is never rewritten
        ' by them.
        m_Location_No_Inventory_TX = nLocation_No_Inventory_TX
        m_Vendor_ID = nVendor_ID
        m_Category_ID = nCategory_ID
        m_Dept_ID = nDept_ID
        m_Store_Number_TX = nStore_Number_TX
        m_Suspended_YN = nSuspended_YN
        m_Suspend_Sale_Status_CD = nSuspend_Sale_Status_CD
        m_Cust_Name = nCust_Name
        m_Cust_Street_Address = nCust_Street_Address
        m_Cust_City = nCust_City
        m_Cust_State = nCust_State
        m_Cust_Zip = nCust_Zip
        ' Once the last field is assigned, the object holds these values only. It has no
        ' ParentList, so CancelEdit cannot remove it from a list, and
        ' Location_NonInventory_Name_TX returns "" until ParentList is set.
        m_Cust_Phone = nCust_Phone
    End Sub
#End Region

#Region " Parent List "
    ''' <summary>
    ''' Declared Friend, so other code in this assembly can assign it directly as well as through
    ''' ParentList. CancelEdit reads this field, not the property, when it removes a new record.
    ''' </summary>
    Friend m_ParentList As V_PosJournalDetailLocatorCollection
    ''' <summary>
    ''' Location_NonInventory_Name_TX reads the DataManager from this list, and CancelEdit removes
    ''' new objects from it. Nothing here sets it.
    ''' </summary>
    Public Property ParentList() As V_PosJournalDetailLocatorCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_PosJournalDetailLocatorCollection)
            ' Only the reference is stored. Setting it does not add this record to the given
            ' collection, and setting Nothing does not remove it from the old one, so the record
            ' and the list can disagree if a caller sets one without the other.
            m_ParentList = value
        End Set
    End Property
#End Region

#Region " AcceptChanges "
    ''' <summary>
    ''' Copies the current values into the Org* set before MyBase.AcceptChanges runs. The Old*
    ''' snapshot is untouched, so a CancelEdit after this still restores the values from BeginEdit.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Every current field is copied, including Nothing and "", so right after this call each
        ' Original* property returns the same value as its current property. Fields are copied
        ' rather than properties, so no notifications are raised during the copy.
        m_OrgSale_ID = m_Sale_ID
        m_OrgStore_ID = m_Store_ID
        m_OrgPOS_Sale_NR = m_POS_Sale_NR
        m_OrgReg_Num_NR = m_Reg_Num_NR
        m_OrgUser_ID = m_User_ID
        m_OrgCust_ID = m_Cust_ID
        m_OrgSale_DT = m_Sale_DT
        m_OrgTrans_DT = m_Trans_DT
        m_OrgVoid_YN = m_Void_YN
        m_OrgSale_Activ_YN = m_Sale_Activ_YN
        m_OrgSale_Dtl_ID = m_Sale_Dtl_ID
        m_OrgDol_Sold_NR = m_Dol_Sold_NR
        m_OrgQty_Sold_NR = m_Qty_Sold_NR
        m_OrgName_TX = m_Name_TX
        m_OrgERRCRCT_YN = m_ERRCRCT_YN
        m_OrgSale_Dtl_DT = m_Sale_Dtl_DT
        m_OrgSale_Dtl_Activ_YN = m_Sale_Dtl_Activ_YN
        m_OrgRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
        m_OrgTax_YN = m_Tax_YN
        m_OrgSku_TX = m_Sku_TX
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgModifiers_TX = m_Modifiers_TX
        m_OrgExt_Price_NR = m_Ext_Price_NR
        m_OrgUnit_Price_NR = m_Unit_Price_NR
        m_OrgTax1_ID = m_Tax1_ID
        m_OrgTax2_ID = m_Tax2_ID
        m_OrgTax3_ID = m_Tax3_ID
        m_OrgTax4_ID = m_Tax4_ID
        m_OrgTax5_ID = m_Tax5_ID
        m_OrgTax6_ID = m_Tax6_ID
        m_OrgCost_NR = m_Cost_NR
        m_OrgOld_Price_NR = m_Old_Price_NR
        m_OrgItem_ID = m_Item_ID
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgStyle_TX = m_Style_TX
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgSize_TX = m_Size_TX
        m_OrgCust_Info_TX = m_Cust_Info_TX
        m_OrgLocation_No_Inventory_TX = m_Location_No_Inventory_TX
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgDept_ID = m_Dept_ID
        m_OrgStore_Number_TX = m_Store_Number_TX
        m_OrgSuspended_YN = m_Suspended_YN
        m_OrgSuspend_Sale_Status_CD = m_Suspend_Sale_Status_CD
        m_OrgCust_Name = m_Cust_Name
        m_OrgCust_Street_Address = m_Cust_Street_Address
        m_OrgCust_City = m_Cust_City
        m_OrgCust_State = m_Cust_State
        m_OrgCust_Zip = m_Cust_Zip
        m_OrgCust_Phone = m_Cust_Phone
        ' The base AcceptChanges runs last, when all Org* fields already hold the current values,
        ' so whatever it does sees originals that match the data.
        MyBase.AcceptChanges()
    End Sub
#End Region

#Region " Edit "
    ''' <summary>
    ''' The expected order is BeginEdit, then property setters, then CancelEdit to undo or
    ''' AcceptChanges to keep. The snapshot copies fields directly, so the setter rules and
    ''' NotifyPropertyChanged do not apply while it is taken.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit takes the snapshot. Further calls while m_Editing is
        ' set keep it, so CancelEdit returns to the state at the first call.
        If Not m_Editing Then
            m_OldSale_ID = m_Sale_ID
            m_OldStore_ID = m_Store_ID
            m_OldPOS_Sale_NR = m_POS_Sale_NR
            m_OldReg_Num_NR = m_Reg_Num_NR
            m_OldUser_ID = m_User_ID
            m_OldCust_ID = m_Cust_ID
            m_OldSale_DT = m_Sale_DT
            m_OldTrans_DT = m_Trans_DT
            m_OldVoid_YN = m_Void_YN
            m_OldSale_Activ_YN = m_Sale_Activ_YN
            m_OldSale_Dtl_ID = m_Sale_Dtl_ID
            m_OldDol_Sold_NR = m_Dol_Sold_NR
            m_OldQty_Sold_NR = m_Qty_Sold_NR
            m_OldName_TX = m_Name_TX
            m_OldERRCRCT_YN = m_ERRCRCT_YN
            m_OldSale_Dtl_DT = m_Sale_Dtl_DT
            m_OldSale_Dtl_Activ_YN = m_Sale_Dtl_Activ_YN
            m_OldRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
            m_OldTax_YN = m_Tax_YN
            m_OldSku_TX = m_Sku_TX
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldModifiers_TX = m_Modifiers_TX
            m_OldExt_Price_NR = m_Ext_Price_NR
            m_OldUnit_Price_NR = m_Unit_Price_NR
            m_OldTax1_ID = m_Tax1_ID
            m_OldTax2_ID = m_Tax2_ID
            m_OldTax3_ID = m_Tax3_ID
            m_OldTax4_ID = m_Tax4_ID
            m_OldTax5_ID = m_Tax5_ID
            m_OldTax6_ID = m_Tax6_ID
            m_OldCost_NR = m_Cost_NR
            m_OldOld_Price_NR = m_Old_Price_NR
            m_OldItem_ID = m_Item_ID
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldStyle_TX = m_Style_TX
            m_OldMfg_ID = m_Mfg_ID
            m_OldSize_TX = m_Size_TX
            m_OldCust_Info_TX = m_Cust_Info_TX
            m_OldLocation_No_Inventory_TX = m_Location_No_Inventory_TX
            m_OldVendor_ID = m_Vendor_ID
            m_OldCategory_ID = m_Category_ID
            m_OldDept_ID = m_Dept_ID
            m_OldStore_Number_TX = m_Store_Number_TX
            m_OldSuspended_YN = m_Suspended_YN
            m_OldSuspend_Sale_Status_CD = m_Suspend_Sale_Status_CD
            m_OldCust_Name = m_Cust_Name
            m_OldCust_Street_Address = m_Cust_Street_Address
            m_OldCust_City = m_Cust_City
            m_OldCust_State = m_Cust_State
            m_OldCust_Zip = m_Cust_Zip
            ' The snapshot holds data fields only. DtoGUID, IsDeleted and ParentList are not
            ' saved, so CancelEdit cannot undo a change to any of them made during the edit.
            m_OldCust_Phone = m_Cust_Phone
        End If
        ' In this class only CancelEdit clears this flag. The AcceptChanges override above does
        ' not touch it.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Worked case: with Sale_ID at 5, BeginEdit, then setting Sale_ID to 9, then CancelEdit puts
    ''' m_Sale_ID back to 5. The Original* values stay as they were, and the last notice raised for
    ''' Sale_ID was the one for 9.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without a prior BeginEdit nothing is restored, because the Old* fields would only hold
        ' values from an earlier edit.
        If m_Editing Then
            ' Restores the BeginEdit snapshot by writing the fields directly, so no
            ' NotifyPropertyChanged is raised for the restored values. Bound views keep showing
            ' the edited values until they read again.
            m_Sale_ID = m_OldSale_ID
            m_Store_ID = m_OldStore_ID
            m_POS_Sale_NR = m_OldPOS_Sale_NR
            m_Reg_Num_NR = m_OldReg_Num_NR
            m_User_ID = m_OldUser_ID
            m_Cust_ID = m_OldCust_ID
            m_Sale_DT = m_OldSale_DT
            m_Trans_DT = m_OldTrans_DT
            m_Void_YN = m_OldVoid_YN
            m_Sale_Activ_YN = m_OldSale_Activ_YN
            m_Sale_Dtl_ID = m_OldSale_Dtl_ID
            m_Dol_Sold_NR = m_OldDol_Sold_NR
            m_Qty_Sold_NR = m_OldQty_Sold_NR
            m_Name_TX = m_OldName_TX
            m_ERRCRCT_YN = m_OldERRCRCT_YN
            m_Sale_Dtl_DT = m_OldSale_Dtl_DT
            m_Sale_Dtl_Activ_YN = m_OldSale_Dtl_Activ_YN
            m_Ref_Sale_Dtl_CD = m_OldRef_Sale_Dtl_CD
            m_Tax_YN = m_OldTax_YN
            m_Sku_TX = m_OldSku_TX
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Modifiers_TX = m_OldModifiers_TX
            m_Ext_Price_NR = m_OldExt_Price_NR
            m_Unit_Price_NR = m_OldUnit_Price_NR
            m_Tax1_ID = m_OldTax1_ID
            m_Tax2_ID = m_OldTax2_ID
            m_Tax3_ID = m_OldTax3_ID
            m_Tax4_ID = m_OldTax4_ID
            m_Tax5_ID = m_OldTax5_ID
            m_Tax6_ID = m_OldTax6_ID
            ' Restoring m_Dol_Sold_NR and m_Cost_NR also changes what Margin returns on its next
            ' read. For example, an edit of cost from 50 to 60 on sales 80 moves Margin from 0.375
            ' to 0.25, and CancelEdit moves it back to 0.375, with no notice either way.
            m_Cost_NR = m_OldCost_NR
            m_Old_Price_NR = m_OldOld_Price_NR
            m_Item_ID = m_OldItem_ID
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Style_TX = m_OldStyle_TX
            m_Mfg_ID = m_OldMfg_ID
            m_Size_TX = m_OldSize_TX
            m_Cust_Info_TX = m_OldCust_Info_TX
            ' Restoring this text changes which IDs Location_NonInventory_Name_TX sends to its
            ' query on the next read. Nothing is loaded here.
            m_Location_No_Inventory_TX = m_OldLocation_No_Inventory_TX
            m_Vendor_ID = m_OldVendor_ID
            m_Category_ID = m_OldCategory_ID
            m_Dept_ID = m_OldDept_ID
            m_Store_Number_TX = m_OldStore_Number_TX
            m_Suspended_YN = m_OldSuspended_YN
            m_Suspend_Sale_Status_CD = m_OldSuspend_Sale_Status_CD
            m_Cust_Name = m_OldCust_Name
            m_Cust_Street_Address = m_OldCust_Street_Address
            m_Cust_City = m_OldCust_City
            m_Cust_State = m_OldCust_State
            m_Cust_Zip = m_OldCust_Zip
            ' This is the last field restored. No base CancelEdit is called, so any inherited
            ' change tracking is left as it stood before the cancel.
            m_Cust_Phone = m_OldCust_Phone
        End If
        ' This sits outside the m_Editing check, so it runs on every CancelEdit, even without an
        ' open edit. A new object that has a parent list is taken out of that list. With no parent
        ' list, nothing is removed.
        If m_NewObject And Not m_ParentList Is Nothing Then m_ParentList.Remove(Me)
        ' Cleared so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
#End Region

#Region " Public Properties "
    ''' <summary>
    ''' Assigned without NotifyPropertyChanged, unlike the data properties.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            ' A plain store with no change check. LoadDataFromDto copies it from the dto, GetDto
            ' copies it into the new dto, and GetClone sets a new Guid on the clone, so the clone
            ' never carries the source's value.
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting Nothing over Nothing matches none of the three branches, so it is a silent no-op.
    ''' Each assignment runs at most one branch and so notifies at most once.
    ''' </summary>
    Public Property Sale_ID() As Nullable(Of Decimal)
        Get
            ' A Nothing field returns Nothing. Otherwise the same value is returned, wrapped
            ' again.
            If m_Sale_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Sale_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Only a real change is assigned: Nothing to a value, a value to Nothing, or one value
            ' to a different one. An equal value is dropped without a notification.
            If Value IsNot Nothing And m_Sale_ID Is Nothing Then
                m_Sale_ID = Value
                ' The property name is passed as a string literal. Renaming the property without
                ' changing this text leaves listeners told about the old name, and every setter in
                ' this class repeats its own name this way.
                NotifyPropertyChanged("Sale_ID")
                Return
            End If
            ' Clearing takes Nothing into the field and notifies.
            If m_Sale_ID IsNot Nothing And Value Is Nothing Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
                Return
            End If
            ' Value.Equals compares decimals by amount, not by scale, so 1.00 set over a stored
            ' 1.0 counts as equal. The field is not assigned and keeps 1.0, and no notification is
            ' raised. Every Decimal property in this class behaves the same way.
            If Not Value Is Nothing AndAlso Not m_Sale_ID Is Nothing AndAlso Not Value.Equals(m_Sale_ID) Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Worked case with m_Store_ID holding 4: setting 4 does nothing, setting 7 stores 7 and
    ''' notifies once, and setting Nothing then stores Nothing and notifies once more.
    ''' </summary>
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If m_Store_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Store_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Store_ID Is Nothing Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
                Return
            End If
            If m_Store_ID IsNot Nothing And Value Is Nothing Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Store_ID Is Nothing AndAlso Not Value.Equals(m_Store_ID) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' No whole-number or range check is made, so values such as 12.5 or -3 are stored as given and
    ''' notify like any other change.
    ''' </summary>
    Public Property POS_Sale_NR() As Nullable(Of Decimal)
        Get
            If m_POS_Sale_NR Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_POS_Sale_NR.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_POS_Sale_NR Is Nothing Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
                Return
            End If
            If m_POS_Sale_NR IsNot Nothing And Value Is Nothing Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_POS_Sale_NR Is Nothing AndAlso Not Value.Equals(m_POS_Sale_NR) Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Worked case with m_Reg_Num_NR holding 2: setting 3 stores 3 and notifies, setting Nothing
    ''' stores Nothing and notifies, and setting Nothing a second time matches no branch and does
    ''' nothing.
    ''' </summary>
    Public Property Reg_Num_NR() As Nullable(Of Decimal)
        Get
            If m_Reg_Num_NR Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Reg_Num_NR.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Reg_Num_NR Is Nothing Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
                Return
            End If
            If m_Reg_Num_NR IsNot Nothing And Value Is Nothing Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Reg_Num_NR Is Nothing AndAlso Not Value.Equals(m_Reg_Num_NR) Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter keeps no history. After 5, then 6, then 5 again, the field holds 5 and three
    ''' notices have been raised, while the Old* and Org* values have not changed.
    ''' </summary>
    Public Property User_ID() As Nullable(Of Decimal)
        Get
            If m_User_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_User_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_User_ID Is Nothing Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
                Return
            End If
            If m_User_ID IsNot Nothing And Value Is Nothing Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_User_ID Is Nothing AndAlso Not Value.Equals(m_User_ID) Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Changing Cust_ID does not touch Cust_Name or the other customer text fields. Each is set and
    ''' notified on its own.
    ''' </summary>
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            If m_Cust_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Cust_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Cust_ID Is Nothing Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
                Return
            End If
            If m_Cust_ID IsNot Nothing And Value Is Nothing Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Cust_ID Is Nothing AndAlso Not Value.Equals(m_Cust_ID) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Worked case: with a stored date at midnight, setting the same date at one second past
    ''' midnight differs in ticks, so it is stored and notifies. Setting the exact same instant
    ''' again is dropped.
    ''' </summary>
    Public Property Sale_DT() As Nullable(Of DateTime)
        Get
            If m_Sale_DT Is Nothing Then Return Nothing
            Return New Nullable(Of DateTime)(CType(m_Sale_DT.Value, DateTime))
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value IsNot Nothing And m_Sale_DT Is Nothing Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
                Return
            End If
            If m_Sale_DT IsNot Nothing And Value Is Nothing Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
                Return
            End If
            ' DateTime.Equals compares ticks only and ignores Kind. A value with the same ticks
            ' but a different Kind is treated as unchanged, so the stored Kind stays. Trans_DT and
            ' Sale_Dtl_DT work the same way.
            If Not Value Is Nothing AndAlso Not m_Sale_DT Is Nothing AndAlso Not Value.Equals(m_Sale_DT) Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of Sale_DT and Sale_Dtl_DT. Nothing here orders or compares the three
    ''' dates, so any of them may be earlier or later than the others.
    ''' </summary>
    Public Property Trans_DT() As Nullable(Of DateTime)
        Get
            If m_Trans_DT Is Nothing Then Return Nothing
            Return New Nullable(Of DateTime)(CType(m_Trans_DT.Value, DateTime))
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value IsNot Nothing And m_Trans_DT Is Nothing Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
                Return
            End If
            If m_Trans_DT IsNot Nothing And Value Is Nothing Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Trans_DT Is Nothing AndAlso Not Value.Equals(m_Trans_DT) Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
                Return
            End If
        End Set
    End Property

    Public Property Void_YN() As String
        Get
            Return m_Void_YN
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" count as the same empty value. Assigning "" over Nothing, or Nothing
            ' over "", matches none of the three branches, so the field keeps what it held and
            ' nothing is raised. Every string property here behaves this way, and so do
            ' LoadDataFromDto and GetClone, because both go through these setters.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Void_YN) Then
                m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
                Return
            End If
            ' Clearing a non-empty value stores exactly what was passed, Nothing or "", and
            ' notifies.
            If Not String.IsNullOrEmpty(m_Void_YN) And String.IsNullOrEmpty(Value) Then
                m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
                Return
            End If
            ' String.Equals here is ordinal and case-sensitive, so "y" set over "Y" counts as a
            ' change and notifies.
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Void_YN) AndAlso Not Value.Equals(m_Void_YN) Then
                m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Worked case with m_Sale_Activ_YN holding "Y": setting "Y" does nothing, "N" stores "N" and
    ''' notifies, and "" stores "" and notifies. A following Nothing then matches no branch, so the
    ''' field stays "" rather than becoming Nothing.
    ''' </summary>
    Public Property Sale_Activ_YN() As String
        Get
            Return m_Sale_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Sale_Activ_YN) Then
                m_Sale_Activ_YN = Value
                NotifyPropertyChanged("Sale_Activ_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Sale_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Sale_Activ_YN = Value
                NotifyPropertyChanged("Sale_Activ_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Sale_Activ_YN) AndAlso Not Value.Equals(m_Sale_Activ_YN) Then
                m_Sale_Activ_YN = Value
                NotifyPropertyChanged("Sale_Activ_YN")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter builds a new Nullable from the stored Decimal without rounding, so the stored
    ''' scale survives the read. A stored 10.0 is read back as 10.0, not 10.
    ''' </summary>
    Public Property Sale_Dtl_ID() As Nullable(Of Decimal)
        Get
            If m_Sale_Dtl_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Sale_Dtl_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Sale_Dtl_ID Is Nothing Then
                m_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Sale_Dtl_ID")
                Return
            End If
            If m_Sale_Dtl_ID IsNot Nothing And Value Is Nothing Then
                m_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Sale_Dtl_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Sale_Dtl_ID Is Nothing AndAlso Not Value.Equals(m_Sale_Dtl_ID) Then
                m_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Sale_Dtl_ID")
                Return
            End If
        End Set
    End Property

    Public Property Dol_Sold_NR() As Nullable(Of Decimal)
        Get
            If m_Dol_Sold_NR Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Dol_Sold_NR.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Margin depends on this value, but no change notice for Margin is raised here.
            If Value IsNot Nothing And m_Dol_Sold_NR Is Nothing Then
                m_Dol_Sold_NR = Value
                NotifyPropertyChanged("Dol_Sold_NR")
                Return
            End If
            If m_Dol_Sold_NR IsNot Nothing And Value Is Nothing Then
                m_Dol_Sold_NR = Value
                NotifyPropertyChanged("Dol_Sold_NR")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Dol_Sold_NR Is Nothing AndAlso Not Value.Equals(m_Dol_Sold_NR) Then
                m_Dol_Sold_NR = Value
                NotifyPropertyChanged("Dol_Sold_NR")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Zero and negative quantities are stored as given. The setter tests only for a change, never
    ''' a range or a sign.
    ''' </summary>
    Public Property Qty_Sold_NR() As Nullable(Of Decimal)
        Get
            If m_Qty_Sold_NR Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Qty_Sold_NR.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Qty_Sold_NR Is Nothing Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
                Return
            End If
            If m_Qty_Sold_NR IsNot Nothing And Value Is Nothing Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Qty_Sold_NR Is Nothing AndAlso Not Value.Equals(m_Qty_Sold_NR) Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Whitespace counts as a value here, because "  " is not empty to IsNullOrEmpty. It replaces
    ''' Nothing and notifies, and "  " over "" does the same.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
                Return
            End If
        End Set
    End Property

    Public Property ERRCRCT_YN() As String
        Get
            Return m_ERRCRCT_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ERRCRCT_YN) Then
                m_ERRCRCT_YN = Value
                NotifyPropertyChanged("ERRCRCT_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(m_ERRCRCT_YN) And String.IsNullOrEmpty(Value) Then
                m_ERRCRCT_YN = Value
                NotifyPropertyChanged("ERRCRCT_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ERRCRCT_YN) AndAlso Not Value.Equals(m_ERRCRCT_YN) Then
                m_ERRCRCT_YN = Value
                NotifyPropertyChanged("ERRCRCT_YN")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime.MinValue is a real value here, not an empty one. Setting it over Nothing stores it
    ''' and notifies, and Nothing over it clears it and notifies.
    ''' </summary>
    Public Property Sale_Dtl_DT() As Nullable(Of DateTime)
        Get
            If m_Sale_Dtl_DT Is Nothing Then Return Nothing
            Return New Nullable(Of DateTime)(CType(m_Sale_Dtl_DT.Value, DateTime))
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value IsNot Nothing And m_Sale_Dtl_DT Is Nothing Then
                m_Sale_Dtl_DT = Value
                NotifyPropertyChanged("Sale_Dtl_DT")
                Return
            End If
            If m_Sale_Dtl_DT IsNot Nothing And Value Is Nothing Then
                m_Sale_Dtl_DT = Value
                NotifyPropertyChanged("Sale_Dtl_DT")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Sale_Dtl_DT Is Nothing AndAlso Not Value.Equals(m_Sale_Dtl_DT) Then
                m_Sale_Dtl_DT = Value
                NotifyPropertyChanged("Sale_Dtl_DT")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of Sale_Activ_YN. Setting one never changes or checks the other, so the sale and
    ''' the line can carry different flags.
    ''' </summary>
    Public Property Sale_Dtl_Activ_YN() As String
        Get
            Return m_Sale_Dtl_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Sale_Dtl_Activ_YN) Then
                m_Sale_Dtl_Activ_YN = Value
                NotifyPropertyChanged("Sale_Dtl_Activ_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Sale_Dtl_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Sale_Dtl_Activ_YN = Value
                NotifyPropertyChanged("Sale_Dtl_Activ_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Sale_Dtl_Activ_YN) AndAlso Not Value.Equals(m_Sale_Dtl_Activ_YN) Then
                m_Sale_Dtl_Activ_YN = Value
                NotifyPropertyChanged("Sale_Dtl_Activ_YN")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' The comparison is exact, so "A1 " over "A1" is a change. Both are non-empty and Equals
    ''' returns False, so the new text is stored with its trailing space.
    ''' </summary>
    Public Property Ref_Sale_Dtl_CD() As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) AndAlso Not Value.Equals(m_Ref_Sale_Dtl_CD) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of Tax1_ID to Tax6_ID. Setting it changes none of the tax slots, and changing
    ''' them changes nothing here.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_YN) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(Value) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso Not Value.Equals(m_Tax_YN) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, with no trimming or case folding. "ab12" over "AB12" is a change and is
    ''' stored, and a trailing space makes a different SKU text.
    ''' </summary>
    Public Property Sku_TX() As String
        Get
            Return m_Sku_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Sku_TX) Then
                m_Sku_TX = Value
                NotifyPropertyChanged("Sku_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Sku_TX) And String.IsNullOrEmpty(Value) Then
                m_Sku_TX = Value
                NotifyPropertyChanged("Sku_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Sku_TX) AndAlso Not Value.Equals(m_Sku_TX) Then
                m_Sku_TX = Value
                NotifyPropertyChanged("Sku_TX")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored apart from Category_ID and Dept_ID. Setting one does not clear, fill or check the
    ''' others.
    ''' </summary>
    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            If m_Sub_Category_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Sub_Category_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Sub_Category_ID Is Nothing Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
                Return
            End If
            If m_Sub_Category_ID IsNot Nothing And Value Is Nothing Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Sub_Category_ID Is Nothing AndAlso Not Value.Equals(m_Sub_Category_ID) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as one string. No code in this class splits or checks it, so any separator or format
    ''' the callers use passes through unchanged to GetDto and GetClone.
    ''' </summary>
    Public Property Modifiers_TX() As String
        Get
            Return m_Modifiers_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Modifiers_TX) Then
                m_Modifiers_TX = Value
                NotifyPropertyChanged("Modifiers_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Modifiers_TX) And String.IsNullOrEmpty(Value) Then
                m_Modifiers_TX = Value
                NotifyPropertyChanged("Modifiers_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Modifiers_TX) AndAlso Not Value.Equals(m_Modifiers_TX) Then
                m_Modifiers_TX = Value
                NotifyPropertyChanged("Modifiers_TX")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Margin does not read this value; it uses Dol_Sold_NR and Cost_NR only, so changing
    ''' Ext_Price_NR leaves Margin as it was.
    ''' </summary>
    Public Property Ext_Price_NR() As Nullable(Of Decimal)
        Get
            If m_Ext_Price_NR Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Ext_Price_NR.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Ext_Price_NR Is Nothing Then
                m_Ext_Price_NR = Value
                NotifyPropertyChanged("Ext_Price_NR")
                Return
            End If
            If m_Ext_Price_NR IsNot Nothing And Value Is Nothing Then
                m_Ext_Price_NR = Value
                NotifyPropertyChanged("Ext_Price_NR")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Ext_Price_NR Is Nothing AndAlso Not Value.Equals(m_Ext_Price_NR) Then
                m_Ext_Price_NR = Value
                NotifyPropertyChanged("Ext_Price_NR")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not read by Margin, and nothing here recomputes it. For example, Ext_Price_NR 20 with
    ''' Qty_Sold_NR 4 does not set Unit_Price_NR to 5; it keeps whatever was last set.
    ''' </summary>
    Public Property Unit_Price_NR() As Nullable(Of Decimal)
        Get
            If m_Unit_Price_NR Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Unit_Price_NR.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Unit_Price_NR Is Nothing Then
                m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
                Return
            End If
            If m_Unit_Price_NR IsNot Nothing And Value Is Nothing Then
                m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Unit_Price_NR Is Nothing AndAlso Not Value.Equals(m_Unit_Price_NR) Then
                m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Tax1_ID to Tax6_ID use the same setter shape. Each notifies under its own name only, so a
    ''' listener for one slot hears nothing when another slot changes.
    ''' </summary>
    Public Property Tax1_ID() As Nullable(Of Decimal)
        Get
            If m_Tax1_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Tax1_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Tax1_ID Is Nothing Then
                m_Tax1_ID = Value
                NotifyPropertyChanged("Tax1_ID")
                Return
            End If
            If m_Tax1_ID IsNot Nothing And Value Is Nothing Then
                m_Tax1_ID = Value
                NotifyPropertyChanged("Tax1_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Tax1_ID Is Nothing AndAlso Not Value.Equals(m_Tax1_ID) Then
                m_Tax1_ID = Value
                NotifyPropertyChanged("Tax1_ID")
                Return
            End If
        End Set
    End Property

    Public Property Tax2_ID() As Nullable(Of Decimal)
        Get
            If m_Tax2_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Tax2_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Tax2_ID Is Nothing Then
                m_Tax2_ID = Value
                NotifyPropertyChanged("Tax2_ID")
                Return
            End If
            If m_Tax2_ID IsNot Nothing And Value Is Nothing Then
                m_Tax2_ID = Value
                NotifyPropertyChanged("Tax2_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Tax2_ID Is Nothing AndAlso Not Value.Equals(m_Tax2_ID) Then
                m_Tax2_ID = Value
                NotifyPropertyChanged("Tax2_ID")
                Return
            End If
        End Set
    End Property

    Public Property Tax3_ID() As Nullable(Of Decimal)
        Get
            If m_Tax3_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Tax3_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Tax3_ID Is Nothing Then
                m_Tax3_ID = Value
                NotifyPropertyChanged("Tax3_ID")
                Return
            End If
            If m_Tax3_ID IsNot Nothing And Value Is Nothing Then
                m_Tax3_ID = Value
                NotifyPropertyChanged("Tax3_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Tax3_ID Is Nothing AndAlso Not Value.Equals(m_Tax3_ID) Then
                m_Tax3_ID = Value
                NotifyPropertyChanged("Tax3_ID")
                Return
            End If
        End Set
    End Property

    Public Property Tax4_ID() As Nullable(Of Decimal)
        Get
            If m_Tax4_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Tax4_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Tax4_ID Is Nothing Then
                m_Tax4_ID = Value
                NotifyPropertyChanged("Tax4_ID")
                Return
            End If
            If m_Tax4_ID IsNot Nothing And Value Is Nothing Then
                m_Tax4_ID = Value
                NotifyPropertyChanged("Tax4_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Tax4_ID Is Nothing AndAlso Not Value.Equals(m_Tax4_ID) Then
                m_Tax4_ID = Value
                NotifyPropertyChanged("Tax4_ID")
                Return
            End If
        End Set
    End Property

    Public Property Tax5_ID() As Nullable(Of Decimal)
        Get
            If m_Tax5_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Tax5_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Tax5_ID Is Nothing Then
                m_Tax5_ID = Value
                NotifyPropertyChanged("Tax5_ID")
                Return
            End If
            If m_Tax5_ID IsNot Nothing And Value Is Nothing Then
                m_Tax5_ID = Value
                NotifyPropertyChanged("Tax5_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Tax5_ID Is Nothing AndAlso Not Value.Equals(m_Tax5_ID) Then
                m_Tax5_ID = Value
                NotifyPropertyChanged("Tax5_ID")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' The last tax slot. Code that walks the tax IDs must read Tax1_ID to Tax6_ID by name, since
    ''' the class offers no list or indexer over them.
    ''' </summary>
    Public Property Tax6_ID() As Nullable(Of Decimal)
        Get
            If m_Tax6_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Tax6_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Tax6_ID Is Nothing Then
                m_Tax6_ID = Value
                NotifyPropertyChanged("Tax6_ID")
                Return
            End If
            If m_Tax6_ID IsNot Nothing And Value Is Nothing Then
                m_Tax6_ID = Value
                NotifyPropertyChanged("Tax6_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Tax6_ID Is Nothing AndAlso Not Value.Equals(m_Tax6_ID) Then
                m_Tax6_ID = Value
                NotifyPropertyChanged("Tax6_ID")
                Return
            End If
        End Set
    End Property

    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            If m_Cost_NR Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Cost_NR.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Margin depends on this value, but no change notice for Margin is raised here.
            If Value IsNot Nothing And m_Cost_NR Is Nothing Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
                Return
            End If
            If m_Cost_NR IsNot Nothing And Value Is Nothing Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Cost_NR Is Nothing AndAlso Not Value.Equals(m_Cost_NR) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting it reads and changes nothing else. Unit_Price_NR and Ext_Price_NR keep their values
    ''' whatever is stored here.
    ''' </summary>
    Public Property Old_Price_NR() As Nullable(Of Decimal)
        Get
            If m_Old_Price_NR Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Old_Price_NR.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Old_Price_NR Is Nothing Then
                m_Old_Price_NR = Value
                NotifyPropertyChanged("Old_Price_NR")
                Return
            End If
            If m_Old_Price_NR IsNot Nothing And Value Is Nothing Then
                m_Old_Price_NR = Value
                NotifyPropertyChanged("Old_Price_NR")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Old_Price_NR Is Nothing AndAlso Not Value.Equals(m_Old_Price_NR) Then
                m_Old_Price_NR = Value
                NotifyPropertyChanged("Old_Price_NR")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not tied to Sku_TX or Name_TX. Changing the item ID leaves the item text fields as they
    ''' were, and changing them leaves the ID as it was.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If m_Item_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Item_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Item_ID Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
                Return
            End If
            If m_Item_ID IsNot Nothing And Value Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Item_ID Is Nothing AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' As a Decimal, a new value 2.0 over a stored 2 counts as equal and is dropped. With a string
    ''' code, "2.0" over "2" would count as a change.
    ''' </summary>
    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            If m_Ref_Unit_CD Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Ref_Unit_CD.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Ref_Unit_CD Is Nothing Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
                Return
            End If
            If m_Ref_Unit_CD IsNot Nothing And Value Is Nothing Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Ref_Unit_CD Is Nothing AndAlso Not Value.Equals(m_Ref_Unit_CD) Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
                Return
            End If
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not Value.Equals(m_Style_TX) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Mfg_ID and Vendor_ID are separate IDs. Nothing here checks that they agree or derives one
    ''' from the other.
    ''' </summary>
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            If m_Mfg_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Mfg_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Mfg_ID Is Nothing Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
                Return
            End If
            If m_Mfg_ID IsNot Nothing And Value Is Nothing Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Mfg_ID Is Nothing AndAlso Not Value.Equals(m_Mfg_ID) Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
                Return
            End If
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not Value.Equals(m_Size_TX) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Separate from Cust_Name and the address fields. Setting it fills or clears none of them.
    ''' </summary>
    Public Property Cust_Info_TX() As String
        Get
            Return m_Cust_Info_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cust_Info_TX) Then
                m_Cust_Info_TX = Value
                NotifyPropertyChanged("Cust_Info_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Cust_Info_TX) And String.IsNullOrEmpty(Value) Then
                m_Cust_Info_TX = Value
                NotifyPropertyChanged("Cust_Info_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Cust_Info_TX) AndAlso Not Value.Equals(m_Cust_Info_TX) Then
                m_Cust_Info_TX = Value
                NotifyPropertyChanged("Cust_Info_TX")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Worked case: changing "3,7" to "3, 7" counts as a change because the strings differ, so it
    ''' is stored and notifies. Location_NonInventory_Name_TX would still send the same two IDs for
    ''' both texts.
    ''' </summary>
    Public Property Location_No_Inventory_TX() As String
        Get
            Return m_Location_No_Inventory_TX
        End Get
        Set(ByVal Value As String)
            ' Location_NonInventory_Name_TX is derived from this text, but no change notice for it
            ' is raised here.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Location_No_Inventory_TX) Then
                m_Location_No_Inventory_TX = Value
                NotifyPropertyChanged("Location_No_Inventory_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Location_No_Inventory_TX) And String.IsNullOrEmpty(Value) Then
                m_Location_No_Inventory_TX = Value
                NotifyPropertyChanged("Location_No_Inventory_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Location_No_Inventory_TX) AndAlso Not Value.Equals(m_Location_No_Inventory_TX) Then
                m_Location_No_Inventory_TX = Value
                NotifyPropertyChanged("Location_No_Inventory_TX")
                Return
            End If
        End Set
    End Property

    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            If m_Vendor_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Vendor_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Vendor_ID Is Nothing Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
                Return
            End If
            If m_Vendor_ID IsNot Nothing And Value Is Nothing Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Vendor_ID Is Nothing AndAlso Not Value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
                Return
            End If
        End Set
    End Property

    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            If m_Category_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Category_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Category_ID Is Nothing Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
                Return
            End If
            If m_Category_ID IsNot Nothing And Value Is Nothing Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Category_ID Is Nothing AndAlso Not Value.Equals(m_Category_ID) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
                Return
            End If
        End Set
    End Property

    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            If m_Dept_ID Is Nothing Then Return Nothing
            Return New Nullable(Of Decimal)(CType(m_Dept_ID.Value, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Dept_ID Is Nothing Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
                Return
            End If
            If m_Dept_ID IsNot Nothing And Value Is Nothing Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
                Return
            End If
            If Not Value Is Nothing AndAlso Not m_Dept_ID Is Nothing AndAlso Not Value.Equals(m_Dept_ID) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' As text, leading zeros are kept, so "007" over "7" is a change and is stored. Nothing here
    ''' converts the value to a number.
    ''' </summary>
    Public Property Store_Number_TX() As String
        Get
            Return m_Store_Number_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Store_Number_TX) Then
                m_Store_Number_TX = Value
                NotifyPropertyChanged("Store_Number_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Store_Number_TX) And String.IsNullOrEmpty(Value) Then
                m_Store_Number_TX = Value
                NotifyPropertyChanged("Store_Number_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Store_Number_TX) AndAlso Not Value.Equals(m_Store_Number_TX) Then
                m_Store_Number_TX = Value
                NotifyPropertyChanged("Store_Number_TX")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Does not touch Suspend_Sale_Status_CD. The two are set and notified separately, so either
    ''' can change without the other.
    ''' </summary>
    Public Property Suspended_YN() As String
        Get
            Return m_Suspended_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Suspended_YN) Then
                m_Suspended_YN = Value
                NotifyPropertyChanged("Suspended_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Suspended_YN) And String.IsNullOrEmpty(Value) Then
                m_Suspended_YN = Value
                NotifyPropertyChanged("Suspended_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Suspended_YN) AndAlso Not Value.Equals(m_Suspended_YN) Then
                m_Suspended_YN = Value
                NotifyPropertyChanged("Suspended_YN")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' A string code, so "" assigned over a Nothing code is ignored and the field stays Nothing.
    ''' The numeric Ref_Unit_CD follows the Decimal rule instead.
    ''' </summary>
    Public Property Suspend_Sale_Status_CD() As String
        Get
            Return m_Suspend_Sale_Status_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Suspend_Sale_Status_CD) Then
                m_Suspend_Sale_Status_CD = Value
                NotifyPropertyChanged("Suspend_Sale_Status_CD")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Suspend_Sale_Status_CD) And String.IsNullOrEmpty(Value) Then
                m_Suspend_Sale_Status_CD = Value
                NotifyPropertyChanged("Suspend_Sale_Status_CD")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Suspend_Sale_Status_CD) AndAlso Not Value.Equals(m_Suspend_Sale_Status_CD) Then
                m_Suspend_Sale_Status_CD = Value
                NotifyPropertyChanged("Suspend_Sale_Status_CD")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' The customer text fields are independent. Clearing Cust_Name leaves the street address,
    ''' city, state, zip and phone as they were.
    ''' </summary>
    Public Property Cust_Name() As String
        Get
            Return m_Cust_Name
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cust_Name) Then
                m_Cust_Name = Value
                NotifyPropertyChanged("Cust_Name")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Cust_Name) And String.IsNullOrEmpty(Value) Then
                m_Cust_Name = Value
                NotifyPropertyChanged("Cust_Name")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Cust_Name) AndAlso Not Value.Equals(m_Cust_Name) Then
                m_Cust_Name = Value
                NotifyPropertyChanged("Cust_Name")
                Return
            End If
        End Set
    End Property

    Public Property Cust_Street_Address() As String
        Get
            Return m_Cust_Street_Address
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cust_Street_Address) Then
                m_Cust_Street_Address = Value
                NotifyPropertyChanged("Cust_Street_Address")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Cust_Street_Address) And String.IsNullOrEmpty(Value) Then
                m_Cust_Street_Address = Value
                NotifyPropertyChanged("Cust_Street_Address")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Cust_Street_Address) AndAlso Not Value.Equals(m_Cust_Street_Address) Then
                m_Cust_Street_Address = Value
                NotifyPropertyChanged("Cust_Street_Address")
                Return
            End If
        End Set
    End Property

    Public Property Cust_City() As String
        Get
            Return m_Cust_City
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cust_City) Then
                m_Cust_City = Value
                NotifyPropertyChanged("Cust_City")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Cust_City) And String.IsNullOrEmpty(Value) Then
                m_Cust_City = Value
                NotifyPropertyChanged("Cust_City")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Cust_City) AndAlso Not Value.Equals(m_Cust_City) Then
                m_Cust_City = Value
                NotifyPropertyChanged("Cust_City")
                Return
            End If
        End Set
    End Property

    Public Property Cust_State() As String
        Get
            Return m_Cust_State
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cust_State) Then
                m_Cust_State = Value
                NotifyPropertyChanged("Cust_State")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Cust_State) And String.IsNullOrEmpty(Value) Then
                m_Cust_State = Value
                NotifyPropertyChanged("Cust_State")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Cust_State) AndAlso Not Value.Equals(m_Cust_State) Then
                m_Cust_State = Value
                NotifyPropertyChanged("Cust_State")
                Return
            End If
        End Set
    End Property

    Public Property Cust_Zip() As String
        Get
            Return m_Cust_Zip
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cust_Zip) Then
                m_Cust_Zip = Value
                NotifyPropertyChanged("Cust_Zip")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Cust_Zip) And String.IsNullOrEmpty(Value) Then
                m_Cust_Zip = Value
                NotifyPropertyChanged("Cust_Zip")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Cust_Zip) AndAlso Not Value.Equals(m_Cust_Zip) Then
                m_Cust_Zip = Value
                NotifyPropertyChanged("Cust_Zip")
                Return
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, with no format check. "12-34" and "1234" count as different values, so
    ''' setting the second over the first stores it and notifies.
    ''' </summary>
    Public Property Cust_Phone() As String
        Get
            Return m_Cust_Phone
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cust_Phone) Then
                m_Cust_Phone = Value
                NotifyPropertyChanged("Cust_Phone")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Cust_Phone) And String.IsNullOrEmpty(Value) Then
                m_Cust_Phone = Value
                NotifyPropertyChanged("Cust_Phone")
                Return
            End If
            If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Cust_Phone) AndAlso Not Value.Equals(m_Cust_Phone) Then
                m_Cust_Phone = Value
                NotifyPropertyChanged("Cust_Phone")
                Return
            End If
        End Set
    End Property

#End Region

#Region " Original Property Values "
    ''' <summary>
    ''' These are the values as of the last AcceptChanges, either called directly or through
    ''' LoadDataFromDto with Accept True. Setters, BeginEdit and CancelEdit do not change them.
    ''' </summary>
    Public ReadOnly Property OriginalSale_ID() As Nullable(Of Decimal)
        Get
            ' Returns the field directly, without the new Nullable that Sale_ID builds. For a
            ' value type the caller receives the same value either way.
            Return m_OrgSale_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalPOS_Sale_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgPOS_Sale_NR
        End Get
    End Property

    Public ReadOnly Property OriginalReg_Num_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgReg_Num_NR
        End Get
    End Property

    Public ReadOnly Property OriginalUser_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgUser_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCust_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property

    ''' <summary>
    ''' Returns the date exactly as accepted, Kind included, because AcceptChanges copies the field
    ''' without conversion.
    ''' </summary>
    Public ReadOnly Property OriginalSale_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgSale_DT
        End Get
    End Property

    Public ReadOnly Property OriginalTrans_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgTrans_DT
        End Get
    End Property

    Public ReadOnly Property OriginalVoid_YN() As String
        Get
            Return m_OrgVoid_YN
        End Get
    End Property

    Public ReadOnly Property OriginalSale_Activ_YN() As String
        Get
            Return m_OrgSale_Activ_YN
        End Get
    End Property

    Public ReadOnly Property OriginalSale_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSale_Dtl_ID
        End Get
    End Property

    ''' <summary>
    ''' Margin always uses the current Dol_Sold_NR and Cost_NR, never OriginalDol_Sold_NR or
    ''' OriginalCost_NR.
    ''' </summary>
    Public ReadOnly Property OriginalDol_Sold_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgDol_Sold_NR
        End Get
    End Property

    Public ReadOnly Property OriginalQty_Sold_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgQty_Sold_NR
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalERRCRCT_YN() As String
        Get
            Return m_OrgERRCRCT_YN
        End Get
    End Property

    Public ReadOnly Property OriginalSale_Dtl_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgSale_Dtl_DT
        End Get
    End Property

    Public ReadOnly Property OriginalSale_Dtl_Activ_YN() As String
        Get
            Return m_OrgSale_Dtl_Activ_YN
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Sale_Dtl_CD() As String
        Get
            Return m_OrgRef_Sale_Dtl_CD
        End Get
    End Property

    Public ReadOnly Property OriginalTax_YN() As String
        Get
            Return m_OrgTax_YN
        End Get
    End Property

    Public ReadOnly Property OriginalSku_TX() As String
        Get
            Return m_OrgSku_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property

    Public ReadOnly Property OriginalModifiers_TX() As String
        Get
            Return m_OrgModifiers_TX
        End Get
    End Property

    Public ReadOnly Property OriginalExt_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgExt_Price_NR
        End Get
    End Property

    Public ReadOnly Property OriginalUnit_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgUnit_Price_NR
        End Get
    End Property

    Public ReadOnly Property OriginalTax1_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax1_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax2_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax2_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax3_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax3_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax4_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax4_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax5_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax5_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax6_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax6_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCost_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property

    Public ReadOnly Property OriginalOld_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgOld_Price_NR
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Unit_CD() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property

    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCust_Info_TX() As String
        Get
            Return m_OrgCust_Info_TX
        End Get
    End Property

    ''' <summary>
    ''' Location_NonInventory_Name_TX reads the current text, not this accepted one.
    ''' </summary>
    Public ReadOnly Property OriginalLocation_No_Inventory_TX() As String
        Get
            Return m_OrgLocation_No_Inventory_TX
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStore_Number_TX() As String
        Get
            Return m_OrgStore_Number_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSuspended_YN() As String
        Get
            Return m_OrgSuspended_YN
        End Get
    End Property

    Public ReadOnly Property OriginalSuspend_Sale_Status_CD() As String
        Get
            Return m_OrgSuspend_Sale_Status_CD
        End Get
    End Property

    Public ReadOnly Property OriginalCust_Name() As String
        Get
            Return m_OrgCust_Name
        End Get
    End Property

    Public ReadOnly Property OriginalCust_Street_Address() As String
        Get
            Return m_OrgCust_Street_Address
        End Get
    End Property

    Public ReadOnly Property OriginalCust_City() As String
        Get
            Return m_OrgCust_City
        End Get
    End Property

    Public ReadOnly Property OriginalCust_State() As String
        Get
            Return m_OrgCust_State
        End Get
    End Property

    Public ReadOnly Property OriginalCust_Zip() As String
        Get
            Return m_OrgCust_Zip
        End Get
    End Property

    ''' <summary>
    ''' A caller can compare each Original* property with its current one to see which fields
    ''' changed since the last accept. GetDto makes no such comparison and sends only current
    ''' values.
    ''' </summary>
    Public ReadOnly Property OriginalCust_Phone() As String
        Get
            Return m_OrgCust_Phone
        End Get
    End Property

#End Region

#Region " Public Members "
    ''' <summary>
    ''' Always Nothing, so this record gives the base no primary key value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Every instance returns the same Nothing, so PkId cannot tell two records apart.
            ' DtoGUID is the only per-record identifier this class assigns, through
            ' LoadDataFromDto, GetClone or its setter.
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Callers that want the loaded values to count as unaccepted changes must use the two-argument
    ''' overload with Accept False.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_PosJournalDetailLocator)
        ' This overload always accepts, so the loaded values become the originals.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Order of work: StartDataLoad, keep the dto, copy the flags, copy each field through its
    ''' setter, EndDataLoad, then AcceptChanges when Accept is True, and finally
    ''' LoadDataInChildDtos. Nothing here checks m_Editing, so a load during an open edit leaves the
    ''' BeginEdit snapshot in place for a later CancelEdit.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_PosJournalDetailLocator, ByVal Accept As Boolean)
        ' dto must not be Nothing. The first member read throws after StartDataLoad has run, and
        ' EndDataLoad is then not reached.
        StartDataLoad()
        m_Dto = dto
        ' DtoGUID and IsDeleted are assigned before the data properties and outside the change
        ' checks of the setters.
        DtoGUID = dto.DtoGUID
        ' IsDeleted is not among the values BeginEdit snapshots, so a CancelEdit after this load
        ' does not restore it.
        IsDeleted = dto.IsDeleted
        ' Values go through the property setters, so any value equal to the current one is
        ' skipped. A "" from the dto over a Nothing field, or the reverse, leaves the field
        ' unchanged.
        Sale_ID = dto.Sale_ID
        Store_ID = dto.Store_ID
        POS_Sale_NR = dto.POS_Sale_NR
        Reg_Num_NR = dto.Reg_Num_NR
        User_ID = dto.User_ID
        Cust_ID = dto.Cust_ID
        Sale_DT = dto.Sale_DT
        Trans_DT = dto.Trans_DT
        ' A dto value of Nothing or "" does clear a non-empty field. With the field at "Y" and
        ' dto.Void_YN Nothing, the second setter branch stores Nothing and notifies.
        Void_YN = dto.Void_YN
        Sale_Activ_YN = dto.Sale_Activ_YN
        Sale_Dtl_ID = dto.Sale_Dtl_ID
        ' Loading new Dol_Sold_NR and Cost_NR values changes Margin without any notice for it, so
        ' a bound Margin view shows the old figure until it reads again.
        Dol_Sold_NR = dto.Dol_Sold_NR
        Qty_Sold_NR = dto.Qty_Sold_NR
        Name_TX = dto.Name_TX
        ERRCRCT_YN = dto.ERRCRCT_YN
        Sale_Dtl_DT = dto.Sale_Dtl_DT
        Sale_Dtl_Activ_YN = dto.Sale_Dtl_Activ_YN
        Ref_Sale_Dtl_CD = dto.Ref_Sale_Dtl_CD
        Tax_YN = dto.Tax_YN
        Sku_TX = dto.Sku_TX
        Sub_Category_ID = dto.Sub_Category_ID
        Modifiers_TX = dto.Modifiers_TX
        Ext_Price_NR = dto.Ext_Price_NR
        Unit_Price_NR = dto.Unit_Price_NR
        Tax1_ID = dto.Tax1_ID
        Tax2_ID = dto.Tax2_ID
        Tax3_ID = dto.Tax3_ID
        Tax4_ID = dto.Tax4_ID
        Tax5_ID = dto.Tax5_ID
        Tax6_ID = dto.Tax6_ID
        Cost_NR = dto.Cost_NR
        Old_Price_NR = dto.Old_Price_NR
        Item_ID = dto.Item_ID
        Ref_Unit_CD = dto.Ref_Unit_CD
        Style_TX = dto.Style_TX
        Mfg_ID = dto.Mfg_ID
        Size_TX = dto.Size_TX
        Cust_Info_TX = dto.Cust_Info_TX
        ' A different list here changes what Location_NonInventory_Name_TX queries on its next
        ' read. Nothing is loaded during LoadDataFromDto itself.
        Location_No_Inventory_TX = dto.Location_No_Inventory_TX
        Vendor_ID = dto.Vendor_ID
        Category_ID = dto.Category_ID
        Dept_ID = dto.Dept_ID
        Store_Number_TX = dto.Store_Number_TX
        Suspended_YN = dto.Suspended_YN
        Suspend_Sale_Status_CD = dto.Suspend_Sale_Status_CD
        Cust_Name = dto.Cust_Name
        Cust_Street_Address = dto.Cust_Street_Address
        Cust_City = dto.Cust_City
        Cust_State = dto.Cust_State
        Cust_Zip = dto.Cust_Zip
        ' The field list here matches GetDto and GetClone line for line. A field left out of one
        ' of them is silently not carried on that path.
        Cust_Phone = dto.Cust_Phone
        ' StartDataLoad and EndDataLoad bracket the setter calls in straight-line code with no Try
        ' block, so they stay paired only when every setter returns normally.
        EndDataLoad()
        ' With Accept True, the Original* values become the loaded values. With False, they keep
        ' what they held before, so they differ from the loaded data until AcceptChanges runs.
        If Accept Then
            ' AcceptChanges copies the fields, not the dto, so an Original* value can differ from
            ' the dto where a setter skipped a value. For example, dto.Void_YN "" over a Nothing
            ' field leaves OriginalVoid_YN as Nothing, not "".
            AcceptChanges()
        End If
        ' This runs after AcceptChanges when Accept is True, so the originals are already set when
        ' child loading starts.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' No Original* or Old* values are written to the dto. It carries only the flags and the
    ''' current values, read through the public getters.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_PosJournalDetailLocator
        ' Each call builds a fresh dto and replaces m_Dto. A dto returned earlier keeps its own
        ' values and is not updated later.
        m_Dto = New PosCommon.dtoV_PosJournalDetailLocator
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' An inserted record reports only IsInserted, and HasChanges is set only for one that is
        ' not inserted. When neither holds, both flags keep the defaults of the new dto.
        If Me.IsInserted Then
            ' For example, a record with both IsInserted and HasChanges True sends IsInserted True
            ' and leaves HasChanges on the dto at its default.
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Each value is read through its public getter, which returns the stored value unchanged.
        ' The dto therefore receives Nothing where the field is Nothing and "" where it is "".
        m_Dto.Sale_ID = Me.Sale_ID
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.POS_Sale_NR = Me.POS_Sale_NR
        m_Dto.Reg_Num_NR = Me.Reg_Num_NR
        m_Dto.User_ID = Me.User_ID
        m_Dto.Cust_ID = Me.Cust_ID
        m_Dto.Sale_DT = Me.Sale_DT
        m_Dto.Trans_DT = Me.Trans_DT
        m_Dto.Void_YN = Me.Void_YN
        m_Dto.Sale_Activ_YN = Me.Sale_Activ_YN
        m_Dto.Sale_Dtl_ID = Me.Sale_Dtl_ID
        ' The dto gets Dol_Sold_NR and Cost_NR but not Margin or Location_NonInventory_Name_TX. A
        ' receiver that needs those must derive them itself.
        m_Dto.Dol_Sold_NR = Me.Dol_Sold_NR
        m_Dto.Qty_Sold_NR = Me.Qty_Sold_NR
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.ERRCRCT_YN = Me.ERRCRCT_YN
        m_Dto.Sale_Dtl_DT = Me.Sale_Dtl_DT
        m_Dto.Sale_Dtl_Activ_YN = Me.Sale_Dtl_Activ_YN
        m_Dto.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD
        m_Dto.Tax_YN = Me.Tax_YN
        m_Dto.Sku_TX = Me.Sku_TX
        m_Dto.Sub_Category_ID = Me.Sub_Category_ID
        m_Dto.Modifiers_TX = Me.Modifiers_TX
        m_Dto.Ext_Price_NR = Me.Ext_Price_NR
        m_Dto.Unit_Price_NR = Me.Unit_Price_NR
        m_Dto.Tax1_ID = Me.Tax1_ID
        m_Dto.Tax2_ID = Me.Tax2_ID
        m_Dto.Tax3_ID = Me.Tax3_ID
        m_Dto.Tax4_ID = Me.Tax4_ID
        m_Dto.Tax5_ID = Me.Tax5_ID
        m_Dto.Tax6_ID = Me.Tax6_ID
        m_Dto.Cost_NR = Me.Cost_NR
        m_Dto.Old_Price_NR = Me.Old_Price_NR
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD
        m_Dto.Style_TX = Me.Style_TX
        m_Dto.Mfg_ID = Me.Mfg_ID
        m_Dto.Size_TX = Me.Size_TX
        m_Dto.Cust_Info_TX = Me.Cust_Info_TX
        ' The text is sent as stored, spaces and empty tokens included, not as the trimmed list
        ' that Location_NonInventory_Name_TX builds.
        m_Dto.Location_No_Inventory_TX = Me.Location_No_Inventory_TX
        m_Dto.Vendor_ID = Me.Vendor_ID
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Store_Number_TX = Me.Store_Number_TX
        m_Dto.Suspended_YN = Me.Suspended_YN
        m_Dto.Suspend_Sale_Status_CD = Me.Suspend_Sale_Status_CD
        m_Dto.Cust_Name = Me.Cust_Name
        m_Dto.Cust_Street_Address = Me.Cust_Street_Address
        m_Dto.Cust_City = Me.Cust_City
        m_Dto.Cust_State = Me.Cust_State
        m_Dto.Cust_Zip = Me.Cust_Zip
        ' This is the last property copied. The lines follow the same order as LoadDataFromDto, so
        ' a new field needs a line in both for a dto to load back into the same values.
        m_Dto.Cust_Phone = Me.Cust_Phone
        ' Called after every field has been copied and m_Dto holds the new dto.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Every nullable value in the source is copied exactly, scale included, because each fresh
    ''' field is Nothing and takes the first value set through the "Nothing to a value" branch. For
    ''' example, a source Sale_ID of 1.50 gives a clone Sale_ID of 1.50.
    ''' </summary>
    Public Function GetClone() As V_PosJournalDetailLocator
        ' The clone is built through the setters of a fresh object, so it gets the current values
        ' only. IsDeleted, ParentList, the Old* and Org* snapshots and the edit state are not
        ' copied, and AcceptChanges is not called. A "" in the source is not assigned over a fresh
        ' field that is still Nothing.
        Dim ret As New V_PosJournalDetailLocator
        ' A new GUID, so the clone and its source never share a DtoGUID.
        ret.DtoGUID = Guid.NewGuid
        ' Each line reads the source through its getter and writes the clone through its setter.
        ' The clone therefore calls NotifyPropertyChanged once for every field that is not
        ' Nothing, or not empty for strings, in the source.
        ret.Sale_ID = Sale_ID
        ret.Store_ID = Store_ID
        ret.POS_Sale_NR = POS_Sale_NR
        ret.Reg_Num_NR = Reg_Num_NR
        ret.User_ID = User_ID
        ret.Cust_ID = Cust_ID
        ret.Sale_DT = Sale_DT
        ret.Trans_DT = Trans_DT
        ret.Void_YN = Void_YN
        ret.Sale_Activ_YN = Sale_Activ_YN
        ret.Sale_Dtl_ID = Sale_Dtl_ID
        ' Dol_Sold_NR and Cost_NR are both copied, so the clone's Margin equals the source's at
        ' the time of cloning.
        ret.Dol_Sold_NR = Dol_Sold_NR
        ret.Qty_Sold_NR = Qty_Sold_NR
        ret.Name_TX = Name_TX
        ret.ERRCRCT_YN = ERRCRCT_YN
        ret.Sale_Dtl_DT = Sale_Dtl_DT
        ret.Sale_Dtl_Activ_YN = Sale_Dtl_Activ_YN
        ret.Ref_Sale_Dtl_CD = Ref_Sale_Dtl_CD
        ret.Tax_YN = Tax_YN
        ret.Sku_TX = Sku_TX
        ret.Sub_Category_ID = Sub_Category_ID
        ret.Modifiers_TX = Modifiers_TX
        ret.Ext_Price_NR = Ext_Price_NR
        ret.Unit_Price_NR = Unit_Price_NR
        ret.Tax1_ID = Tax1_ID
        ret.Tax2_ID = Tax2_ID
        ret.Tax3_ID = Tax3_ID
        ret.Tax4_ID = Tax4_ID
        ret.Tax5_ID = Tax5_ID
        ret.Tax6_ID = Tax6_ID
        ret.Cost_NR = Cost_NR
        ret.Old_Price_NR = Old_Price_NR
        ret.Item_ID = Item_ID
        ret.Ref_Unit_CD = Ref_Unit_CD
        ret.Style_TX = Style_TX
        ret.Mfg_ID = Mfg_ID
        ret.Size_TX = Size_TX
        ret.Cust_Info_TX = Cust_Info_TX
        ' The clone gets the same ID text but no ParentList, so its Location_NonInventory_Name_TX
        ' returns "" until ParentList is set.
        ret.Location_No_Inventory_TX = Location_No_Inventory_TX
        ret.Vendor_ID = Vendor_ID
        ret.Category_ID = Category_ID
        ret.Dept_ID = Dept_ID
        ret.Store_Number_TX = Store_Number_TX
        ret.Suspended_YN = Suspended_YN
        ret.Suspend_Sale_Status_CD = Suspend_Sale_Status_CD
        ret.Cust_Name = Cust_Name
        ret.Cust_Street_Address = Cust_Street_Address
        ret.Cust_City = Cust_City
        ret.Cust_State = Cust_State
        ret.Cust_Zip = Cust_Zip
        ' After the last field is set the clone has no Org* values, so every Original* property on
        ' it returns Nothing until AcceptChanges is called on it.
        ret.Cust_Phone = Cust_Phone
        ' The clone shares no mutable state with the source. Every field holds a value type or an
        ' immutable string, so later setters on either object leave the other unchanged.
        Return ret
    End Function

#End Region


End Class
