' Enforces item-level business rules when a property changes, and exposes an item's child
' collections and the flattened fields that read and write through them. Validate runs the base
' checks, then only the rule blocks keyed to the changed property name. Each block replaces its
' own keyed message in m_ErrorList, and ValidateErrorMessage is rebuilt from all remaining entries
' at the end. Primary-UPC and primary-vendor properties let a single-row editor work directly on
' the UPCs and VendorPartNos collections, creating a new child row when none exists yet.
Imports GalriVik
Imports PosCommon
Imports System.ComponentModel
Imports System.Windows.Forms
Partial Public Class V_Item
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Called with the name of the property that changed, so each block below fires only for the
    ''' property names it checks. Several blocks query the database through ParentList.DataManager
    ''' and skip that work, or take another branch, when the item has no parent list.
    ''' </summary>
    Protected Overrides Sub Validate(prop As String)

        ' Base validation runs before the item rules, and the error summary at the end is built
        ' after both.
        MyBase.Validate(prop)

        ' The flag makes sure Name_TX is added to the required list once per instance, not again
        ' on every later Validate call.
        If Not Me.m_RequiredFieldsInitiallized Then
            Me.m_RequiredFields.Add("Name_TX")

            Me.m_RequiredFieldsInitiallized = True
        End If

        ' Turning on price prompting conflicts with active mix/match pricing, so the user must
        ' either drop those prices or back out of the change.
        If prop = "Prompt_For_Price_YN" Then
            If (Prompt_For_Price_YN = "Y") Then
                ' Becomes True if at least one price row is an active MIX price whose time window
                ' covers the current moment.
                Dim isValid As Boolean = False
                Dim pa As Price
                For Each pa In Me.Prices

                    ' Checks the time window of each mix/match price, so that only active mix/match prices get deleted.
                    Dim mixMatchActive As Boolean? = If(
                    pa.Ref_Price_CD = PosCommon.DB_Ref_Price_CD.MIX.ToString(),
                    pa.Start_Time_DT <= Now,
                    False)

                    ' Nullable logic: when Start_Time_DT is Nothing the start test is Nothing, and
                    ' the If below then treats the row as not active. A missing End_Time_DT means
                    ' the window is open-ended. For example, a MIX price that started yesterday
                    ' with no end date and Activ_YN "Y" sets isValid.
                    Dim isMixMatchActive As Boolean? = mixMatchActive AndAlso If(
                        pa.End_Time_DT Is Nothing,
                        True,
                        pa.End_Time_DT >= Now
                    )

                    If isMixMatchActive AndAlso pa.Activ_YN = "Y" Then
                        isValid = True
                    End If

                Next

                If (isValid = True AndAlso Prompt_For_Price_YN = "Y") Then
                    ' On Yes, every MIX price row gets Activ_YN set to "N", not only the rows
                    ' found active above. On No, the prompt flag and the variable-weight flag both
                    ' go back to "N", which undoes the change that triggered this check.
                    If MessageBox.Show("This item has mix/match pricing!" & vbCrLf & "This will remove all mix/match pricing." & vbCrLf & "Do you want to continue?", "Remove Mix/Match Pricing", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                        Dim pb As Price
                        For Each pb In Me.Prices
                            If pb.Ref_Price_CD = DB_Ref_Price_CD.MIX.ToString Then
                                pb.Activ_YN = "N"
                            End If
                        Next
                        If Me.ParentList IsNot Nothing Then Me.ParentList.Update()
                    Else
                        Variable_Weight_YN = "N"
                        Prompt_For_Price_YN = "N"
                    End If
                End If
            End If

        End If

        ' Scale-bound and variable-weight items sell by fractional quantity. For example,
        ' TransmitToScale_YDN "D" with Variable_Weight_YN "N" still forces Fract_YN to "Y". This
        ' block only ever sets the flag to "Y" and never clears it.
        If prop = "TransmitToScale_YDN" OrElse prop = "Variable_Weight_YN" OrElse prop = "TransmitToScale_YN" Then
            If TransmitToScale_YDN <> "N" OrElse Variable_Weight_YN = "Y" Then
                Fract_YN = "Y"
            End If

        End If

        ' A scale department is required whenever TransmitToScale_YN is "Y" or "A". Every path
        ' removes the old Dept_Num_ID message first, so the key holds at most one current message.
        If prop = "TransmitToScale_YN" OrElse prop = "TransmitToScale_YDN" OrElse prop = "Dept_Num_ID" Then
            If TransmitToScale_YN = "Y" OrElse TransmitToScale_YN = "A" Then
                If Dept_Num_ID Is Nothing Then
                    m_ErrorList.Remove("Dept_Num_ID")
                    m_ErrorList.Add("Dept_Num_ID", "You need to select a scale department to transmit an item to scales")
                Else
                    m_ErrorList.Remove("Dept_Num_ID")
                End If
            Else
                m_ErrorList.Remove("Dept_Num_ID")
            End If
        End If


        ' Scale PLU checks apply only when IsScalePLUEnabled is set. When it is off, any earlier
        ' PLU_TX message is left as it was.
        If prop = "PLU_TX" Then
            If IsScalePLUEnabled Then
                If TransmitToScale_YN = "Y" OrElse TransmitToScale_YN = "A" Then
                    If PLU_TX Is Nothing OrElse PLU_TX = String.Empty Then
                        m_ErrorList.Remove("PLU_TX")
                        m_ErrorList.Add("PLU_TX", "Scale PLU cannot be empty")
                    ElseIf ParentList IsNot Nothing AndAlso PLU_TX.Length > ParentList.DataManager.PosSettings.SKULengthInBarcode Then
                        m_ErrorList.Remove("PLU_TX")
                        m_ErrorList.Add("PLU_TX", "Scale PLU length exceeds max length setting of: " & ParentList.DataManager.PosSettings.SKULengthInBarcode)
                    Else
                        'Validate if PLU Exists
                        If ParentList IsNot Nothing AndAlso IsNumeric(PLU_TX) AndAlso CDbl(PLU_TX) > 0 Then
                            'Check if PLU Exists
                            If Dept_Num_ID IsNot Nothing Then
                                ' Duplicate check: looks for another active item with the same PLU
                                ' in the same scale department and the same store catalog, or with
                                ' no catalog when this item has none. Only the id column is
                                ' selected, because only the row count is used.
                                Dim cv_Item As New V_ItemCollection(ParentList.DataManager)
                                cv_Item.Query.DataQuery.SelectStr = "select Item_id from v_item"
                                cv_Item.Query.SetWhere_PLU_TX_Equals(PLU_TX)
                                cv_Item.Query.SetWhere_Activ_YN_Equals("Y")
                                cv_Item.Query.SetWhere_Dept_Num_ID_Equals(Dept_Num_ID)
                                If Store_Catalog_ID IsNot Nothing AndAlso Store_Catalog_ID > 0 Then
                                    cv_Item.Query.SetWhere_Store_Catalog_ID_Equals(Store_Catalog_ID)
                                Else
                                    cv_Item.Query.SetWhere_Store_Catalog_ID_IsNull()
                                End If

                                ' Excludes this item's own row, so re-saving an existing item does
                                ' not count as a clash with itself.
                                If Item_ID IsNot Nothing Then
                                    cv_Item.Query.DataQuery.AddCriteria("Item_ID", Item_ID, DataqueryOps.NotEqual)
                                End If


                                cv_Item.LoadDataUsingQuery()
                                If cv_Item.Count > 0 Then
                                    m_ErrorList.Remove("PLU_TX")
                                    m_ErrorList.Add("PLU_TX", "Scale PLU Number Already Exists for this Scale Dept")
                                Else
                                    m_ErrorList.Remove("PLU_TX")
                                End If

                            Else
                                m_ErrorList.Remove("PLU_TX")
                            End If
                        Else
                            ' Reached when the PLU is not numeric, or is numeric but not above
                            ' zero (for example "0" or "-3"), and also whenever ParentList is
                            ' Nothing.
                            m_ErrorList.Remove("PLU_TX")
                            m_ErrorList.Add("PLU_TX", "Invalid Scale PLU Number")
                        End If
                    End If
                Else
                    m_ErrorList.Remove("PLU_TX")
                End If
            End If

        End If


        ' Scale items need a unit. Among the unit types, the one matching Ref_Unit_CD must have
        ' its checked code field set.
        If prop = "TransmitToScale_YN" OrElse prop = "TransmitToScale_YDN" OrElse prop = "Ref_Unit_CD" Then
            If TransmitToScale_YN = "Y" OrElse TransmitToScale_YN = "A" Then
                ' The "A Unit must be set" error below is also raised when there is no parent list
                ' or data manager, even if Ref_Unit_CD is nonzero. If no unit type matches the
                ' code, the Ref_Unit_CD entry is left unchanged.
                If Ref_Unit_CD <> 0 AndAlso Not ParentList Is Nothing AndAlso Not ParentList.DataManager Is Nothing Then
                    Dim unittypes As RefUnitCollection = ParentList.DataManager.BoLov.GetUnitTypesNoAll
                    Dim unit As RefUnit
                    For Each unit In unittypes
                        If unit.Unit_ID = Ref_Unit_CD Then
                            If unit.Invatron_Code_TX Is Nothing Then
                                m_ErrorList.Remove("Ref_Unit_CD")
                                m_ErrorList.Add("Ref_Unit_CD", "Unit on scale items must be a scale unit of measure")
                            Else
                                m_ErrorList.Remove("Ref_Unit_CD")
                            End If
                        End If
                    Next
                Else
                    m_ErrorList.Remove("Ref_Unit_CD")
                    m_ErrorList.Add("Ref_Unit_CD", "A Unit must be set on scale items")
                End If
            Else
                m_ErrorList.Remove("Ref_Unit_CD")
            End If
        End If


        ' Vendor part number uniqueness is checked only for items with no store catalog (Nothing
        ' or 0). For catalog items the VendorPartNum entry is left as it was.
        If prop = "VendorPartNum" Then
            If Store_Catalog_ID Is Nothing OrElse Store_Catalog_ID = 0 Then
                If ParentList IsNot Nothing AndAlso Me.ParentList.DataManager IsNot Nothing Then
                    ' Despite its name, this flag is set to True when a clashing active row is
                    ' found for the same vendor and part number, and it produces the error below.
                    Dim unique As Boolean = False
                    For Each vpn As V_VendorPartNo In Me.VendorPartNos
                        ' Blank part numbers are skipped, and so are rows without a positive
                        ' Vendor_ID or that are inactive, so only active vendor rows with values
                        ' are checked.
                        If vpn.VendorPartNo Is Nothing OrElse vpn.VendorPartNo.Trim = String.Empty Then

                        ElseIf vpn.Vendor_ID > 0 Then
                            If vpn.Activ_YN = "Y" Then
                                Dim cvVPN As New V_VendorPartNoCollection(Me.ParentList.DataManager)
                                cvVPN.Query.SetWhere_VendorPartNo_Equals(vpn.VendorPartNo)
                                If vpn.Vendor_ID > 0 Then cvVPN.Query.SetWhere_Vendor_ID_Equals(CType(vpn.Vendor_ID, String))
                                cvVPN.Query.SetWhere_Activ_YN_Equals("Y")
                                ' Leaves out the row being checked by its Part_ID, so a saved row
                                ' does not match itself. New rows with no Part_ID are compared
                                ' against all rows.
                                If VendorPartNos IsNot Nothing AndAlso VendorPartNos.Count > 0 AndAlso vpn.Part_ID IsNot Nothing Then
                                    cvVPN.Query.DataQuery.AddCriteria("Part_ID", vpn.Part_ID, DataqueryOps.NotEqual)
                                End If
                                cvVPN.LoadDataUsingQuery()
                                If cvVPN.Count > 0 Then
                                    unique = True
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    If unique Then
                        m_ErrorList.Remove("VendorPartNum")
                        m_ErrorList.Add("VendorPartNum", "Vendor Item No. Must Be Unique")
                    Else
                        m_ErrorList.Remove("VendorPartNum")
                    End If
                End If
            End If
        End If

        ' Rebuilt on every call, whatever property changed, so the summary covers every error
        ' still stored. For example, two stored errors give "Validation Errors:", then each
        ' message on its own line, in key order.
        If (Me.m_ErrorList.Count > 0) Then
            Me.ValidateErrorMessage = "Validation Errors:" & vbCrLf

            For i = 0 To Me.m_ErrorList.Count - 1
                Me.ValidateErrorMessage = Me.ValidateErrorMessage & Me.m_ErrorList(Me.m_ErrorList.Keys(i)) & vbCrLf
            Next

        Else
            Me.ValidateErrorMessage = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' In VB, comparing Nothing with String.Empty using &lt;&gt; counts them as equal, so a Nothing
    ''' name also returns 0 instead of failing on .Length.
    ''' </summary>
    Public ReadOnly Property LengthofItemName As Integer
        Get
            If Name_TX <> String.Empty Then
                Return Name_TX.Length
            Else
                Return 0
            End If

        End Get
    End Property

    ''' <summary>
    ''' Uses the same Nothing-as-empty comparison as LengthofItemName.
    ''' </summary>
    Public ReadOnly Property LengthofIngredients As Integer
        Get
            If Ingredients_TX <> String.Empty Then
                Return Ingredients_TX.Length
            Else
                Return 0
            End If

        End Get
    End Property

    ''' <summary>
    ''' Members such as PrimaryItemNum and AddUPC read Count on this collection without a null
    ''' check, so it must be set before they are used.
    ''' </summary>
    Public Property UPCs() As UPCCollection
        Get
            Return m_UPCs
        End Get
        Set(ByVal value As UPCCollection)
            m_UPCs = value
        End Set
    End Property

    Public Property RegPrices() As PriceCollection
        Get
            Return m_RegPrices
        End Get
        Set(ByVal value As PriceCollection)
            m_RegPrices = value
        End Set
    End Property

    Public Property StoreSpecificRegPrices() As PriceCollection
        Get
            Return m_StoreSpecificRegPrices
        End Get
        Set(ByVal value As PriceCollection)
            m_StoreSpecificRegPrices = value
        End Set
    End Property
    Public Property Prices() As PriceCollection
        Get
            Return m_Prices
        End Get
        Set(ByVal value As PriceCollection)
            m_Prices = value
        End Set
    End Property
    Public Property VendorPartNos() As V_VendorPartNoCollection
        Get
            Return Me.m_VendorPartNos
        End Get
        Set(ByVal value As V_VendorPartNoCollection)
            Me.m_VendorPartNos = value
        End Set
    End Property

    Public Property Kits() As KitCollection
        Get
            Return Me.m_Kits
        End Get
        Set(ByVal value As KitCollection)
            Me.m_Kits = value
        End Set
    End Property

    Public Property BaseKits() As KitCollection
        Get
            Return Me.m_BaseKits
        End Get
        Set(ByVal value As KitCollection)
            Me.m_BaseKits = value
        End Set
    End Property


    Public Property Inventorys() As V_InventoryCollection
        Get
            Return Me.m_Inventorys
        End Get
        Set(ByVal value As V_InventoryCollection)
            Me.m_Inventorys = value
        End Set
    End Property

    Public Property ItemLocations() As ItemLocationCollection
        Get
            Return Me.m_ItemLocations
        End Get
        Set(ByVal value As ItemLocationCollection)
            Me.m_ItemLocations = value
        End Set
    End Property

    Public Property NutritionFacts() As V_NutritionFactCollection
        Get
            Return Me.m_V_Nutrition_Facts
        End Get
        Set(ByVal value As V_NutritionFactCollection)
            Me.m_V_Nutrition_Facts = value
        End Set
    End Property

    Public Property ItemImages As ItemImageCollection
        Get
            Return m_ItemImages
        End Get
        Set(value As ItemImageCollection)
            m_ItemImages = value
        End Set
    End Property

    Public Property ItemOptions As ItemOptionCollection
        Get
            Return m_ItemOptions
        End Get
        Set(value As ItemOptionCollection)
            m_ItemOptions = value
        End Set
    End Property

    ''' <summary>
    ''' If more than one UPC row is marked primary, the loop keeps the last one. No primary row, or
    ''' a primary row with no UPC_TX, gives String.Empty.
    ''' </summary>
    Public Property PrimaryItemNum As String
        Get
            If Me.UPCs.Count > 0 Then
                Dim primaryUPC As UPC = Nothing
                For Each upcRow As UPC In Me.UPCs
                    If upcRow.Primary_YN = DbYnHelper.ToYN(True) Then
                        primaryUPC = upcRow
                    End If
                Next
                If primaryUPC IsNot Nothing AndAlso primaryUPC.UPC_TX IsNot Nothing Then
                    Return primaryUPC.UPC_TX
                Else
                    Return String.Empty
                End If
            Else
                Return String.Empty
            End If
        End Get
        Set(value As String)
            If Me.UPCs.Count > 0 Then
                ' The setter picks the first row whose Primary_YN is "Y" and only overwrites its
                ' text, so existing rows are never duplicated.
                Dim colPrimaryItemNum As IEnumerable(Of UPC) = Me.UPCs.Where(Function(u) u.Primary_YN = "Y").Select(Function(u) u)
                If colPrimaryItemNum.Count > 0 Then
                    colPrimaryItemNum(0).UPC_TX = value
                    Return ' Quit here. We already set it
                Else
                    ' fall through to adding a new ItemNum
                    Dim item As UPC = Me.UPCs.NewUPC
                    item.UPC_TX = value
                    item.Ref_UPC_CD = "SKU"
                    item.Primary_YN = DbYnHelper.ToYN(True)
                    item.Activ_YN = DbYnHelper.ToYN(True)
                End If
            Else
                Dim item As UPC = Me.UPCs.NewUPC
                item.UPC_TX = value
                item.Ref_UPC_CD = "SKU"
                item.Primary_YN = DbYnHelper.ToYN(True)
                item.Activ_YN = DbYnHelper.ToYN(True)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The first UPC added to an empty collection becomes primary. Any later one is added as a
    ''' non-primary "UPC" row, so an existing primary is never replaced.
    ''' </summary>
    Public Sub AddUPC(ByVal upc As String)
        If Me.UPCs.Count > 0 Then
            Dim item As UPC = Me.UPCs.NewUPC
            item.UPC_TX = upc
            item.Ref_UPC_CD = "UPC"
            item.Primary_YN = "N"
            item.Activ_YN = "Y"
        Else
            Dim item As UPC = Me.UPCs.NewUPC
            item.UPC_TX = upc
            item.Ref_UPC_CD = "UPC"
            item.Primary_YN = "Y"
            item.Activ_YN = "Y"
        End If
    End Sub

    ''' <summary>
    ''' Sums the quantities of all inventory rows, skipping Nothing values. For example, rows of 3,
    ''' Nothing and -1 give 2. A missing or empty collection gives 0.
    ''' </summary>
    Public ReadOnly Property Inventory As Decimal
        Get
            If Not Me.Inventorys Is Nothing AndAlso Me.Inventorys.Count > 0 Then
                Dim newInventory As Decimal = 0
                Dim vinv As V_Inventory
                For Each vinv In Me.Inventorys
                    If Not vinv.Inventory Is Nothing AndAlso vinv.Inventory <> 0 Then
                        newInventory += vinv.Inventory
                    End If
                Next
                Return newInventory
            Else : Return 0
            End If
        End Get

    End Property

    ''' <summary>
    ''' Holds the summary text built at the end of Validate. It is String.Empty when no errors
    ''' remain.
    ''' </summary>
    Public Property ValidateErrorMessage As String
        Get
            Return _ValidateErrorMessage
        End Get
        Set(value As String)
            _ValidateErrorMessage = value
        End Set

    End Property

    Public Property Selected As Boolean
        Get
            Return m_Selected
        End Get
        Set(value As Boolean)
            m_Selected = value
        End Set

    End Property

    Public Property BatchID As Integer
        Get
            Return m_BatchID
        End Get
        Set(value As Integer)
            m_BatchID = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes go to the row returned by GetPrimaryVendor. The getter returns Nothing when
    ''' there are no vendor rows or that row has no Vendor_ID.
    ''' </summary>
    Public Property Vendor_ID As Decimal?
        Get
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                If Me.GetPrimaryVendor(Me.VendorPartNos).Vendor_ID IsNot Nothing Then
                    Return Me.GetPrimaryVendor(Me.VendorPartNos).Vendor_ID
                End If
            End If
            Return Nothing
        End Get
        Set(value As Decimal?)
            ' Same pattern as the other vendor-backed properties below: update the primary vendor
            ' row when one exists, otherwise create a row through NewV_VendorPartNo and set only
            ' this field on it.
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                Me.GetPrimaryVendor(Me.VendorPartNos).Vendor_ID = value
            Else
                Dim item As V_VendorPartNo = Me.VendorPartNos.NewV_VendorPartNo
                item.Vendor_ID = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Returns Nothing rather than String.Empty when the item has no vendor rows.
    ''' </summary>
    Public Property VendorPartNum As String
        Get
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                Return Me.GetPrimaryVendor(Me.VendorPartNos).VendorPartNo
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As String)
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                Me.GetPrimaryVendor(Me.VendorPartNos).VendorPartNo = value
            Else
                Dim item As V_VendorPartNo = Me.VendorPartNos.NewV_VendorPartNo
                item.VendorPartNo = value
            End If
            ' Of the vendor-backed setters, only this one raises a change notification. Its name
            ' matches the "VendorPartNum" rule checked in Validate.
            Me.NotifyPropertyChanged("VendorPartNum")
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing when there are no vendor rows, so callers must handle a missing cost as well
    ''' as zero.
    ''' </summary>
    Public Property Cost_NR As Decimal?
        Get
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                Return Me.GetPrimaryVendor(Me.VendorPartNos).Cost_NR
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Decimal?)
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                Me.GetPrimaryVendor(Me.VendorPartNos).Cost_NR = value
            Else
                Dim item As V_VendorPartNo = Me.VendorPartNos.NewV_VendorPartNo
                item.Cost_NR = value
            End If
        End Set
    End Property

    Public Property Extra_Cost_NR As Decimal?
        Get
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                Return Me.GetPrimaryVendor(Me.VendorPartNos).Extra_Cost_NR
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Decimal?)
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                Me.GetPrimaryVendor(Me.VendorPartNos).Extra_Cost_NR = value
            Else
                Dim item As V_VendorPartNo = Me.VendorPartNos.NewV_VendorPartNo
                item.Extra_Cost_NR = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps onto the vendor row's Min_Qty_NR field, which is named differently from this property.
    ''' </summary>
    Public Property Min_Order_Qty As Decimal?
        Get
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                Return Me.GetPrimaryVendor(Me.VendorPartNos).Min_Qty_NR
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Decimal?)
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                Me.GetPrimaryVendor(Me.VendorPartNos).Min_Qty_NR = value
            Else
                Dim item As V_VendorPartNo = Me.VendorPartNos.NewV_VendorPartNo
                item.Min_Qty_NR = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps onto the vendor row's Order_Qty_NR field.
    ''' </summary>
    Public Property Order_Qty As Decimal?
        Get
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                Return Me.GetPrimaryVendor(Me.VendorPartNos).Order_Qty_NR
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Decimal?)
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                Me.GetPrimaryVendor(Me.VendorPartNos).Order_Qty_NR = value
            Else
                Dim item As V_VendorPartNo = Me.VendorPartNos.NewV_VendorPartNo
                item.Order_Qty_NR = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Case cost is kept on the primary vendor row, in the same way as the unit cost.
    ''' </summary>
    Public Property Case_Cost_NR As Decimal?
        Get
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                Return Me.GetPrimaryVendor(Me.VendorPartNos).Case_Cost_NR
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Decimal?)
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                Me.GetPrimaryVendor(Me.VendorPartNos).Case_Cost_NR = value
            Else
                Dim item As V_VendorPartNo = Me.VendorPartNos.NewV_VendorPartNo
                item.Case_Cost_NR = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the discount on the same primary vendor row as the costs above, creating a
    ''' row when none exists.
    ''' </summary>
    Public Property Cost_Discount_NR As Decimal?
        Get
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                Return Me.GetPrimaryVendor(Me.VendorPartNos).Cost_Discount_NR
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Decimal?)
            If Not Me.VendorPartNos Is Nothing AndAlso Me.VendorPartNos.Count > 0 Then
                Me.GetPrimaryVendor(Me.VendorPartNos).Cost_Discount_NR = value
            Else
                Dim item As V_VendorPartNo = Me.VendorPartNos.NewV_VendorPartNo
                item.Cost_Discount_NR = value
            End If
        End Set
    End Property

End Class
