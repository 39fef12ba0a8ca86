' Builds the filter criteria for an inventory reorder report, with one public setter for each
' column and comparison, all writing to the query object held by BaseQueryHelper. Text columns
' (UPC, category, department, item, warehouse and vendor names, vendor part number) get equals,
' contains, starts-with, ends-with, an equals with an extra True flag, a dispatcher driven by an
' option code, an IN list and null tests. Numeric columns (the IDs, current inventory, min and max
' quantity, cost) get equals, greater-than, an IN list and null tests. Every setter works on state
' shared through the base class, m_DataQuery or MyBase.DataQuery, so criteria from successive
' calls build up on the same object in call order. Blank, non-numeric or zero input is skipped
' without any error, so an empty search field leaves its column unfiltered.
Option Explicit On

Imports GalriVik

''' <summary>
''' Declares no fields of its own; each setter hard-codes one column name and either makes a single
''' AddCriteria call on the inherited m_DataQuery or configures a criteria object returned by
''' MyBase.DataQuery.NewQueryCriteria.
''' </summary>
Public Class V_InventoryReorderReportQueryHelper
    Inherits BaseQueryHelper

	''' <summary>
	''' Nothing, an empty string and whitespace-only text add no criterion, so "   " leaves UPC_TX
	''' unfiltered. A value that passes is sent untrimmed: " 0123 " is compared with its spaces.
	''' </summary>
	Public Sub SetWhere_UPC_TX_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			' Unlike the Contains, StartsWith, EndsWith and EqualsNoCase setters, this call passes
			' no fifth True argument.
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' Uses the same blank-input guard as the equals setter; the trailing True is passed by every
	''' pattern-match setter in this class.
	''' </summary>
	Public Sub SetWhere_UPC_TX_Contains(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub


	''' <summary>
	''' Passes the text exactly as given: with "012", the criterion uses the Startswith operator and
	''' the string "012"; no wildcard is added here.
	''' </summary>
	Public Sub SetWhere_UPC_TX_StartsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub


	''' <summary>
	''' Mirror of the StartsWith setter, differing only in the DataqueryOps member it passes.
	''' </summary>
	Public Sub SetWhere_UPC_TX_EndsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub


	''' <summary>
	''' Identical to SetWhere_UPC_TX_Equals except for the fifth True argument, which is the same
	''' flag the pattern-match setters pass.
	''' </summary>
	Public Sub SetWhere_UPC_TX_EqualsNoCase(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

''' <summary>
''' Maps a short option code onto the same calls the single-operator setters make: "C" contains, "E"
''' or empty equals, "SW" starts-with, "EW" ends-with, "ENC" equals with the True flag. Any other
''' code, such as "X", passes the value guard yet adds nothing, and the value guard runs first, so a
''' blank value adds nothing whatever the code.
''' </summary>
Public Sub SetWhere_UPC_TX(value as String, QueryOption as String)
	If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))

		' The chain is tested top to bottom and the first match wins; with VB's = on strings, a
		' QueryOption of Nothing compares equal to String.Empty, so a missing option takes the
		' plain equals branch.
		If QueryOption = "C"
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" or QueryOption = String.Empty
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)

		ElseIf QueryOption = "SW"
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)

		ElseIf QueryOption = "EW"
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" or QueryOption = String.Empty
			' "ENC" keeps the _Equals operator but adds the True flag, matching
			' SetWhere_UPC_TX_EqualsNoCase.
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
		End If

	End If
End Sub
''' Method:	SetWhere_UPC_TX_IN_List
''' Parameters: 
'''	values	List(String)
''' <param name="values">Value used as filter for UPC_TX</param>
''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_UPC_TX_IN_List(values AS List(Of String))
		' values must not be Nothing, because .Count is read directly and Nothing raises
		' NullReferenceException; an empty list makes no call at all.
		If(values.Count > 0)
			' Unlike the scalar setters, this path obtains a criteria object from
			' MyBase.DataQuery.NewQueryCriteria and sets its fields one by one instead of calling
			' AddCriteria.
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "UPC_TX"
			criteria.op = DataqueryOps.InQuery
			' The caller's list is assigned as it stands; its items are not trimmed or checked, so
			' blank or repeated strings reach StaticInValues unchanged.
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Takes no input and has no guard, so every call makes its own AddCriteria call, with
	''' String.Empty as the value argument.
	''' </summary>
	Public Sub SetWhere_UPC_TX_IsNull()
	    m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_UPC_TX_IsNotNull()
	    m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Zero is treated like a blank field: "0", "0.0" and "-0" all fail CDbl(value) &lt;&gt; 0 and
	''' add nothing, so Item_ID = 0 cannot be requested through this setter.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0)
			' IsNumeric runs before CDbl and CDec in the AndAlso chain, so text such as "abc"
			' drops out instead of throwing; "42" is sent as the Decimal 42. A numeric string
			' beyond Decimal's range, such as "1e30", passes IsNumeric and CDbl but makes CDec
			' throw OverflowException.
			m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' There is no zero exclusion here, so "0" does add an Item_ID GreaterThan criterion, and a
	''' negative such as "-5" is accepted too.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value))
			' The raw string, not CDec(value), is passed along with the "Decimal" type tag, unlike
			' the Equals setter, which converts first.
			m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' Method:	SetWhere_Item_ID_IN_List
	''' Parameters: 
	'''	values	List(String)
	''' <param name="values">Value used as filter for Item_ID</param>
	''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Item_ID_IN_List(values AS List(Of String))
		' Items stay strings even though every other Item_ID setter uses the "Decimal" type tag;
		' nothing here runs IsNumeric on them, so "abc" in the list is kept.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Item_ID"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Always issues the criterion; the "Decimal" type tag matches the other Item_ID setters.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNull()
	    m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Item_ID_IsNotNull()
	    m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Same rules as the Item_ID equals setter: "7" adds Category_ID = 7D, while "0", "" or "seven"
	''' add nothing.
	''' </summary>
	Public Sub SetWhere_Category_ID_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0)
			' CDec is reached only after the IsNumeric and non-zero checks have passed.
			m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' "3.5" is accepted as-is because only IsNumeric is checked; fractions are not rounded and the
	''' string goes through unconverted.
	''' </summary>
	Public Sub SetWhere_Category_ID_GreaterThan(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value))
			m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' Method:	SetWhere_Category_ID_IN_List
	''' Parameters: 
	'''	values	List(String)
	''' <param name="values">Value used as filter for Category_ID</param>
	''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Category_ID_IN_List(values AS List(Of String))
		' Throws on Nothing and does nothing on an empty list, exactly as the other IN-list
		' setters do.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Category_ID"
			criteria.op = DataqueryOps.InQuery
			' Category IDs are kept as the caller's strings; a list of "1", "2" and "2" is passed
			' through with its duplicate.
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Adds a criterion on Category_ID with the IsNull operator on every call.
	''' </summary>
	Public Sub SetWhere_Category_ID_IsNull()
	    m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Category_ID_IsNotNull()
	    m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' A whitespace-padded " 12 " still passes, since IsNumeric and CDbl tolerate the spaces, and
	''' CDec yields 12.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0)
			m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' Passes the untrimmed string, so " 12 " reaches AddCriteria with its spaces, while the Equals
	''' setter sends the converted 12.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_GreaterThan(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value))
			m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' Method:	SetWhere_Sub_Category_ID_IN_List
	''' Parameters: 
	'''	values	List(String)
	''' <param name="values">Value used as filter for Sub_Category_ID</param>
	''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Sub_Category_ID_IN_List(values AS List(Of String))
		' Same flow as the other IN lists: column name, the InQuery operator, then the list
		' itself.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Sub_Category_ID"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Sub_Category_ID null test; it needs no value and is never skipped.
	''' </summary>
	Public Sub SetWhere_Sub_Category_ID_IsNull()
	    m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Sub_Category_ID_IsNotNull()
	    m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Text column: only Nothing and whitespace-only input are skipped; case and padding are left
	''' as given.
	''' </summary>
	Public Sub SetWhere_Sub_Category_Name_TX_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' Contains-style match on the sub-category name with the True flag; a single space " " is
	''' rejected by the Trim check and adds nothing.
	''' </summary>
	Public Sub SetWhere_Sub_Category_Name_TX_Contains(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub


	''' <summary>
	''' Starts-with on the sub-category name; the guard and flag are the same as in the Contains
	''' setter.
	''' </summary>
	Public Sub SetWhere_Sub_Category_Name_TX_StartsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub


	''' <summary>
	''' Ends-with on the sub-category name, built the same way.
	''' </summary>
	Public Sub SetWhere_Sub_Category_Name_TX_EndsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub


	''' <summary>
	''' Equality plus the True flag; SetWhere_Sub_Category_Name_TX with "ENC" makes the same call.
	''' </summary>
	Public Sub SetWhere_Sub_Category_Name_TX_EqualsNoCase(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

''' <summary>
''' Same dispatcher as for UPC_TX: with value "Snacks" and option "SW" it makes the Startswith call
''' with True; with option "" it falls to plain _Equals.
''' </summary>
Public Sub SetWhere_Sub_Category_Name_TX(value as String, QueryOption as String)
	If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))

		' Option codes are whole-string matches, so "c" or "C " do not select the contains branch
		' and no criterion is added.
		If QueryOption = "C"
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" or QueryOption = String.Empty
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps._Equals)

		ElseIf QueryOption = "SW"
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps.Startswith, True)

		ElseIf QueryOption = "EW"
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" or QueryOption = String.Empty
			' "ENC" selects _Equals with the trailing True.
			m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If

	End If
End Sub
''' Method:	SetWhere_Sub_Category_Name_TX_IN_List
''' Parameters: 
'''	values	List(String)
''' <param name="values">Value used as filter for Sub_Category_Name_TX</param>
''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Sub_Category_Name_TX_IN_List(values AS List(Of String))
		' Names in the list are not trimmed, so " Snacks" and "Snacks" stay distinct entries.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Sub_Category_Name_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Adds the null test unconditionally, tagged "String" like the other Sub_Category_Name_TX
	''' setters.
	''' </summary>
	Public Sub SetWhere_Sub_Category_Name_TX_IsNull()
	    m_DataQuery.AddCriteria("Sub_Category_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Sub_Category_Name_TX_IsNotNull()
	    m_DataQuery.AddCriteria("Sub_Category_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Whitespace-only input adds no filter; any non-blank text is passed exactly as typed, outer
	''' spaces included.
	''' </summary>
	Public Sub SetWhere_Category_Name_TX_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' Contains on the category name with the True flag, after the usual blank-input check.
	''' </summary>
	Public Sub SetWhere_Category_Name_TX_Contains(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub


	''' <summary>
	''' Starts-with on the category name.
	''' </summary>
	Public Sub SetWhere_Category_Name_TX_StartsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub


	''' <summary>
	''' Ends-with on the category name.
	''' </summary>
	Public Sub SetWhere_Category_Name_TX_EndsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub


	''' <summary>
	''' The only difference from SetWhere_Category_Name_TX_Equals is the fifth True argument.
	''' </summary>
	Public Sub SetWhere_Category_Name_TX_EqualsNoCase(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

''' <summary>
''' Dispatcher for Category_Name_TX; "EW" with "Foods" makes the EndsWith call with True, while an
''' unknown code leaves the query unchanged.
''' </summary>
Public Sub SetWhere_Category_Name_TX(value as String, QueryOption as String)
	If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))

		' The value is checked once before the branch, so each branch can pass it straight
		' through.
		If QueryOption = "C"
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" or QueryOption = String.Empty
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)

		ElseIf QueryOption = "SW"
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Startswith, True)

		ElseIf QueryOption = "EW"
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" or QueryOption = String.Empty
			' "ENC" selects _Equals with the trailing True.
			m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If

	End If
End Sub
''' Method:	SetWhere_Category_Name_TX_IN_List
''' Parameters: 
'''	values	List(String)
''' <param name="values">Value used as filter for Category_Name_TX</param>
''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Category_Name_TX_IN_List(values AS List(Of String))
		' Precondition: values is not Nothing; with one or more entries, they all go into
		' StaticInValues unchanged.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Category_Name_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Category_Name_TX null test, added on every call.
	''' </summary>
	Public Sub SetWhere_Category_Name_TX_IsNull()
	    m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Category_Name_TX_IsNotNull()
	    m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' "0" adds nothing here, and neither does a blank or "N/A"; "15" adds Dept_ID = 15D.
	''' </summary>
	Public Sub SetWhere_Dept_ID_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0)
			m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' Accepts zero and negatives; "-1" is passed as the string "-1" with the "Decimal" type tag.
	''' </summary>
	Public Sub SetWhere_Dept_ID_GreaterThan(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value))
			m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' Method:	SetWhere_Dept_ID_IN_List
	''' Parameters: 
	'''	values	List(String)
	''' <param name="values">Value used as filter for Dept_ID</param>
	''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Dept_ID_IN_List(values AS List(Of String))
		' Department IDs travel as strings in StaticInValues; they are not converted with CDec as
		' the Equals setter does.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Dept_ID"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Dept_ID null test; calling it twice makes two AddCriteria calls.
	''' </summary>
	Public Sub SetWhere_Dept_ID_IsNull()
	    m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Dept_ID_IsNotNull()
	    m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Department-name equality with no fifth argument; blank input is ignored.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' Contains on the department name, True flag included.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX_Contains(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub


	''' <summary>
	''' Starts-with on the department name.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX_StartsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub


	''' <summary>
	''' Ends-with on the department name.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX_EndsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub


	''' <summary>
	''' Department-name equality with the True flag.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

''' <summary>
''' Dispatcher for Dept_Name_TX: with option "E", "Dairy" gets the plain _Equals call; with option
''' "ENC", the same call plus True.
''' </summary>
Public Sub SetWhere_Dept_Name_TX(value as String, QueryOption as String)
	If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))

		' A QueryOption of Nothing skips "C" and lands in the equals branch, because VB's = treats
		' Nothing as String.Empty.
		If QueryOption = "C"
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" or QueryOption = String.Empty
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)

		ElseIf QueryOption = "SW"
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Startswith, True)

		ElseIf QueryOption = "EW"
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" or QueryOption = String.Empty
			' "ENC" selects _Equals with the trailing True.
			m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If

	End If
End Sub
''' Method:	SetWhere_Dept_Name_TX_IN_List
''' Parameters: 
'''	values	List(String)
''' <param name="values">Value used as filter for Dept_Name_TX</param>
''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Dept_Name_TX_IN_List(values AS List(Of String))
		' A list holding just "" still counts as one entry and is assigned, since only Count is
		' checked.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Dept_Name_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Dept_Name_TX null test, always added.
	''' </summary>
	Public Sub SetWhere_Dept_Name_TX_IsNull()
	    m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Dept_Name_TX_IsNotNull()
	    m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Item-name equality; blank or whitespace-only text adds nothing.
	''' </summary>
	Public Sub SetWhere_Name_TX_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' Contains on the item name with the True flag.
	''' </summary>
	Public Sub SetWhere_Name_TX_Contains(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub


	''' <summary>
	''' Starts-with on the item name.
	''' </summary>
	Public Sub SetWhere_Name_TX_StartsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub


	''' <summary>
	''' Ends-with on the item name.
	''' </summary>
	Public Sub SetWhere_Name_TX_EndsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub


	''' <summary>
	''' Item-name equality with the True flag.
	''' </summary>
	Public Sub SetWhere_Name_TX_EqualsNoCase(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

''' <summary>
''' Dispatcher for Name_TX; the value guard and the option chain behave exactly as in the other
''' text-column dispatchers.
''' </summary>
Public Sub SetWhere_Name_TX(value as String, QueryOption as String)
	If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))

		' "C" is tested first, then "E" or empty, "SW", "EW" and "ENC"; a code matching none of
		' them adds nothing.
		If QueryOption = "C"
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" or QueryOption = String.Empty
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

		ElseIf QueryOption = "SW"
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)

		ElseIf QueryOption = "EW"
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" or QueryOption = String.Empty
			' "ENC" selects _Equals with the trailing True.
			m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
		End If

	End If
End Sub
''' Method:	SetWhere_Name_TX_IN_List
''' Parameters: 
'''	values	List(String)
''' <param name="values">Value used as filter for Name_TX</param>
''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Name_TX_IN_List(values AS List(Of String))
		' Item names pass into StaticInValues unmodified when the list is non-empty.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Name_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Name_TX null test, added without any check.
	''' </summary>
	Public Sub SetWhere_Name_TX_IsNull()
	    m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Name_TX_IsNotNull()
	    m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Current_Inventory_NR = 0 can't be set here: "0" is skipped like a blank field, while "25"
	''' adds 25D.
	''' </summary>
	Public Sub SetWhere_Current_Inventory_NR_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0)
			' The value has passed IsNumeric and the non-zero test by the time CDec converts it.
			m_DataQuery.AddCriteria("Current_Inventory_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' "0" is allowed here, so a Current_Inventory_NR GreaterThan criterion with "0" can be added
	''' even though the Equals setter rejects zero.
	''' </summary>
	Public Sub SetWhere_Current_Inventory_NR_GreaterThan(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value))
			m_DataQuery.AddCriteria("Current_Inventory_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' Method:	SetWhere_Current_Inventory_NR_IN_List
	''' Parameters: 
	'''	values	List(String)
	''' <param name="values">Value used as filter for Current_Inventory_NR</param>
	''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Current_Inventory_NR_IN_List(values AS List(Of String))
		' Inventory counts stay strings in the list; the caller is responsible for numeric
		' content.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Current_Inventory_NR"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Current_Inventory_NR null test, added on every call.
	''' </summary>
	Public Sub SetWhere_Current_Inventory_NR_IsNull()
	    m_DataQuery.AddCriteria("Current_Inventory_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Current_Inventory_NR_IsNotNull()
	    m_DataQuery.AddCriteria("Current_Inventory_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Same zero-is-blank rule as the other numeric Equals setters; "3" adds Warehouse_ID = 3D.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0)
			m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' IsNumeric is the only check, so "2.75" passes and is sent as the string "2.75".
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_GreaterThan(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value))
			m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' Method:	SetWhere_Warehouse_ID_IN_List
	''' Parameters: 
	'''	values	List(String)
	''' <param name="values">Value used as filter for Warehouse_ID</param>
	''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Warehouse_ID_IN_List(values AS List(Of String))
		' Warehouse IDs go into StaticInValues as the caller's strings.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Warehouse_ID"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Warehouse_ID null test, always added.
	''' </summary>
	Public Sub SetWhere_Warehouse_ID_IsNull()
	    m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Warehouse_ID_IsNotNull()
	    m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Warehouse-name equality without the fifth argument, after the blank check.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' Contains on the warehouse name with the True flag.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_Contains(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub


	''' <summary>
	''' Starts-with on the warehouse name.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_StartsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub


	''' <summary>
	''' Ends-with on the warehouse name.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_EndsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub


	''' <summary>
	''' Warehouse-name equality with the True flag.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

''' <summary>
''' Dispatcher for Warehouse_Name_TX; "SW" with "North" makes the Startswith call with True.
''' </summary>
Public Sub SetWhere_Warehouse_Name_TX(value as String, QueryOption as String)
	If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))

		If QueryOption = "C"
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" or QueryOption = String.Empty
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)

		ElseIf QueryOption = "SW"
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Startswith, True)

		ElseIf QueryOption = "EW"
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" or QueryOption = String.Empty
			' "ENC" selects _Equals with the trailing True.
			m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If

	End If
End Sub
''' Method:	SetWhere_Warehouse_Name_TX_IN_List
''' Parameters: 
'''	values	List(String)
''' <param name="values">Value used as filter for Warehouse_Name_TX</param>
''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IN_List(values AS List(Of String))
		' An empty list leaves the query unchanged; Nothing raises NullReferenceException.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Warehouse_Name_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Warehouse_Name_TX null test, added unconditionally.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IsNull()
	    m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
	    m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' A minimum quantity of "0" is skipped like a blank field; "10" adds Min_Qty_NR = 10D.
	''' </summary>
	Public Sub SetWhere_Min_Qty_NR_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0)
			' CDec runs only after IsNumeric and the CDbl non-zero test both pass.
			m_DataQuery.AddCriteria("Min_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' Zero passes here, so "0" adds a Min_Qty_NR GreaterThan criterion with the string "0".
	''' </summary>
	Public Sub SetWhere_Min_Qty_NR_GreaterThan(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value))
			m_DataQuery.AddCriteria("Min_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' Method:	SetWhere_Min_Qty_NR_IN_List
	''' Parameters: 
	'''	values	List(String)
	''' <param name="values">Value used as filter for Min_Qty_NR</param>
	''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Min_Qty_NR_IN_List(values AS List(Of String))
		' Minimum quantities are assigned as the caller's strings.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Min_Qty_NR"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Min_Qty_NR null test, added on every call.
	''' </summary>
	Public Sub SetWhere_Min_Qty_NR_IsNull()
	    m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Min_Qty_NR_IsNotNull()
	    m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' "0" adds no Max_Qty_NR criterion; "100" adds Max_Qty_NR = 100D.
	''' </summary>
	Public Sub SetWhere_Max_Qty_NR_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0)
			m_DataQuery.AddCriteria("Max_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' Only IsNumeric guards this call; the value stays a string on its way to AddCriteria.
	''' </summary>
	Public Sub SetWhere_Max_Qty_NR_GreaterThan(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value))
			m_DataQuery.AddCriteria("Max_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' Method:	SetWhere_Max_Qty_NR_IN_List
	''' Parameters: 
	'''	values	List(String)
	''' <param name="values">Value used as filter for Max_Qty_NR</param>
	''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Max_Qty_NR_IN_List(values AS List(Of String))
		' Maximum quantities go into StaticInValues unconverted.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Max_Qty_NR"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Max_Qty_NR null test, always added.
	''' </summary>
	Public Sub SetWhere_Max_Qty_NR_IsNull()
	    m_DataQuery.AddCriteria("Max_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Max_Qty_NR_IsNotNull()
	    m_DataQuery.AddCriteria("Max_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' For costs, "0.00" evaluates to 0 and is skipped, while "4.99" becomes 4.99D.
	''' </summary>
	Public Sub SetWhere_Cost_NR_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0)
			' Converting with CDec keeps the decimal digits of cost values; "12.345" stays 12.345.
			m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' "0.00" passes this setter and is sent as the string "0.00" with the "Decimal" type tag.
	''' </summary>
	Public Sub SetWhere_Cost_NR_GreaterThan(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value))
			m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' Method:	SetWhere_Cost_NR_IN_List
	''' Parameters: 
	'''	values	List(String)
	''' <param name="values">Value used as filter for Cost_NR</param>
	''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Cost_NR_IN_List(values AS List(Of String))
		' Cost strings such as "4.99" are kept as text in StaticInValues.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Cost_NR"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Cost_NR null test, added without any check.
	''' </summary>
	Public Sub SetWhere_Cost_NR_IsNull()
	    m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Cost_NR_IsNotNull()
	    m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Part numbers are compared as text, so "007" stays "007" instead of becoming the number 7.
	''' </summary>
	Public Sub SetWhere_VendorPartNo_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' Contains on the vendor part number with the True flag.
	''' </summary>
	Public Sub SetWhere_VendorPartNo_Contains(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub


	''' <summary>
	''' Starts-with on the vendor part number.
	''' </summary>
	Public Sub SetWhere_VendorPartNo_StartsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub


	''' <summary>
	''' Ends-with on the vendor part number.
	''' </summary>
	Public Sub SetWhere_VendorPartNo_EndsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub


	''' <summary>
	''' Part-number equality with the True flag.
	''' </summary>
	Public Sub SetWhere_VendorPartNo_EqualsNoCase(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

''' <summary>
''' Dispatcher for VendorPartNo; option "C" with "A-12" makes the Contains call with True.
''' </summary>
Public Sub SetWhere_VendorPartNo(value as String, QueryOption as String)
	If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))

		If QueryOption = "C"
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" or QueryOption = String.Empty
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)

		ElseIf QueryOption = "SW"
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Startswith, True)

		ElseIf QueryOption = "EW"
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" or QueryOption = String.Empty
			' "ENC" selects _Equals with the trailing True.
			m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
		End If

	End If
End Sub
''' Method:	SetWhere_VendorPartNo_IN_List
''' Parameters: 
'''	values	List(String)
''' <param name="values">Value used as filter for VendorPartNo</param>
''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_VendorPartNo_IN_List(values AS List(Of String))
		' Part numbers in the list are assigned without trimming or checking.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "VendorPartNo"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' VendorPartNo null test, added on every call.
	''' </summary>
	Public Sub SetWhere_VendorPartNo_IsNull()
	    m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_VendorPartNo_IsNotNull()
	    m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Zero is treated as blank: "0" adds nothing, and "88" adds Vendor_ID = 88D.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0)
			m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' Zero and negatives are accepted; the value is passed as the original string.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_GreaterThan(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0) AndAlso IsNumeric(value))
			m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
		End If
	End Sub

	''' Method:	SetWhere_Vendor_ID_IN_List
	''' Parameters: 
	'''	values	List(String)
	''' <param name="values">Value used as filter for Vendor_ID</param>
	''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Vendor_ID_IN_List(values AS List(Of String))
		' Vendor IDs are kept as strings, not converted like the Equals setter does.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Vendor_ID"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Vendor_ID null test, always added.
	''' </summary>
	Public Sub SetWhere_Vendor_ID_IsNull()
	    m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Vendor_ID_IsNotNull()
	    m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Vendor-name equality with no fifth argument; whitespace-only input is ignored.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Equals(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
		End If
	End Sub

#Region "New Style FilterViewColumns"

	''' <summary>
	''' Contains on the vendor name with the True flag.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_Contains(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
		End If
	End Sub


	''' <summary>
	''' Starts-with on the vendor name.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_StartsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)
		End If
	End Sub


	''' <summary>
	''' Ends-with on the vendor name.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_EndsWith(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
		End If
	End Sub


	''' <summary>
	''' Vendor-name equality with the True flag.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(value as String)
		If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If
	End Sub

''' <summary>
''' Dispatcher for Vendor_Name_TX, with the same option codes and fall-through as the other text
''' dispatchers.
''' </summary>
Public Sub SetWhere_Vendor_Name_TX(value as String, QueryOption as String)
	If((value IsNot Nothing) AndAlso (value?.Trim().Length > 0))

		' Any code outside "C", "E", "SW", "EW", "ENC" and empty makes no call, even for a valid
		' value.
		If QueryOption = "C"
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)

		ElseIf QueryOption = "E" or QueryOption = String.Empty
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)

		ElseIf QueryOption = "SW"
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)

		ElseIf QueryOption = "EW"
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)

		ElseIf QueryOption = "ENC" or QueryOption = String.Empty
			' "ENC" selects _Equals with the trailing True.
			m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
		End If

	End If
End Sub
''' Method:	SetWhere_Vendor_Name_TX_IN_List
''' Parameters: 
'''	values	List(String)
''' <param name="values">Value used as filter for Vendor_Name_TX</param>
''' <summary>Variable IN IN2 string value list </summary>
	Public Sub SetWhere_Vendor_Name_TX_IN_List(values AS List(Of String))
		' values must be non-null; when it has entries, they become StaticInValues as given.
		If(values.Count > 0)
			Dim criteria as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
			criteria.colname = "Vendor_Name_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

#End Region

	''' <summary>
	''' Vendor_Name_TX null test, added on every call.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IsNull()
	    m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	''' <summary>
	''' Makes the AddCriteria call with IsNotNull each time; nothing here stops it being paired with
	''' the IsNull setter on the same column.
	''' </summary>
	Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
	    m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

End Class
