' Turns caller-supplied strings, string lists and dates into filter criteria on a query object
' that comes from GalriVik.BaseQueryHelper, one column at a time, from Ref_Nutrition_Facts_ID
' through Eplum_CD. Each SetWhere method first checks its input. It then either calls
' m_DataQuery.AddCriteria with a column name, a value, a type name and an operator, or fills in a
' criterion obtained from NewQueryCriteria. Input that fails the check adds nothing, so a blank
' search field leaves the query as it was. Text columns get exact, substring, prefix, suffix,
' no-case, option-code, list and null filters, and numeric columns get equality, lower-bound, list
' and null filters. Date columns get equality, range, day-truncated and open-ended comparisons.
' The class declares no fields, so all state lives in the inherited query object.
Option Explicit On
Option Strict On

''' <summary>
''' Every method here writes into m_DataQuery or DataQuery, both of which come from the base class.
''' Each call makes at most one AddCriteria or NewQueryCriteria call.
''' </summary>
Public Class HQRefNutritionFactsQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Adds an exact match on the ID only when the text is non-blank, numeric and non-zero. For
    ''' example, "42" adds Ref_Nutrition_Facts_ID = 42 as a Decimal, while "0", "0.00", "abc", "   "
    ''' and Nothing all add nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_Equals(ByVal value As String)
        ' AndAlso short-circuits, so value.Trim is never reached when value is Nothing, and
        ' IsNumeric only runs on text that holds more than spaces.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Zero counts as "no ID given": CDbl turns both "0" and "0.000" into 0.0, and the
            ' criterion is then skipped.
            If CDbl(value) <> 0.0 Then
                ' The text is converted to Decimal before it is handed over. The GreaterThan
                ' variant below instead passes the original string with the type name "Decimal".
                m_DataQuery.AddCriteria("Ref_Nutrition_Facts_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lower bound on the ID. Unlike the Equals variant there is no zero check, so "0" does add ID
    ''' &gt; 0. A negative number such as "-3" also passes IsNumeric and is sent as written.
    ''' </summary>
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Nutrition_Facts_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN criterion from the given strings. The values list must not be Nothing, because
    ''' Count is read without a check. An empty list adds no criterion at all, rather than one that
    ''' matches no rows.
    ''' </summary>
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion is created through the DataQuery member and filled field by field,
            ' because a list goes into StaticInValues and AddCriteria is only ever called here
            ' with a single value.
            With DataQuery.NewQueryCriteria
                .colname = "Ref_Nutrition_Facts_ID"
                .op = GalriVik.DataqueryOps.InQuery
                ' The caller's list object itself is assigned, and its entries get no numeric or
                ' blank check, so a "0" entry is kept even though the Equals method would drop it.
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null tests need no operand, so String.Empty fills the value slot; only the column, the type
    ''' name and the operator carry meaning.
    ''' </summary>
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Nutrition_Facts_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Nutrition_Facts_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Blank means Nothing, empty, or whitespace only. The trimmed copy is used just for that test
    ''' and the value is passed untrimmed, so " Fat " is sent with its spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Name_TX. This call, like the StartsWith, EndsWith and EqualsNoCase calls,
    ''' passes a trailing True to AddCriteria that the plain Equals call leaves out.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Name_TX with the same blank rule. For example, "Sod" is passed as given, and
    ''' whitespace-only input is dropped.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Name_TX. It uses the same guard and trailing True as the Contains and
    ''' StartsWith calls; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same column, value and _Equals operator as SetWhere_Name_TX_Equals. The trailing
    ''' True argument is the only thing that separates the two calls.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the operator from a short code: "C" for contains, "E" or empty for equals, "SW" for
    ''' starts with, "EW" for ends with, and "ENC" for equals with the True flag. Codes are compared
    ''' exactly, so "c" or "sw" match no branch, and the call adds nothing once the value has passed
    ''' its blank check.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then ' Contains
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then  ' equals
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' starts with
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' ends with
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Works the same way as the ID list filter: it needs a non-empty list, and it stores the list
    ''' as is in StaticInValues with the InQuery operator.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Matches rows whose Name_TX is null. The type name stays "String" even though no value is
    ''' compared.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zenviria_CD gets the same set of text filters as Name_TX and differs only in the column name
    ''' passed on. Here it is an exact match, without the True flag.
    ''' </summary>
    Public Sub SetWhere_Zenviria_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zenviria_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on the code. Blank input is skipped, so an empty search box can be forwarded
    ''' without a check by the caller.
    ''' </summary>
    Public Sub SetWhere_Zenviria_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zenviria_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Zenviria_CD, passing the value untrimmed and the True flag.
    ''' </summary>
    Public Sub SetWhere_Zenviria_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zenviria_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Zenviria_CD; it uses the same guard as the other text filters.
    ''' </summary>
    Public Sub SetWhere_Zenviria_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zenviria_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' An exact match like SetWhere_Zenviria_CD_Equals, but with the trailing True argument added.
    ''' </summary>
    Public Sub SetWhere_Zenviria_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zenviria_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX. An unknown code such as "X" passes the blank
    ''' check on the value, then falls through every branch and leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Zenviria_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then ' Contains
                m_DataQuery.AddCriteria("Zenviria_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then  ' equals
                m_DataQuery.AddCriteria("Zenviria_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' starts with
                m_DataQuery.AddCriteria("Zenviria_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' ends with
                m_DataQuery.AddCriteria("Zenviria_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Zenviria_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' List filter on Zenviria_CD. An empty list adds nothing, and a Nothing list fails at the
    ''' Count read.
    ''' </summary>
    Public Sub SetWhere_Zenviria_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Zenviria_CD"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null and not-null tests on Zenviria_CD; they pass String.Empty as the unused value.
    ''' </summary>
    Public Sub SetWhere_Zenviria_CD_IsNull()
        m_DataQuery.AddCriteria("Zenviria_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Zenviria_CD_IsNotNull()
        m_DataQuery.AddCriteria("Zenviria_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Value_YN is handled as free text. Nothing limits the value to a set of letters, so "yes" or
    ''' "Y " is passed on unchanged.
    ''' </summary>
    Public Sub SetWhere_Value_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Value_YN with the True flag. For example, "Y" would also match longer
    ''' stored text that contains that letter.
    ''' </summary>
    Public Sub SetWhere_Value_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Value_YN; whitespace-only input is dropped.
    ''' </summary>
    Public Sub SetWhere_Value_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Value_YN; the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Value_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' An exact match on Value_YN that carries the trailing True, unlike SetWhere_Value_YN_Equals.
    ''' </summary>
    Public Sub SetWhere_Value_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' For example, value "N" with QueryOption "SW" adds a StartsWith criterion with the True flag,
    ''' while the same value with "" adds a plain equals criterion without it.
    ''' </summary>
    Public Sub SetWhere_Value_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then ' Contains
                m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then  ' equals
                m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' starts with
                m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' ends with
                m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' List filter on Value_YN. The entries are stored as given, with no blank filtering of
    ''' individual items.
    ''' </summary>
    Public Sub SetWhere_Value_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Value_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null test on Value_YN, typed as "String".
    ''' </summary>
    Public Sub SetWhere_Value_YN_IsNull()
        m_DataQuery.AddCriteria("Value_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Value_YN_IsNotNull()
        m_DataQuery.AddCriteria("Value_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Percentage_Value_YN follows the same text pattern. An exact match is added only for a
    ''' non-blank value.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Percentage_Value_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Percentage_Value_YN.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Percentage_Value_YN.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' An exact match with the True flag; the column, value and operator are identical to the
    ''' Equals variant.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same code dispatch as the other text columns. An empty or Nothing QueryOption gives
    ''' a plain equals, and unrecognised codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then ' Contains
                m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then  ' equals
                m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' starts with
                m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' ends with
                m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' List filter on Percentage_Value_YN; the list must be non-empty to take effect.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Percentage_Value_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null and not-null tests on Percentage_Value_YN with an empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_YN_IsNull()
        m_DataQuery.AddCriteria("Percentage_Value_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Percentage_Value_YN_IsNotNull()
        m_DataQuery.AddCriteria("Percentage_Value_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Unit_Of_Measure_TX uses the text pattern; for example, "g" is passed as an exact string
    ''' match.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on the unit text with the True flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on the unit text.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on the unit text.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Exact match on the unit text with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' For example, value "mg" with "EW" adds an EndsWith criterion, and with "E" adds a plain
    ''' equals. With "ENC" it adds equals plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then ' Contains
                m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then  ' equals
                m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' starts with
                m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' ends with
                m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' List filter on Unit_Of_Measure_TX, passed to StaticInValues without changes.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Unit_Of_Measure_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null test on Unit_Of_Measure_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Of_Measure_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Unit_Of_Measure_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Of_Measure_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Daily_NR follows the numeric ID pattern: "2000" adds Daily_NR = 2000 as a Decimal, but "0"
    ''' is skipped. A zero can still be matched through SetWhere_Daily_NR_IN_List, which does no
    ''' numeric or zero check.
    ''' </summary>
    Public Sub SetWhere_Daily_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' CDbl is used only for the zero test; the value that is sent comes from the separate
            ' Decimal conversion on the next line.
            If CDbl(value) <> 0.0 Then
                m_DataQuery.AddCriteria("Daily_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lower bound on Daily_NR. Zero is accepted here, and the raw string is sent with the
    ''' "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Daily_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Daily_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Daily_NR. The entries stay strings and are not checked to be numeric.
    ''' </summary>
    Public Sub SetWhere_Daily_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Daily_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null test on Daily_NR, typed as "Decimal".
    ''' </summary>
    Public Sub SetWhere_Daily_NR_IsNull()
        m_DataQuery.AddCriteria("Daily_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Daily_NR_IsNotNull()
        m_DataQuery.AddCriteria("Daily_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sort_Order_TX is filtered as a Decimal here. The value must be numeric and non-zero, and it
    ''' is converted before it is sent, so "3" becomes 3.
    ''' </summary>
    Public Sub SetWhere_Sort_Order_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0.0 Then
                m_DataQuery.AddCriteria("Sort_Order_TX", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lower bound on Sort_Order_TX. There is no zero check, so "0" adds a criterion for values
    ''' above zero.
    ''' </summary>
    Public Sub SetWhere_Sort_Order_TX_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sort_Order_TX", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Sort_Order_TX, taking the string list as given.
    ''' </summary>
    Public Sub SetWhere_Sort_Order_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Sort_Order_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null and not-null tests on Sort_Order_TX, carrying the type name "Decimal".
    ''' </summary>
    Public Sub SetWhere_Sort_Order_TX_IsNull()
        m_DataQuery.AddCriteria("Sort_Order_TX", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sort_Order_TX_IsNotNull()
        m_DataQuery.AddCriteria("Sort_Order_TX", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The text must pass IsDate, and CType then converts it with the same parsing rules. No
    ''' TruncDate flag is set on this path, unlike SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' An overload that always truncates: it forwards to the three-argument version with
    ''' TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Needs a non-blank StartValue. When both ends parse, it adds one Between criterion from start
    ''' to end; when only the start parses, it adds an equality on the start date. A blank or
    ''' Nothing start adds nothing, even when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate returns False for Nothing, so an EndValue of Nothing or unparseable text
            ' sends control to the Else branch instead of raising an error.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    ' There is no check that the start comes before the end; the two dates go into
                    ' value and Endvalue in the order given.
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    .op = GalriVik.DataqueryOps.Between
                    ' TruncDate comes straight from the caller, so the two-argument overload
                    ' always sets it to True, while direct callers may pass False.
                    .TruncDate = TruncDateField
                End With
            Else
                ' StartValue has already passed the blank check, so this test fails only when the
                ' start text is not a date. In that case nothing is added, whatever EndValue
                ' holds.
                If IsDate(StartValue) Then
                    With Me.m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .value = CType(StartValue, Date)
                        .op = GalriVik.DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gives the same criterion as the start-only branch of SetWhere_Creat_DT_Range when that
    ''' method is called with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CType(value, Date)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime rather than a string, so there is no parsing or blank check. Whatever value
    ''' arrives, including a default DateTime, becomes the bound.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Upper bound on Creat_DT with LessThan. Combined with SetWhere_Creat_DT_GreaterThan it gives
    ''' two separate criteria instead of the single Between criterion built by the range method.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub
    ''' <summary>
    ''' Null test on Creat_DT, typed as "DateTime" with an empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Creat_BY uses the text pattern; this is the exact match without the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Creat_BY; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Exact match on Creat_BY with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as the other text columns. For example, ("abc", "C") adds
    ''' Contains, and ("abc", "x") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then ' Contains
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then  ' equals
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' starts with
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' ends with
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' List filter on Creat_BY; an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Creat_BY"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null and not-null tests on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Date equality on Mod_DT. The text must pass IsDate before CType converts it, and no
    ''' truncation flag is set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument Mod_DT range method with truncation on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Follows the same rules as SetWhere_Creat_DT_Range, applied to Mod_DT. A parseable start with
    ''' an end of "n/a" gives one equality on the start date. Both parseable give Between, and a
    ''' blank start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both ends must parse for the Between branch; a parseable end alone is never used.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' This is reached when the end failed to parse. The start is tested again, and
                ' nothing is added if it is not a date either.
                If IsDate(StartValue) Then
                    With Me.m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .value = CType(StartValue, Date)
                        .op = GalriVik.DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Single-day match on Mod_DT with TruncDate forced to True, the same as the start-only range
    ''' branch with truncation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CType(value, Date)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' DateTime parameter with no guard; the value goes straight to a GreaterThan criterion on
    ''' Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Strict upper bound on Mod_DT, with no validation of the DateTime passed in.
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
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Mod_BY uses the text pattern; this is the exact match on non-blank input.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Exact match on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same code dispatch as SetWhere_Creat_BY, applied to Mod_BY. Codes are
    ''' case-sensitive, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then ' Contains
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then  ' equals
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' starts with
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' ends with
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' List filter on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Mod_BY"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null and not-null tests on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Activ_YN is filtered as free text like Value_YN; the value is not restricted to any set of
    ''' letters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Exact match on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' For example, ("Y", "E") adds a plain equality on Activ_YN, and ("Y", "ENC") adds the same
    ''' equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then ' Contains
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then  ' equals
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' starts with
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' ends with
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' List filter on Activ_YN, stored as given.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Activ_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Eplum_CD uses the text pattern; this is the exact match without the True flag.
    ''' </summary>
    Public Sub SetWhere_Eplum_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Eplum_CD; the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Eplum_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Eplum_CD.
    ''' </summary>
    Public Sub SetWhere_Eplum_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Eplum_CD.
    ''' </summary>
    Public Sub SetWhere_Eplum_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Exact match on Eplum_CD with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Eplum_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as the other text columns. An empty QueryOption gives plain
    ''' equals, and "ENC" gives equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_Eplum_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then ' Contains
                m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then  ' equals
                m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' starts with
                m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' ends with
                m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' List filter on Eplum_CD; it needs a non-Nothing, non-empty list to add the InQuery
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Eplum_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Eplum_CD"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null and not-null tests on Eplum_CD; they pass String.Empty as the unused value.
    ''' </summary>
    Public Sub SetWhere_Eplum_CD_IsNull()
        m_DataQuery.AddCriteria("Eplum_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Eplum_CD_IsNotNull()
        m_DataQuery.AddCriteria("Eplum_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
