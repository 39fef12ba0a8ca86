' Represents one row of the V_VendorPartNo table as a bindable business object built on
' GalriVik.BaseBizDataObject. Every column has three fields. The live m_ value is written by a
' change-notifying property, the m_Org value is captured by AcceptChanges and exposed through the
' Original properties, and the m_Old value is captured by BeginEdit and restored by CancelEdit.
' Data enters through the default constructor plus LoadDefaults, through the parameterized
' constructor, or through LoadDataFromDto, and it leaves through GetDto or GetClone, both of which
' copy every column. Validate keeps vendor part numbers unique among active rows by querying
' through the parent collection's DataManager, and it keeps unit cost, order quantity and case
' cost consistent. TotalCost derives a landed cost from the cost columns.
Imports PosCommon
Imports GalriVik

''' <summary>
''' Takes its change tracking, error list and edit and load flags (m_Editing, m_NewObject,
''' m_ErrorList, StartDataLoad and the like) from GalriVik.BaseBizDataObject. It overrides
''' LoadDefaults, Validate, AcceptChanges, BeginEdit, CancelEdit and PkId to connect this table's
''' columns to those hooks.
''' </summary>
Public Class V_VendorPartNo
    Inherits GalriVik.BaseBizDataObject

    ' Override New Record Defaults
    Public Overrides Sub LoadDefaults()
        ' Defaults for a new row are minimum and order quantities of 1, an Order_Item_ID of 0, and
        ' both the ordering and active flags set to "Y". The values go through the properties
        ' rather than the backing fields, so each one raises NotifyPropertyChanged just as a user
        ' edit would.
        Me.Min_Qty_NR = 1
        Me.Order_Qty_NR = 1
        Me.Order_Item_ID = 0
        Me.Order_YN = "Y"
        Me.Activ_YN = "Y"
        ' The first row in the owning collection becomes the default vendor. With an empty
        ' ParentList the new row gets "Y". If the list already holds one or more rows it gets "N",
        ' so adding rows to a list never makes a second default on its own.
        If Me.ParentList.Count = 0 Then
            Me.Default_Vendor_YN = "Y"
        Else
            Me.Default_Vendor_YN = "N"
        End If

    End Sub
    ''' <summary>
    ''' Backing field for DupChecking. Both constructors set it to True, so uniqueness checks are on
    ''' unless a caller turns them off afterwards.
    ''' </summary>
    Private _DupChecking As Boolean
    ''' <summary>
    ''' Switch for the database lookup in Validate. Setting it to False skips the VendorPartNo
    ''' uniqueness query entirely. While it is off, an earlier "must be unique" error on a non-blank
    ''' part number is neither added nor cleared; it stays as it was.
    ''' </summary>
    Public Property DupChecking() As Boolean
        Get
            Return _DupChecking
        End Get
        Set
            _DupChecking = Value
        End Set
    End Property

    ' Override Validate to Check for Required fields
    Protected Overrides Sub Validate(ByVal prop As String)
        MyBase.Validate(prop) ' Call Base For Data Annotations Validator to validate any marked attributes

        ' Marks the base-class required-field setup as done on the first Validate call. Later
        ' calls find the flag already True and do nothing here.
        If Not Me.m_RequiredFieldsInitiallized Then
            Me.m_RequiredFieldsInitiallized = True
        End If

        ' Custom Validation Logic: VandorPartNo Must be Unqiue if Not null
        If prop = "VendorPartNo" Then
            ' A part number that is Nothing, empty or only whitespace is exempt from uniqueness.
            ' For "   ", Trim yields an empty string, so the else branch clears any existing
            ' VendorPartNo error instead of querying.
            If Me.VendorPartNo IsNot Nothing AndAlso Not Me.VendorPartNo.Trim = String.Empty Then
                ' The lookup needs a parent collection with a DataManager to build the query
                ' collection from. Without one, or with DupChecking off, no query runs and the
                ' error list is left untouched.
                If Me.ParentList IsNot Nothing AndAlso Me.ParentList.DataManager IsNot Nothing AndAlso
                    DupChecking = True Then
                    ' A fresh collection that shares the parent's DataManager is used only for the
                    ' lookup. The rows it loads never enter this object's ParentList.
                    Dim lst As New V_VendorPartNoCollection(Me.ParentList.DataManager)
                    lst.Query.SetWhere_VendorPartNo_Equals(Me.VendorPartNo)
                    ' Vendor, part and catalog filters are added only for IDs greater than zero. A
                    ' Nothing or zero Vendor_ID leaves the vendor unconstrained, so the part
                    ' number must then be unique across every vendor. A Vendor_ID of 12 limits the
                    ' search to rows of vendor 12.
                    If Me.Vendor_ID.HasValue Then
                        If Me.Vendor_ID > 0 Then lst.Query.SetWhere_Vendor_ID_Equals(Me.Vendor_ID)
                    End If
                    ' Only rows whose active flag is exactly "Y" count as duplicates, so an
                    ' inactive row with the same part number does not block this one.
                    lst.Query.SetWhere_Activ_YN_Equals("Y")
                    ' Part_ID = -1 is used to disregard this constraint.
                    If Me.Part_ID.HasValue Then
                        ' The Part_ID filter goes through the generic DataQuery.AddCriteria rather
                        ' than a typed SetWhere helper. A zero or negative Part_ID, including -1,
                        ' leaves parts unconstrained, so the match is then checked across all
                        ' parts.
                        If Me.Part_ID > 0 Then lst.Query.DataQuery.AddCriteria("Part_ID", Me.Part_ID, GalriVik.DataqueryOps._Equals)
                    End If
                    If Me.Store_Catalog_ID.HasValue Then
                        ' A positive Store_Catalog_ID narrows the search to that catalog. Nothing
                        ' or zero searches every catalog.
                        If Me.Store_Catalog_ID > 0 Then lst.Query.SetWhere_Store_Catalog_ID_Equals(Me.Store_Catalog_ID)
                    End If
                    ' Runs the built query against the data store. Each Validate call for
                    ' VendorPartNo with checking on therefore costs one database round trip.
                    lst.LoadDataUsingQuery()
                    ' Any matching row counts as a conflict, whatever its key. The entry is
                    ' removed before it is added, so repeated validation leaves a single
                    ' VendorPartNo entry carrying the current message.
                    If lst.Count > 0 Then
                        MyBase.m_ErrorList.Remove("VendorPartNo")
                        MyBase.m_ErrorList.Add("VendorPartNo", "Vendor Part No. Must Be Unique")
                    Else
                        ' No match clears a stale uniqueness error left by an earlier edit.
                        MyBase.m_ErrorList.Remove("VendorPartNo")
                    End If
                End If
            Else
                MyBase.m_ErrorList.Remove("VendorPartNo")
            End If
        End If
        ' Custom validation logic to adjust Cases cost and Order Qty.
        If prop = "Cost_NR" Or prop = "Order_Qty_NR" Then '532
            If Me.Order_Qty_NR IsNot Nothing AndAlso Me.Cost_NR IsNot Nothing Then
                ' Assigned through the property, so the case cost raises its own change
                ' notification only when the product differs from the stored value.
                Me.Case_Cost_NR = Me.Order_Qty_NR * Me.Cost_NR
            End If
        End If
        ' This is the reverse direction: a changed case cost is spread back into a unit cost. For
        ' example, Case_Cost_NR 30.00 with Order_Qty_NR 12 gives Cost_NR 2.50.
        If prop = "Case_Cost_NR" Then '532
            If Me.Order_Qty_NR IsNot Nothing AndAlso Me.Case_Cost_NR IsNot Nothing Then
                ' Both values must be non-zero. A zero quantity would make the Decimal division
                ' throw DivideByZeroException, and a zero case cost leaves the unit cost as it was
                ' instead of forcing it to 0.
                If Me.Case_Cost_NR <> 0 AndAlso Me.Order_Qty_NR <> 0 Then
                    Me.Cost_NR = Me.Case_Cost_NR / Me.Order_Qty_NR
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' A landed cost is derived on every read and never stored: the unit cost less its discount,
    ''' plus extra cost and freight cost. Cost_Discount_NR is applied as a fraction of Cost_NR. For
    ''' example, Cost 10.00, discount 0.10, extra 2.00 and freight 0.50 give 10.00 - 1.00 + 2.00 +
    ''' 0.50 = 11.50.
    ''' </summary>
    Public ReadOnly Property TotalCost As Decimal
        Get
            Dim RetVal As Decimal = 0
            ' With no unit cost the total starts at 0 and only the extra and freight costs are
            ' added. With no cost columns set at all, the result is 0 rather than Nothing.
            If Me.Cost_NR IsNot Nothing Then
                If Me.Cost_Discount_NR IsNot Nothing Then
                    Dim NC As Decimal? = Me.Cost_NR
                    ' A discount of 1 removes the whole unit cost and a discount of 0 leaves it
                    ' unchanged. The product is nullable, but both operands are known to have
                    ' values on this path.
                    Dim CD As Decimal? = Me.Cost_NR * Me.Cost_Discount_NR
                    NC = NC - CD
                    RetVal = NC.Value
                Else
                    RetVal = Me.Cost_NR.Value
                End If
            End If
            ' Each surcharge is added only when present, so a missing extra or freight cost counts
            ' as zero.
            If Me.Extra_Cost_NR IsNot Nothing Then RetVal += Me.Extra_Cost_NR
            If Me.Freight_Cost_NR IsNot Nothing Then RetVal += Me.Freight_Cost_NR
            Return RetVal
        End Get
    End Property

    ' Default Constructor
    Public Sub New()
        ' DupChecking is set before LoadNew runs, so it is already True for anything LoadNew
        ' triggers.
        MyBase.New()
        Me.DupChecking = True
        LoadNew()
    End Sub

    ' Constructor where Key and Required Fields are passed in
    Public Sub New(ByVal nPart_ID As Decimal?, ByVal nVendorPartNo As String, ByVal nItem_ID As Decimal?, _
                           ByVal nVendor_ID As Decimal?, ByVal nMin_Qty_NR As Decimal?, ByVal nOrder_Qty_NR As Decimal?, ByVal nCreat_DT As DateTime?, _
                           ByVal nCreat_BY As String, ByVal nMod_DT As DateTime?, ByVal nMod_BY As String, _
                           ByVal nActiv_YN As String, ByVal nOrder_YN As String, ByVal nVendor_Name_TX As String, _
                           ByVal nVendor_PO_Description_TX As String, ByVal nCost_NR As Decimal?, ByVal nOrder_Item_ID As Decimal?, _
                           ByVal nExtra_Cost_NR As Decimal?, ByVal nFreight_Cost_NR As Decimal?, ByVal nCost_Discount_NR As Decimal?, _
                           ByVal nSugg_Price_NR As Decimal?, ByVal nSugg_Margin_NR As Decimal?, ByVal nDefault_Vendor_YN As String, ByVal nCase_Cost_NR As Decimal?, _
                           ByVal nVendor_Unit_TX As String, ByVal nStore_Catalog_ID As Decimal?)
        ' LoadDefaults is not called from within this Constructor:
        ' the calling program needs to decide whether or not to call initalize or use the constructor prior to saving
        ' a record. The call to Initialize defeats the purpose of using the parameterized constructor because it replaces
        ' any values passed in with the defaults in the LoadDefaults method
        ' Set the fields to the values passed in:
        Me.DupChecking = True
        ' Values go straight into the backing fields and bypass the property setters. No change
        ' notifications are raised, and no validation or cost recalculation happens here. The
        ' Original values stay Nothing until AcceptChanges is called, and the m_Old undo copies
        ' stay empty until BeginEdit.
        Me.m_Part_ID = nPart_ID
        Me.m_VendorPartNo = nVendorPartNo
        Me.m_Item_ID = nItem_ID
        Me.m_Vendor_ID = nVendor_ID
        Me.m_Min_Qty_NR = nMin_Qty_NR
        Me.m_Order_Qty_NR = nOrder_Qty_NR
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
        Me.m_Order_YN = nOrder_YN
        Me.m_Vendor_Name_TX = nVendor_Name_TX
        Me.m_Vendor_PO_Description_TX = nVendor_PO_Description_TX
        Me.m_Cost_NR = nCost_NR
        Me.m_Order_Item_ID = nOrder_Item_ID
        Me.m_Extra_Cost_NR = nExtra_Cost_NR
        Me.m_Freight_Cost_NR = nFreight_Cost_NR
        Me.m_Cost_Discount_NR = nCost_Discount_NR
        Me.m_Sugg_Price_NR = nSugg_Price_NR
        Me.m_Sugg_Margin_NR = nSugg_Margin_NR
        Me.m_Default_Vendor_YN = nDefault_Vendor_YN
        Me.m_Case_Cost_NR = nCase_Cost_NR
        Me.m_Vendor_Unit_TX = nVendor_Unit_TX
        Me.m_Store_Catalog_ID = nStore_Catalog_ID
    End Sub

    ' *****************************************************************************************************
    ' START DECLARATIONS OF CLASS PROPERTIES AND PAIRED BACKING STORE FIELDS
    ' WHERE EACH PROPERTY REPRESENTS A COLUMN OF DATABASE TABLE V_VendorPartNo AND
    ' ADDITIONAL BACKING STORE THAT IS PAIRED TO EACH PROPERTY HOLDS IT'S ORIGINAL VALUE
    ' STARTING WITH COLUMN: Part_ID OF TABLE: V_VendorPartNo

    Friend m_ParentList As V_VendorPartNoCollection
    ''' <summary>
    ''' Owning collection. LoadDefaults counts its rows to pick the default vendor, Validate takes
    ''' its DataManager for the uniqueness query, and CancelEdit removes a new row from it. The
    ''' setter only stores the reference; it does not add this row to the collection.
    ''' </summary>
    Public Property ParentList() As V_VendorPartNoCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal value As V_VendorPartNoCollection)
            Me.m_ParentList = value
        End Set
    End Property

    'Backing Store for OriginalValue Paired with each column
    Private m_OrgPart_ID As Decimal?
    ''' <summary>
    ''' The Org fields hold the last accepted values. They are written only by AcceptChanges and
    ''' read through the Original properties, so they stay Nothing for a record that has never been
    ''' accepted.
    ''' </summary>
    Private m_OrgVendorPartNo As String
    Private m_OrgItem_ID As Decimal?
    Private m_OrgVendor_ID As Decimal?
    Private m_OrgMin_Qty_NR As Decimal?
    Private m_OrgOrder_Qty_NR As Decimal?
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgOrder_YN As String
    Private m_OrgVendor_Name_TX As String
    Private m_OrgVendor_PO_Description_TX As String
    Private m_OrgCost_NR As Decimal?
    Private m_OrgOrder_Item_ID As Decimal?
    Private m_OrgExtra_Cost_NR As Decimal?
    Private m_OrgFreight_Cost_NR As Decimal?
    Private m_OrgCost_Discount_NR As Decimal?
    Private m_OrgSugg_Price_NR As Decimal?
    Private m_OrgSugg_Margin_NR As Decimal?
    Private m_OrgDefault_Vendor_YN As String
    Private m_OrgCase_Cost_NR As Decimal?
    Private m_OrgVendor_Unit_TX As String
    Private m_OrgStore_Catalog_ID As Decimal?


    ' Accept Changes Ends Editing Mode and Sets Original Values By Setting Backing Store equal to the property
    Public Overrides Sub AcceptChanges()
        ' Accept Changes for Columns
        Me.m_OrgPart_ID = Me.m_Part_ID
        ' Each live value is copied into its Org field before the base class finishes the accept,
        ' so the snapshot reflects the values at the moment of the call. A column added to this
        ' class needs matching lines here, in BeginEdit, in CancelEdit, in both DTO methods and in
        ' GetClone.
        Me.m_OrgVendorPartNo = Me.m_VendorPartNo
        Me.m_OrgItem_ID = Me.m_Item_ID
        Me.m_OrgVendor_ID = Me.m_Vendor_ID
        Me.m_OrgMin_Qty_NR = Me.m_Min_Qty_NR
        Me.m_OrgOrder_Qty_NR = Me.m_Order_Qty_NR
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrgOrder_YN = Me.m_Order_YN
        Me.m_OrgVendor_Name_TX = Me.m_Vendor_Name_TX
        Me.m_OrgVendor_PO_Description_TX = Me.m_Vendor_PO_Description_TX
        Me.m_OrgCost_NR = Me.m_Cost_NR
        Me.m_OrgOrder_Item_ID = Me.m_Order_Item_ID
        Me.m_OrgExtra_Cost_NR = Me.m_Extra_Cost_NR
        Me.m_OrgFreight_Cost_NR = Me.m_Freight_Cost_NR
        Me.m_OrgCost_Discount_NR = Me.m_Cost_Discount_NR
        Me.m_OrgSugg_Price_NR = Me.m_Sugg_Price_NR
        Me.m_OrgSugg_Margin_NR = Me.m_Sugg_Margin_NR
        Me.m_OrgDefault_Vendor_YN = Me.m_Default_Vendor_YN
        Me.m_OrgCase_Cost_NR = Me.m_Case_Cost_NR
        Me.m_OrgVendor_Unit_TX = Me.m_Vendor_Unit_TX
        Me.m_OrgStore_Catalog_ID = Me.m_Store_Catalog_ID

        ' The base AcceptChanges runs last, after every Org field has been refreshed.
        MyBase.AcceptChanges()
    End Sub

    ' BeginEdit puts object into edit mode saving original values so that any changes to the property can be undone by calling CancelEdit
    Public Overrides Sub BeginEdit()
        ' The undo snapshot is taken only on the first BeginEdit. Further calls while already
        ' editing keep the earlier snapshot, so a later CancelEdit rolls back to the state before
        ' that first call.
        If Not Me.m_Editing Then
            ' Backup Values for Undo
            Me.m_OldPart_ID = Me.m_Part_ID
            Me.m_OldVendorPartNo = Me.m_VendorPartNo
            Me.m_OldItem_ID = Me.m_Item_ID
            Me.m_OldVendor_ID = Me.m_Vendor_ID
            Me.m_OldMin_Qty_NR = Me.m_Min_Qty_NR
            Me.m_OldOrder_Qty_NR = Me.m_Order_Qty_NR
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldOrder_YN = Me.m_Order_YN
            Me.m_OldVendor_Name_TX = Me.m_Vendor_Name_TX
            Me.m_OldVendor_PO_Description_TX = Me.m_Vendor_PO_Description_TX
            Me.m_OldCost_NR = Me.m_Cost_NR
            Me.m_OldOrder_Item_ID = Me.m_Order_Item_ID
            Me.m_OldExtra_Cost_NR = Me.m_Extra_Cost_NR
            Me.m_OldFreight_Cost_NR = Me.m_Freight_Cost_NR
            Me.m_OldCost_Discount_NR = Me.m_Cost_Discount_NR
            Me.m_OldSugg_Price_NR = Me.m_Sugg_Price_NR
            Me.m_OldSugg_Margin_NR = Me.m_Sugg_Margin_NR
            Me.m_OldDefault_Vendor_YN = Me.m_Default_Vendor_YN
            Me.m_OldCase_Cost_NR = Me.m_Case_Cost_NR
            Me.m_OldVendor_Unit_TX = Me.m_Vendor_Unit_TX
            Me.m_OldStore_Catalog_ID = Me.m_Store_Catalog_ID
        End If

        ' Editing stays True until CancelEdit clears it.
        Me.m_Editing = True
    End Sub

    ' CancelEdit Cancles Property Changes by setting propery back to last saved original values
    Public Overrides Sub CancelEdit()
        ' Values are restored from the m_Old snapshot only while an edit is in progress. The
        ' backing fields are written directly, so no property-change notifications or validation
        ' fire during the rollback.
        If Me.m_Editing Then
            Me.m_Part_ID = Me.m_OldPart_ID
            Me.m_VendorPartNo = Me.m_OldVendorPartNo
            Me.m_Item_ID = Me.m_OldItem_ID
            Me.m_Vendor_ID = Me.m_OldVendor_ID
            Me.m_Min_Qty_NR = Me.m_OldMin_Qty_NR
            Me.m_Order_Qty_NR = Me.m_OldOrder_Qty_NR
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_Order_YN = Me.m_OldOrder_YN
            Me.m_Vendor_Name_TX = Me.m_OldVendor_Name_TX
            Me.m_Vendor_PO_Description_TX = Me.m_OldVendor_PO_Description_TX
            Me.m_Cost_NR = Me.m_OldCost_NR
            Me.m_Order_Item_ID = Me.m_OldOrder_Item_ID
            Me.m_Extra_Cost_NR = Me.m_OldExtra_Cost_NR
            Me.m_Freight_Cost_NR = Me.m_OldFreight_Cost_NR
            Me.m_Cost_Discount_NR = Me.m_OldCost_Discount_NR
            Me.m_Sugg_Price_NR = Me.m_OldSugg_Price_NR
            Me.m_Sugg_Margin_NR = Me.m_OldSugg_Margin_NR
            Me.m_Default_Vendor_YN = Me.m_OldDefault_Vendor_YN
            Me.m_Case_Cost_NR = Me.m_OldCase_Cost_NR
            Me.m_Vendor_Unit_TX = Me.m_OldVendor_Unit_TX
            Me.m_Store_Catalog_ID = Me.m_OldStore_Catalog_ID
        End If

        ' A row that was new is removed from its owning collection on cancel, whether or not an
        ' edit was active. Cancelling a row that was added to a list therefore drops it from that
        ' list.
        If Me.m_NewObject And Me.m_ParentList IsNot Nothing Then Me.m_ParentList.Remove(Me)

        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        Me.m_Editing = False
    End Sub

    ''' <summary>
    ''' Identity carried between the object and its DTO. LoadDataFromDto copies it in from the
    ''' incoming dto and GetDto copies it out. GetClone gives the copy a new Guid, so a clone and
    ''' its source can be told apart.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
#Region "Column Properties And BackingStore Fields"
    Private m_Part_ID As Decimal?
    ''' <summary>
    ''' Primary key column, also returned by PkId. As with every nullable column, the setter raises
    ''' NotifyPropertyChanged only on a real change: Nothing to a value, a value to Nothing, or one
    ''' value to a different value. Assigning 5 when 5 is stored, or Nothing when Nothing is stored,
    ''' does nothing.
    ''' </summary>
    Public Property Part_ID As Decimal?
        Get
            ' Copies the value into a fresh nullable, which gives the same result as returning the
            ' field itself, including Nothing.
            Dim RetVal As Decimal? = Nothing
            If Me.m_Part_ID.HasValue Then RetVal = Me.m_Part_ID.Value
            Return RetVal
        End Get
        Set(ByVal Value As Decimal?)
            ' The first two branches catch a switch between Nothing and a value. The third
            ' compares two values with Equals, which compares numeric value, so replacing 1.0 with
            ' 1.00 raises no notification and keeps the old scale.
            If Value.HasValue And Not Me.m_Part_ID.HasValue Then
                Me.m_Part_ID = Value
                Me.NotifyPropertyChanged("Part_ID")
            ElseIf Me.m_Part_ID.HasValue And Not Value.HasValue Then
                Me.m_Part_ID = Value
                Me.NotifyPropertyChanged("Part_ID")
            ElseIf Value.HasValue AndAlso Me.m_Part_ID.HasValue AndAlso Not Value.Equals(Me.m_Part_ID) Then
                Me.m_Part_ID = Value
                Me.NotifyPropertyChanged("Part_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns treat Nothing and "" as one empty state. Assigning "" when the field is
    ''' Nothing leaves it Nothing and raises nothing, and assigning Nothing over "" is ignored in
    ''' the same way. Non-empty values are compared with String.Equals, which is case-sensitive, so
    ''' "ab12" replacing "AB12" counts as a change.
    ''' </summary>
    Private m_VendorPartNo As String
    Public Property VendorPartNo() As String
        Get
            Return Me.m_VendorPartNo
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_VendorPartNo) Then
                Me.m_VendorPartNo = Value
                Me.NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(Me.m_VendorPartNo) And String.IsNullOrEmpty(Value) Then
                Me.m_VendorPartNo = Value
                Me.NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_VendorPartNo) AndAlso Not Value.Equals(Me.m_VendorPartNo) Then
                Me.m_VendorPartNo = Value
                Me.NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
    End Property

    Private m_Item_ID As Decimal?
    Public Property Item_ID As Decimal?
        Get
            Dim RetVal As Decimal? = Nothing
            If Me.m_Item_ID.HasValue Then RetVal = Me.m_Item_ID.Value
            Return RetVal
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Item_ID.HasValue Then
                Me.m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf Me.m_Item_ID.HasValue And Not Value.HasValue Then
                Me.m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso Me.m_Item_ID.HasValue AndAlso Not Value.Equals(Me.m_Item_ID) Then
                Me.m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A Vendor_ID greater than zero scopes the uniqueness search in Validate to this vendor.
    ''' </summary>
    Private m_Vendor_ID As Decimal?
    Public Property Vendor_ID As Decimal?
        Get
            Dim RetVal As Decimal? = Nothing
            If Me.m_Vendor_ID.HasValue Then RetVal = Me.m_Vendor_ID.Value
            Return RetVal
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Vendor_ID.HasValue Then
                Me.m_Vendor_ID = Value
                Me.NotifyPropertyChanged("Vendor_ID")
            ElseIf Me.m_Vendor_ID.HasValue And Not Value.HasValue Then
                Me.m_Vendor_ID = Value
                Me.NotifyPropertyChanged("Vendor_ID")
            ElseIf Value.HasValue AndAlso Me.m_Vendor_ID.HasValue AndAlso Not Value.Equals(Me.m_Vendor_ID) Then
                Me.m_Vendor_ID = Value
                Me.NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets this to 1 for new rows. No other code in this class reads it.
    ''' </summary>
    Private m_Min_Qty_NR As Decimal?
    Public Property Min_Qty_NR As Decimal?
        Get
            Dim RetVal As Decimal? = Nothing
            If Me.m_Min_Qty_NR.HasValue Then RetVal = Me.m_Min_Qty_NR.Value
            Return RetVal
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Min_Qty_NR.HasValue Then
                Me.m_Min_Qty_NR = Value
                Me.NotifyPropertyChanged("Min_Qty_NR")
            ElseIf Me.m_Min_Qty_NR.HasValue And Not Value.HasValue Then
                Me.m_Min_Qty_NR = Value
                Me.NotifyPropertyChanged("Min_Qty_NR")
            ElseIf Value.HasValue AndAlso Me.m_Min_Qty_NR.HasValue AndAlso Not Value.Equals(Me.m_Min_Qty_NR) Then
                Me.m_Min_Qty_NR = Value
                Me.NotifyPropertyChanged("Min_Qty_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Order quantity is the multiplier in both case-cost rules in Validate. LoadDefaults sets it
    ''' to 1 for new rows.
    ''' </summary>
    Private m_Order_Qty_NR As Decimal?
    Public Property Order_Qty_NR As Decimal?
        Get
            Dim RetVal As Decimal? = Nothing
            If Me.m_Order_Qty_NR.HasValue Then RetVal = Me.m_Order_Qty_NR.Value
            Return RetVal
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Order_Qty_NR.HasValue Then
                Me.m_Order_Qty_NR = Value
                Me.NotifyPropertyChanged("Order_Qty_NR")
            ElseIf Me.m_Order_Qty_NR.HasValue And Not Value.HasValue Then
                Me.m_Order_Qty_NR = Value
                Me.NotifyPropertyChanged("Order_Qty_NR")
            ElseIf Value.HasValue AndAlso Me.m_Order_Qty_NR.HasValue AndAlso Not Value.Equals(Me.m_Order_Qty_NR) Then
                Me.m_Order_Qty_NR = Value
                Me.NotifyPropertyChanged("Order_Qty_NR")
            End If
        End Set
    End Property

    Private m_Creat_DT As DateTime?
    Public Property Creat_DT As DateTime?
        Get
            Dim RetVal As DateTime? = Nothing
            If Me.m_Creat_DT.HasValue Then RetVal = Me.m_Creat_DT.Value
            Return RetVal
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue And Not Me.m_Creat_DT.HasValue Then
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf Me.m_Creat_DT.HasValue And Not Value.HasValue Then
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso Not Value.Equals(Me.m_Creat_DT) Then
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso Not Value.Equals(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Private m_Mod_DT As DateTime?
    Public Property Mod_DT As DateTime?
        Get
            Dim RetVal As DateTime? = Nothing
            If Me.m_Mod_DT.HasValue Then RetVal = Me.m_Mod_DT.Value
            Return RetVal
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue And Not Me.m_Mod_DT.HasValue Then
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf Me.m_Mod_DT.HasValue And Not Value.HasValue Then
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso Not Value.Equals(Me.m_Mod_DT) Then
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso Not Value.Equals(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets this to "Y". Validate counts only rows whose flag is exactly "Y" as
    ''' duplicates, so any other value, including a lowercase "y", keeps a row out of the uniqueness
    ''' check.
    ''' </summary>
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso Not Value.Equals(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Private m_Order_YN As String
    Public Property Order_YN() As String
        Get
            Return Me.m_Order_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Order_YN) Then
                Me.m_Order_YN = Value
                Me.NotifyPropertyChanged("Order_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Order_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_Order_YN = Value
                Me.NotifyPropertyChanged("Order_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Order_YN) AndAlso Not Value.Equals(Me.m_Order_YN) Then
                Me.m_Order_YN = Value
                Me.NotifyPropertyChanged("Order_YN")
            End If
        End Set
    End Property

    Private m_Vendor_Name_TX As String
    Public Property Vendor_Name_TX() As String
        Get
            Return Me.m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Vendor_Name_TX) Then
                Me.m_Vendor_Name_TX = Value
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Vendor_Name_TX = Value
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Vendor_Name_TX) AndAlso Not Value.Equals(Me.m_Vendor_Name_TX) Then
                Me.m_Vendor_Name_TX = Value
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

    Private m_Vendor_PO_Description_TX As String
    Public Property Vendor_PO_Description_TX() As String
        Get
            Return Me.m_Vendor_PO_Description_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Vendor_PO_Description_TX) Then
                Me.m_Vendor_PO_Description_TX = Value
                Me.NotifyPropertyChanged("Vendor_PO_Description_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Vendor_PO_Description_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Vendor_PO_Description_TX = Value
                Me.NotifyPropertyChanged("Vendor_PO_Description_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Vendor_PO_Description_TX) AndAlso Not Value.Equals(Me.m_Vendor_PO_Description_TX) Then
                Me.m_Vendor_PO_Description_TX = Value
                Me.NotifyPropertyChanged("Vendor_PO_Description_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unit cost. TotalCost starts from it, and Validate keeps it linked with Case_Cost_NR in both
    ''' directions.
    ''' </summary>
    Private m_Cost_NR As Decimal?
    Public Property Cost_NR As Decimal?
        Get
            Dim RetVal As Decimal? = Nothing
            If Me.m_Cost_NR.HasValue Then RetVal = Me.m_Cost_NR.Value
            Return RetVal
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Cost_NR.HasValue Then
                Me.m_Cost_NR = Value
                Me.NotifyPropertyChanged("Cost_NR")
            ElseIf Me.m_Cost_NR.HasValue And Not Value.HasValue Then
                Me.m_Cost_NR = Value
                Me.NotifyPropertyChanged("Cost_NR")
            ElseIf Value.HasValue AndAlso Me.m_Cost_NR.HasValue AndAlso Not Value.Equals(Me.m_Cost_NR) Then
                Me.m_Cost_NR = Value
                Me.NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets this to 0 for new rows.
    ''' </summary>
    Private m_Order_Item_ID As Decimal?
    Public Property Order_Item_ID As Decimal?
        Get
            Dim RetVal As Decimal? = Nothing
            If Me.m_Order_Item_ID.HasValue Then RetVal = Me.m_Order_Item_ID.Value
            Return RetVal
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Order_Item_ID.HasValue Then
                Me.m_Order_Item_ID = Value
                Me.NotifyPropertyChanged("Order_Item_ID")
            ElseIf Me.m_Order_Item_ID.HasValue And Not Value.HasValue Then
                Me.m_Order_Item_ID = Value
                Me.NotifyPropertyChanged("Order_Item_ID")
            ElseIf Value.HasValue AndAlso Me.m_Order_Item_ID.HasValue AndAlso Not Value.Equals(Me.m_Order_Item_ID) Then
                Me.m_Order_Item_ID = Value
                Me.NotifyPropertyChanged("Order_Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Extra cost, added in full to TotalCost when present.
    ''' </summary>
    Private m_Extra_Cost_NR As Decimal?
    Public Property Extra_Cost_NR As Decimal?
        Get
            Dim RetVal As Decimal? = Nothing
            If Me.m_Extra_Cost_NR.HasValue Then RetVal = Me.m_Extra_Cost_NR.Value
            Return RetVal
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Extra_Cost_NR.HasValue Then
                Me.m_Extra_Cost_NR = Value
                Me.NotifyPropertyChanged("Extra_Cost_NR")
            ElseIf Me.m_Extra_Cost_NR.HasValue And Not Value.HasValue Then
                Me.m_Extra_Cost_NR = Value
                Me.NotifyPropertyChanged("Extra_Cost_NR")
            ElseIf Value.HasValue AndAlso Me.m_Extra_Cost_NR.HasValue AndAlso Not Value.Equals(Me.m_Extra_Cost_NR) Then
                Me.m_Extra_Cost_NR = Value
                Me.NotifyPropertyChanged("Extra_Cost_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Freight cost, added in full to TotalCost when present.
    ''' </summary>
    Private m_Freight_Cost_NR As Decimal?
    Public Property Freight_Cost_NR As Decimal?
        Get
            Dim RetVal As Decimal? = Nothing
            If Me.m_Freight_Cost_NR.HasValue Then RetVal = Me.m_Freight_Cost_NR.Value
            Return RetVal
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Freight_Cost_NR.HasValue Then
                Me.m_Freight_Cost_NR = Value
                Me.NotifyPropertyChanged("Freight_Cost_NR")
            ElseIf Me.m_Freight_Cost_NR.HasValue And Not Value.HasValue Then
                Me.m_Freight_Cost_NR = Value
                Me.NotifyPropertyChanged("Freight_Cost_NR")
            ElseIf Value.HasValue AndAlso Me.m_Freight_Cost_NR.HasValue AndAlso Not Value.Equals(Me.m_Freight_Cost_NR) Then
                Me.m_Freight_Cost_NR = Value
                Me.NotifyPropertyChanged("Freight_Cost_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' TotalCost multiplies this by Cost_NR, so it acts as a fraction of the unit cost rather than
    ''' as an amount: 0.25 removes a quarter of the cost.
    ''' </summary>
    Private m_Cost_Discount_NR As Decimal?
    Public Property Cost_Discount_NR As Decimal?
        Get
            Dim RetVal As Decimal? = Nothing
            If Me.m_Cost_Discount_NR.HasValue Then RetVal = Me.m_Cost_Discount_NR.Value
            Return RetVal
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Cost_Discount_NR.HasValue Then
                Me.m_Cost_Discount_NR = Value
                Me.NotifyPropertyChanged("Cost_Discount_NR")
            ElseIf Me.m_Cost_Discount_NR.HasValue And Not Value.HasValue Then
                Me.m_Cost_Discount_NR = Value
                Me.NotifyPropertyChanged("Cost_Discount_NR")
            ElseIf Value.HasValue AndAlso Me.m_Cost_Discount_NR.HasValue AndAlso Not Value.Equals(Me.m_Cost_Discount_NR) Then
                Me.m_Cost_Discount_NR = Value
                Me.NotifyPropertyChanged("Cost_Discount_NR")
            End If
        End Set
    End Property

    Private m_Sugg_Price_NR As Decimal?
    Public Property Sugg_Price_NR As Decimal?
        Get
            Dim RetVal As Decimal? = Nothing
            If Me.m_Sugg_Price_NR.HasValue Then RetVal = Me.m_Sugg_Price_NR.Value
            Return RetVal
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Sugg_Price_NR.HasValue Then
                Me.m_Sugg_Price_NR = Value
                Me.NotifyPropertyChanged("Sugg_Price_NR")
            ElseIf Me.m_Sugg_Price_NR.HasValue And Not Value.HasValue Then
                Me.m_Sugg_Price_NR = Value
                Me.NotifyPropertyChanged("Sugg_Price_NR")
            ElseIf Value.HasValue AndAlso Me.m_Sugg_Price_NR.HasValue AndAlso Not Value.Equals(Me.m_Sugg_Price_NR) Then
                Me.m_Sugg_Price_NR = Value
                Me.NotifyPropertyChanged("Sugg_Price_NR")
            End If
        End Set
    End Property

    Private m_Sugg_Margin_NR As Decimal?
    Public Property Sugg_Margin_NR As Decimal?
        Get
            Dim RetVal As Decimal? = Nothing
            If Me.m_Sugg_Margin_NR.HasValue Then RetVal = Me.m_Sugg_Margin_NR.Value
            Return RetVal
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Sugg_Margin_NR.HasValue Then
                Me.m_Sugg_Margin_NR = Value
                Me.NotifyPropertyChanged("Sugg_Margin_NR")
            ElseIf Me.m_Sugg_Margin_NR.HasValue And Not Value.HasValue Then
                Me.m_Sugg_Margin_NR = Value
                Me.NotifyPropertyChanged("Sugg_Margin_NR")
            ElseIf Value.HasValue AndAlso Me.m_Sugg_Margin_NR.HasValue AndAlso Not Value.Equals(Me.m_Sugg_Margin_NR) Then
                Me.m_Sugg_Margin_NR = Value
                Me.NotifyPropertyChanged("Sugg_Margin_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets this from the size of ParentList, giving "Y" only when the list is empty.
    ''' </summary>
    Private m_Default_Vendor_YN As String
    Public Property Default_Vendor_YN() As String
        Get
            Return Me.m_Default_Vendor_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Default_Vendor_YN) Then
                Me.m_Default_Vendor_YN = Value
                Me.NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Default_Vendor_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_Default_Vendor_YN = Value
                Me.NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Default_Vendor_YN) AndAlso Not Value.Equals(Me.m_Default_Vendor_YN) Then
                Me.m_Default_Vendor_YN = Value
                Me.NotifyPropertyChanged("Default_Vendor_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' After Validate runs for cost or quantity, this equals Order_Qty_NR times Cost_NR. When it is
    ''' set directly and validated, it is divided back into Cost_NR.
    ''' </summary>
    Private m_Case_Cost_NR As Decimal?
    Public Property Case_Cost_NR As Decimal?
        Get
            Dim RetVal As Decimal? = Nothing
            If Me.m_Case_Cost_NR.HasValue Then RetVal = Me.m_Case_Cost_NR.Value
            Return RetVal
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Case_Cost_NR.HasValue Then
                Me.m_Case_Cost_NR = Value
                Me.NotifyPropertyChanged("Case_Cost_NR")
            ElseIf Me.m_Case_Cost_NR.HasValue And Not Value.HasValue Then
                Me.m_Case_Cost_NR = Value
                Me.NotifyPropertyChanged("Case_Cost_NR")
            ElseIf Value.HasValue AndAlso Me.m_Case_Cost_NR.HasValue AndAlso Not Value.Equals(Me.m_Case_Cost_NR) Then
                Me.m_Case_Cost_NR = Value
                Me.NotifyPropertyChanged("Case_Cost_NR")
            End If
        End Set
    End Property

    Private m_Vendor_Unit_TX As String
    Public Property Vendor_Unit_TX() As String
        Get
            Return Me.m_Vendor_Unit_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Vendor_Unit_TX) Then
                Me.m_Vendor_Unit_TX = Value
                Me.NotifyPropertyChanged("Vendor_Unit_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Vendor_Unit_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Vendor_Unit_TX = Value
                Me.NotifyPropertyChanged("Vendor_Unit_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Vendor_Unit_TX) AndAlso Not Value.Equals(Me.m_Vendor_Unit_TX) Then
                Me.m_Vendor_Unit_TX = Value
                Me.NotifyPropertyChanged("Vendor_Unit_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A value greater than zero narrows the uniqueness search in Validate to this catalog.
    ''' </summary>
    Private m_Store_Catalog_ID As Decimal?
    Public Property Store_Catalog_ID As Decimal?
        Get
            Dim RetVal As Decimal? = Nothing
            If Me.m_Store_Catalog_ID.HasValue Then RetVal = Me.m_Store_Catalog_ID.Value
            Return RetVal
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not Me.m_Store_Catalog_ID.HasValue Then
                Me.m_Store_Catalog_ID = Value
                Me.NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf Me.m_Store_Catalog_ID.HasValue And Not Value.HasValue Then
                Me.m_Store_Catalog_ID = Value
                Me.NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf Value.HasValue AndAlso Me.m_Store_Catalog_ID.HasValue AndAlso Not Value.Equals(Me.m_Store_Catalog_ID) Then
                Me.m_Store_Catalog_ID = Value
                Me.NotifyPropertyChanged("Store_Catalog_ID")
            End If
        End Set
    End Property

#End Region

#Region "Original Value paired to Column Properties"
    ''' <summary>
    ''' Read-only views of the Org fields. They change only when AcceptChanges runs, so comparing
    ''' one with its live property shows whether that column was edited since the last accept.
    ''' </summary>
    Public ReadOnly Property OriginalPart_ID() As Decimal?
        Get
            Return Me.m_OrgPart_ID
        End Get
    End Property
    Public ReadOnly Property OriginalVendorPartNo() As String
        Get
            Return Me.m_OrgVendorPartNo
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return Me.m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_ID() As Decimal?
        Get
            Return Me.m_OrgVendor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalMin_Qty_NR() As Decimal?
        Get
            Return Me.m_OrgMin_Qty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_Qty_NR() As Decimal?
        Get
            Return Me.m_OrgOrder_Qty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As DateTime?
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_YN() As String
        Get
            Return Me.m_OrgOrder_YN
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return Me.m_OrgVendor_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_PO_Description_TX() As String
        Get
            Return Me.m_OrgVendor_PO_Description_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCost_NR() As Decimal?
        Get
            Return Me.m_OrgCost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_Item_ID() As Decimal?
        Get
            Return Me.m_OrgOrder_Item_ID
        End Get
    End Property
    Public ReadOnly Property OriginalExtra_Cost_NR() As Decimal?
        Get
            Return Me.m_OrgExtra_Cost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalFreight_Cost_NR() As Decimal?
        Get
            Return Me.m_OrgFreight_Cost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCost_Discount_NR() As Decimal?
        Get
            Return Me.m_OrgCost_Discount_NR
        End Get
    End Property
    Public ReadOnly Property OriginalSugg_Price_NR() As Decimal?
        Get
            Return Me.m_OrgSugg_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalSugg_Margin_NR() As Decimal?
        Get
            Return Me.m_OrgSugg_Margin_NR
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Vendor_YN() As String
        Get
            Return Me.m_OrgDefault_Vendor_YN
        End Get
    End Property
    Public ReadOnly Property OriginalCase_Cost_NR() As Decimal?
        Get
            Return Me.m_OrgCase_Cost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_Unit_TX() As String
        Get
            Return Me.m_OrgVendor_Unit_TX
        End Get
    End Property
    Public ReadOnly Property OriginalStore_Catalog_ID() As Decimal?
        Get
            Return Me.m_OrgStore_Catalog_ID
        End Get
    End Property
#End Region

#Region "Backing Store Fields Paired with Column Properties"
    ''' <summary>
    ''' Undo snapshot written by BeginEdit and read only by CancelEdit. These fields are private and
    ''' are exposed through no property.
    ''' </summary>
    Private m_OldPart_ID As Decimal?
    Private m_OldVendorPartNo As String
    Private m_OldItem_ID As Decimal?
    Private m_OldVendor_ID As Decimal?
    Private m_OldMin_Qty_NR As Decimal?
    Private m_OldOrder_Qty_NR As Decimal?
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldOrder_YN As String
    Private m_OldVendor_Name_TX As String
    Private m_OldVendor_PO_Description_TX As String
    Private m_OldCost_NR As Decimal?
    Private m_OldOrder_Item_ID As Decimal?
    Private m_OldExtra_Cost_NR As Decimal?
    Private m_OldFreight_Cost_NR As Decimal?
    Private m_OldCost_Discount_NR As Decimal?
    Private m_OldSugg_Price_NR As Decimal?
    Private m_OldSugg_Margin_NR As Decimal?
    Private m_OldDefault_Vendor_YN As String
    Private m_OldCase_Cost_NR As Decimal?
    Private m_OldVendor_Unit_TX As String
    Private m_OldStore_Catalog_ID As Decimal?
#End Region

    ' *****************************************************************************************************
    ' END DECLARATIONS OF CLASS PROPERTIES AND PAIRED BACKING STORE FIELDS
    ' WHERE EACH PROPERTY REPRESENTS A COLUMN OF DATABASE TABLE V_VendorPartNo

#Region "Standard Properties..."

    ' Override PkId to represent Primary Key ID for this object (used internally for logging and error messages if implemented.
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Reports Part_ID, which is Nothing for a record whose key has not been assigned.
            Return Me.Part_ID ' PRIMARYKEY Column
        End Get
    End Property


#End Region

#Region " DTO Support "

    ' Load Object From DTO
    Private m_Dto As PosCommon.dtoV_VendorPartNo
    ''' <summary>
    ''' Loads a DTO and accepts it at once, which makes the loaded values the originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_VendorPartNo)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Copies a DTO into this object through the property setters, between StartDataLoad and
    ''' EndDataLoad. The dto argument is read without a Nothing check, so it must be supplied. Empty
    ''' strings follow the setter rule, so a "" loaded into a field that is Nothing stays Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_VendorPartNo, ByVal Accept As Boolean)
        Me.StartDataLoad() ' set initializing flag true so changes to property are not tracted.
        ' m_Dto keeps a reference to the DTO most recently loaded or built.
        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' Deletion state comes over with the identity, before any column is set.
        Me.IsDeleted = dto.IsDeleted
        '--- set properties on dto--------------------------------
        Me.Part_ID = dto.Part_ID ' PrimaryKey Column
        Me.VendorPartNo = dto.VendorPartNo
        Me.Item_ID = dto.Item_ID
        Me.Vendor_ID = dto.Vendor_ID
        Me.Min_Qty_NR = dto.Min_Qty_NR
        Me.Order_Qty_NR = dto.Order_Qty_NR
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Order_YN = dto.Order_YN
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.Vendor_PO_Description_TX = dto.Vendor_PO_Description_TX
        Me.Cost_NR = dto.Cost_NR
        Me.Order_Item_ID = dto.Order_Item_ID
        Me.Extra_Cost_NR = dto.Extra_Cost_NR
        Me.Freight_Cost_NR = dto.Freight_Cost_NR
        Me.Cost_Discount_NR = dto.Cost_Discount_NR
        Me.Sugg_Price_NR = dto.Sugg_Price_NR
        Me.Sugg_Margin_NR = dto.Sugg_Margin_NR
        Me.Default_Vendor_YN = dto.Default_Vendor_YN
        Me.Case_Cost_NR = dto.Case_Cost_NR
        Me.Vendor_Unit_TX = dto.Vendor_Unit_TX
        Me.Store_Catalog_ID = dto.Store_Catalog_ID
        '----------------------------------------------------------
        Me.EndDataLoad()
        ' With Accept False, the loaded values stay pending as changes against whatever Org values
        ' were already held, so they can be saved as edits to an existing record.
        If Accept Then Me.AcceptChanges()
        ' Child DTOs are loaded only after this row's own columns and the optional accept step.
        Me.LoadDataInChildDtos()
    End Sub

    ' Return DTO from object
    Public Function GetDto() As PosCommon.dtoV_VendorPartNo
        ' A new DTO is built on every call and replaces the m_Dto reference, so two calls return
        ' two separate objects.
        Me.m_Dto = New PosCommon.dtoV_VendorPartNo


        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes priority: an inserted record sends IsInserted without HasChanges.
        ' HasChanges is only ever set to True here, never explicitly to False, so otherwise it
        ' keeps the DTO's own default.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        Else ' only set HasChanges if not IsInserted
            If Me.HasChanges Then Me.m_Dto.HasChanges = True
        End If
        '--- set dto properties from object---------------------------
        Me.m_Dto.Part_ID = Me.Part_ID ' PrimaryKey Column
        Me.m_Dto.VendorPartNo = Me.VendorPartNo
        Me.m_Dto.Item_ID = Me.Item_ID
        Me.m_Dto.Vendor_ID = Me.Vendor_ID
        Me.m_Dto.Min_Qty_NR = Me.Min_Qty_NR
        Me.m_Dto.Order_Qty_NR = Me.Order_Qty_NR
        Me.m_Dto.Creat_DT = Me.Creat_DT
        Me.m_Dto.Creat_BY = Me.Creat_BY
        Me.m_Dto.Mod_DT = Me.Mod_DT
        Me.m_Dto.Mod_BY = Me.Mod_BY
        Me.m_Dto.Activ_YN = Me.Activ_YN
        Me.m_Dto.Order_YN = Me.Order_YN
        Me.m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
        Me.m_Dto.Vendor_PO_Description_TX = Me.Vendor_PO_Description_TX
        Me.m_Dto.Cost_NR = Me.Cost_NR
        Me.m_Dto.Order_Item_ID = Me.Order_Item_ID
        Me.m_Dto.Extra_Cost_NR = Me.Extra_Cost_NR
        Me.m_Dto.Freight_Cost_NR = Me.Freight_Cost_NR
        Me.m_Dto.Cost_Discount_NR = Me.Cost_Discount_NR
        Me.m_Dto.Sugg_Price_NR = Me.Sugg_Price_NR
        Me.m_Dto.Sugg_Margin_NR = Me.Sugg_Margin_NR
        Me.m_Dto.Default_Vendor_YN = Me.Default_Vendor_YN
        Me.m_Dto.Case_Cost_NR = Me.Case_Cost_NR
        Me.m_Dto.Vendor_Unit_TX = Me.Vendor_Unit_TX
        Me.m_Dto.Store_Catalog_ID = Me.Store_Catalog_ID
        '----------------------------------------------------------

        Me.GetChildDtos() ' Build child dto collections

        ' Returned after GetChildDtos has run, once the column values are already in m_Dto.
        Return Me.m_Dto
    End Function

#End Region

#Region " Clone Support "

    ''' <summary>
    ''' Copies every column through the property setters into a new instance made by the default
    ''' constructor. The clone therefore has DupChecking on and whatever LoadNew sets up, but no
    ''' ParentList, no IsDeleted flag and no accepted original values.
    ''' </summary>
    Public Function GetClone() As V_VendorPartNo
        Dim objClone As New V_VendorPartNo
        objClone.DtoGUID = System.Guid.NewGuid() ' New Guid For new Instance
        '--- set object properties from this object ------------------------------
        objClone.Part_ID = Me.Part_ID ' PrimaryKey Column
        ' Part_ID is copied too, so the clone carries the same primary key as its source, and only
        ' its DtoGUID differs.
        objClone.VendorPartNo = Me.VendorPartNo
        objClone.Item_ID = Me.Item_ID
        objClone.Vendor_ID = Me.Vendor_ID
        objClone.Min_Qty_NR = Me.Min_Qty_NR
        objClone.Order_Qty_NR = Me.Order_Qty_NR
        objClone.Creat_DT = Me.Creat_DT
        objClone.Creat_BY = Me.Creat_BY
        objClone.Mod_DT = Me.Mod_DT
        objClone.Mod_BY = Me.Mod_BY
        objClone.Activ_YN = Me.Activ_YN
        objClone.Order_YN = Me.Order_YN
        objClone.Vendor_Name_TX = Me.Vendor_Name_TX
        objClone.Vendor_PO_Description_TX = Me.Vendor_PO_Description_TX
        objClone.Cost_NR = Me.Cost_NR
        objClone.Order_Item_ID = Me.Order_Item_ID
        objClone.Extra_Cost_NR = Me.Extra_Cost_NR
        objClone.Freight_Cost_NR = Me.Freight_Cost_NR
        objClone.Cost_Discount_NR = Me.Cost_Discount_NR
        objClone.Sugg_Price_NR = Me.Sugg_Price_NR
        objClone.Sugg_Margin_NR = Me.Sugg_Margin_NR
        objClone.Default_Vendor_YN = Me.Default_Vendor_YN
        objClone.Case_Cost_NR = Me.Case_Cost_NR
        objClone.Vendor_Unit_TX = Me.Vendor_Unit_TX
        objClone.Store_Catalog_ID = Me.Store_Catalog_ID
        '------------------------------------------------------------------------
        Return objClone
    End Function

#End Region
End Class
