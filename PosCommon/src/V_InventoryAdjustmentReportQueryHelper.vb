' Builds WHERE criteria for a query over inventory adjustment report rows, one group of methods
' per column, each adding at most one criterion to the query object inherited from
' BaseQueryHelper. Callers invoke any mix of these setters before the query runs. Each call adds
' to what earlier calls built, and nothing here removes a criterion. Text and numeric setters
' silently skip null, blank or unparsable input, so a search form can pass every field and only
' the filled ones become filters. The IsNull, IsNotNull and typed date comparison methods add
' their criterion without checking any input.
Imports GalriVik

''' <summary>
''' Works only through m_DataQuery and the DataQuery property inherited from BaseQueryHelper; it
''' holds no state of its own.
''' </summary>
Public Class V_InventoryAdjustmentReportQueryHelper
	Inherits BaseQueryHelper

	''' <summary>
	''' A value that parses to zero adds nothing: "0" or "0.00" gives CDbl 0 and is skipped, while
	''' "12.5" adds Inventory_Adjust_ID = 12.5 as a Decimal.
	''' </summary>
	Public Sub SetWhere_Inventory_Adjust_ID_Equals(ByVal value As String)
		' AndAlso short-circuits, so CDbl is reached only after IsNumeric passes, and input such
		' as "abc" is skipped instead of throwing a conversion error.
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) AndAlso IsNumeric( value ) AndAlso CDbl( value ) <> 0 Then
			m_DataQuery.AddCriteria( "Inventory_Adjust_ID", CDec( value ), "Decimal", DataqueryOps._Equals )
		End If
	End Sub
	''' <summary>
	''' Unlike the Equals setter, zero is accepted here, so "0" adds Inventory_Adjust_ID &gt; 0.
	''' </summary>
	Public Sub SetWhere_Inventory_Adjust_ID_GreaterThan(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) AndAlso IsNumeric( value ) Then
			' The original string goes to AddCriteria tagged "Decimal" and is not converted here,
			' so any whitespace around it is passed along as well.
			m_DataQuery.AddCriteria( "Inventory_Adjust_ID", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' values must not be Nothing, because Count is read before anything else. An empty list adds
	''' no criterion.
	''' </summary>
	Public Sub SetWhere_Inventory_Adjust_ID_IN_List(ByVal values As Generic.List(Of String))
		If values.Count > 0 Then

			' The criterion comes from NewQueryCriteria and is filled in place. No AddCriteria
			' call follows, and no DataType is assigned.
			Dim _dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

			_dqc.colname = "Inventory_Adjust_ID"
			_dqc.op = DataqueryOps.InQuery
			_dqc.StaticInValues = values

		End If
	End Sub

	''' <summary>
	''' Adds the null test whenever it is called, with no argument to check.
	''' </summary>
	Public Sub SetWhere_Inventory_Adjust_ID_IsNull()
		m_DataQuery.AddCriteria( "Inventory_Adjust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Inventory_Adjust_ID_IsNotNull()
		m_DataQuery.AddCriteria( "Inventory_Adjust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Compares the full date and time because TruncDate is not set. Use the DateTrunc or Range
	''' setters to match a whole day. CDate parses by the current culture, so the same text can give
	''' different dates on differently configured machines.
	''' </summary>
	Public Sub SetWhere_Inventory_Adjust_DT_Equals(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) AndAlso IsDate( value ) Then
			m_DataQuery.AddCriteria( "Inventory_Adjust_DT", CDate( value ), "DateTime", DataqueryOps._Equals )
		End If
	End Sub
	''' <summary>
	''' Two-argument form that always truncates dates.
	''' </summary>
	Public Sub SetWhere_Inventory_Adjust_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Inventory_Adjust_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' A blank or unparsable StartValue adds nothing, even when EndValue is a valid date. With both
	''' dates valid it adds Between. With only the start valid, for example an EndValue of "" that
	''' fails IsDate, it adds an equality on the start date.
	''' </summary>
	Public Sub SetWhere_Inventory_Adjust_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty( StartValue.Trim() ) Then
			' IsDate is checked before either CDate call, so bad text is skipped instead of
			' raising a cast error.
			If IsDate( StartValue ) AndAlso IsDate( EndValue ) Then
				Dim _dq As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				_dq.colname = "Inventory_Adjust_DT"
				_dq.value = CDate( StartValue )
				_dq.Endvalue = CDate( EndValue )
				_dq.op = DataqueryOps.Between
				' With TruncDateField True the column is compared by date only, according to how
				' the query layer applies TruncDate.
				_dq.TruncDate = TruncDateField
			ElseIf IsDate( StartValue ) Then
				Dim _dq As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				_dq.colname = "Inventory_Adjust_DT"
				_dq.value = CDate( StartValue )
				_dq.op = DataqueryOps._Equals
				_dq.TruncDate = TruncDateField
				' The type is set explicitly on this single-value criterion.
				_dq.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Same result as the Range setter called with only a start date, but truncation is always on.
	''' A row anywhere within the given day can therefore match, where the Equals setter needs the
	''' exact time.
	''' </summary>
	Public Sub SetWhere_Inventory_Adjust_DT_DateTrunc(ByVal value As String)
		 If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) AndAlso IsDate( value ) Then
		 	Dim _dq As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
				_dq.colname = "Inventory_Adjust_DT"
				_dq.value = CDate( value )
				_dq.op = DataqueryOps._Equals
				_dq.TruncDate = True
				_dq.DataType = "DateTime"
		End If
	End Sub
	''' <summary>
	''' The value is already a Date, so no parsing or blank check happens and a criterion is always
	''' added. No truncation is applied.
	''' </summary>
	Public Sub SetWhere_Inventory_Adjust_DT_GreaterThan(ByVal value As Date)
			m_DataQuery.AddCriteria( "Inventory_Adjust_DT", value, "DateTime", DataqueryOps.GreaterThan )
	 End Sub

	''' <summary>
	''' Combined with the GreaterThan setter, this gives a window bounded on both sides that keeps
	''' the time of day, which the truncating Range setter does not.
	''' </summary>
	Public Sub SetWhere_Inventory_Adjust_DT_LessThan(ByVal value As Date)
			m_DataQuery.AddCriteria( "Inventory_Adjust_DT", value, "DateTime", DataqueryOps.LessThan )
	 End Sub

	''' <summary>
	''' Added unconditionally; it can be combined with other date criteria, though how criteria
	''' combine is decided outside this class.
	''' </summary>
	Public Sub SetWhere_Inventory_Adjust_DT_IsNull()
		m_DataQuery.AddCriteria( "Inventory_Adjust_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Inventory_Adjust_DT_IsNotNull()
		m_DataQuery.AddCriteria( "Inventory_Adjust_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Trim is used only for the blank check: "   " is skipped, but " Spring " is passed with its
	''' spaces and must match them.
	''' </summary>
	Public Sub SetWhere_adjustment_name_tx_Equals(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "adjustment_name_tx", value, "String", DataqueryOps._Equals  )
		End If
	End Sub
	''' <summary>
	''' The trailing True is the same flag the dispatcher's "ENC" branch adds to _Equals. Contains,
	''' StartsWith and EndsWith always pass it.
	''' </summary>
	Public Sub SetWhere_adjustment_name_tx_Contains(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "adjustment_name_tx", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub
	''' <summary>
	''' Same blank rule as Equals; the prefix is sent untrimmed.
	''' </summary>
	Public Sub SetWhere_adjustment_name_tx_StartsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "adjustment_name_tx", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub
	''' <summary>
	''' Suffix matching, with the same untrimmed value and trailing True as Contains.
	''' </summary>
	Public Sub SetWhere_adjustment_name_tx_EndsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "adjustment_name_tx", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub
	''' <summary>
	''' Differs from the Equals setter only by the trailing True argument to AddCriteria.
	''' </summary>
	Public Sub SetWhere_adjustment_name_tx_EqualsNoCase(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "adjustment_name_tx", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub
	''' <summary>
	''' Picks the operator from a code: "C", "SW", "EW", "ENC", or "E" and "" for equality. An
	''' unknown code such as "X" adds nothing. A Nothing QueryOption compares equal to "" in a VB
	''' Select Case, so it also gives plain equality.
	''' </summary>
	Public Sub SetWhere_adjustment_name_tx(ByVal value As String, ByVal QueryOption As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then

			' Select Case runs only the first matching Case, so an empty option is handled by the
			' "E" branch, and the "ENC" branch is reached only by the literal "ENC".
			Select Case QueryOption
			Case "C" ' Contains
				m_DataQuery.AddCriteria( "adjustment_name_tx", value, "String", DataqueryOps.Contains, True )
			Case "E", "" ' Equals
				m_DataQuery.AddCriteria( "adjustment_name_tx", value, "String", DataqueryOps._Equals )
			Case "SW" ' Begins with
				m_DataQuery.AddCriteria( "adjustment_name_tx", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" ' Ends with
				m_DataQuery.AddCriteria( "adjustment_name_tx", value, "String", DataqueryOps.EndsWith, True )
			Case "ENC", "" ' Equals, no case
				m_DataQuery.AddCriteria( "adjustment_name_tx", value, "String", DataqueryOps._Equals , True)
			End Select

		End If
	End Sub
	''' <summary>
	''' Same precondition as the other list setters: a non-Nothing list, and an empty list adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_adjustment_name_tx_IN_List(ByVal values As Generic.List(Of String))
		If values.Count > 0 Then

			Dim _dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

			_dqc.colname = "adjustment_name_tx"
			_dqc.op = DataqueryOps.InQuery
			_dqc.StaticInValues = values

		End If
	End Sub
	''' <summary>
	''' Adds the null test on the name column with no input check.
	''' </summary>
	Public Sub SetWhere_adjustment_name_tx_IsNull()
		m_DataQuery.AddCriteria( "adjustment_name_tx", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_adjustment_name_tx_IsNotNull()
		m_DataQuery.AddCriteria( "adjustment_name_tx", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Status is treated as free text, so the same equality, pattern and list options apply as for
	''' the other text columns.
	''' </summary>
	Public Sub SetWhere_Status_Equals(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Status", value, "String", DataqueryOps._Equals  )
		End If
	End Sub
	''' <summary>
	''' Flagged with the trailing True, like every pattern operator here.
	''' </summary>
	Public Sub SetWhere_Status_Contains(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Status", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub
	Public Sub SetWhere_Status_StartsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Status", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub
	Public Sub SetWhere_Status_EndsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Status", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub
	''' <summary>
	''' Equality with the trailing True flag; this is the path the dispatcher's "ENC" code takes.
	''' </summary>
	Public Sub SetWhere_Status_EqualsNoCase(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Status", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub
	''' <summary>
	''' Same code table as the other dispatchers: "E", "" and Nothing give plain equality, and
	''' unrecognised codes are ignored.
	''' </summary>
	Public Sub SetWhere_Status(ByVal value As String, ByVal QueryOption As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then

			Select Case QueryOption
			Case "C" ' Contains
				m_DataQuery.AddCriteria( "Status", value, "String", DataqueryOps.Contains, True )
			Case "E", "" ' Equals
				m_DataQuery.AddCriteria( "Status", value, "String", DataqueryOps._Equals )
			Case "SW" ' Begins with
				m_DataQuery.AddCriteria( "Status", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" ' Ends with
				m_DataQuery.AddCriteria( "Status", value, "String", DataqueryOps.EndsWith, True )
			Case "ENC", "" ' Equals, no case
				m_DataQuery.AddCriteria( "Status", value, "String", DataqueryOps._Equals , True)
			End Select

		End If
	End Sub
	''' <summary>
	''' Builds an InQuery criterion from the given strings. Status values are not checked or trimmed
	''' before use.
	''' </summary>
	Public Sub SetWhere_Status_IN_List(ByVal values As Generic.List(Of String))
		If values.Count > 0 Then

			Dim _dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

			_dqc.colname = "Status"
			_dqc.op = DataqueryOps.InQuery
			_dqc.StaticInValues = values

		End If
	End Sub
	''' <summary>
	''' Null and not-null tests for Status are always added, whatever else has been set.
	''' </summary>
	Public Sub SetWhere_Status_IsNull()
		m_DataQuery.AddCriteria( "Status", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Status_IsNotNull()
		m_DataQuery.AddCriteria( "Status", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' ItemNum is typed "String", so it has no numeric comparison setters. Equality is textual, and
	''' a leading zero or extra space changes the match.
	''' </summary>
	Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "ItemNum", value, "String", DataqueryOps._Equals  )
		End If
	End Sub
	''' <summary>
	''' Substring search on the item number, for example any item whose number includes a typed
	''' fragment.
	''' </summary>
	Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "ItemNum", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub
	Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "ItemNum", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub
	Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "ItemNum", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub
	Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "ItemNum", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub
	''' <summary>
	''' Dispatches on the option code the same way as the other text columns. An empty value adds
	''' nothing, whatever the code.
	''' </summary>
	Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then

			Select Case QueryOption
			Case "C" ' Contains
				m_DataQuery.AddCriteria( "ItemNum", value, "String", DataqueryOps.Contains, True )
			Case "E", "" ' Equals
				m_DataQuery.AddCriteria( "ItemNum", value, "String", DataqueryOps._Equals )
			Case "SW" ' Begins with
				m_DataQuery.AddCriteria( "ItemNum", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" ' Ends with
				m_DataQuery.AddCriteria( "ItemNum", value, "String", DataqueryOps.EndsWith, True )
			Case "ENC", "" ' Equals, no case
				m_DataQuery.AddCriteria( "ItemNum", value, "String", DataqueryOps._Equals , True)
			End Select

		End If
	End Sub
	''' <summary>
	''' List entries reach StaticInValues unchanged, so they must be written exactly as the stored
	''' item numbers to match under InQuery.
	''' </summary>
	Public Sub SetWhere_ItemNum_IN_List(ByVal values As Generic.List(Of String))
		If values.Count > 0 Then

			Dim _dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

			_dqc.colname = "ItemNum"
			_dqc.op = DataqueryOps.InQuery
			_dqc.StaticInValues = values

		End If
	End Sub
	''' <summary>
	''' Always adds the test; no argument is read.
	''' </summary>
	Public Sub SetWhere_ItemNum_IsNull()
		m_DataQuery.AddCriteria( "ItemNum", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_ItemNum_IsNotNull()
		m_DataQuery.AddCriteria( "ItemNum", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Blank or whitespace-only names are skipped; any other value is used as given.
	''' </summary>
	Public Sub SetWhere_item_name_tx_Equals(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "item_name_tx", value, "String", DataqueryOps._Equals  )
		End If
	End Sub
	Public Sub SetWhere_item_name_tx_Contains(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "item_name_tx", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub
	Public Sub SetWhere_item_name_tx_StartsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "item_name_tx", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub
	Public Sub SetWhere_item_name_tx_EndsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "item_name_tx", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub
	Public Sub SetWhere_item_name_tx_EqualsNoCase(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "item_name_tx", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub
	''' <summary>
	''' "SW" maps to StartsWith and "EW" to EndsWith, both with the trailing True flag; only "E" and
	''' "" use the flag-free equality.
	''' </summary>
	Public Sub SetWhere_item_name_tx(ByVal value As String, ByVal QueryOption As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then

			Select Case QueryOption
			Case "C" ' Contains
				m_DataQuery.AddCriteria( "item_name_tx", value, "String", DataqueryOps.Contains, True )
			Case "E", "" ' Equals
				m_DataQuery.AddCriteria( "item_name_tx", value, "String", DataqueryOps._Equals )
			Case "SW" ' Begins with
				m_DataQuery.AddCriteria( "item_name_tx", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" ' Ends with
				m_DataQuery.AddCriteria( "item_name_tx", value, "String", DataqueryOps.EndsWith, True )
			Case "ENC", "" ' Equals, no case
				m_DataQuery.AddCriteria( "item_name_tx", value, "String", DataqueryOps._Equals , True)
			End Select

		End If
	End Sub
	''' <summary>
	''' values must not be Nothing. An empty list is skipped, so it never produces an empty IN
	''' clause.
	''' </summary>
	Public Sub SetWhere_item_name_tx_IN_List(ByVal values As Generic.List(Of String))
		If values.Count > 0 Then

			Dim _dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

			_dqc.colname = "item_name_tx"
			_dqc.op = DataqueryOps.InQuery
			_dqc.StaticInValues = values

		End If
	End Sub
	Public Sub SetWhere_item_name_tx_IsNull()
		m_DataQuery.AddCriteria( "item_name_tx", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_item_name_tx_IsNotNull()
		m_DataQuery.AddCriteria( "item_name_tx", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on the style text, skipped for blank input.
	''' </summary>
	Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Style_TX", value, "String", DataqueryOps._Equals  )
		End If
	End Sub
	Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Style_TX", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub
	Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Style_TX", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub
	Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Style_TX", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub
	Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Style_TX", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub
	''' <summary>
	''' Option codes are compared as exact strings, so a code with extra spaces matches no Case and
	''' adds nothing.
	''' </summary>
	Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then

			Select Case QueryOption
			Case "C" ' Contains
				m_DataQuery.AddCriteria( "Style_TX", value, "String", DataqueryOps.Contains, True )
			Case "E", "" ' Equals
				m_DataQuery.AddCriteria( "Style_TX", value, "String", DataqueryOps._Equals )
			Case "SW" ' Begins with
				m_DataQuery.AddCriteria( "Style_TX", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" ' Ends with
				m_DataQuery.AddCriteria( "Style_TX", value, "String", DataqueryOps.EndsWith, True )
			Case "ENC", "" ' Equals, no case
				m_DataQuery.AddCriteria( "Style_TX", value, "String", DataqueryOps._Equals , True)
			End Select

		End If
	End Sub
	''' <summary>
	''' Same list handling as the other text columns, through the DataQuery property instead of
	''' m_DataQuery.
	''' </summary>
	Public Sub SetWhere_Style_TX_IN_List(ByVal values As Generic.List(Of String))
		If values.Count > 0 Then

			Dim _dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

			_dqc.colname = "Style_TX"
			_dqc.op = DataqueryOps.InQuery
			_dqc.StaticInValues = values

		End If
	End Sub
	Public Sub SetWhere_Style_TX_IsNull()
		m_DataQuery.AddCriteria( "Style_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Style_TX_IsNotNull()
		m_DataQuery.AddCriteria( "Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Size is compared as text, so "10" and "10.0" are different values here.
	''' </summary>
	Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Size_TX", value, "String", DataqueryOps._Equals  )
		End If
	End Sub
	Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Size_TX", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub
	Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Size_TX", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub
	Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Size_TX", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub
	Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Size_TX", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub
	''' <summary>
	''' Dispatches for the size column with the same code table and blank-value skip.
	''' </summary>
	Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then

			Select Case QueryOption
			Case "C" ' Contains
				m_DataQuery.AddCriteria( "Size_TX", value, "String", DataqueryOps.Contains, True )
			Case "E", "" ' Equals
				m_DataQuery.AddCriteria( "Size_TX", value, "String", DataqueryOps._Equals )
			Case "SW" ' Begins with
				m_DataQuery.AddCriteria( "Size_TX", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" ' Ends with
				m_DataQuery.AddCriteria( "Size_TX", value, "String", DataqueryOps.EndsWith, True )
			Case "ENC", "" ' Equals, no case
				m_DataQuery.AddCriteria( "Size_TX", value, "String", DataqueryOps._Equals , True)
			End Select

		End If
	End Sub
	''' <summary>
	''' The list is assigned directly to StaticInValues without trimming or removing duplicates.
	''' </summary>
	Public Sub SetWhere_Size_TX_IN_List(ByVal values As Generic.List(Of String))
		If values.Count > 0 Then

			Dim _dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

			_dqc.colname = "Size_TX"
			_dqc.op = DataqueryOps.InQuery
			_dqc.StaticInValues = values

		End If
	End Sub
	Public Sub SetWhere_Size_TX_IsNull()
		m_DataQuery.AddCriteria( "Size_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Size_TX_IsNotNull()
		m_DataQuery.AddCriteria( "Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Colour name equality without the trailing flag. Use the EqualsNoCase setter or the "ENC"
	''' code for the flagged variant.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Color_Name_TX", value, "String", DataqueryOps._Equals  )
		End If
	End Sub
	Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Color_Name_TX", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub
	Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Color_Name_TX", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub
	Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Color_Name_TX", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub
	Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Color_Name_TX", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub
	''' <summary>
	''' Dispatches for the colour column; an unrecognised code leaves the query unchanged without
	''' raising an error.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then

			Select Case QueryOption
			Case "C" ' Contains
				m_DataQuery.AddCriteria( "Color_Name_TX", value, "String", DataqueryOps.Contains, True )
			Case "E", "" ' Equals
				m_DataQuery.AddCriteria( "Color_Name_TX", value, "String", DataqueryOps._Equals )
			Case "SW" ' Begins with
				m_DataQuery.AddCriteria( "Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" ' Ends with
				m_DataQuery.AddCriteria( "Color_Name_TX", value, "String", DataqueryOps.EndsWith, True )
			Case "ENC", "" ' Equals, no case
				m_DataQuery.AddCriteria( "Color_Name_TX", value, "String", DataqueryOps._Equals , True)
			End Select

		End If
	End Sub
	''' <summary>
	''' values must be non-Nothing; its Count decides whether a criterion is created at all.
	''' </summary>
	Public Sub SetWhere_Color_Name_TX_IN_List(ByVal values As Generic.List(Of String))
		If values.Count > 0 Then

			Dim _dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

			_dqc.colname = "Color_Name_TX"
			_dqc.op = DataqueryOps.InQuery
			_dqc.StaticInValues = values

		End If
	End Sub
	Public Sub SetWhere_Color_Name_TX_IsNull()
		m_DataQuery.AddCriteria( "Color_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Color_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria( "Color_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' As with the ID, zero is skipped: "0" adds nothing, while "-2" passes IsNumeric, is non-zero,
	''' and adds Qty_NR = -2 as a Decimal.
	''' </summary>
	Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) AndAlso IsNumeric( value ) AndAlso CDbl( value ) <> 0 Then
			m_DataQuery.AddCriteria( "Qty_NR", CDec( value ), "Decimal", DataqueryOps._Equals )
		End If
	End Sub
	''' <summary>
	''' Zero is allowed here, so "0" adds Qty_NR &gt; 0. The text is forwarded unconverted with the
	''' "Decimal" tag.
	''' </summary>
	Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) AndAlso IsNumeric( value ) Then
			m_DataQuery.AddCriteria( "Qty_NR", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' Numeric list values stay as strings with no IsNumeric check. A non-numeric entry reaches the
	''' query layer as is.
	''' </summary>
	Public Sub SetWhere_Qty_NR_IN_List(ByVal values As Generic.List(Of String))
		If values.Count > 0 Then

			Dim _dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

			_dqc.colname = "Qty_NR"
			_dqc.op = DataqueryOps.InQuery
			_dqc.StaticInValues = values

		End If
	End Sub

	''' <summary>
	''' Null and not-null tests on quantity are always added.
	''' </summary>
	Public Sub SetWhere_Qty_NR_IsNull()
		m_DataQuery.AddCriteria( "Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Qty_NR_IsNotNull()
		m_DataQuery.AddCriteria( "Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' "0" adds no criterion, while a value such as "19.99" becomes Decimal 19.99. IsNumeric runs
	''' before CDbl, so non-numeric text is skipped without an error.
	''' </summary>
	Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) AndAlso IsNumeric( value ) AndAlso CDbl( value ) <> 0 Then
			m_DataQuery.AddCriteria( "Cost_NR", CDec( value ), "Decimal", DataqueryOps._Equals )
		End If
	End Sub
	''' <summary>
	''' Accepts zero and negative numbers; only null, blank or non-numeric text is skipped.
	''' </summary>
	Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) AndAlso IsNumeric( value ) Then
			m_DataQuery.AddCriteria( "Cost_NR", value, "Decimal", DataqueryOps.GreaterThan )
		End If
	End Sub

	''' <summary>
	''' Builds an InQuery criterion on cost from unvalidated strings. An empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Cost_NR_IN_List(ByVal values As Generic.List(Of String))
		If values.Count > 0 Then

			Dim _dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

			_dqc.colname = "Cost_NR"
			_dqc.op = DataqueryOps.InQuery
			_dqc.StaticInValues = values

		End If
	End Sub

	''' <summary>
	''' Always adds the null test on cost.
	''' </summary>
	Public Sub SetWhere_Cost_NR_IsNull()
		m_DataQuery.AddCriteria( "Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Cost_NR_IsNotNull()
		m_DataQuery.AddCriteria( "Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Blank reasons are skipped, and untrimmed text is matched exactly.
	''' </summary>
	Public Sub SetWhere_reason_tx_Equals(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "reason_tx", value, "String", DataqueryOps._Equals  )
		End If
	End Sub
	Public Sub SetWhere_reason_tx_Contains(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "reason_tx", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub
	Public Sub SetWhere_reason_tx_StartsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "reason_tx", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub
	Public Sub SetWhere_reason_tx_EndsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "reason_tx", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub
	Public Sub SetWhere_reason_tx_EqualsNoCase(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "reason_tx", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub
	''' <summary>
	''' Dispatches for the reason column. Only "C", "E", "SW", "EW", "ENC" and empty or Nothing
	''' codes have an effect.
	''' </summary>
	Public Sub SetWhere_reason_tx(ByVal value As String, ByVal QueryOption As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then

			Select Case QueryOption
			Case "C" ' Contains
				m_DataQuery.AddCriteria( "reason_tx", value, "String", DataqueryOps.Contains, True )
			Case "E", "" ' Equals
				m_DataQuery.AddCriteria( "reason_tx", value, "String", DataqueryOps._Equals )
			Case "SW" ' Begins with
				m_DataQuery.AddCriteria( "reason_tx", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" ' Ends with
				m_DataQuery.AddCriteria( "reason_tx", value, "String", DataqueryOps.EndsWith, True )
			Case "ENC", "" ' Equals, no case
				m_DataQuery.AddCriteria( "reason_tx", value, "String", DataqueryOps._Equals , True)
			End Select

		End If
	End Sub
	''' <summary>
	''' Precondition as before: a Nothing list throws on Count, and an empty one is ignored.
	''' </summary>
	Public Sub SetWhere_reason_tx_IN_List(ByVal values As Generic.List(Of String))
		If values.Count > 0 Then

			Dim _dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

			_dqc.colname = "reason_tx"
			_dqc.op = DataqueryOps.InQuery
			_dqc.StaticInValues = values

		End If
	End Sub
	''' <summary>
	''' Always adds the test, ignoring any other criteria already set on reason_tx.
	''' </summary>
	Public Sub SetWhere_reason_tx_IsNull()
		m_DataQuery.AddCriteria( "reason_tx", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_reason_tx_IsNotNull()
		m_DataQuery.AddCriteria( "reason_tx", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on the location name, skipped when blank after trimming.
	''' </summary>
	Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Location_Name_TX", value, "String", DataqueryOps._Equals  )
		End If
	End Sub
	Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Location_Name_TX", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub
	Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Location_Name_TX", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub
	Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Location_Name_TX", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub
	Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Location_Name_TX", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub
	''' <summary>
	''' Dispatches for the location column. A blank value adds nothing even with a valid code.
	''' </summary>
	Public Sub SetWhere_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then

			Select Case QueryOption
			Case "C" ' Contains
				m_DataQuery.AddCriteria( "Location_Name_TX", value, "String", DataqueryOps.Contains, True )
			Case "E", "" ' Equals
				m_DataQuery.AddCriteria( "Location_Name_TX", value, "String", DataqueryOps._Equals )
			Case "SW" ' Begins with
				m_DataQuery.AddCriteria( "Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" ' Ends with
				m_DataQuery.AddCriteria( "Location_Name_TX", value, "String", DataqueryOps.EndsWith, True )
			Case "ENC", "" ' Equals, no case
				m_DataQuery.AddCriteria( "Location_Name_TX", value, "String", DataqueryOps._Equals , True)
			End Select

		End If
	End Sub
	''' <summary>
	''' List entries are used as given, so they must match stored location names exactly for
	''' InQuery.
	''' </summary>
	Public Sub SetWhere_Location_Name_TX_IN_List(ByVal values As Generic.List(Of String))
		If values.Count > 0 Then

			Dim _dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

			_dqc.colname = "Location_Name_TX"
			_dqc.op = DataqueryOps.InQuery
			_dqc.StaticInValues = values

		End If
	End Sub
	''' <summary>
	''' Always adds the null test for location.
	''' </summary>
	Public Sub SetWhere_Location_Name_TX_IsNull()
		m_DataQuery.AddCriteria( "Location_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Location_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria( "Location_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub
	''' <summary>
	''' Equality on the warehouse name, with the same blank skip and untrimmed value as the other
	''' text columns.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Warehouse_Name_TX", value, "String", DataqueryOps._Equals  )
		End If
	End Sub
	Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True )
		End If
	End Sub
	Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True )
		End If
	End Sub
	Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True )
		End If
	End Sub
	Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then
			m_DataQuery.AddCriteria( "Warehouse_Name_TX", value, "String", DataqueryOps._Equals , True)
		End If
	End Sub
	''' <summary>
	''' Dispatches for the warehouse column with the shared code table. "E", "" and Nothing all give
	''' plain equality.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty( value.Trim() ) Then

			Select Case QueryOption
			Case "C" ' Contains
				m_DataQuery.AddCriteria( "Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True )
			Case "E", "" ' Equals
				m_DataQuery.AddCriteria( "Warehouse_Name_TX", value, "String", DataqueryOps._Equals )
			Case "SW" ' Begins with
				m_DataQuery.AddCriteria( "Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			Case "EW" ' Ends with
				m_DataQuery.AddCriteria( "Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True )
			Case "ENC", "" ' Equals, no case
				m_DataQuery.AddCriteria( "Warehouse_Name_TX", value, "String", DataqueryOps._Equals , True)
			End Select

		End If
	End Sub
	''' <summary>
	''' Last list setter: a non-empty list becomes an InQuery criterion through DataQuery, and an
	''' empty list adds nothing.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As Generic.List(Of String))
		If values.Count > 0 Then

			Dim _dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

			_dqc.colname = "Warehouse_Name_TX"
			_dqc.op = DataqueryOps.InQuery
			_dqc.StaticInValues = values

		End If
	End Sub
	''' <summary>
	''' Null and not-null tests for warehouse are added on every call. Repeated calls are not
	''' checked for duplicates in this class.
	''' </summary>
	Public Sub SetWhere_Warehouse_Name_TX_IsNull()
		m_DataQuery.AddCriteria( "Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria( "Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

End Class
