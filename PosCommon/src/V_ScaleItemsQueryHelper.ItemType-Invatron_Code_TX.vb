' Adds WHERE conditions for the columns of a scale items view to the query that this helper holds
' in m_DataQuery. Each setter checks the caller's input, then passes a column name, a value, a
' type label and a DataqueryOps operator to m_DataQuery.AddCriteria. Calls add up, so a caller can
' stack several filters before the query runs. Text columns offer exact, pattern, no-case and
' option-code variants, numeric columns convert the input string first, and the null tests take no
' value. The list variants build a DataQueryCriteria object from DataQuery.NewQueryCriteria and
' fill it in place.
Imports GalriVik
Imports System.Math
Imports System.ServiceModel

Partial Public Class V_ScaleItemsQueryHelper
    Inherits BaseQueryHelper

#Region "ItemType misc Functions"
    ''' <summary>
    ''' Builds a criteria object that holds the ItemType column, the InQuery operator and the
    ''' caller's list as its static values. An empty list builds nothing. values must not be
    ''' Nothing, because Count is read before any other check. The list reference itself is
    ''' assigned, so later edits to the caller's list are seen through the criteria.
    ''' </summary>
    Public Sub SetWhere_ItemType_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            With c
                .colname = "ItemType"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Passes String.Empty in the value slot because a null test has no comparison value; "String"
    ''' is the type label that goes with the column.
    ''' </summary>
    Public Sub SetWhere_ItemType_IsNull()
        Me.m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mirror of the null test; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_ItemType_IsNotNull()
        Me.m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Override_Desc_YN Where Functions"
    ''' <summary>
    ''' Nothing exits before Trim is called, because Trim on Nothing would throw. Empty or
    ''' whitespace-only input adds no condition. The check trims, but the untrimmed string is what
    ''' gets stored, so " Y" keeps its leading space.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Pattern searches pass True as the fifth AddCriteria argument, and plain Equals does not; the
    ''' same input guards apply.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guards as Contains, with the startswith operator.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guards as Contains, with the endswith operator.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from the plain Equals setter only by the extra True argument, the same flag that the
    ''' pattern searches pass.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the operator from a short code: "C" contains, "E" or empty exact, "SW" starts with,
    ''' "EW" ends with, "ENC" equals with the True flag. Any other code, for example "GT", falls
    ''' through every branch and adds nothing. Example: ("N", "SW") adds a startswith condition on
    ''' "N".
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same shape as the ItemType list builder: an empty list builds nothing and a Nothing list
    ''' throws on Count.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            With c
                .colname = "Override_Desc_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null test on the override flag column; the value slot stays empty.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null counterpart of the test above.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Scale_Desc_TX Where Functions"
    ''' <summary>
    ''' Exact match on the scale description. Blank input is ignored rather than turned into a match
    ''' on the empty string.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains search on the description. "  " is skipped, but "ham " is sent with its trailing
    ''' space.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with search, guarded the same way as Contains.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with search, guarded the same way.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as the Equals setter above, plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option-code dispatcher for the description. ("Ham", "C") adds a contains condition, and
    ''' ("Ham", "") adds a plain exact match.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            ' Each code is compared with the whole option string. A code such as "C " with a
            ' trailing space matches no branch and adds nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds an InQuery criteria for the description column from the list.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            With c
                .colname = "Scale_Desc_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null test for the description, labelled "String".
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test for the description.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Wrapped_Tare_Wght_NR Where Functions"
    ''' <summary>
    ''' Numeric exact match. The input passes four gates in order: Nothing, blank, not numeric,
    ''' equal to zero. Only then is it converted with CDec. Example: "0.25" becomes 0.25D and is
    ''' added; "0", "0.00" and "abc" add nothing.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        ' Trim is safe here because Nothing was rejected on the previous line.
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' IsNumeric runs before the CDbl and CDec conversions so that text such as "n/a" cannot
        ' make them throw.
        If IsNumeric(value) = False Then Exit Sub
        ' Zero counts as "no filter", so an exact search for a tare of 0 cannot be expressed
        ' through this setter.
        If CDbl(value) = 0 Then Exit Sub
        ' The value goes in as a Decimal, matching the "Decimal" type label.
        Me.m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Unlike Equals, this setter has no zero gate and passes the raw string rather than a
    ''' converted Decimal. "0" therefore adds a greater-than-0 condition, and "-1" adds greater-than
    ''' -1.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        ' The string is passed as is; only the "Decimal" label marks it as numeric.
        Me.m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.greaterthan)
    End Sub
    ''' <summary>
    ''' The list values stay strings even though the column is labelled Decimal elsewhere.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            With c
                .colname = "Wrapped_Tare_Wght_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null test labelled "Decimal", to match the other setters for this column.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test for the wrapped tare.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Unwrapped_Tare_Wght_NR Where Functions"
    ''' <summary>
    ''' Same four gates as the wrapped tare Equals. For example, "1.5" gives 1.5D, while "" and "0"
    ''' add nothing.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        ' CDbl is used only for the zero test; the value that gets stored comes from CDec on the
        ' next line.
        If CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than on the unwrapped tare with no zero gate, so "0" still adds a condition.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        Me.m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.greaterthan)
    End Sub
    ''' <summary>
    ''' InQuery criteria for the unwrapped tare, built from string values.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            With c
                .colname = "Unwrapped_Tare_Wght_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null test for the unwrapped tare, labelled "Decimal".
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test for the unwrapped tare.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Ingredients_TX Where Functions"
    ''' <summary>
    ''' Exact match on the ingredients text; the whitespace-only guard applies as for the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains search on the ingredients text; "salt" matches wherever the operator places it
    ''' inside the text.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with search on the ingredients text.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with search on the ingredients text.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with the True flag, otherwise identical to the Equals setter above.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for the ingredients text. ("salt", "EW") adds endswith, and ("salt", "X") adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery criteria builder for the ingredients text.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            With c
                .colname = "Ingredients_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null test for the ingredients text.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test for the ingredients text.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Dept_Num_ID Where Functions"
    ''' <summary>
    ''' Department number exact match. Because the zero gate exists, "0" never filters. "12" becomes
    ''' 12D, and "12.7" passes IsNumeric and becomes 12.7D without rounding.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        ' A department of 0 is treated the same as no input.
        If CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Dept_Num_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than on the department number; the raw string is handed on, so "5" yields a
    ''' condition of greater than 5.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        Me.m_DataQuery.AddCriteria("Dept_Num_ID", value, "Decimal", DataqueryOps.greaterthan)
    End Sub
    ''' <summary>
    ''' InQuery criteria for department numbers; list entries are not checked with IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            With c
                .colname = "Dept_Num_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null test for the department number.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test for the department number.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Ingredients_ID Where Functions"
    ''' <summary>
    ''' Exact match on the ingredients id, with the Nothing, blank, numeric and zero gates, and
    ''' Decimal conversion.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        ' An id of 0 adds no condition.
        If CDbl(value) = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Ingredients_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than on the ingredients id. "0" is accepted here, giving greater than 0.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        Me.m_DataQuery.AddCriteria("Ingredients_ID", value, "Decimal", DataqueryOps.greaterthan)
    End Sub
    ''' <summary>
    ''' InQuery criteria builder for the ingredients id.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            With c
                .colname = "Ingredients_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null test for the ingredients id, labelled "Decimal".
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test for the ingredients id.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Shelf_Life_TX Where Functions"
    ''' <summary>
    ''' Exact match on the shelf life text; this column is a string, so no numeric checks run.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains search on the shelf life text. "3" is a valid input, since only emptiness is
    ''' checked.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with search on the shelf life text.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with search on the shelf life text.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Shelf life Equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for the shelf life text. ("7", "E") and ("7", "") both add a plain exact match.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery criteria builder for the shelf life text.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            With c
                .colname = "Shelf_Life_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null test for the shelf life text.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test for the shelf life text.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Product_Life_TX Where Functions"
    ''' <summary>
    ''' Exact match on the product life text; it is stored as a string even when the text looks
    ''' numeric.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains search on the product life text.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with search on the product life text.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with search on the product life text.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Product life Equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for the product life text; an option of Nothing behaves like "E".
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery criteria builder for the product life text.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            With c
                .colname = "Product_Life_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null test for the product life text.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test for the product life text.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Invatron_Code_TX Where Functions"
    ''' <summary>
    ''' Exact match on the code column of the last region. Blank codes are skipped, but codes with
    ''' surrounding spaces are kept whole.
    ''' </summary>
    Public Sub SetWhere_Invatron_Code_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains search on the code column.
    ''' </summary>
    Public Sub SetWhere_Invatron_Code_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps.contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with search on the code column, useful for a code prefix such as "A1".
    ''' </summary>
    Public Sub SetWhere_Invatron_Code_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with search on the code column.
    ''' </summary>
    Public Sub SetWhere_Invatron_Code_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Code column Equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_Invatron_Code_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for the code column. ("A1", "SW") adds startswith, and ("A1", "ENC") adds Equals
    ''' with the True flag.
    ''' </summary>
    Public Sub SetWhere_Invatron_Code_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Invatron_Code_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
#End Region

End Class
