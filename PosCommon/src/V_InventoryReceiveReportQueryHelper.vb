' Builds filter conditions for a query over inventory-receive report rows. Each public SetWhere
' method checks one caller value and, if it passes, registers one condition on a fixed column of
' the query object inherited from GalriVik.BaseQueryHelper. The conditions collect on that
' inherited object in call order, and nothing here runs the query. Blank, Nothing, non-numeric or
' non-date input is dropped silently instead of raising, so an empty search field adds no
' condition. Each column always gets the same literal name and type tag ("Decimal", "String" or
' "DateTime").
#Region "Imports"


#End Region

''' <summary>
''' The class declares no fields, so every criterion it builds lives on the inherited m_DataQuery /
''' DataQuery. No method here removes or resets a criterion.
''' </summary>
Public Class V_InventoryReceiveReportQueryHelper 
	Inherits GalriVik.BaseQueryHelper

    Public Sub new()

        ' Only calls the base constructor, so all the state these methods touch comes from the
        ' base class.
        MyBase.New()
    End Sub
#Region "Where Methods"


    ''' <summary>
    ''' Numeric equality filter. The checks run in this order: Nothing, blank after Trim, IsNumeric,
    ''' then zero. Any failed check returns without adding a criterion. Zero counts as an empty
    ''' field, so "0", "0.00" or "-0" (CDbl gives 0) add nothing, while "12.50" passes and is stored
    ''' as the Decimal 12.5 from CDec.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)

        ' The Nothing test has to come before value.Trim, because calling Trim on a null reference
        ' would throw.
        If value Is Nothing Then
            Return
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsNumeric(value) Then
            Return
        End If
        ' Only zero is filtered out here. Negative numbers such as "-4" pass and are compared as
        ' -4.
        If CDbl(value) = 0 Then
            Return
        End If

        m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Unlike Equals there is no zero check, so "0" adds Warehouse_ID &gt; 0. The original string,
    ''' not a CDec result, is passed to AddCriteria together with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)

        If value Is Nothing Then
            Return
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsNumeric(value) Then
            Return
        End If

        m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub
 
    ''' <summary>
    ''' Builds the criterion by hand instead of through AddCriteria. It takes a new criterion from
    ''' NewQueryCriteria and sets the column, the InQuery operator and the caller's list. Count is
    ''' read first, so the list must not be Nothing. An empty list returns before any criterion is
    ''' created. Entries stay strings and are not checked as numbers.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))

        Dim cnt As Integer
        cnt = values.Count

        If cnt <= 0 Then
            Exit Sub
        End If

        Dim crit As GalriVik.DataQueryCriteria
        ' This group of methods goes through Me.DataQuery where the others use m_DataQuery. The
        ' returned criterion is configured only through the local variable.
        crit = Me.DataQuery.NewQueryCriteria()
        crit.colname = "Warehouse_ID"
        crit.op = GalriVik.DataqueryOps.InQuery
        crit.StaticInValues = values 

    End Sub
    ''' <summary>
    ''' Takes no input, so there is nothing to validate and the null test is always added.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()

        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Like IsNull, this always adds its criterion, with the IsNotNull operator.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNotNull()

        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    ''' <summary>
    ''' Text columns skip the numeric checks, so any non-blank text is accepted. The blank test
    ''' trims, but the stored value does not: " Main " is searched with its spaces, and only
    ''' all-space input such as "   " is dropped.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Equals(ByVal value As String)

        If value Is Nothing Then
            Return
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
		m_DataQuery.AddCriteria("Warehouse", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub


    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase pass True as a fifth argument to
    ''' AddCriteria. Plain Equals leaves it out, and that argument is the only difference between
    ''' Equals and EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Contains(ByVal value As String)

        If value Is Nothing Then
            Return
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Warehouse", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub


    Public Sub SetWhere_Warehouse_StartsWith(ByVal value As String)

        If value Is Nothing Then
            Return
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Warehouse", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub


    Public Sub SetWhere_Warehouse_EndsWith(ByVal value As String)

        If value Is Nothing Then
            Return
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Warehouse", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Warehouse_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then
            Return
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
		m_DataQuery.AddCriteria("Warehouse", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Picks the operator from a short code so that one option value can drive every text match:
    ''' "C" Contains, "E" Equals, "SW" StartsWith, "EW" EndsWith, "ENC" Equals with the True flag. A
    ''' code that matches none of these, such as "X", adds nothing. The value guards run before the
    ''' code is looked at.
    ''' </summary>
    Public Sub SetWhere_Warehouse(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then
            Return
        End If
        If String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Warehouse", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Warehouse", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Warehouse", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Warehouse", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Warehouse", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If


    End Sub
 
    ''' <summary>
    ''' Same pattern as the Warehouse_ID list: a non-empty list becomes one InQuery criterion on
    ''' Warehouse, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_IN_List(ByVal values As List(Of String))

        Dim cnt As Integer
        cnt = values.Count

        If cnt <= 0 Then
            Exit Sub
        End If

        Dim crit As GalriVik.DataQueryCriteria
        crit = Me.DataQuery.NewQueryCriteria()
        crit.colname = "Warehouse"
        crit.op = GalriVik.DataqueryOps.InQuery
        crit.StaticInValues = values 

    End Sub
    ''' <summary>
    ''' Unconditional null test on the Warehouse text column.
    ''' </summary>
    Public Sub SetWhere_Warehouse_IsNull()

        m_DataQuery.AddCriteria("Warehouse", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Warehouse_IsNotNull()

        m_DataQuery.AddCriteria("Warehouse", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub


	''' <summary>
	''' Item names follow the shared text rules: Nothing or whitespace-only input returns early, and
	''' anything else is stored untrimmed.
	''' </summary>
	Public Sub SetWhere_Item_Name_TX_Equals(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

	End Sub


	''' <summary>
	''' Substring match on the item name, passed with the True flag, as every non-plain-Equals text
	''' operator here is.
	''' </summary>
	Public Sub SetWhere_Item_Name_TX_Contains(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

	End Sub


	Public Sub SetWhere_Item_Name_TX_StartsWith(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

	End Sub


	Public Sub SetWhere_Item_Name_TX_EndsWith(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

	End Sub

	''' <summary>
	''' Same operator as Item_Name_TX_Equals. Only the trailing True argument sets it apart.
	''' </summary>
	Public Sub SetWhere_Item_Name_TX_EqualsNoCase(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

	End Sub

	''' <summary>
	''' Worked cases: ("Bolt", "SW") passes both guards and adds StartsWith with the True flag.
	''' ("Bolt", "") adds plain Equals. ("", "SW") adds nothing because the value check comes first.
	''' ("Bolt", "sw") only matches "SW" if the project's Option Compare setting makes the
	''' comparison case-insensitive.
	''' </summary>
	Public Sub SetWhere_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If


	End Sub
	
	''' <summary>
	''' The item-name list is kept as given, and duplicate entries are not removed here.
	''' </summary>
	Public Sub SetWhere_Item_Name_TX_IN_List(ByVal values As List(Of String))

		Dim cnt As Integer
		cnt = values.Count

		If cnt <= 0 Then
			Exit Sub
		End If

		Dim crit As GalriVik.DataQueryCriteria
		crit = Me.DataQuery.NewQueryCriteria()
		crit.colname = "Item_Name_TX"
		crit.op = GalriVik.DataqueryOps.InQuery
		crit.StaticInValues = values 

	End Sub
	''' <summary>
	''' Always adds the null test on Item_Name_TX, since there is no argument to check.
	''' </summary>
	Public Sub SetWhere_Item_Name_TX_IsNull()

		m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

	End Sub

	Public Sub SetWhere_Item_Name_TX_IsNotNull()

		m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

	End Sub


	''' <summary>
	''' UPC is handled as text, so a code like "0012345" keeps its leading zeros. A numeric
	''' conversion would drop them.
	''' </summary>
	Public Sub SetWhere_UPC_Equals(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps._Equals)

	End Sub


	''' <summary>
	''' Matches UPCs containing the given digits or characters. The value goes through untrimmed.
	''' </summary>
	Public Sub SetWhere_UPC_Contains(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.Contains, True)

	End Sub


	Public Sub SetWhere_UPC_StartsWith(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.StartsWith, True)

	End Sub


	Public Sub SetWhere_UPC_EndsWith(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.EndsWith, True)

	End Sub

	Public Sub SetWhere_UPC_EqualsNoCase(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps._Equals, True)

	End Sub

	''' <summary>
	''' Same dispatch table as the other text columns, with the same fallthrough for an empty or
	''' unrecognized QueryOption.
	''' </summary>
	Public Sub SetWhere_UPC(ByVal value As String, ByVal QueryOption As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If


	End Sub
	
	''' <summary>
	''' A list of UPC strings becomes a single InQuery criterion. A list with no entries leaves the
	''' query unchanged.
	''' </summary>
	Public Sub SetWhere_UPC_IN_List(ByVal values As List(Of String))

		Dim cnt As Integer
		cnt = values.Count

		If cnt <= 0 Then
			Exit Sub
		End If

		Dim crit As GalriVik.DataQueryCriteria
		crit = Me.DataQuery.NewQueryCriteria()
		crit.colname = "UPC"
		crit.op = GalriVik.DataqueryOps.InQuery
		crit.StaticInValues = values 

	End Sub
	Public Sub SetWhere_UPC_IsNull()

		m_DataQuery.AddCriteria("UPC", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

	End Sub

	Public Sub SetWhere_UPC_IsNotNull()

		m_DataQuery.AddCriteria("UPC", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

	End Sub


	''' <summary>
	''' A zero quantity cannot be requested through this method, because zero is treated the same as
	''' an empty field and returns early. Fractional text such as "2.5" is converted by CDec and
	''' compared as 2.5.
	''' </summary>
	Public Sub SetWhere_Inventory_Equals(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsNumeric(value) Then
			Return
		End If
		If CDbl(value) = 0 Then
			Return
		End If

		m_DataQuery.AddCriteria("Inventory", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Keeps zero, so "0" adds Inventory &gt; 0 and "-1" adds Inventory &gt; -1. The text is passed
	''' on unconverted.
	''' </summary>
	Public Sub SetWhere_Inventory_GreaterThan(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsNumeric(value) Then
			Return
		End If

		m_DataQuery.AddCriteria("Inventory", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

	End Sub
	
	''' <summary>
	''' The list items are strings even though the column is tagged "Decimal" elsewhere. No numeric
	''' check is applied to them.
	''' </summary>
	Public Sub SetWhere_Inventory_IN_List(ByVal values As List(Of String))

		Dim cnt As Integer
		cnt = values.Count

		If cnt <= 0 Then
			Exit Sub
		End If

		Dim crit As GalriVik.DataQueryCriteria
		crit = Me.DataQuery.NewQueryCriteria()
		crit.colname = "Inventory"
		crit.op = GalriVik.DataqueryOps.InQuery
		crit.StaticInValues = values 

	End Sub
	Public Sub SetWhere_Inventory_IsNull()

		m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

	End Sub

	Public Sub SetWhere_Inventory_IsNotNull()

		m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

	End Sub


	''' <summary>
	''' Rejects text that IsDate cannot parse, then stores CDate's result. A date-only string parses
	''' to midnight, and nothing here asks for truncation, unlike the DateTrunc method below.
	''' </summary>
	Public Sub SetWhere_Inventory_Date_DT_Equals(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsDate(value) Then
			Return
		End If

		m_DataQuery.AddCriteria("Inventory_Date_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' The two-argument overload defaults TruncDateField to True.
	''' </summary>
	Public Sub SetWhere_Inventory_Date_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Inventory_Date_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Builds one criterion from a required start and an optional end. If the start is Nothing,
	''' blank or not a date, nothing is added. If the end fails IsDate (Nothing and blank both do),
	''' the start alone becomes an Equals criterion. Otherwise a Between criterion spans start to
	''' end. TruncDateField is copied onto the criterion in both branches, and start and end are not
	''' compared or swapped.
	''' </summary>
	Public Sub SetWhere_Inventory_Date_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

		If StartValue Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(StartValue.Trim) Then
			Return
		End If

		If Not IsDate(StartValue) Then
			Return
		End If
		' Single-value fallback, built by hand rather than through AddCriteria so that TruncDate
		' can be set on it.
		If Not IsDate(EndValue) Then
			Dim crit As GalriVik.DataQueryCriteria
			crit = m_DataQuery.NewQueryCriteria
			crit.colname = "Inventory_Date_DT"
			crit.value = CDate(StartValue)
			crit.op = GalriVik.DataqueryOps._Equals
			crit.TruncDate = TruncDateField
			crit.DataType = "DateTime"
			Return
		End If

		' By this point EndValue has passed IsDate, so both CDate conversions below work on
		' parseable text.
		Dim crit2 As GalriVik.DataQueryCriteria
		crit2 = m_DataQuery.NewQueryCriteria()
		crit2.colname = "Inventory_Date_DT"
		crit2.value = CDate(StartValue)
		crit2.Endvalue = CDate(EndValue)
		crit2.op = GalriVik.DataqueryOps.Between
		crit2.TruncDate = TruncDateField


	End Sub

	''' <summary>
	''' Identical in effect to the Range overload called with a non-date end and True. Both apply
	''' the same start guards and set the same column, value, Equals operator, TruncDate True and
	''' DataType.
	''' </summary>
	Public Sub SetWhere_Inventory_Date_DT_DateTrunc(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsDate(value) Then
			Return
		End If

		Dim crit As GalriVik.DataQueryCriteria
		crit = m_DataQuery.NewQueryCriteria()
		crit.colname = "Inventory_Date_DT"
		crit.value = CDate(value)
		crit.op = GalriVik.DataqueryOps._Equals
		crit.TruncDate = True
		crit.DataType = "DateTime"
	End Sub
	''' <summary>
	''' Takes a typed Date, so there is no parsing or emptiness check, and even the default Date
	''' value is added as a bound.
	''' </summary>
	Public Sub SetWhere_Inventory_Date_DT_GreaterThan(ByVal value As Date)

		m_DataQuery.AddCriteria("Inventory_Date_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

	End Sub
	''' <summary>
	''' Paired with GreaterThan, this gives two separate criteria around a period, as opposed to the
	''' single Between criterion of the Range method.
	''' </summary>
	Public Sub SetWhere_Inventory_Date_DT_LessThan(ByVal value As Date)

		m_DataQuery.AddCriteria("Inventory_Date_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

	End Sub

	''' <summary>
	''' Always adds a null test on Inventory_Date_DT.
	''' </summary>
	Public Sub SetWhere_Inventory_Date_DT_IsNull()

		m_DataQuery.AddCriteria("Inventory_Date_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)

	End Sub

	Public Sub SetWhere_Inventory_Date_DT_IsNotNull()

		m_DataQuery.AddCriteria("Inventory_Date_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)

	End Sub

	''' <summary>
	''' Cost equality keeps the zero rule: "0" and "0.00" add nothing, while "4.99" becomes the
	''' Decimal 4.99.
	''' </summary>
	Public Sub SetWhere_Cost_Equals(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsNumeric(value) Then
			Return
		End If
		If CDbl(value) = 0 Then
			Return
		End If

		m_DataQuery.AddCriteria("Cost", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Zero is allowed here, so "0" adds Cost &gt; 0.
	''' </summary>
	Public Sub SetWhere_Cost_GreaterThan(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsNumeric(value) Then
			Return
		End If

		m_DataQuery.AddCriteria("Cost", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

	End Sub
	
	''' <summary>
	''' The Cost list needs at least one entry to add an InQuery criterion.
	''' </summary>
	Public Sub SetWhere_Cost_IN_List(ByVal values As List(Of String))

		Dim cnt As Integer
		cnt = values.Count

		If cnt <= 0 Then
			Exit Sub
		End If

		Dim crit As GalriVik.DataQueryCriteria
		crit = Me.DataQuery.NewQueryCriteria()
		crit.colname = "Cost"
		crit.op = GalriVik.DataqueryOps.InQuery
		crit.StaticInValues = values 

	End Sub
	''' <summary>
	''' Unconditional null test on Cost.
	''' </summary>
	Public Sub SetWhere_Cost_IsNull()

		m_DataQuery.AddCriteria("Cost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

	End Sub

	Public Sub SetWhere_Cost_IsNotNull()

		m_DataQuery.AddCriteria("Cost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

	End Sub


	''' <summary>
	''' Same guard chain as the other numeric Equals methods, so a total of zero can't be matched
	''' this way.
	''' </summary>
	Public Sub SetWhere_Total_Cost_NR_Equals(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsNumeric(value) Then
			Return
		End If
		If CDbl(value) = 0 Then
			Return
		End If

		m_DataQuery.AddCriteria("Total_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' The raw text goes to AddCriteria with the "Decimal" tag. With "100" the criterion is
	''' Total_Cost_NR &gt; 100.
	''' </summary>
	Public Sub SetWhere_Total_Cost_NR_GreaterThan(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsNumeric(value) Then
			Return
		End If

		m_DataQuery.AddCriteria("Total_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

	End Sub
	
	''' <summary>
	''' A non-empty list is attached as StaticInValues on a new InQuery criterion.
	''' </summary>
	Public Sub SetWhere_Total_Cost_NR_IN_List(ByVal values As List(Of String))

		Dim cnt As Integer
		cnt = values.Count

		If cnt <= 0 Then
			Exit Sub
		End If

		Dim crit As GalriVik.DataQueryCriteria
		crit = Me.DataQuery.NewQueryCriteria()
		crit.colname = "Total_Cost_NR"
		crit.op = GalriVik.DataqueryOps.InQuery
		crit.StaticInValues = values 

	End Sub
	Public Sub SetWhere_Total_Cost_NR_IsNull()

		m_DataQuery.AddCriteria("Total_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

	End Sub

	Public Sub SetWhere_Total_Cost_NR_IsNotNull()

		m_DataQuery.AddCriteria("Total_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

	End Sub


	''' <summary>
	''' Activity type is matched as text with the shared Nothing and whitespace guards.
	''' </summary>
	Public Sub SetWhere_Activity_Type_TX_Equals(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Activity_Type_TX", value, "String", GalriVik.DataqueryOps._Equals)

	End Sub


	Public Sub SetWhere_Activity_Type_TX_Contains(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Activity_Type_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

	End Sub


	Public Sub SetWhere_Activity_Type_TX_StartsWith(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Activity_Type_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

	End Sub


	Public Sub SetWhere_Activity_Type_TX_EndsWith(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Activity_Type_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

	End Sub

	''' <summary>
	''' Equals plus the True flag. A maintainer switching from Equals to this only changes that
	''' argument.
	''' </summary>
	Public Sub SetWhere_Activity_Type_TX_EqualsNoCase(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Activity_Type_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

	End Sub

	''' <summary>
	''' Same code table as the other text dispatchers: C, E, SW, EW or ENC. An empty code resolves
	''' to plain Equals.
	''' </summary>
	Public Sub SetWhere_Activity_Type_TX(ByVal value As String, ByVal QueryOption As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Activity_Type_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Activity_Type_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Activity_Type_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Activity_Type_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Activity_Type_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If


	End Sub
	
	''' <summary>
	''' Activity type list becomes a single InQuery criterion.
	''' </summary>
	Public Sub SetWhere_Activity_Type_TX_IN_List(ByVal values As List(Of String))

		Dim cnt As Integer
		cnt = values.Count

		If cnt <= 0 Then
			Exit Sub
		End If

		Dim crit As GalriVik.DataQueryCriteria
		crit = Me.DataQuery.NewQueryCriteria()
		crit.colname = "Activity_Type_TX"
		crit.op = GalriVik.DataqueryOps.InQuery
		crit.StaticInValues = values 

	End Sub
	Public Sub SetWhere_Activity_Type_TX_IsNull()

		m_DataQuery.AddCriteria("Activity_Type_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

	End Sub

	Public Sub SetWhere_Activity_Type_TX_IsNotNull()

		m_DataQuery.AddCriteria("Activity_Type_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

	End Sub


	''' <summary>
	''' An ID of zero is skipped as if the field were empty, so only a non-zero numeric ID produces
	''' a criterion.
	''' </summary>
	Public Sub SetWhere_Inventory_In_ID_Equals(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsNumeric(value) Then
			Return
		End If
		If CDbl(value) = 0 Then
			Return
		End If

		m_DataQuery.AddCriteria("Inventory_In_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' "0" is accepted here and adds Inventory_In_ID &gt; 0.
	''' </summary>
	Public Sub SetWhere_Inventory_In_ID_GreaterThan(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsNumeric(value) Then
			Return
		End If

		m_DataQuery.AddCriteria("Inventory_In_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

	End Sub
	
	''' <summary>
	''' Zero-length lists return early, and a Nothing list fails at Count.
	''' </summary>
	Public Sub SetWhere_Inventory_In_ID_IN_List(ByVal values As List(Of String))

		Dim cnt As Integer
		cnt = values.Count

		If cnt <= 0 Then
			Exit Sub
		End If

		Dim crit As GalriVik.DataQueryCriteria
		crit = Me.DataQuery.NewQueryCriteria()
		crit.colname = "Inventory_In_ID"
		crit.op = GalriVik.DataqueryOps.InQuery
		crit.StaticInValues = values 

	End Sub
	Public Sub SetWhere_Inventory_In_ID_IsNull()

		m_DataQuery.AddCriteria("Inventory_In_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

	End Sub

	Public Sub SetWhere_Inventory_In_ID_IsNotNull()

		m_DataQuery.AddCriteria("Inventory_In_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

	End Sub


	''' <summary>
	''' Mod_DT equality works like the Inventory_Date_DT version: the value is parsed with CDate,
	''' with no truncation flag set.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsDate(value) Then
			Return
		End If

		m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Defaults TruncDateField to True, as the Inventory_Date_DT overload does.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub

	''' <summary>
	''' Same branching as the Inventory_Date_DT range: an invalid start adds nothing, a missing or
	''' invalid end falls back to Equals on the start, and otherwise Between is used.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

		If StartValue Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(StartValue.Trim) Then
			Return
		End If

		If Not IsDate(StartValue) Then
			Return
		End If
		' The end value alone decides between the Equals fallback and Between. The start has
		' already been validated above.
		If Not IsDate(EndValue) Then
			Dim crit As GalriVik.DataQueryCriteria
			crit = m_DataQuery.NewQueryCriteria
			crit.colname = "Mod_DT"
			crit.value = CDate(StartValue)
			crit.op = GalriVik.DataqueryOps._Equals
			crit.TruncDate = TruncDateField
			crit.DataType = "DateTime"
			Return
		End If

		Dim crit2 As GalriVik.DataQueryCriteria
		crit2 = m_DataQuery.NewQueryCriteria()
		crit2.colname = "Mod_DT"
		crit2.value = CDate(StartValue)
		crit2.Endvalue = CDate(EndValue)
		crit2.op = GalriVik.DataqueryOps.Between
		crit2.TruncDate = TruncDateField


	End Sub

	''' <summary>
	''' Equals on Mod_DT with TruncDate forced to True and DataType set explicitly.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsDate(value) Then
			Return
		End If

		Dim crit As GalriVik.DataQueryCriteria
		crit = m_DataQuery.NewQueryCriteria()
		crit.colname = "Mod_DT"
		crit.value = CDate(value)
		crit.op = GalriVik.DataqueryOps._Equals
		crit.TruncDate = True
		crit.DataType = "DateTime"
	End Sub
	''' <summary>
	''' No validation is done because the parameter is already a Date.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

	End Sub
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)

		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

	End Sub

	''' <summary>
	''' Always adds the Mod_DT null test.
	''' </summary>
	Public Sub SetWhere_Mod_DT_IsNull()

		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)

	End Sub

	Public Sub SetWhere_Mod_DT_IsNotNull()

		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)

	End Sub

	''' <summary>
	''' Department ID equality: non-numeric or zero input is ignored, and valid input is converted
	''' with CDec.
	''' </summary>
	Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsNumeric(value) Then
			Return
		End If
		If CDbl(value) = 0 Then
			Return
		End If

		m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' No zero check, and the text is passed unconverted.
	''' </summary>
	Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsNumeric(value) Then
			Return
		End If

		m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

	End Sub
	
	''' <summary>
	''' Department IDs in the list are not validated as numbers before being attached.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))

		Dim cnt As Integer
		cnt = values.Count

		If cnt <= 0 Then
			Exit Sub
		End If

		Dim crit As GalriVik.DataQueryCriteria
		crit = Me.DataQuery.NewQueryCriteria()
		crit.colname = "Dept_ID"
		crit.op = GalriVik.DataqueryOps.InQuery
		crit.StaticInValues = values 

	End Sub
	Public Sub SetWhere_Dept_ID_IsNull()

		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

	End Sub

	Public Sub SetWhere_Dept_ID_IsNotNull()

		m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

	End Sub


	''' <summary>
	''' Department name equality, with no True flag.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

	End Sub


	Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

	End Sub


	Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

	End Sub


	Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

	End Sub

	Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

	End Sub

	''' <summary>
	''' For ("Hardware", "EW") this adds an EndsWith criterion with the True flag. For ("Hardware",
	''' "Q") it adds nothing.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If


	End Sub
	
	''' <summary>
	''' A non-empty list of department names is attached to one InQuery criterion.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))

		Dim cnt As Integer
		cnt = values.Count

		If cnt <= 0 Then
			Exit Sub
		End If

		Dim crit As GalriVik.DataQueryCriteria
		crit = Me.DataQuery.NewQueryCriteria()
		crit.colname = "Dept_Name_TX"
		crit.op = GalriVik.DataqueryOps.InQuery
		crit.StaticInValues = values 

	End Sub
	Public Sub SetWhere_Dept_Name_TX_IsNull()

		m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

	End Sub

	Public Sub SetWhere_Dept_Name_TX_IsNotNull()

		m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

	End Sub


	''' <summary>
	''' Category ID equality follows the numeric guard chain, with zero treated as no filter.
	''' </summary>
	Public Sub SetWhere_Category_ID_Equals(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsNumeric(value) Then
			Return
		End If
		If CDbl(value) = 0 Then
			Return
		End If

		m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' "0" is kept and produces Category_ID &gt; 0.
	''' </summary>
	Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsNumeric(value) Then
			Return
		End If

		m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

	End Sub
	
	''' <summary>
	''' The category ID list is attached as strings.
	''' </summary>
	Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))

		Dim cnt As Integer
		cnt = values.Count

		If cnt <= 0 Then
			Exit Sub
		End If

		Dim crit As GalriVik.DataQueryCriteria
		crit = Me.DataQuery.NewQueryCriteria()
		crit.colname = "Category_ID"
		crit.op = GalriVik.DataqueryOps.InQuery
		crit.StaticInValues = values 

	End Sub
	Public Sub SetWhere_Category_ID_IsNull()

		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

	End Sub

	Public Sub SetWhere_Category_ID_IsNotNull()

		m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

	End Sub


	''' <summary>
	''' Category name is matched as entered, and trailing spaces are not removed.
	''' </summary>
	Public Sub SetWhere_Category_Name_TX_Equals(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

	End Sub


	Public Sub SetWhere_Category_Name_TX_Contains(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

	End Sub


	Public Sub SetWhere_Category_Name_TX_StartsWith(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

	End Sub


	Public Sub SetWhere_Category_Name_TX_EndsWith(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

	End Sub

	Public Sub SetWhere_Category_Name_TX_EqualsNoCase(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

	End Sub

	''' <summary>
	''' Dispatches on QueryOption as the other text filters do. If the value fails its guards, the
	''' option is never read.
	''' </summary>
	Public Sub SetWhere_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If


	End Sub
	
	''' <summary>
	''' Empty category-name lists leave the query unchanged.
	''' </summary>
	Public Sub SetWhere_Category_Name_TX_IN_List(ByVal values As List(Of String))

		Dim cnt As Integer
		cnt = values.Count

		If cnt <= 0 Then
			Exit Sub
		End If

		Dim crit As GalriVik.DataQueryCriteria
		crit = Me.DataQuery.NewQueryCriteria()
		crit.colname = "Category_Name_TX"
		crit.op = GalriVik.DataqueryOps.InQuery
		crit.StaticInValues = values 

	End Sub
	Public Sub SetWhere_Category_Name_TX_IsNull()

		m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

	End Sub

	Public Sub SetWhere_Category_Name_TX_IsNotNull()

		m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

	End Sub


	''' <summary>
	''' Sub-category ID equality: "0" is dropped, and "7" becomes the Decimal 7.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsNumeric(value) Then
			Return
		End If
		If CDbl(value) = 0 Then
			Return
		End If

		m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

	End Sub

	''' <summary>
	''' Greater-than on Sub_Category_ID accepts zero and negative text.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If Not IsNumeric(value) Then
			Return
		End If

		m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

	End Sub
	
	''' <summary>
	''' Requires a non-Nothing list, and at least one entry, before creating the InQuery criterion.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))

		Dim cnt As Integer
		cnt = values.Count

		If cnt <= 0 Then
			Exit Sub
		End If

		Dim crit As GalriVik.DataQueryCriteria
		crit = Me.DataQuery.NewQueryCriteria()
		crit.colname = "Sub_Category_ID"
		crit.op = GalriVik.DataqueryOps.InQuery
		crit.StaticInValues = values 

	End Sub
	Public Sub SetWhere_Sub_Category_ID_IsNull()

		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

	End Sub

	Public Sub SetWhere_Sub_Category_ID_IsNotNull()

		m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

	End Sub


	''' <summary>
	''' Sub-category name equality without the True flag.
	''' </summary>
	Public Sub SetWhere_Sub_Category_Name_TX_Equals(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

	End Sub


	Public Sub SetWhere_Sub_Category_Name_TX_Contains(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

	End Sub


	Public Sub SetWhere_Sub_Category_Name_TX_StartsWith(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

	End Sub


	Public Sub SetWhere_Sub_Category_Name_TX_EndsWith(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

	End Sub

	Public Sub SetWhere_Sub_Category_Name_TX_EqualsNoCase(ByVal value As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

	End Sub

	''' <summary>
	''' Last of the text dispatchers, using the same code table. An empty option gives plain Equals.
	''' </summary>
	Public Sub SetWhere_Sub_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)

		If value Is Nothing Then
			Return
		End If
		If String.IsNullOrEmpty(value.Trim) Then
			Return
		End If
		If QueryOption = "C" Then
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
		ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
		ElseIf QueryOption = "SW" Then
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
		ElseIf QueryOption = "EW" Then
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
		End If


	End Sub
	
	''' <summary>
	''' A list of sub-category names becomes one InQuery criterion. An empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Sub_Category_Name_TX_IN_List(ByVal values As List(Of String))

		Dim cnt As Integer
		cnt = values.Count

		If cnt <= 0 Then
			Exit Sub
		End If

		Dim crit As GalriVik.DataQueryCriteria
		crit = Me.DataQuery.NewQueryCriteria()
		crit.colname = "Sub_Category_Name_TX"
		crit.op = GalriVik.DataqueryOps.InQuery
		crit.StaticInValues = values 

	End Sub
	Public Sub SetWhere_Sub_Category_Name_TX_IsNull()

		m_DataQuery.AddCriteria("Sub_Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

	End Sub

	''' <summary>
	''' Always adds the not-null test on Sub_Category_Name_TX, since there is no input to check.
	''' </summary>
	Public Sub SetWhere_Sub_Category_Name_TX_IsNotNull()

		m_DataQuery.AddCriteria("Sub_Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

	End Sub

#End Region
End Class
