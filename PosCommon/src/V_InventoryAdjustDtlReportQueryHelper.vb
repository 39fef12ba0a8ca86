' Builds the filter conditions for a query over inventory-adjustment detail rows. Each public
' setter handles one column and one comparison, and appends its condition to the data query that
' BaseQueryHelper holds. Most setters take raw text and silently add nothing when that text is
' Nothing, blank or fails to parse, so an empty input simply leaves the query unfiltered on that
' column. Numeric columns are tagged "Decimal", text columns "String" and the adjustment date
' "DateTime", and that tag travels with each condition. Every call adds another condition, so a
' caller builds a full filter by calling several setters one after another on the same instance
' before the query is run.
Imports GalriVik

''' <summary>
''' The class declares no fields of its own. Every setter works through m_DataQuery or DataQuery,
''' both inherited from BaseQueryHelper, so all conditions set on one instance end up in the same
''' query object.
''' </summary>
Public Class V_InventoryAdjustDtlReportQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' Adds an exact-match filter on Amount only when the text is not Nothing, not blank, numeric
    ''' and non-zero. For example, "12.5" adds Amount = 12.5, while "0", "0.00" or "abc" add
    ''' nothing. An exact zero is therefore treated the same as an empty field.
    ''' </summary>
    Public Sub SetWhere_Amount_Equals(ByVal value As String)
        ' This null test must come first, because value.Trim() on the next line would throw on
        ' Nothing.
        If Not value Is Nothing Then
            ' Input made only of whitespace counts as empty. The untrimmed text is still what gets
            ' parsed below, and IsNumeric tolerates surrounding spaces, so " 5" becomes 5.
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' VB's IsNumeric follows the current culture, so any decimal and group separators
                ' that the culture accepts pass here.
                If IsNumeric(value) Then
                    ' CDbl is used only for the zero test. The value actually sent to the query is
                    ' converted again with CDec, so decimal precision is kept in the condition.
                    If CDbl(value) <> 0 Then
                        ' The condition carries a Decimal value rather than the caller's string.
                        Me.m_DataQuery.AddCriteria("Amount", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, zero is allowed here: "0" adds Amount &gt; 0. The raw string is
    ''' handed to AddCriteria instead of a converted number, and the "Decimal" tag describes the
    ''' column.
    ''' </summary>
    Public Sub SetWhere_Amount_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Amount", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN condition on Amount from a list of strings. The list must not be Nothing, because
    ''' Count is read directly and would throw. An empty list adds no condition.
    ''' </summary>
    Public Sub SetWhere_Amount_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The condition comes from DataQuery.NewQueryCriteria and is filled in field by field
            ' rather than passed through AddCriteria.
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Amount"
            crit.op = DataqueryOps.InQuery
            ' The entries go in as the caller's strings, without the numeric checks that the
            ' single-value setters apply.
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Filters on Amount being null. The empty string only fills the value argument, because this
    ''' operator compares against no value.
    ''' </summary>
    Public Sub SetWhere_Amount_IsNull()
        Me.m_DataQuery.AddCriteria("Amount", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The opposite of IsNull: it keeps rows where Amount has a value. It takes no input, so it
    ''' always adds a condition.
    ''' </summary>
    Public Sub SetWhere_Amount_IsNotNull()
        Me.m_DataQuery.AddCriteria("Amount", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same rules as the Amount equality setter: input that is Nothing, blank, non-numeric or zero
    ''' adds nothing. For example, "3" adds Qty_Nr = 3 as a Decimal, while "0" is ignored.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    ' A zero quantity is skipped here. To filter for zero, another operator has to
                    ' be used.
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Qty_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, unlike the equality setter, so "0" adds Qty_Nr &gt; 0. The
    ''' numeric-looking string is passed through unconverted.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Qty_Nr", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN condition on Qty_Nr. Passing Nothing throws on Count, and an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Qty_Nr"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Filters on Qty_Nr being null. The empty value is never compared.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_IsNull()
        Me.m_DataQuery.AddCriteria("Qty_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Keeps rows where Qty_Nr is present. It always adds a condition.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_IsNotNull()
        Me.m_DataQuery.AddCriteria("Qty_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Diff_Qty_NR, under the same gate as the other numeric equality setters. For
    ''' example, "-2" passes IsNumeric and is non-zero, so Diff_Qty_NR = -2 is added. "0" adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Diff_Qty_NR_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    ' Because a zero difference is dropped here, equality searches on this column
                    ' can only target non-zero values.
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Diff_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Diff_Qty_NR &gt; value with no zero exclusion. For example, "0" keeps only rows with a
    ''' positive difference.
    ''' </summary>
    Public Sub SetWhere_Diff_Qty_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Diff_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Diff_Qty_NR, filled in place on the object returned by NewQueryCriteria. The
    ''' list must be non-null.
    ''' </summary>
    Public Sub SetWhere_Diff_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Diff_Qty_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Filters on Diff_Qty_NR being null.
    ''' </summary>
    Public Sub SetWhere_Diff_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Diff_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Filters on Diff_Qty_NR being present.
    ''' </summary>
    Public Sub SetWhere_Diff_Qty_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Diff_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds a plain equality filter on Vendor_Name_TX. Null or blank text adds nothing. The text is
    ''' sent untrimmed, so " abc" is compared with its leading space.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a contains filter on Vendor_Name_TX. It passes True as the last AddCriteria argument,
    ''' as the StartsWith, EndsWith and EqualsNoCase setters also do; only plain Equals leaves it
    ''' out.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Vendor_Name_TX, with the same blank-input gate and the same trailing True
    ''' flag as Contains.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Vendor_Name_TX. Blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as the Equals setter. The trailing True argument is the only
    ''' difference between the two.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from a short option code: "C" for contains, "E" or an empty string for
    ''' plain equals, "SW" for starts-with, "EW" for ends-with and "ENC" for equals with the True
    ''' flag. The comparison is exact and case-sensitive, so "c", "sw" or any other code matches no
    ''' branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Vendor_Name_TX using the caller's list of names. Count is read without a
    ''' null check, so the list must exist.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Vendor_Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Filters on Vendor_Name_TX being null. This differs from matching an empty name, which the
    ''' text setters never add because they skip blank input.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Filters on Vendor_Name_TX having a value.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Color_Name_TX. Null or whitespace-only text leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains filter on Color_Name_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on Color_Name_TX. The value is passed as given, including any surrounding
    ''' spaces.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality with the True flag, as opposed to the plain Equals setter above.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the option code exactly like the vendor-name version. For example, ("red",
    ''' "SW") adds a starts-with condition, while ("red", "X") adds nothing at all.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Color_Name_TX. An empty list is skipped; a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Color_Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Filters on Color_Name_TX being null.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Filters on Color_Name_TX being non-null.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Style_TX. Blank input adds no condition.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains filter on Style_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Style_TX, with the True flag that plain Equals omits.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Style_TX. The value check runs before the option is examined, so
    ''' a blank value adds nothing whatever the option is.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Style_TX, filled on the criterion object that NewQueryCriteria returns.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Style_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Filters on Style_TX being null.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Filters on Style_TX being non-null.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Size_TX. Sizes are matched as text, so "10" and "10.0" are different
    ''' values here.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains filter on Size_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Size_TX, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Size_TX. The codes are the same five as for the other text
    ''' columns, and an unknown code is ignored rather than rejected.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Size_TX. The strings are used exactly as supplied.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Size_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Filters on Size_TX being null.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Filters on Size_TX being non-null.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' ItemNum is tagged "String" rather than "Decimal", so it is matched as text and receives no
    ''' numeric parsing or zero check. For example, "007" is searched as "007", not 7.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains filter on ItemNum. Partial item numbers can be found this way.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix filter on ItemNum, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix filter on ItemNum.
    ''' </summary>
    Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on ItemNum, with the True flag.
    ''' </summary>
    Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for ItemNum, following the same branch order as the other text
    ''' columns: C, E/empty, SW, EW, ENC.
    ''' </summary>
    Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on ItemNum. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "ItemNum"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Filters on ItemNum being null.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IsNull()
        Me.m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Filters on ItemNum being non-null.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IsNotNull()
        Me.m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Name_TX. Blank or Nothing input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains filter on Name_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Name_TX, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Name_TX. For example, ("abc", "") gives plain equality and
    ''' ("abc", "ENC") gives equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Name_TX. The list must be non-null.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Filters on Name_TX being null.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Filters on Name_TX being non-null.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on the Ref_Adjust_CD code. Codes are compared as text, so any leading or
    ''' trailing spaces in the input are part of the match.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains filter on Ref_Adjust_CD, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on Ref_Adjust_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on Ref_Adjust_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Ref_Adjust_CD, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Ref_Adjust_CD. Only one branch runs, so each call adds at most
    ''' one condition.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Ref_Adjust_CD. An empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Ref_Adjust_CD"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Filters on Ref_Adjust_CD being null.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Filters on Ref_Adjust_CD being non-null.
    ''' </summary>
    Public Sub SetWhere_Ref_Adjust_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on ref_adjust_name_tx. The column name is passed in lower case, exactly as
    ''' written here.
    ''' </summary>
    Public Sub SetWhere_ref_adjust_name_tx_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("ref_adjust_name_tx", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains filter on ref_adjust_name_tx, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_ref_adjust_name_tx_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("ref_adjust_name_tx", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on ref_adjust_name_tx.
    ''' </summary>
    Public Sub SetWhere_ref_adjust_name_tx_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("ref_adjust_name_tx", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on ref_adjust_name_tx.
    ''' </summary>
    Public Sub SetWhere_ref_adjust_name_tx_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("ref_adjust_name_tx", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on ref_adjust_name_tx, with the True flag.
    ''' </summary>
    Public Sub SetWhere_ref_adjust_name_tx_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("ref_adjust_name_tx", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for ref_adjust_name_tx. It follows the same rules as the other text
    ''' dispatchers.
    ''' </summary>
    Public Sub SetWhere_ref_adjust_name_tx(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("ref_adjust_name_tx", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("ref_adjust_name_tx", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("ref_adjust_name_tx", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("ref_adjust_name_tx", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("ref_adjust_name_tx", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on ref_adjust_name_tx, built on the object from NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_ref_adjust_name_tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "ref_adjust_name_tx"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Filters on ref_adjust_name_tx being null.
    ''' </summary>
    Public Sub SetWhere_ref_adjust_name_tx_IsNull()
        Me.m_DataQuery.AddCriteria("ref_adjust_name_tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Filters on ref_adjust_name_tx being non-null.
    ''' </summary>
    Public Sub SetWhere_ref_adjust_name_tx_IsNotNull()
        Me.m_DataQuery.AddCriteria("ref_adjust_name_tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Dept_ID as a Decimal. Because zero is skipped like every numeric equality
    ''' here, "0" adds no department filter at all, while "14" adds Dept_ID = 14.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Dept_ID &gt; value for any numeric text, zero included.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Dept_ID. The ids stay as strings and are not checked with IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Dept_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Filters on Dept_ID being null.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Filters on Dept_ID being non-null.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on dept_name_tx. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_dept_name_tx_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains filter on dept_name_tx, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_dept_name_tx_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on dept_name_tx.
    ''' </summary>
    Public Sub SetWhere_dept_name_tx_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on dept_name_tx.
    ''' </summary>
    Public Sub SetWhere_dept_name_tx_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on dept_name_tx, with the True flag.
    ''' </summary>
    Public Sub SetWhere_dept_name_tx_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for dept_name_tx. A Nothing option is treated as empty and gives
    ''' plain equality.
    ''' </summary>
    Public Sub SetWhere_dept_name_tx(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("dept_name_tx", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on dept_name_tx. Reading Count requires a non-null list.
    ''' </summary>
    Public Sub SetWhere_dept_name_tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "dept_name_tx"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Filters on dept_name_tx being null.
    ''' </summary>
    Public Sub SetWhere_dept_name_tx_IsNull()
        Me.m_DataQuery.AddCriteria("dept_name_tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Filters on dept_name_tx being non-null.
    ''' </summary>
    Public Sub SetWhere_dept_name_tx_IsNotNull()
        Me.m_DataQuery.AddCriteria("dept_name_tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Warehouse_ID under the numeric gate: the text must not be Nothing, must not
    ''' be blank, must pass IsNumeric and must be non-zero. For example, "2" adds Warehouse_ID = 2.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Warehouse_ID &gt; value. The numeric text is passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Warehouse_ID from string ids.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Warehouse_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Filters on Warehouse_ID being null.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Filters on Warehouse_ID being non-null.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Warehouse_Name_TX. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains filter on Warehouse_Name_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts-with filter on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends-with filter on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Warehouse_Name_TX, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Warehouse_Name_TX. Unrecognised codes leave the query unchanged
    ''' without any error.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Warehouse_Name_TX. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Warehouse_Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Filters on Warehouse_Name_TX being null.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Filters on Warehouse_Name_TX being non-null.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an exact DateTime match on Inventory_Adjust_DT. IsDate and CDate follow the current
    ''' culture's date format, and text that does not parse adds nothing. No truncation option is
    ''' given here, unlike the DateTrunc setter and the Range overloads.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    Me.m_DataQuery.AddCriteria("Inventory_Adjust_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This overload forwards to the three-argument form with TruncDateField set to True, so
    ''' truncation is on unless the caller chooses the longer overload.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Inventory_Adjust_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' If both ends parse, a Between condition is added. If only the start parses, and the end is
    ''' Nothing, blank or not a date, the call falls back to equality on the start alone. If the
    ''' start is missing or invalid, nothing is added, even when the end is valid. The start and end
    ''' are used in the order given and are not compared or swapped.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for Nothing. EndValue needs no check, because IsDate(Nothing)
        ' returns False rather than throwing.
        If Not StartValue Is Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim()) Then
                ' AndAlso short-circuits, so EndValue is tested only after StartValue has parsed.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim crit As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                    crit.colname = "Inventory_Adjust_DT"
                    crit.value = CDate(StartValue)
                    crit.Endvalue = CDate(EndValue)
                    crit.op = DataqueryOps.Between
                    ' The caller's truncation choice is applied to the Between condition.
                    crit.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    Dim crit As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                    crit.colname = "Inventory_Adjust_DT"
                    crit.value = CDate(StartValue)
                    crit.op = DataqueryOps._Equals
                    ' Truncation follows the caller's flag here as well, so both branches honour
                    ' the same setting.
                    crit.TruncDate = TruncDateField
                    crit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same condition as the start-only branch of Range, except that TruncDate is always
    ''' True. The date is compared after truncation instead of as a full date-time.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    Dim crit As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                    crit.colname = "Inventory_Adjust_DT"
                    crit.value = CDate(value)
                    crit.op = DataqueryOps._Equals
                    crit.TruncDate = True
                    crit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes an already typed Date, so there is no parsing and no blank check. Every call adds a
    ''' strict greater-than condition, even when the argument is the default Date value.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Inventory_Adjust_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds a strict less-than condition on Inventory_Adjust_DT with no truncation option. Combined
    ''' with GreaterThan, it gives an open range that excludes both end points.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Inventory_Adjust_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Filters on Inventory_Adjust_DT being null. The empty string is only a filler for the value
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Inventory_Adjust_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Keeps rows that have an adjustment date. It always adds a condition.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Inventory_Adjust_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

End Class
