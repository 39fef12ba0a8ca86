' Builds the WHERE filter for queries over item image records, one column condition per call. Each
' public method checks its argument and, when it passes, records one condition on the m_DataQuery
' object: a column name, an operator from GalriVik.DataqueryOps and a type name ("Decimal",
' "String", "DateTime" or "Byte()"). The conditions build up on that one query object, so a caller
' makes any number of these calls before the query runs. A null, blank, non-numeric or non-date
' argument adds nothing and raises no error, so raw form input can be passed straight in. Range,
' list and truncated-date filters instead set fields on a criterion object returned by
' NewQueryCriteria.
Imports GalriVik.BaseQueryHelper

Partial Public Class ItemImageQueryHelper
Inherits GalriVik.BaseQueryHelper
''' <summary>
''' Adds an exact-match filter on Item_Image_ID only for non-blank numeric text that is not zero.
''' For example, "12" filters on 12, while "0", "0.00", "   " and "abc" each add nothing, so zero
''' can't be searched for this way.
''' </summary>
Public Sub SetWhere_Item_Image_ID_Equals(ByVal value As String)
' AndAlso stops at the first failed test. Trim is never called on Nothing, and CDbl is only
' reached after IsNumeric has accepted the text, so bad input is skipped instead of throwing.
If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then  
		' CDec turns the accepted text into a Decimal, so "12" is stored as 12D to match the
		' "Decimal" type name.
		m_DataQuery.AddCriteria("Item_Image_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
''' <summary>
''' Unlike the equality filter, zero is accepted here: "0" adds Item_Image_ID &gt; 0. The caller's
''' string is passed on unconverted, with "Decimal" as its type name.
''' </summary>
Public Sub SetWhere_Item_Image_ID_GreaterThan(ByVal value As String)
 If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then  
		m_DataQuery.AddCriteria("Item_Image_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub
Public Sub SetWhere_Item_Image_ID_IN_List(ByVal values As List(Of String))
' Count is read directly, so values must not be Nothing. An empty list adds no filter, and the
' list's entries are not checked as numbers.
If values.Count > 0 Then
' The IN condition is built by setting fields on the object returned from
' DataQuery.NewQueryCriteria, not through AddCriteria. The column name, InQuery operator and list
' are filled in one at a time.
Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
  dqc.colname = "Item_Image_ID"
  dqc.op = GalriVik.DataqueryOps.InQuery
  dqc.StaticInValues = values
  End If
	End Sub

	Public Sub SetWhere_Item_Image_ID_IsNull()
		' A null test needs no comparison value, so String.Empty fills the value argument while
		' "Decimal" still names the column type.
		m_DataQuery.AddCriteria("Item_Image_ID", string.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

Public Sub SetWhere_Item_Image_ID_IsNotNull()
	m_DataQuery.AddCriteria("Item_Image_ID", string.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub


	''' <summary>
	''' Follows the same rules as the Item_Image_ID filter. Negative numbers pass the nonzero test,
	''' so "-5" adds Item_ID = -5D.
	''' </summary>
	Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
			m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Any numeric text is taken, including "0" and negatives. "-1" adds Item_ID &gt; "-1", with
	''' the value left as a string.
	''' </summary>
	Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
			m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub

    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' Item_ID list filter: a Nothing list fails on Count, and an empty one adds nothing.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Item_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        ' The IsNull and IsNotNull pair for Item_ID take no argument, so they can't be skipped by
        ' input checks the way the valued filters can.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text filters only require a non-blank value. Trim is used only for that test, so " A " is
    ''' stored with its spaces and is compared as-is.
    ''' </summary>
    Public Sub SetWhere_Item_Path_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Path_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The trailing True argument is passed on every Contains, StartsWith, EndsWith and
    ''' EqualsNoCase call for text columns. It is left off for plain equality.
    ''' </summary>
    Public Sub SetWhere_Item_Path_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Path_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Item_Path_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Path_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Item_Path_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Path_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The only difference from SetWhere_Item_Path_TX_Equals is the trailing True argument. Both
    ''' use the _Equals operator.
    ''' </summary>
    Public Sub SetWhere_Item_Path_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Path_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the operator from a short code: "C" contains, "E" or empty equals, "SW" starts-with,
    ''' "EW" ends-with, "ENC" equals with the True flag. Any other code, such as "X", adds no
    ''' filter.
    ''' </summary>
    Public Sub SetWhere_Item_Path_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Path_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Item_Path_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Item_Path_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Item_Path_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Item_Path_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Item_Path_TX_IN_List(ByVal values As List(Of String))
        ' Path list filter: the strings are handed over as given, with no blank check on the
        ' individual entries.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Item_Path_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Item_Path_TX_IsNull()
        ' Path null tests use the "String" type name, matching the other Item_Path_TX filters.
        m_DataQuery.AddCriteria("Item_Path_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_Path_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Path_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


	Public Sub SetWhere_Image_BT_Equals(ByVal value As String)
	End Sub


	Public Sub SetWhere_Image_BT_IsNull()
		' Image_BT is tested only for presence or absence. Both calls pass "Byte()" as the type
		' name.
		m_DataQuery.AddCriteria("Image_BT", string.Empty, "Byte()", GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Image_BT_IsNotNull()
		m_DataQuery.AddCriteria("Image_BT", string.Empty, "Byte()", GalriVik.DataqueryOps.IsNotNull)
	End Sub

    Public Sub SetWhere_Primary_YN_Equals(ByVal value As String)
        ' The text passed is not limited to any set of codes. "y" with this method and "y" with
        ' SetWhere_Primary_YN_EqualsNoCase differ only by the True argument passed along.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Primary_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Primary_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Primary_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Primary_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' For example, ("Y", "SW") adds a starts-with filter on Primary_YN with the True flag. ("Y",
    ''' "") falls to plain equality.
    ''' </summary>
    Public Sub SetWhere_Primary_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Primary_YN_IN_List(ByVal values As List(Of String))
        ' Primary_YN list filter follows the same Count rule: Nothing throws and an empty list
        ' adds nothing.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Primary_YN"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Primary_YN_IsNull()
        ' Passes String.Empty for the value, since the null test compares against nothing.
        m_DataQuery.AddCriteria("Primary_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Primary_YN_IsNotNull()
        m_DataQuery.AddCriteria("Primary_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

	''' <summary>
	''' IsDate gates the conversion, so only text that CDate can parse is filtered on, and the
	''' parsed DateTime is stored. No TruncDate flag is set here, unlike the range and DateTrunc
	''' filters.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' The short overload always asks for date truncation by passing True.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Creat_DT_Range(StartValue, EndValue, True)
	End Sub
	''' <summary>
	''' A blank or Nothing StartValue adds nothing, whatever EndValue holds. A StartValue that isn't
	''' a date also adds nothing, even when EndValue is valid.
	''' </summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' When both ends parse as dates, one Between criterion carries the start in value and
			' the end in Endvalue.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim dqc = m_DataQuery.NewQueryCriteria
				dqc.colname = "Creat_DT"
				dqc.value = CDate(StartValue)
				dqc.Endvalue = CDate(EndValue)
				dqc.op = GalriVik.DataqueryOps.Between
				' The caller's truncation choice goes onto the criterion as is. Through the
				' two-argument overload this is True.
				dqc.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim dqc = m_DataQuery.NewQueryCriteria
				dqc.colname = "Creat_DT"
				dqc.value = CDate(StartValue)
				dqc.op = GalriVik.DataqueryOps._Equals
				dqc.TruncDate = TruncDateField
				' DataType is set on this single-date branch, since the criterion is built
				' directly rather than through AddCriteria.
				dqc.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Produces the same criterion as SetWhere_Creat_DT_Range with a valid start, an unusable end
	''' and the default truncation: _Equals with TruncDate True.
	''' </summary>
	Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			Dim dqc = m_DataQuery.NewQueryCriteria
			dqc.colname = "Creat_DT"
			dqc.value = CDate(value)
			dqc.op = GalriVik.DataqueryOps._Equals
			dqc.TruncDate = True
			dqc.DataType = "DateTime"
		End If
  End Sub
	''' <summary>
	''' The DateTime parameter skips any parsing or blank check. A caller passing Nothing here gets
	''' DateTime.MinValue in Visual Basic, and that is filtered on.
	''' </summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Takes a typed DateTime as well, so every call adds a condition. Combined with the
	''' GreaterThan call, it gives an open interval without the Between operator.
	''' </summary>
	Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Creat_DT_IsNull()
		' Creat_DT null tests need no date, so String.Empty stands in the value slot with the
		' "DateTime" type name.
		m_DataQuery.AddCriteria("Creat_DT", string.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Creat_DT_IsNotNull()
		m_DataQuery.AddCriteria("Creat_DT", string.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

    ''' <summary>
    ''' Creat_BY is filtered as free text. A value of only spaces is dropped, but leading and
    ''' trailing spaces in other values are kept.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as the other text dispatchers. For example, ("adm", "C") adds a
    ''' contains filter on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' Creat_BY list filter: each entry goes through untouched, and an empty list adds no IN
        ' condition.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Creat_BY"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        ' Null tests on Creat_BY ignore input and always add their condition.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

	''' <summary>
	''' Follows the same parse-then-store rule as the Creat_DT equality filter, applied to Mod_DT.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	''' <summary>
	''' Defaults TruncDateField to True for Mod_DT ranges.
	''' </summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		SetWhere_Mod_DT_Range(StartValue, EndValue, True)
	End Sub
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
		' The start value decides whether anything is added. A blank start with a valid end still
		' adds nothing for Mod_DT.
		If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
			' Both ends valid gives one Between criterion on Mod_DT, with the start in value and
			' the end in Endvalue.
			If IsDate(StartValue) AndAlso IsDate(EndValue) Then
				Dim dqc = m_DataQuery.NewQueryCriteria
				dqc.colname = "Mod_DT"
				dqc.value = CDate(StartValue)
				dqc.Endvalue = CDate(EndValue)
				dqc.op = GalriVik.DataqueryOps.Between
				dqc.TruncDate = TruncDateField
			ElseIf IsDate(StartValue) Then
				Dim dqc = m_DataQuery.NewQueryCriteria
				dqc.colname = "Mod_DT"
				dqc.value = CDate(StartValue)
				dqc.op = GalriVik.DataqueryOps._Equals
				dqc.TruncDate = TruncDateField
				dqc.DataType = "DateTime"
			End If
		End If
	End Sub
	''' <summary>
	''' Equality on Mod_DT with TruncDate forced to True, whatever the caller might pass elsewhere.
	''' </summary>
	Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
			Dim dqc = m_DataQuery.NewQueryCriteria
			dqc.colname = "Mod_DT"
			dqc.value = CDate(value)
			dqc.op = GalriVik.DataqueryOps._Equals
			dqc.TruncDate = True
			dqc.DataType = "DateTime"
		End If
  End Sub
	''' <summary>
	''' No validation. Every call adds Mod_DT &gt; value, including DateTime.MinValue when Nothing
	''' is passed.
	''' </summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
	End Sub
	''' <summary>
	''' Pairs with the GreaterThan filter to bound Mod_DT on both sides without building a Between
	''' criterion.
	''' </summary>
	Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
		m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
	End Sub
	Public Sub SetWhere_Mod_DT_IsNull()
		' Mod_DT null tests take no argument and so are added unconditionally.
		m_DataQuery.AddCriteria("Mod_DT", string.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
	End Sub
	Public Sub SetWhere_Mod_DT_IsNotNull()
		m_DataQuery.AddCriteria("Mod_DT", string.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
	End Sub

    ''' <summary>
    ''' Mod_BY equality adds no trailing flag, which keeps it apart from
    ''' SetWhere_Mod_BY_EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' ("x", "EW") gives an ends-with filter on Mod_BY. ("x", "ENC") gives flagged equality. ("x",
    ''' "Q") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' Mod_BY list filter: requires a non-Nothing list and skips an empty one.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Mod_BY"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

	''' <summary>
	''' Activ_YN equality accepts any non-blank text. Nothing limits it to particular letters.
	''' </summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
		End If
	End Sub
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' Same as the Activ_YN equality filter apart from the True argument passed to AddCriteria.
	''' </summary>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
			If Not value Is Nothing AndAlso  Not String.IsNullOrEmpty(value.Trim) Then
					m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals,True)
			End If
    End Sub
	''' <summary>
	''' Shares the option codes of the other text dispatchers. A Nothing or empty QueryOption gives
	''' unflagged equality on Activ_YN.
	''' </summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
  If Not value Is Nothing AndAlso  Not String.IsNullOrEmpty(value.Trim) Then
			If QueryOption = "C" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains,True)
			ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
			ElseIf QueryOption = "SW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith,True)
			ElseIf QueryOption = "EW" Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith,True)
			ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
				m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals,True)
			End If
			End If
	End Sub

    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' Activ_YN list filter: a list of zero entries adds no IN condition.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Activ_YN"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

	Public Sub SetWhere_Activ_YN_IsNull()
		' Null tests on Activ_YN use the "String" type name and need no value.
		m_DataQuery.AddCriteria("Activ_YN", string.Empty, "String", GalriVik.DataqueryOps.IsNull)
	End Sub

Public Sub SetWhere_Activ_YN_IsNotNull()
	m_DataQuery.AddCriteria("Activ_YN", string.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
	End Sub

    ''' <summary>
    ''' Web_Link_ID is typed "String" here, so unlike the Decimal ID columns there is no numeric or
    ''' zero check. "0" and "007" are kept as text.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Web_Link_ID_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Link_ID_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Link_ID_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Link_ID_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' For example, ("12", "SW") adds a starts-with text match on Web_Link_ID, not a numeric
    ''' comparison.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Web_Link_ID_IN_List(ByVal values As List(Of String))
        ' Web_Link_ID list entries are strings and are not checked as numbers.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Web_Link_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Web_Link_ID_IsNull()
        ' Null tests on Web_Link_ID are added on every call.
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Web_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Name_TX equality keeps the caller's text unchanged apart from rejecting a blank value.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Name_TX_Equals only by passing True as the last argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' ("abc", "C") gives a contains filter on Name_TX. An option of "E", empty or Nothing gives
    ''' unflagged equality.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' Name_TX list filter: Nothing fails on Count, and an empty list is ignored.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Name_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        ' Null tests on Name_TX take no input.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Alt_Text_TX equality follows the text rule: rejected only when null or all spaces.
    ''' </summary>
    Public Sub SetWhere_Alt_Text_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Alt_Text_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Alt_Text_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Alt_Text_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The flagged equality on Alt_Text_TX is also what the dispatcher gives for option "ENC".
    ''' </summary>
    Public Sub SetWhere_Alt_Text_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' An unrecognised code such as "CW" adds no Alt_Text_TX filter, and no error is raised.
    ''' </summary>
    Public Sub SetWhere_Alt_Text_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Alt_Text_TX_IN_List(ByVal values As List(Of String))
        ' Alt_Text_TX list filter hands the caller's list to StaticInValues when it has at least
        ' one entry.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Alt_Text_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Alt_Text_TX_IsNull()
        ' Alt_Text_TX null tests fill the value slot with String.Empty.
        m_DataQuery.AddCriteria("Alt_Text_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Alt_Text_TX_IsNotNull()
        m_DataQuery.AddCriteria("Alt_Text_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Image_Dimensions_TX is compared as text, so the exact string a caller passes must match the
    ''' stored text for equality.
    ''' </summary>
    Public Sub SetWhere_Image_Dimensions_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Image_Dimensions_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Image_Dimensions_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Image_Dimensions_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same operator as SetWhere_Image_Dimensions_TX_Equals, with the True flag added.
    ''' </summary>
    Public Sub SetWhere_Image_Dimensions_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Contains, starts-with and ends-with all carry the True flag. Only the "E", empty or Nothing
    ''' option leaves it off.
    ''' </summary>
    Public Sub SetWhere_Image_Dimensions_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Image_Dimensions_TX_IN_List(ByVal values As List(Of String))
        ' Image_Dimensions_TX list filter: an empty list adds nothing.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Image_Dimensions_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Image_Dimensions_TX_IsNull()
        ' Null tests on Image_Dimensions_TX are added unconditionally.
        m_DataQuery.AddCriteria("Image_Dimensions_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Image_Dimensions_TX_IsNotNull()
        m_DataQuery.AddCriteria("Image_Dimensions_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


	''' <summary>
	''' Image_FileSize_NR equality follows the Decimal rules. "2048" filters on 2048D, while "0"
	''' adds nothing, so a zero size can't be matched through this method.
	''' </summary>
	Public Sub SetWhere_Image_FileSize_NR_Equals(ByVal value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then  
		m_DataQuery.AddCriteria("Image_FileSize_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
		End If
	End Sub
''' <summary>
''' Zero passes here, so "0" adds Image_FileSize_NR &gt; 0. The value stays as the caller's string.
''' </summary>
Public Sub SetWhere_Image_FileSize_NR_GreaterThan(ByVal value As String)
 If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then  
		m_DataQuery.AddCriteria("Image_FileSize_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
		End If
	End Sub
Public Sub SetWhere_Image_FileSize_NR_IN_List(ByVal values As List(Of String))
' Image_FileSize_NR list filter: entries are not checked as numbers, and an empty list adds
' nothing.
If values.Count > 0 Then
Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
  dqc.colname = "Image_FileSize_NR"
  dqc.op = GalriVik.DataqueryOps.InQuery
  dqc.StaticInValues = values
  End If
	End Sub

	Public Sub SetWhere_Image_FileSize_NR_IsNull()
		' A null test on the size column needs no value. String.Empty fills the slot with the
		' "Decimal" type name.
		m_DataQuery.AddCriteria("Image_FileSize_NR", string.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
	End Sub

Public Sub SetWhere_Image_FileSize_NR_IsNotNull()
	' The counterpart of the size null test, likewise added on every call.
	m_DataQuery.AddCriteria("Image_FileSize_NR", string.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
	End Sub

End Class
