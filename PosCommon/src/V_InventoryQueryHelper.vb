''' <summary>
''' Adds filter conditions on the inventory view's columns to the query held by the base class. Each
''' SetWhere method adds at most one criterion. Blank, non-numeric or non-date input usually adds
''' nothing rather than raising, so a caller can pass raw screen fields straight in.
''' </summary>
Public Class V_InventoryQueryHelper
    Inherits GalriVik.BaseQueryHelper
	
	
	''' <summary>
	''' No state is set here. Every SetWhere method below works through m_DataQuery or the DataQuery
	''' property, and this class declares neither of them.
	''' </summary>
	Public Sub New()
		MyBase.New
		End Sub
		
		'If Vendor_IDs are given, Select the Items assigned to them.
    Public Sub SetWhere_Item_ID_IN_Vendor_ID(Vendor_ID As Integer, Default_YN As Boolean)
        ' A zero or negative Vendor_ID adds no vendor restriction, so items are not limited by
        ' vendor.
        If Vendor_ID > 0 Then
            ' The whole vendor filter is one Item_ID criterion on the main query. The Vendor_ID,
            ' default and active conditions below are attached to it as sub-criteria, not added to
            ' the main query.
            Dim QCrit As GalriVik.DataQueryCriteria
            'get all vendor Item Numbers for this Vendor
            QCrit = Me.DataQuery.NewQueryCriteria()
            ' Item_ID is tested for membership in what the named subquery selects, so the
            ' qualifying items come from VendorPartNo rows and not from columns of the inventory
            ' view.
            QCrit.colname = "Item_ID"
            QCrit.op = GalriVik.DataqueryOps.InQuery
            ' The subquery text has no WHERE part of its own. Every restriction on VendorPartNo
            ' comes from the NameSubQueryCriteria entries added below.
            QCrit.NamedSubQuery = "Select Item_ID from VendorPartNo"

            Dim QCritSub As GalriVik.DataQueryCriteria
            ' Each sub-criterion is a fresh instance made with New and added only to the
            ' subquery's list. Reusing QCritSub without New would change the criterion already
            ' added instead of adding another one.
            QCritSub = New GalriVik.DataQueryCriteria
            ' Example: Vendor_ID 12 gives the sub-criterion Vendor_ID = 12. The Integer is passed
            ' as it is, with no conversion.
            QCritSub.colname = "Vendor_ID"
            QCritSub.op = GalriVik.DataqueryOps._Equals
            QCritSub.value = Vendor_ID
            ' Until Add runs, the sub-criterion is only a local object. Without this call the
            ' vendor restriction is lost and the subquery is filtered by the flags alone.
            QCrit.NameSubQueryCriteria.Add(QCritSub)

            ' With Default_YN set, only VendorPartNo rows flagged Default_Vendor_YN = "Y" count.
            ' Items that list this vendor without that flag then drop out.
            If Default_YN Then
                ' The default-vendor condition is the only optional one. The Vendor_ID and
                ' Activ_YN sub-criteria are added whatever Default_YN is.
                QCritSub = New GalriVik.DataQueryCriteria
                QCritSub.colname = "Default_Vendor_YN"
                QCritSub.op = GalriVik.DataqueryOps._Equals
                ' The flag is compared with the literal "Y", so rows holding any other text in
                ' Default_Vendor_YN do not qualify the item.
                QCritSub.value = "Y"
                QCrit.NameSubQueryCriteria.Add(QCritSub)
            End If

            ' This check is always applied. VendorPartNo rows with Activ_YN other than "Y" never
            ' qualify an item, whatever Default_YN is. It is the subquery's Activ_YN and is
            ' separate from the view column filtered by SetWhere_Activ_YN.
            QCritSub = New GalriVik.DataQueryCriteria
            QCritSub.colname = "Activ_YN"
            QCritSub.op = GalriVik.DataqueryOps._Equals
            QCritSub.value = "Y"
            ' Worked count: Vendor_ID 12 with Default_YN False leaves two sub-criteria (Vendor_ID
            ' and Activ_YN). With Default_YN True there are three.
            QCrit.NameSubQueryCriteria.Add(QCritSub)
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds no condition, which leaves Item_ID unrestricted rather than matching
    ''' nothing. A Nothing list throws at ids.Count. This behaves the same as
    ''' SetWhere_Item_ID_IN_List.
    ''' </summary>
    Public Sub SetWhere_Item_ID_In(ids As List(Of String))
        ' Example: ids holding "101" and "102" give one Item_ID criterion listing both values. An
        ' empty list leaves the query as it was.
        If ids.Count > 0 Then
            Dim QCrit As GalriVik.DataQueryCriteria
            ' Fields are set on the object NewQueryCriteria returns, and no separate add call
            ' follows.
            QCrit = Me.DataQuery.NewQueryCriteria()
            QCrit.colname = "Item_ID"
            ' InQuery is used here with StaticInValues and no NamedSubQuery, the reverse of the
            ' vendor method, which fills NamedSubQuery instead.
            QCrit.op = GalriVik.DataqueryOps.InQuery
            ' The ids stay strings, and nothing here checks that each one is numeric, so a
            ' non-numeric entry reaches the query unchanged.
            QCrit.StaticInValues = ids
        End If
    End Sub

    ''' <summary>
    ''' Numeric equality on Warehouse_ID. Nothing, blank, non-numeric and zero input add no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
		' Nothing is tested before Trim is called, and AndAlso stops at the first False, so a
		' Nothing value never reaches Trim. "   " trims to empty and adds nothing.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' CDbl(value) is used here as a Boolean. Any nonzero number is True and zero is False,
			' so "0", "0.00" or "-0" add no criterion at all. "5" adds Warehouse_ID = 5, and "-3"
			' passes too.
			If (IsNumeric(value)) AndAlso (CDbl(value)) Then
				' The value goes in as a Decimal. A string that IsNumeric accepts can still be
				' outside the Decimal range, for example "1E30" (Decimal tops out near 7.9E28),
				' and CDec then throws OverflowException.
				m_DataQuery.AddCriteria("Warehouse_ID",  CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Strict greater-than on Warehouse_ID. Blank or non-numeric input adds nothing.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
		' Example: "12" adds a GreaterThan criterion whose value is the string "12" tagged
		' "Decimal". Converting that string is left to AddCriteria.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' IsNumeric follows the current culture's decimal and group separators, so what passes
			' this test can differ from one machine's settings to another's.
			If (IsNumeric(value)) Then
				' Unlike Equals, zero passes this check. The original string is passed rather than
				' a converted Decimal, with "Decimal" as the declared type.
				m_DataQuery.AddCriteria("Warehouse_ID",  value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End Sub
		
	''' <summary>
	''' The values go in as strings even though the column is Decimal. An empty list adds no
	''' condition, and a Nothing list throws at values.Count.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
		' Example: values "1" and "3" give one Warehouse_ID criterion listing both, so rows in
		' either warehouse qualify.
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			' List criteria are built through the DataQuery property and filled field by field.
			' Single-value methods instead call m_DataQuery.AddCriteria with positional arguments.
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Warehouse_ID"
			' No DataType is set on this list criterion, unlike the "Decimal" that the
			' single-value Warehouse_ID methods pass.
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	Public Sub SetWhere_Warehouse_ID_IsNull()
		' No comparison value applies to a null test, so String.Empty fills the value argument.
		m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' There is no input, so every call reaches AddCriteria. String.Empty only fills the value
	''' slot, as in the IsNull method.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_IsNotNull()
		m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Whitespace-only input is rejected, but the value is passed untrimmed, so a leading or
	''' trailing space stays part of the match text.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' "String" is the declared type for every Warehouse_Name_TX criterion in this class,
			' including the null tests below.
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			End If
		End Sub
		
	''' <summary>
	''' Example: "north" adds a Contains criterion on Warehouse_Name_TX with the trailing True, once
	''' the usual blank guard has passed.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Contains, StartsWith and EndsWith all pass True as the last argument. Plain Equals
			' does not.
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			End If
		End Sub
		
	''' <summary>
	''' Same guard and same trailing True as Contains. Only the DataqueryOps value changes, to
	''' Startswith.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
			End If
		End Sub
		
	''' <summary>
	''' Mirror of StartsWith with EndsWith as the operator. A whitespace-only value still adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			End If
		End Sub
		
	''' <summary>
	''' The "ENC" code of SetWhere_Warehouse_Name_TX builds this same call.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' This differs from SetWhere_Warehouse_Name_TX_Equals only by the trailing True
			' argument.
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End Sub
		
	''' <summary>
	''' QueryOption picks the match: "C" is contains, "E" or empty is exact, "SW" is starts with,
	''' "EW" is ends with, and "ENC" is exact with the trailing True argument, as in EqualsNoCase.
	''' Any other code adds nothing and raises no error. The compare is on the exact option string,
	''' so extra spaces around it make it match none.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX(value As String, QueryOption As String)
		' The value guard runs first, so a blank value adds nothing whatever QueryOption holds.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Branches are tried top to bottom and the first match wins. A Nothing QueryOption
			' compares equal to String.Empty under VB's string =, so it takes the plain Equals
			' branch.
			If QueryOption = "C" Then
				' Example: value "north" with QueryOption "C" lands here and adds Contains with
				' the trailing True.
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' "E", "" and Nothing all land here. This is the only branch without the trailing
				' True.
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				' Example: "SW" with value "Main" adds a Startswith criterion on "Main".
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				' "EW" is reached only after the "C", "E"/empty and "SW" tests have failed.
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' "ENC" adds Equals plus the trailing True, the same call
				' SetWhere_Warehouse_Name_TX_EqualsNoCase makes.
				m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Same rules as the Warehouse_ID list: an empty list adds nothing, and Nothing throws.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
		' Example: a list holding "Main" and "Annex" yields one InQuery criterion on
		' Warehouse_Name_TX with both names.
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Warehouse_Name_TX"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			' Entries are matched as given. None of the blank or trim checks of the single-value
			' methods is applied to list members.
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' There is no value guard, so each call adds a null test on Warehouse_Name_TX.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Companion of the IsNull method. String.Empty again fills the value position.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' WarehouseActiv_YN is its own column, separate from the view's Activ_YN and from the
	''' VendorPartNo Activ_YN. Passing "Y" adds WarehouseActiv_YN = "Y".
	''' </summary>
	Public Sub SetWhere_WarehouseActiv_YN_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("WarehouseActiv_YN", value, "String", GalriVik.DataqueryOps._Equals)
			End If
		End Sub
		
	''' <summary>
	''' Contains on this column follows the Warehouse_Name_TX pattern: blank guard first, then the
	''' operator with the trailing True.
	''' </summary>
	Public Sub SetWhere_WarehouseActiv_YN_Contains(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("WarehouseActiv_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			End If
		End Sub
		
	''' <summary>
	''' Example: "Y" adds a Startswith criterion on WarehouseActiv_YN with the trailing True.
	''' </summary>
	Public Sub SetWhere_WarehouseActiv_YN_StartsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("WarehouseActiv_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
			End If
		End Sub
		
	''' <summary>
	''' EndsWith with the trailing True. Blank or Nothing input is skipped.
	''' </summary>
	Public Sub SetWhere_WarehouseActiv_YN_EndsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("WarehouseActiv_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			End If
		End Sub
		
	''' <summary>
	''' Equals with the trailing True, the same call the "ENC" code of SetWhere_WarehouseActiv_YN
	''' makes.
	''' </summary>
	Public Sub SetWhere_WarehouseActiv_YN_EqualsNoCase(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("WarehouseActiv_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End Sub
		
	''' <summary>
	''' Same option codes as SetWhere_Warehouse_Name_TX. Empty or Nothing means plain Equals, and an
	''' unknown code adds nothing.
	''' </summary>
	Public Sub SetWhere_WarehouseActiv_YN(value As String, QueryOption As String)
		' A blank value ends the method before QueryOption is looked at.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Example: value "Y" with QueryOption "C" adds a Contains criterion on
			' WarehouseActiv_YN.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("WarehouseActiv_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' Reached for "E", empty or Nothing. No trailing True is passed.
				m_DataQuery.AddCriteria("WarehouseActiv_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				' "SW" adds Startswith with the trailing True.
				m_DataQuery.AddCriteria("WarehouseActiv_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				' "EW" adds EndsWith with the trailing True.
				m_DataQuery.AddCriteria("WarehouseActiv_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' "ENC" adds the same criterion as SetWhere_WarehouseActiv_YN_EqualsNoCase.
				m_DataQuery.AddCriteria("WarehouseActiv_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
				End If
			End If
		End Sub
		
	Public Sub SetWhere_WarehouseActiv_YN_IN_List(ByVal values As List(Of String))
		' Example: values "Y" and "N" give one criterion accepting either flag. An empty list adds
		' none.
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "WarehouseActiv_YN"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			' Entries go in unchecked, so a blank string inside the list is passed along as it is.
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Each call adds a null test with no input check.
	''' </summary>
	Public Sub SetWhere_WarehouseActiv_YN_IsNull()
		m_DataQuery.AddCriteria("WarehouseActiv_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on WarehouseActiv_YN, with String.Empty filling the value slot.
	''' </summary>
	Public Sub SetWhere_WarehouseActiv_YN_IsNotNull()
		m_DataQuery.AddCriteria("WarehouseActiv_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Same three-stage guard as SetWhere_Warehouse_ID_Equals: not Nothing, not blank, then numeric
	''' and nonzero.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' As with Warehouse_ID, zero converts to False here and adds no Item_ID criterion.
			' Values beyond Decimal range make CDec throw.
			If (IsNumeric(value)) AndAlso (CDbl(value)) Then
				' Example: "42" becomes 42D and adds Item_ID = 42. "4.5" passes both checks and
				' adds Item_ID = 4.5.
				m_DataQuery.AddCriteria("Item_ID",  CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "100" adds Item_ID greater than the string "100". "abc" fails IsNumeric and adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				' Zero passes here, and the raw string is handed on.
				m_DataQuery.AddCriteria("Item_ID",  value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Same shape as SetWhere_Item_ID_In. Both build an Item_ID InQuery criterion from a string
	''' list, and neither checks the entries.
	''' </summary>
	Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Item_ID"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			' The list becomes the criterion's static values. No DataType is set, while the
			' single-value Item_ID methods declare "Decimal".
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Adds the Item_ID null test with "Decimal" as the declared type, matching the Equals method.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Each call adds one non-null test on Item_ID.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNotNull()
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Unlike the ID columns, only IsNumeric gates this value. There is no CDbl nonzero test.
	''' </summary>
	Public Sub SetWhere_Inventory_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Zero is accepted, so asking for Inventory equal to 0 adds Inventory = 0.
			If (IsNumeric(value)) Then
				' Example: "-2.5" becomes -2.5D and adds Inventory = -2.5. Negative values are not
				' rejected.
				m_DataQuery.AddCriteria("Inventory",  CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "0" adds Inventory greater than "0", with the value kept as a string.
	''' </summary>
	Public Sub SetWhere_Inventory_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Inventory",  value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "0" and "5" in the list give one criterion accepting either quantity.
	''' </summary>
	Public Sub SetWhere_Inventory_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Inventory"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			' The entries are strings, even though the other Inventory methods declare "Decimal".
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Inventory. The empty value only fills the slot.
	''' </summary>
	Public Sub SetWhere_Inventory_IsNull()
		m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Inventory, added on every call.
	''' </summary>
	Public Sub SetWhere_Inventory_IsNotNull()
		m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Same guard as SetWhere_Inventory_Equals. Any numeric text, including zero and negatives,
	''' adds a criterion.
	''' </summary>
	Public Sub SetWhere_Invoice_Qty_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Zero is accepted, so Invoice_Qty equal to 0 is filtered.
			If (IsNumeric(value)) Then
				' Example: "3" becomes 3D and adds Invoice_Qty = 3. A value past the Decimal range
				' makes CDec throw instead.
				m_DataQuery.AddCriteria("Invoice_Qty",  CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "10" adds Invoice_Qty greater than "10". "ten" adds nothing.
	''' </summary>
	Public Sub SetWhere_Invoice_Qty_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Invoice_Qty",  value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End Sub
		
	''' <summary>
	''' An empty list is skipped. A list of "1" and "2" becomes one criterion.
	''' </summary>
	Public Sub SetWhere_Invoice_Qty_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Invoice_Qty"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Invoice_Qty with the declared type "Decimal".
	''' </summary>
	Public Sub SetWhere_Invoice_Qty_IsNull()
		m_DataQuery.AddCriteria("Invoice_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Invoice_Qty. No input is read.
	''' </summary>
	Public Sub SetWhere_Invoice_Qty_IsNotNull()
		m_DataQuery.AddCriteria("Invoice_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Order_Qty follows the Inventory pattern: IsNumeric alone decides, so "0" filters on zero.
	''' </summary>
	Public Sub SetWhere_Order_Qty_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Zero is accepted, so Order_Qty equal to 0 is filtered.
			If (IsNumeric(value)) Then
				' Example: "12.5" converts to 12.5D before it reaches AddCriteria.
				m_DataQuery.AddCriteria("Order_Qty",  CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "7" passes IsNumeric and adds Order_Qty greater than the string "7".
	''' </summary>
	Public Sub SetWhere_Order_Qty_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Order_Qty",  value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "5" and "10" give one Order_Qty criterion listing both.
	''' </summary>
	Public Sub SetWhere_Order_Qty_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Order_Qty"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Order_Qty, added without any check.
	''' </summary>
	Public Sub SetWhere_Order_Qty_IsNull()
		m_DataQuery.AddCriteria("Order_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Order_Qty.
	''' </summary>
	Public Sub SetWhere_Order_Qty_IsNotNull()
		m_DataQuery.AddCriteria("Order_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' This sets no TruncDate flag. Use SetWhere_Ship_DT_DateTrunc when the flag is wanted on an
	''' equality match.
	''' </summary>
	Public Sub SetWhere_Ship_DT_Equals(ByVal value As String)
		' Blank and Nothing are screened before IsDate, so Trim is never called on Nothing.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' A string that IsDate rejects, such as "tomorrow", adds nothing rather than raising.
			If (IsDate(value)) Then
				' CDate keeps any time of day written in the string, and no TruncDate flag is set
				' here, so that time is part of the value passed.
				m_DataQuery.AddCriteria("Ship_DT",  CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' The two-argument form always sets TruncDate to True.
	''' </summary>
	Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Calling with two date strings is the same as calling the three-argument overload with
		' True.
		SetWhere_Ship_DT_Range(StartValue, EndValue, true)
	End Sub
	
	''' <summary>
	''' StartValue must be non-blank. If it is blank or Nothing, nothing is added even when EndValue
	''' is a date. When both parse as dates, this adds a Between criterion from StartValue to
	''' EndValue with TruncDate as given. When only StartValue parses (EndValue blank, Nothing or
	''' not a date), it falls back to an Equals on StartValue.
	''' </summary>
	Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
		' Only StartValue gets the blank guard. EndValue needs none because IsDate rejects blank
		' and Nothing alike.
		If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
			' IsDate returns False for Nothing, which sends a missing EndValue to the Equals
			' fallback. IsDate and CDate follow the current culture, so a day/month string can
			' parse differently on another machine. Start and end are passed as given and are not
			' swapped if reversed.
			If (IsDate(startvalue)) AndAlso (isdate(endvalue)) Then
				' Both ends parsed, so one criterion carries the start in value and the end in
				' Endvalue.
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "Ship_DT"
				' CDate cannot fail here, because IsDate has just accepted the same string.
				tmpObj.value = CDate(StartValue)
				tmpObj.Endvalue = CDate(EndValue)
				tmpObj.op = GalriVik.DataqueryOps.Between
				' TruncDate takes the caller's flag, which is True when the two-argument overload
				' is used.
				tmpObj.TruncDate = TruncDateField
			elseif IsDate(StartValue) Then
				' Example: StartValue a valid date and EndValue "n/a" land here, and the criterion
				' matches StartValue alone.
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "Ship_DT"
				tmpObj.value = CDate(StartValue)
				tmpObj.op = GalriVik.DataqueryOps._Equals
				' With TruncDateField False this is an equality criterion with the flag explicitly
				' off.
				tmpObj.TruncDate = TruncDateField
				tmpObj.DataType = "DateTime"
				End If
			End If
		End Sub
		
	''' <summary>
	''' This builds the same criterion as the Equals fallback in the Range method, except TruncDate
	''' is always True here.
	''' </summary>
	Public Sub SetWhere_Ship_DT_DateTrunc(ByVal value As String)
		' Example: a parsable date string adds one Ship_DT equality with TruncDate True. "abc"
		' adds nothing.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsDate(value)) Then
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "Ship_DT"
				tmpObj.value = CDate(value)
				tmpObj.op = GalriVik.DataqueryOps._Equals
				tmpObj.TruncDate = True
				tmpObj.DataType = "DateTime"
				End If
			End If
		End Sub
		
	''' <summary>
	''' Takes a DateTime, so there is no parsing or blank check. A default DateTime value is added
	''' as it is.
	''' </summary>
	Public Sub SetWhere_Ship_DT_GreaterThan(ByVal value As DateTime)
		' Strict greater-than. The caller's DateTime goes in with its time of day intact.
		m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
		End Sub
		
	''' <summary>
	''' Strict less-than. No TruncDate argument is passed, so the full DateTime value reaches
	''' AddCriteria.
	''' </summary>
	Public Sub SetWhere_Ship_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
		End Sub
		
	''' <summary>
	''' Null test on Ship_DT with "DateTime" declared. No input is read.
	''' </summary>
	Public Sub SetWhere_Ship_DT_IsNull()
		m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Ship_DT, added on every call.
	''' </summary>
	Public Sub SetWhere_Ship_DT_IsNotNull()
		m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' This sets no TruncDate flag. SetWhere_Product_Exp_DT_DateTrunc sets it.
	''' </summary>
	Public Sub SetWhere_Product_Exp_DT_Equals(ByVal value As String)
		' Nothing and whitespace are rejected before IsDate is reached.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsDate(value)) Then
				' The parsed DateTime, with any time of day it carries, is passed with no
				' TruncDate flag.
				m_DataQuery.AddCriteria("Product_Exp_DT",  CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' The two-argument form always sets TruncDate to True.
	''' </summary>
	Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Delegates with TruncDate True. Only the three-argument form can turn the flag off.
		SetWhere_Product_Exp_DT_Range(StartValue, EndValue, true)
	End Sub
	
	''' <summary>
	''' Same rules as SetWhere_Ship_DT_Range. A non-blank StartValue is required, and a missing or
	''' unparsable EndValue falls back to Equals on StartValue.
	''' </summary>
	Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
		' A blank StartValue stops everything here, even when EndValue holds a valid date.
		If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
			' Both strings must parse for a Between. One unparsable end falls through to the
			' ElseIf test.
			If (IsDate(startvalue)) AndAlso (isdate(endvalue)) Then
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "Product_Exp_DT"
				' The start goes in value and the end in Endvalue, in the order given.
				tmpObj.value = CDate(StartValue)
				tmpObj.Endvalue = CDate(EndValue)
				tmpObj.op = GalriVik.DataqueryOps.Between
				' The caller's flag is copied straight onto the criterion.
				tmpObj.TruncDate = TruncDateField
			elseif IsDate(StartValue) Then
				' Example: StartValue parses and EndValue is Nothing, so an equality on StartValue
				' is built here.
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "Product_Exp_DT"
				tmpObj.value = CDate(StartValue)
				tmpObj.op = GalriVik.DataqueryOps._Equals
				' The fallback still honours TruncDateField rather than forcing True.
				tmpObj.TruncDate = TruncDateField
				tmpObj.DataType = "DateTime"
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: a parsable string gives one Product_Exp_DT equality with TruncDate True. Unparsable
	''' text adds nothing.
	''' </summary>
	Public Sub SetWhere_Product_Exp_DT_DateTrunc(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsDate(value)) Then
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "Product_Exp_DT"
				tmpObj.value = CDate(value)
				tmpObj.op = GalriVik.DataqueryOps._Equals
				' Fixed True, so the flag here never depends on the caller.
				tmpObj.TruncDate = True
				tmpObj.DataType = "DateTime"
				End If
			End If
		End Sub
		
	''' <summary>
	''' Takes a DateTime directly, with no blank or parse check.
	''' </summary>
	Public Sub SetWhere_Product_Exp_DT_GreaterThan(ByVal value As DateTime)
		' Strict greater-than with no blank or parse step. Any DateTime, DateTime.MinValue
		' included, is added.
		m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
		End Sub
		
	''' <summary>
	''' Strict less-than on Product_Exp_DT, with the DateTime passed unchanged.
	''' </summary>
	Public Sub SetWhere_Product_Exp_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
		End Sub
		
	''' <summary>
	''' Null test on Product_Exp_DT. String.Empty fills the value.
	''' </summary>
	Public Sub SetWhere_Product_Exp_DT_IsNull()
		m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Product_Exp_DT.
	''' </summary>
	Public Sub SetWhere_Product_Exp_DT_IsNotNull()
		m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Only IsNumeric gates this value, so zero and negative costs pass.
	''' </summary>
	Public Sub SetWhere_AvgCost_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Zero is accepted, so an AvgCost of 0 adds a criterion.
			If (IsNumeric(value)) Then
				' Example: "19.99" becomes 19.99D and adds AvgCost = 19.99.
				m_DataQuery.AddCriteria("AvgCost",  CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "5" adds AvgCost greater than the string "5". Converting it to Decimal is left to
	''' AddCriteria.
	''' </summary>
	Public Sub SetWhere_AvgCost_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("AvgCost",  value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: costs "1.50" and "2.00" go in as one criterion, still as strings.
	''' </summary>
	Public Sub SetWhere_AvgCost_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "AvgCost"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			' The entries are not checked with IsNumeric, unlike the single-value AvgCost methods.
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on AvgCost, with no input check.
	''' </summary>
	Public Sub SetWhere_AvgCost_IsNull()
		m_DataQuery.AddCriteria("AvgCost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on AvgCost.
	''' </summary>
	Public Sub SetWhere_AvgCost_IsNotNull()
		m_DataQuery.AddCriteria("AvgCost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Same guard as the other quantity columns: present, not blank, numeric.
	''' </summary>
	Public Sub SetWhere_Current_Min_Qty_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Zero is accepted, so a Current_Min_Qty of 0 adds a criterion.
			If (IsNumeric(value)) Then
				' Example: "0" adds Current_Min_Qty = 0, because there is no nonzero test here.
				m_DataQuery.AddCriteria("Current_Min_Qty",  CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "2" adds Current_Min_Qty greater than "2". Blank input adds nothing.
	''' </summary>
	Public Sub SetWhere_Current_Min_Qty_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Current_Min_Qty",  value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End Sub
		
	''' <summary>
	''' The list becomes StaticInValues on one Current_Min_Qty criterion. An empty list adds none.
	''' </summary>
	Public Sub SetWhere_Current_Min_Qty_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Current_Min_Qty"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Current_Min_Qty.
	''' </summary>
	Public Sub SetWhere_Current_Min_Qty_IsNull()
		m_DataQuery.AddCriteria("Current_Min_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Current_Min_Qty.
	''' </summary>
	Public Sub SetWhere_Current_Min_Qty_IsNotNull()
		m_DataQuery.AddCriteria("Current_Min_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' IsNumeric alone gates the value, so negative maxima pass too.
	''' </summary>
	Public Sub SetWhere_Current_Max_Qty_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Zero is accepted, so a Current_Max_Qty of 0 adds a criterion.
			If (IsNumeric(value)) Then
				' Example: "100" becomes 100D and adds Current_Max_Qty = 100.
				m_DataQuery.AddCriteria("Current_Max_Qty",  CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "50" adds Current_Max_Qty greater than the string "50".
	''' </summary>
	Public Sub SetWhere_Current_Max_Qty_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Current_Max_Qty",  value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "50" and "100" in the list form one criterion accepting either.
	''' </summary>
	Public Sub SetWhere_Current_Max_Qty_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Current_Max_Qty"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Current_Max_Qty.
	''' </summary>
	Public Sub SetWhere_Current_Max_Qty_IsNull()
		m_DataQuery.AddCriteria("Current_Max_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Current_Max_Qty.
	''' </summary>
	Public Sub SetWhere_Current_Max_Qty_IsNotNull()
		m_DataQuery.AddCriteria("Current_Max_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Zero and negatives pass, since only IsNumeric is checked after the blank guard.
	''' </summary>
	Public Sub SetWhere_Current_Min_Order_Qty_NR_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Zero is accepted, so a Current_Min_Order_Qty_NR of 0 adds a criterion.
			If (IsNumeric(value)) Then
				' Example: "6" becomes 6D and adds Current_Min_Order_Qty_NR = 6.
				m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR",  CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "6" adds Current_Min_Order_Qty_NR greater than the string "6".
	''' </summary>
	Public Sub SetWhere_Current_Min_Order_Qty_NR_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR",  value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End Sub
		
	''' <summary>
	''' An empty list adds nothing. Any other list becomes one InQuery criterion.
	''' </summary>
	Public Sub SetWhere_Current_Min_Order_Qty_NR_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Current_Min_Order_Qty_NR"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Current_Min_Order_Qty_NR with "Decimal" declared.
	''' </summary>
	Public Sub SetWhere_Current_Min_Order_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Current_Min_Order_Qty_NR.
	''' </summary>
	Public Sub SetWhere_Current_Min_Order_Qty_NR_IsNotNull()
		m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Only IsNumeric is checked after the blank guard.
	''' </summary>
	Public Sub SetWhere_Current_Order_Multiplier_NR_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Zero is accepted, so a Current_Order_Multiplier_NR of 0 adds a criterion.
			If (IsNumeric(value)) Then
				' Example: "12" becomes 12D and adds Current_Order_Multiplier_NR = 12.
				m_DataQuery.AddCriteria("Current_Order_Multiplier_NR",  CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "1" adds Current_Order_Multiplier_NR greater than "1", with the string kept as
	''' given.
	''' </summary>
	Public Sub SetWhere_Current_Order_Multiplier_NR_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Current_Order_Multiplier_NR",  value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End Sub
		
	''' <summary>
	''' List entries become one criterion, as strings.
	''' </summary>
	Public Sub SetWhere_Current_Order_Multiplier_NR_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Current_Order_Multiplier_NR"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Current_Order_Multiplier_NR.
	''' </summary>
	Public Sub SetWhere_Current_Order_Multiplier_NR_IsNull()
		m_DataQuery.AddCriteria("Current_Order_Multiplier_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Current_Order_Multiplier_NR.
	''' </summary>
	Public Sub SetWhere_Current_Order_Multiplier_NR_IsNotNull()
		m_DataQuery.AddCriteria("Current_Order_Multiplier_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Unlike the quantity columns, this one uses the CDbl nonzero test, like Warehouse_ID and
	''' Item_ID.
	''' </summary>
	Public Sub SetWhere_Min_Max_ID_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Zero converts to False, so a Min_Max_ID of 0 adds no criterion.
			If (IsNumeric(value)) AndAlso (CDbl(value)) Then
				' Example: "8" adds Min_Max_ID = 8D. "0.5" is nonzero and adds Min_Max_ID = 0.5.
				m_DataQuery.AddCriteria("Min_Max_ID",  CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "0" passes here and adds Min_Max_ID greater than "0", although Equals would skip
	''' the same input.
	''' </summary>
	Public Sub SetWhere_Min_Max_ID_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Min_Max_ID",  value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "3" and "4" give one Min_Max_ID criterion listing both.
	''' </summary>
	Public Sub SetWhere_Min_Max_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Min_Max_ID"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Min_Max_ID.
	''' </summary>
	Public Sub SetWhere_Min_Max_ID_IsNull()
		m_DataQuery.AddCriteria("Min_Max_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Min_Max_ID.
	''' </summary>
	Public Sub SetWhere_Min_Max_ID_IsNotNull()
		m_DataQuery.AddCriteria("Min_Max_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' This filters the view's own Activ_YN column, not the VendorPartNo column used in
	''' SetWhere_Item_ID_IN_Vendor_ID.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		' Example: "Y" adds Activ_YN = "Y" on the view. Whitespace-only input adds nothing.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
			End If
		End Sub
		
	''' <summary>
	''' Contains on Activ_YN with the trailing True, after the blank guard.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			End If
		End Sub
		
	''' <summary>
	''' Startswith on Activ_YN with the trailing True.
	''' </summary>
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
			End If
		End Sub
		
	''' <summary>
	''' EndsWith on Activ_YN with the trailing True.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			End If
		End Sub
		
	''' <summary>
	''' Equals with the trailing True, the call the "ENC" code below also makes.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End Sub
		
	''' <summary>
	''' Same option codes as SetWhere_Warehouse_Name_TX. Empty or Nothing means plain Equals, and an
	''' unknown code adds nothing.
	''' </summary>
	Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
		' A blank value stops the method before any QueryOption test.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Example: value "Y" with QueryOption "C" adds Contains on Activ_YN.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' Reached for "E", empty or Nothing, with no trailing True.
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				' "SW" adds Startswith on Activ_YN.
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				' "EW" adds EndsWith on Activ_YN.
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' "ENC" adds Equals with the trailing True.
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "Y" and "N" in the list make one criterion accepting both flags.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Activ_YN"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			' The list goes in unchecked, so its entries are passed exactly as given.
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Activ_YN with "String" declared.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Activ_YN.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNotNull()
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Example: "admin" adds Creat_BY = "admin". The value is not trimmed.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
			End If
		End Sub
		
	''' <summary>
	''' Contains on Creat_BY with the trailing True.
	''' </summary>
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			End If
		End Sub
		
	''' <summary>
	''' Startswith on Creat_BY with the trailing True.
	''' </summary>
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
			End If
		End Sub
		
	''' <summary>
	''' EndsWith on Creat_BY with the trailing True.
	''' </summary>
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			End If
		End Sub
		
	''' <summary>
	''' Equals on Creat_BY with the trailing True.
	''' </summary>
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End Sub
		
	''' <summary>
	''' Same option codes as SetWhere_Warehouse_Name_TX. Empty or Nothing means plain Equals, and an
	''' unknown code adds nothing.
	''' </summary>
	Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
		' A blank value returns without adding anything, whatever QueryOption is.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Example: value "adm" with QueryOption "C" adds Contains on Creat_BY.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' "E", empty or Nothing: plain Equals with no trailing True.
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				' "SW" adds Startswith on Creat_BY.
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				' "EW" adds EndsWith on Creat_BY.
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' "ENC" adds Equals with the trailing True.
				m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: two user names in the list give one Creat_BY criterion listing both.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Creat_BY"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Creat_BY.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Creat_BY.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNotNull()
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' This sets no TruncDate flag. SetWhere_Creat_DT_DateTrunc sets it.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		' Nothing and whitespace are rejected before parsing.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsDate(value)) Then
				' The parsed value is passed with its time of day and with no TruncDate flag.
				m_DataQuery.AddCriteria("Creat_DT",  CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' The two-argument form always sets TruncDate to True.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Delegates with TruncDate True.
		SetWhere_Creat_DT_Range(StartValue, EndValue, true)
	End Sub
	
	''' <summary>
	''' Same rules as SetWhere_Ship_DT_Range, applied to Creat_DT.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
		' StartValue must be present and non-blank, or nothing is added.
		If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
			' Both strings must pass IsDate for the Between branch.
			If (IsDate(startvalue)) AndAlso (isdate(endvalue)) Then
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "Creat_DT"
				' The start fills value and the end fills Endvalue, unswapped.
				tmpObj.value = CDate(StartValue)
				tmpObj.Endvalue = CDate(EndValue)
				tmpObj.op = GalriVik.DataqueryOps.Between
				' The caller's TruncDate flag is carried onto the range criterion.
				tmpObj.TruncDate = TruncDateField
			elseif IsDate(StartValue) Then
				' Example: a parsable StartValue with an empty EndValue builds an equality here.
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "Creat_DT"
				tmpObj.value = CDate(StartValue)
				tmpObj.op = GalriVik.DataqueryOps._Equals
				' The fallback keeps the caller's flag rather than forcing True.
				tmpObj.TruncDate = TruncDateField
				tmpObj.DataType = "DateTime"
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: a parsable string adds a Creat_DT equality with TruncDate True.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsDate(value)) Then
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "Creat_DT"
				tmpObj.value = CDate(value)
				tmpObj.op = GalriVik.DataqueryOps._Equals
				' TruncDate is fixed True here, whatever the caller wants.
				tmpObj.TruncDate = True
				tmpObj.DataType = "DateTime"
				End If
			End If
		End Sub
		
	''' <summary>
	''' Strict greater-than on Creat_DT, with no blank or parse step.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
		End Sub
		
	''' <summary>
	''' Strict less-than on Creat_DT, with the DateTime passed as given.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
		End Sub
		
	''' <summary>
	''' Null test on Creat_DT.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Creat_DT.
	''' </summary>
	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Example: "clerk" adds Mod_BY = "clerk", untrimmed.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
			End If
		End Sub
		
	''' <summary>
	''' Contains on Mod_BY with the trailing True.
	''' </summary>
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			End If
		End Sub
		
	''' <summary>
	''' Startswith on Mod_BY with the trailing True.
	''' </summary>
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
			End If
		End Sub
		
	''' <summary>
	''' EndsWith on Mod_BY with the trailing True.
	''' </summary>
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			End If
		End Sub
		
	''' <summary>
	''' Equals on Mod_BY with the trailing True.
	''' </summary>
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End Sub
		
	''' <summary>
	''' Same option codes as SetWhere_Warehouse_Name_TX. Empty or Nothing means plain Equals, and an
	''' unknown code adds nothing.
	''' </summary>
	Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
		' A blank value ends the method before QueryOption is read.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Example: value "cl" with QueryOption "C" adds Contains on Mod_BY.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' Reached for "E", empty or Nothing, with no trailing True.
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				' "SW" adds Startswith on Mod_BY.
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				' "EW" adds EndsWith on Mod_BY.
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' "ENC" adds Equals with the trailing True.
				m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
				End If
			End If
		End Sub
		
	''' <summary>
	''' An empty list adds nothing. Otherwise one InQuery criterion lists every entry.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Mod_BY"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Mod_BY.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNotNull()
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' This sets no TruncDate flag. SetWhere_Mod_DT_DateTrunc sets it.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		' Nothing and whitespace are filtered before IsDate.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsDate(value)) Then
				' Any time part in the string survives CDate, and no TruncDate flag is set.
				m_DataQuery.AddCriteria("Mod_DT",  CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' The two-argument form always sets TruncDate to True.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Delegates with TruncDate True.
		SetWhere_Mod_DT_Range(StartValue, EndValue, true)
	End Sub
	
	''' <summary>
	''' Same rules as SetWhere_Ship_DT_Range, applied to Mod_DT.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
		' StartValue gets the blank guard. EndValue is judged by IsDate alone.
		If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
			' Both ends must parse for a Between.
			If (IsDate(startvalue)) AndAlso (isdate(endvalue)) Then
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "Mod_DT"
				' The start goes into value and the end into Endvalue, in the order given.
				tmpObj.value = CDate(StartValue)
				tmpObj.Endvalue = CDate(EndValue)
				tmpObj.op = GalriVik.DataqueryOps.Between
				' The caller's flag is copied onto the criterion.
				tmpObj.TruncDate = TruncDateField
			elseif IsDate(StartValue) Then
				' Example: a parsable StartValue with EndValue "later" becomes an equality on
				' StartValue.
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "Mod_DT"
				tmpObj.value = CDate(StartValue)
				tmpObj.op = GalriVik.DataqueryOps._Equals
				' The fallback keeps the caller's flag.
				tmpObj.TruncDate = TruncDateField
				tmpObj.DataType = "DateTime"
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: a parsable string adds a Mod_DT equality with TruncDate True. Blank input adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsDate(value)) Then
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "Mod_DT"
				tmpObj.value = CDate(value)
				tmpObj.op = GalriVik.DataqueryOps._Equals
				' Fixed True, independent of any caller argument.
				tmpObj.TruncDate = True
				tmpObj.DataType = "DateTime"
				End If
			End If
		End Sub
		
	''' <summary>
	''' Strict greater-than on Mod_DT. The DateTime is used as given.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
		End Sub
		
	''' <summary>
	''' Strict less-than on Mod_DT.
	''' </summary>
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
		End Sub
		
	''' <summary>
	''' Null test on Mod_DT.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Mod_DT.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' No TruncDate flag is set here. SetWhere_Start_DT_DateTrunc sets it.
	''' </summary>
	Public Sub SetWhere_Start_DT_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsDate(value)) Then
				' The parsed DateTime, including any time part, goes straight to AddCriteria.
				m_DataQuery.AddCriteria("Start_DT",  CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' The two-argument form always sets TruncDate to True.
	''' </summary>
	Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Delegates with TruncDate True.
		SetWhere_Start_DT_Range(StartValue, EndValue, true)
	End Sub
	
	''' <summary>
	''' Same rules as SetWhere_Ship_DT_Range, applied to Start_DT.
	''' </summary>
	Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
		' Without a non-blank StartValue nothing is added, whatever EndValue holds.
		If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
			' Both strings must parse for the Between branch.
			If (IsDate(startvalue)) AndAlso (isdate(endvalue)) Then
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "Start_DT"
				' The start fills value and the end fills Endvalue.
				tmpObj.value = CDate(StartValue)
				tmpObj.Endvalue = CDate(EndValue)
				tmpObj.op = GalriVik.DataqueryOps.Between
				' The caller's flag carries over to the range.
				tmpObj.TruncDate = TruncDateField
			elseif IsDate(StartValue) Then
				' Example: StartValue parses and EndValue does not, so an equality on StartValue
				' is built.
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "Start_DT"
				tmpObj.value = CDate(StartValue)
				tmpObj.op = GalriVik.DataqueryOps._Equals
				' The fallback keeps the caller's flag.
				tmpObj.TruncDate = TruncDateField
				tmpObj.DataType = "DateTime"
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: a parsable string adds a Start_DT equality with TruncDate True.
	''' </summary>
	Public Sub SetWhere_Start_DT_DateTrunc(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsDate(value)) Then
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "Start_DT"
				tmpObj.value = CDate(value)
				tmpObj.op = GalriVik.DataqueryOps._Equals
				' TruncDate is always True on this path.
				tmpObj.TruncDate = True
				tmpObj.DataType = "DateTime"
				End If
			End If
		End Sub
		
	''' <summary>
	''' Strict greater-than on Start_DT, with no parsing.
	''' </summary>
	Public Sub SetWhere_Start_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Start_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
		End Sub
		
	''' <summary>
	''' Strict less-than on Start_DT.
	''' </summary>
	Public Sub SetWhere_Start_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Start_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
		End Sub
		
	''' <summary>
	''' Null test on Start_DT.
	''' </summary>
	Public Sub SetWhere_Start_DT_IsNull()
		m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Start_DT.
	''' </summary>
	Public Sub SetWhere_Start_DT_IsNotNull()
		m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' No TruncDate flag is set here. SetWhere_End_DT_DateTrunc sets it.
	''' </summary>
	Public Sub SetWhere_End_DT_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsDate(value)) Then
				' Any time of day in the string reaches AddCriteria unchanged.
				m_DataQuery.AddCriteria("End_DT",  CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' The two-argument form always sets TruncDate to True.
	''' </summary>
	Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Delegates with TruncDate True.
		SetWhere_End_DT_Range(StartValue, EndValue, true)
	End Sub
	
	''' <summary>
	''' Same rules as SetWhere_Ship_DT_Range, applied to End_DT.
	''' </summary>
	Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
		' A blank StartValue stops the method even if EndValue is a valid date.
		If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
			' Both ends must parse for a Between.
			If (IsDate(startvalue)) AndAlso (isdate(endvalue)) Then
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "End_DT"
				' The start goes in value and the end in Endvalue, in the caller's order.
				tmpObj.value = CDate(StartValue)
				tmpObj.Endvalue = CDate(EndValue)
				tmpObj.op = GalriVik.DataqueryOps.Between
				' The caller's flag is copied onto the range criterion.
				tmpObj.TruncDate = TruncDateField
			elseif IsDate(StartValue) Then
				' Example: StartValue parses and EndValue is Nothing, so an equality on StartValue
				' is built.
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "End_DT"
				tmpObj.value = CDate(StartValue)
				tmpObj.op = GalriVik.DataqueryOps._Equals
				' The fallback keeps the caller's flag.
				tmpObj.TruncDate = TruncDateField
				tmpObj.DataType = "DateTime"
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: a parsable string gives an End_DT equality with TruncDate True. "abc" adds nothing.
	''' </summary>
	Public Sub SetWhere_End_DT_DateTrunc(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsDate(value)) Then
				Dim tmpObj As GalriVik.DataQueryCriteria
				tmpObj = m_DataQuery.NewQueryCriteria
				tmpObj.colname = "End_DT"
				tmpObj.value = CDate(value)
				tmpObj.op = GalriVik.DataqueryOps._Equals
				' Fixed True on this path.
				tmpObj.TruncDate = True
				tmpObj.DataType = "DateTime"
				End If
			End If
		End Sub
		
	''' <summary>
	''' Strict greater-than on End_DT, with the DateTime used as is.
	''' </summary>
	Public Sub SetWhere_End_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("End_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
		End Sub
		
	''' <summary>
	''' Strict less-than on End_DT.
	''' </summary>
	Public Sub SetWhere_End_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("End_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
		End Sub
		
	''' <summary>
	''' Null test on End_DT.
	''' </summary>
	Public Sub SetWhere_End_DT_IsNull()
		m_DataQuery.AddCriteria("End_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on End_DT.
	''' </summary>
	Public Sub SetWhere_End_DT_IsNotNull()
		m_DataQuery.AddCriteria("End_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Only IsNumeric is checked after the blank guard, so zero and negative costs pass.
	''' </summary>
	Public Sub SetWhere_Last_Cost_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Zero is accepted, so a Last_Cost of 0 adds a criterion.
			If (IsNumeric(value)) Then
				' Example: "4.25" becomes 4.25D and adds Last_Cost = 4.25.
				m_DataQuery.AddCriteria("Last_Cost",  CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "10" adds Last_Cost greater than the string "10".
	''' </summary>
	Public Sub SetWhere_Last_Cost_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Last_Cost",  value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End Sub
		
	''' <summary>
	''' List entries are strings and go into one Last_Cost criterion.
	''' </summary>
	Public Sub SetWhere_Last_Cost_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Last_Cost"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Last_Cost.
	''' </summary>
	Public Sub SetWhere_Last_Cost_IsNull()
		m_DataQuery.AddCriteria("Last_Cost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Last_Cost.
	''' </summary>
	Public Sub SetWhere_Last_Cost_IsNotNull()
		m_DataQuery.AddCriteria("Last_Cost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Psuedo_Min_Max_ID is compared as a string, unlike the Decimal Min_Max_ID, so "7" and "07"
	''' are different values here.
	''' </summary>
	Public Sub SetWhere_Psuedo_Min_Max_ID_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Psuedo_Min_Max_ID", value, "String", GalriVik.DataqueryOps._Equals)
			End If
		End Sub
		
	''' <summary>
	''' Contains on Psuedo_Min_Max_ID with the trailing True, so "7" can match text containing "7".
	''' </summary>
	Public Sub SetWhere_Psuedo_Min_Max_ID_Contains(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Psuedo_Min_Max_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
			End If
		End Sub
		
	''' <summary>
	''' Startswith on Psuedo_Min_Max_ID with the trailing True.
	''' </summary>
	Public Sub SetWhere_Psuedo_Min_Max_ID_StartsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Psuedo_Min_Max_ID", value, "String", GalriVik.DataqueryOps.Startswith, True)
			End If
		End Sub
		
	''' <summary>
	''' EndsWith on Psuedo_Min_Max_ID with the trailing True.
	''' </summary>
	Public Sub SetWhere_Psuedo_Min_Max_ID_EndsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Psuedo_Min_Max_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			End If
		End Sub
		
	''' <summary>
	''' Equals on Psuedo_Min_Max_ID with the trailing True.
	''' </summary>
	Public Sub SetWhere_Psuedo_Min_Max_ID_EqualsNoCase(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Psuedo_Min_Max_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End Sub
		
	''' <summary>
	''' Same option codes as SetWhere_Warehouse_Name_TX. Empty or Nothing means plain Equals, and an
	''' unknown code adds nothing.
	''' </summary>
	Public Sub SetWhere_Psuedo_Min_Max_ID(value As String, QueryOption As String)
		' A blank value returns before QueryOption is checked.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Example: value "7" with QueryOption "C" adds Contains on Psuedo_Min_Max_ID.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Psuedo_Min_Max_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' "E", empty or Nothing: plain Equals without the trailing True.
				m_DataQuery.AddCriteria("Psuedo_Min_Max_ID", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				' "SW" adds Startswith on Psuedo_Min_Max_ID.
				m_DataQuery.AddCriteria("Psuedo_Min_Max_ID", value, "String", GalriVik.DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				' "EW" adds EndsWith on Psuedo_Min_Max_ID.
				m_DataQuery.AddCriteria("Psuedo_Min_Max_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' "ENC" adds Equals with the trailing True.
				m_DataQuery.AddCriteria("Psuedo_Min_Max_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "7" and "07" in the list are two distinct entries on this string column.
	''' </summary>
	Public Sub SetWhere_Psuedo_Min_Max_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Psuedo_Min_Max_ID"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Psuedo_Min_Max_ID with "String" declared.
	''' </summary>
	Public Sub SetWhere_Psuedo_Min_Max_ID_IsNull()
		m_DataQuery.AddCriteria("Psuedo_Min_Max_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Psuedo_Min_Max_ID.
	''' </summary>
	Public Sub SetWhere_Psuedo_Min_Max_ID_IsNotNull()
		m_DataQuery.AddCriteria("Psuedo_Min_Max_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' This column uses the CDbl nonzero test, like the other ID equality methods.
	''' </summary>
	Public Sub SetWhere_Warehouse_Item_Detail_ID_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Zero converts to False, so a Warehouse_Item_Detail_ID of 0 adds no criterion.
			If (IsNumeric(value)) AndAlso (CDbl(value)) Then
				' Example: "15" adds Warehouse_Item_Detail_ID = 15D. "0" never reaches this line.
				m_DataQuery.AddCriteria("Warehouse_Item_Detail_ID",  CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "0" passes here and adds Warehouse_Item_Detail_ID greater than "0".
	''' </summary>
	Public Sub SetWhere_Warehouse_Item_Detail_ID_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Warehouse_Item_Detail_ID",  value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "15" and "16" give one criterion listing both ids.
	''' </summary>
	Public Sub SetWhere_Warehouse_Item_Detail_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Warehouse_Item_Detail_ID"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Warehouse_Item_Detail_ID.
	''' </summary>
	Public Sub SetWhere_Warehouse_Item_Detail_ID_IsNull()
		m_DataQuery.AddCriteria("Warehouse_Item_Detail_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Warehouse_Item_Detail_ID.
	''' </summary>
	Public Sub SetWhere_Warehouse_Item_Detail_ID_IsNotNull()
		m_DataQuery.AddCriteria("Warehouse_Item_Detail_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	Public Sub SetWhere_Skid_NR_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Zero is accepted, so a Skid_NR of 0 adds a criterion.
			If (IsNumeric(value)) Then
				' Example: "2" becomes 2D and adds Skid_NR = 2.
				m_DataQuery.AddCriteria("Skid_NR",  CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "1" adds Skid_NR greater than the string "1". Non-numeric input adds nothing.
	''' </summary>
	Public Sub SetWhere_Skid_NR_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				m_DataQuery.AddCriteria("Skid_NR",  value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End Sub
		
	''' <summary>
	''' An empty list adds nothing. Otherwise one Skid_NR InQuery criterion is built.
	''' </summary>
	Public Sub SetWhere_Skid_NR_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Skid_NR"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Skid_NR.
	''' </summary>
	Public Sub SetWhere_Skid_NR_IsNull()
		m_DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Skid_NR.
	''' </summary>
	Public Sub SetWhere_Skid_NR_IsNotNull()
		m_DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Example: "Y" adds Primary_Warehouse_YN = "Y". The value is not trimmed.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps._Equals)
			End If
		End Sub
		
	''' <summary>
	''' Contains on Primary_Warehouse_YN with the trailing True.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_Contains(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			End If
		End Sub
		
	''' <summary>
	''' Startswith on Primary_Warehouse_YN with the trailing True.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_StartsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
			End If
		End Sub
		
	''' <summary>
	''' EndsWith on Primary_Warehouse_YN with the trailing True.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_EndsWith(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			End If
		End Sub
		
	''' <summary>
	''' Equals on Primary_Warehouse_YN with the trailing True.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_EqualsNoCase(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
			End If
		End Sub
		
	''' <summary>
	''' Same option codes as SetWhere_Warehouse_Name_TX. Empty or Nothing means plain Equals, and an
	''' unknown code adds nothing.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN(value As String, QueryOption As String)
		' A blank value ends the method before any option test.
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Example: value "Y" with QueryOption "C" adds Contains on Primary_Warehouse_YN.
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				' Reached for "E", empty or Nothing, with no trailing True.
				m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				' "SW" adds Startswith on Primary_Warehouse_YN.
				m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
			ElseIf QueryOption = "EW" Then
				' "EW" adds EndsWith on Primary_Warehouse_YN.
				m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				' "ENC" adds Equals with the trailing True.
				m_DataQuery.AddCriteria("Primary_Warehouse_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
				End If
			End If
		End Sub
		
	''' <summary>
	''' Example: "Y" and "N" form one criterion accepting either flag.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Primary_Warehouse_YN"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Primary_Warehouse_YN.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_IsNull()
		m_DataQuery.AddCriteria("Primary_Warehouse_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Primary_Warehouse_YN.
	''' </summary>
	Public Sub SetWhere_Primary_Warehouse_YN_IsNotNull()
		m_DataQuery.AddCriteria("Primary_Warehouse_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
	''' <summary>
	''' Only IsNumeric gates the value after the blank guard.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_Equals(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			' Zero is accepted, so a Case_Qty_NR of 0 adds a criterion.
			If (IsNumeric(value)) Then
				' Example: "24" becomes 24D and adds Case_Qty_NR = 24.
				m_DataQuery.AddCriteria("Case_Qty_NR",  CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
				End If
			End If
		End Sub
		
	Public Sub SetWhere_Case_Qty_NR_GreaterThan(ByVal value As String)
		If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
			If (IsNumeric(value)) Then
				' Zero passes here. The original string is passed with "Decimal" as the declared
				' type, as in the other GreaterThan methods.
				m_DataQuery.AddCriteria("Case_Qty_NR",  value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
				End If
			End If
		End Sub
		
	''' <summary>
	''' An empty list adds nothing, and a Nothing list throws at values.Count.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_IN_List(ByVal values As List(Of String))
		' Example: "12" and "24" give one Case_Qty_NR criterion listing both, still as strings.
		If values.Count > 0 Then
			Dim QCrit As GalriVik.DataQueryCriteria
			QCrit = Me.DataQuery.NewQueryCriteria()
			QCrit.colname = "Case_Qty_NR"
			QCrit.op = GalriVik.DataqueryOps.InQuery
			QCrit.StaticInValues = values
			End If
		End Sub
		
	''' <summary>
	''' Null test on Case_Qty_NR with "Decimal" declared.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_IsNull()
		m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
		End Sub
		
	''' <summary>
	''' Non-null test on Case_Qty_NR, added on every call.
	''' </summary>
	Public Sub SetWhere_Case_Qty_NR_IsNotNull()
		m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
		End Sub
		
End Class
