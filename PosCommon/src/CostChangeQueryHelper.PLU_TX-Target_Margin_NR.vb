Imports GalriVik

Partial Public Class CostChangeQueryHelper
Inherits BaseQueryHelper

#Region "Where Clause Helper Methods"

    ''' <summary>
    ''' Set Where Clause Helper Method For:  PLU_TX
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            ' A Nothing, empty or whitespace-only value leaves the query unchanged instead of
            ' matching blank text. OrElse stops before Trim when value is Nothing.
            Exit Sub
        End If

        ' The value is passed untrimmed, so " abc " is searched with its spaces. Only the blank
        ' check trims.
        m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  PLU_TX
    ''' </summary>
    Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  PLU_TX
    ''' </summary>
    Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  PLU_TX
    ''' </summary>
    Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing Then
            ' Nothing has to be tested before Trim is called on it. Splitting the test into two
            ' branches has the same effect as the single OrElse check in the other methods.
            Exit Sub
        ElseIf String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' This differs from a plain Equals call only by the trailing True argument.
        m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  PLU_TX
    ''' </summary>
    Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Only the codes "C", "E", "SW", "EW", "ENC" and the empty string add a criterion. Any
        ' other code returns without filtering and raises no error.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' This branch catches an empty QueryOption, and also Nothing, because VB string
            ' comparison treats Nothing as an empty string. Both get Equals without the trailing
            ' True.
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Only "ENC" reaches this branch, because an empty option is already taken by the "E"
            ' branch above.
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Set Where Clause helper method
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IN_List(ByVal values As List(Of String))

        'Make sure we have a value
        If values.Count <= 0 Then
            ' The values list must not be Nothing, because Count is read without a check. An empty
            ' list adds no filter.
            Exit Sub
        End If

        ' The criteria object comes from MyBase.DataQuery.NewQueryCriteria, not from AddCriteria.
        ' Only the column, the operator and the list are set here; no data type is set.
        Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        crit.colname = "PLU_TX"
        crit.op = GalriVik.DataqueryOps.InQuery


        ' List entries are not trimmed or checked, so blank entries pass through unlike in the
        ' single-value methods.
        crit.StaticInValues = values

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNull()

        ' An IsNull filter takes no input. String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNotNull()

        ' This takes no input, so it always adds a criterion when called.
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Override_Desc_YN
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_Equals(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            ' Blank input is skipped, the same as for the text columns.
            Exit Sub
        End If

        ' This uses the plain Equals call without the trailing True argument that EqualsNoCase
        ' passes.
        m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Override_Desc_YN
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_Contains(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Override_Desc_YN
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_StartsWith(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Override_Desc_YN
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_EndsWith(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Override_Desc_YN
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_EqualsNoCase(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing Then
            ' Nothing is checked first so that Trim never runs on it.
            Exit Sub
        ElseIf String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Override_Desc_YN
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN(ByVal value As String, ByVal QueryOption As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Unknown codes add nothing. An empty or Nothing option falls into the "E" branch.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Only "ENC" reaches here. The empty-string test is already consumed above.
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Set Where Clause helper method
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IN_List(ByVal values As List(Of String))

        'Make sure we have a value
        If values.Count <= 0 Then
            ' values must not be Nothing. An empty list leaves the query unchanged.
            Exit Sub
        End If

        Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        crit.colname = "Override_Desc_YN"
        crit.op = GalriVik.DataqueryOps.InQuery


        ' Entries are used as given, with no blank check.
        crit.StaticInValues = values

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IsNull()

        ' This takes no input. String.Empty fills the value slot.
        m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IsNotNull()

        m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Scale_Desc_TX
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_Equals(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            ' Blank or Nothing input adds no filter.
            Exit Sub
        End If

        ' The value is passed untrimmed.
        m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Scale_Desc_TX
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_Contains(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Scale_Desc_TX
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_StartsWith(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Scale_Desc_TX
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_EndsWith(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Scale_Desc_TX
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_EqualsNoCase(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing Then
            ' Testing for Nothing first keeps Trim from being called on Nothing.
            Exit Sub
        ElseIf String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Scale_Desc_TX
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX(ByVal value As String, ByVal QueryOption As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Codes outside C, E, SW, EW and ENC add no criterion. An empty option goes to the "E"
        ' branch.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Reached only by "ENC".
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Set Where Clause helper method
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IN_List(ByVal values As List(Of String))

        'Make sure we have a value
        If values.Count <= 0 Then
            ' values must not be Nothing. An empty list skips.
            Exit Sub
        End If

        Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        crit.colname = "Scale_Desc_TX"
        crit.op = GalriVik.DataqueryOps.InQuery


        ' List entries are not trimmed or checked.
        crit.StaticInValues = values

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IsNull()

        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IsNotNull()

        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Wrapped_Tare_Wght_NR
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse value = 0 Then
            ' The order of the checks matters. IsNumeric must pass before value = 0, because that
            ' comparison converts the string to a number and would throw on text such as "abc".
            ' Zero in any spelling, such as "0" or "0.00", is skipped, so an equals filter on zero
            ' can never be added.
            Exit Sub
        End If

        ' CDec converts using the current culture. For example, "2.50" becomes 2.5D.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Wrapped_Tare_Wght_NR
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then
            ' Unlike Equals, zero is not rejected here, so "0" adds a greater-than-zero filter.
            Exit Sub
        End If

        ' The value goes in as the original string, not through CDec, with "Decimal" as the type
        ' name.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Set Where Clause helper method
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))

        'Make sure we have a value
        If values.Count <= 0 Then
            ' values must not be Nothing. An empty list adds no filter.
            Exit Sub
        End If

        Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        crit.colname = "Wrapped_Tare_Wght_NR"
        crit.op = GalriVik.DataqueryOps.InQuery


        ' Entries stay strings and are not checked with IsNumeric, even though this is a numeric
        ' column.
        crit.StaticInValues = values

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()

        ' This takes no input. The "Decimal" type name is kept even though the value is only a
        ' placeholder.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNotNull()

        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Unwrapped_Tare_Wght_NR
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse value = 0 Then
            ' IsNumeric is tested before value = 0 so that the numeric comparison never sees
            ' non-numeric text. Zero input is skipped.
            Exit Sub
        End If

        ' "12" becomes 12D through CDec, using the current culture.
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Unwrapped_Tare_Wght_NR
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then
            ' There is no zero check here, so "0" filters for values greater than zero.
            Exit Sub
        End If

        ' The raw string is passed, with no CDec conversion.
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Set Where Clause helper method
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))

        'Make sure we have a value
        If values.Count <= 0 Then
            ' values must not be Nothing. An empty list skips.
            Exit Sub
        End If

        Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        crit.colname = "Unwrapped_Tare_Wght_NR"
        crit.op = GalriVik.DataqueryOps.InQuery


        ' Entries are not checked for being numeric.
        crit.StaticInValues = values

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()

        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNotNull()

        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Ingredients_TX
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Equals(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            ' Blank or Nothing input adds no filter.
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Ingredients_TX
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Contains(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' The value is passed untrimmed.
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Ingredients_TX
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Ingredients_TX
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Ingredients_TX
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing Then
            ' Nothing must be excluded before Trim is called.
            Exit Sub
        ElseIf String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Ingredients_TX
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Unknown codes add nothing. An empty or Nothing option selects the "E" branch.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Only "ENC" reaches this branch.
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Set Where Clause helper method
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IN_List(ByVal values As List(Of String))

        'Make sure we have a value
        If values.Count <= 0 Then
            ' values must not be Nothing. An empty list leaves the query unchanged.
            Exit Sub
        End If

        Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        crit.colname = "Ingredients_TX"
        crit.op = GalriVik.DataqueryOps.InQuery


        ' Entries are used as given.
        crit.StaticInValues = values

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNull()

        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNotNull()

        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Ingredients_ID
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_Equals(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse value = 0 Then
            ' The checks short-circuit in order, so value = 0 only runs on numeric text. A zero ID
            ' is skipped, so no equals filter is added for 0.
            Exit Sub
        End If

        ' CDec turns "7" into 7D, using the current culture.
        m_DataQuery.AddCriteria("Ingredients_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Ingredients_ID
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_GreaterThan(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then
            ' Zero is accepted here, unlike in the Equals method.
            Exit Sub
        End If

        ' The original string is passed, not a converted Decimal.
        m_DataQuery.AddCriteria("Ingredients_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Set Where Clause helper method
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IN_List(ByVal values As List(Of String))

        'Make sure we have a value
        If values.Count <= 0 Then
            ' values must not be Nothing. An empty list skips.
            Exit Sub
        End If

        Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        crit.colname = "Ingredients_ID"
        crit.op = GalriVik.DataqueryOps.InQuery


        ' Entries are not checked with IsNumeric.
        crit.StaticInValues = values

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IsNull()

        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IsNotNull()

        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Shelf_Life_TX
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_Equals(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            ' Blank or Nothing input adds no filter.
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Shelf_Life_TX
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_Contains(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' The value is passed untrimmed.
        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Shelf_Life_TX
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_StartsWith(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Shelf_Life_TX
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_EndsWith(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Shelf_Life_TX
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing Then
            ' Nothing is tested before Trim.
            Exit Sub
        ElseIf String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Shelf_Life_TX
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX(ByVal value As String, ByVal QueryOption As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Codes outside the five handled ones add nothing. An empty or Nothing option goes to the
        ' "E" branch.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Only "ENC" reaches here.
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Set Where Clause helper method
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IN_List(ByVal values As List(Of String))

        'Make sure we have a value
        If values.Count <= 0 Then
            ' values must not be Nothing. An empty list skips.
            Exit Sub
        End If

        Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        crit.colname = "Shelf_Life_TX"
        crit.op = GalriVik.DataqueryOps.InQuery


        ' List entries are not trimmed or checked.
        crit.StaticInValues = values

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IsNull()

        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IsNotNull()

        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Dept_Num_ID
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_Equals(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse value = 0 Then
            ' IsNumeric has to pass before the numeric value = 0 comparison runs. A department of
            ' 0 never becomes an equals filter.
            Exit Sub
        End If

        ' "15" becomes 15D through CDec, using the current culture.
        m_DataQuery.AddCriteria("Dept_Num_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Dept_Num_ID
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_GreaterThan(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then
            ' There is no zero check here, so "0" adds a greater-than-zero filter.
            Exit Sub
        End If

        ' The value stays a string, with "Decimal" as the type name.
        m_DataQuery.AddCriteria("Dept_Num_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Set Where Clause helper method
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IN_List(ByVal values As List(Of String))

        'Make sure we have a value
        If values.Count <= 0 Then
            ' values must not be Nothing. An empty list adds no filter.
            Exit Sub
        End If

        Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        crit.colname = "Dept_Num_ID"
        crit.op = GalriVik.DataqueryOps.InQuery


        ' Entries stay strings and are not checked for being numeric.
        crit.StaticInValues = values

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IsNull()

        m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IsNotNull()

        m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Product_Life_TX
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_Equals(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            ' Blank or Nothing input adds no filter.
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Product_Life_TX
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_Contains(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' The value is passed untrimmed.
        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Product_Life_TX
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_StartsWith(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Product_Life_TX
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_EndsWith(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Product_Life_TX
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_EqualsNoCase(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing Then
            ' Nothing is excluded before Trim runs.
            Exit Sub
        ElseIf String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Product_Life_TX
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX(ByVal value As String, ByVal QueryOption As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Codes outside C, E, SW, EW and ENC add no criterion. An empty or Nothing option takes
        ' the "E" branch.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Reached only by "ENC".
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Set Where Clause helper method
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IN_List(ByVal values As List(Of String))

        'Make sure we have a value
        If values.Count <= 0 Then
            ' values must not be Nothing. An empty list skips.
            Exit Sub
        End If

        Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        crit.colname = "Product_Life_TX"
        crit.op = GalriVik.DataqueryOps.InQuery


        ' Entries are used as given, with no blank check.
        crit.StaticInValues = values

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IsNull()

        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IsNotNull()

        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Set Where Clause Helper Method For:  Target_Margin_NR
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_Equals(ByVal value As String)

        'Make sure we have a value
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse value = 0 Then
            ' The numeric checks run in order, so value = 0 only sees numeric text. A margin of
            ' zero, such as "0.0", is skipped and adds no filter.
            Exit Sub
        End If

        ' CDec turns "0.35" into 0.35D, using the current culture.
        m_DataQuery.AddCriteria("Target_Margin_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

#End Region


End Class
