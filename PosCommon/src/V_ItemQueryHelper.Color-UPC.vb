' Builds filter criteria for an item query, one public method per column and comparison, each
' handing a column name, a value, a type name ("String", "Decimal" or "DateTime") and an operator
' to the inherited m_DataQuery object. Text columns take Equals, Contains, StartsWith, EndsWith, a
' variant of Equals with a trailing True flag, a dispatcher keyed by a short option code, an IN
' list and null tests. Numeric and date columns first check the input with IsNumeric or IsDate and
' convert it with CDec or CDate. Blank or unparsable input adds nothing, so a caller can pass
' every search field from a form unconditionally. Each call only adds to the same query object, so
' calls can be made in any order and all of their criteria stay on it.
Partial Public Class V_ItemQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Takes no value: an IsNotNull test needs no operand, so String.Empty is passed only to fill
    ''' the value slot. This is the only filter on Color here.
    ''' </summary>
    Public Sub SetWhere_Color_IsNotNull()
        Me.m_DataQuery.AddCriteria("Color", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Null, empty and whitespace-only input add no criterion, so an unfilled search box leaves the
    ''' query unchanged. The value that is passed on is the original, untrimmed string: "  A1 "
    ''' passes the check and is matched with its spaces.
    ''' </summary>
    Public Sub SetWhere_ItemType_Equals(ByVal value As String)
        ' The Is Nothing test has to run before Trim, and AndAlso skips Trim when it fails, so a
        ' null value never reaches Trim.
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            ' Only this form omits the fifth AddCriteria argument, so it uses whatever AddCriteria
            ' does by default for that parameter.
            Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Same blank-input guard as the Equals form. It passes True as the trailing argument, as the
    ''' StartsWith, EndsWith and EqualsNoCase forms do.
    ''' </summary>
    Public Sub SetWhere_ItemType_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_ItemType_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_ItemType_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_ItemType_Equals only by the trailing True passed to AddCriteria. The
    ''' column, the value and the _Equals operator are the same.
    ''' </summary>
    Public Sub SetWhere_ItemType_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps a one- to three-letter option code to one of the operator methods above: "C", "E",
    ''' "SW", "EW", "ENC". The blank-value guard runs first, so a blank value adds nothing whatever
    ''' the code. A code that matches no branch, such as "X" or a lowercase "c", also adds nothing.
    ''' </summary>
    Public Sub SetWhere_ItemType(ByVal value As String, QueryOption As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            ' The comparisons are ordinary case-sensitive string equality, so the codes must be in
            ' uppercase.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion directly through NewQueryCriteria instead of AddCriteria, because
    ''' AddCriteria takes a single value and this takes a list. An empty list adds nothing. No
    ''' DataType is set on the criterion.
    ''' </summary>
    Public Sub SetWhere_ItemType_IN_List(ByVal values As List(Of String))
        ' Count is read before anything else, so the list must not be Nothing.
        If values.Count() > 0 Then
            ' Reads the query through the DataQuery property, while the other methods use the
            ' m_DataQuery field. The criterion object returned is filled in by the lines that
            ' follow.
            Dim newcri = Me.DataQuery.NewQueryCriteria()

            newcri.colname = "ItemType"

            newcri.op = GalriVik.DataqueryOps.InQuery

            ' Stores the caller's list reference as given, so changes the caller makes to the list
            ' after this call are seen by the criterion.
            newcri.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' As with IsNotNull, String.Empty only fills the value slot, because a null test takes no
    ''' operand.
    ''' </summary>
    Public Sub SetWhere_ItemType_IsNull()
        Me.m_DataQuery.AddCriteria("ItemType", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_ItemType_IsNotNull()
        Me.m_DataQuery.AddCriteria("ItemType", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' The Dept methods below repeat the ItemType set exactly, with the column name "Dept": blank
    ''' input is skipped, only this Equals form omits the trailing flag, and the untrimmed value is
    ''' passed on.
    ''' </summary>
    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Dept_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option-code mapping as SetWhere_ItemType. "C", "E" or empty, "SW", "EW" and "ENC" pick
    ''' the operator. An empty code ends in the "E" branch, and any other code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Dept(ByVal value As String, QueryOption As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty list adds nothing, and the list itself is stored as StaticInValues, not a copy of it.
    ''' </summary>
    Public Sub SetWhere_Dept_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim newcri = Me.DataQuery.NewQueryCriteria()

            newcri.colname = "Dept"

            newcri.op = GalriVik.DataqueryOps.InQuery

            newcri.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Dept_IsNull()
        Me.m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Dept_IsNotNull()
        Me.m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' The Category methods follow the same pattern again. Each guards against a null or whitespace
    ''' value before adding a "String" criterion on Category.
    ''' </summary>
    Public Sub SetWhere_Category_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Category_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Category_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Category_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Category. It behaves like SetWhere_ItemType, including the
    ''' uppercase-only codes and the silent skip for unknown codes.
    ''' </summary>
    Public Sub SetWhere_Category(ByVal value As String, QueryOption As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN criterion for Category, built through NewQueryCriteria with no DataType set. It is
    ''' skipped for an empty list.
    ''' </summary>
    Public Sub SetWhere_Category_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim newcri = Me.DataQuery.NewQueryCriteria()

            newcri.colname = "Category"

            newcri.op = GalriVik.DataqueryOps.InQuery

            newcri.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Category_IsNull()
        Me.m_DataQuery.AddCriteria("Category", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Category_IsNotNull()
        Me.m_DataQuery.AddCriteria("Category", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Sub_Category uses the same set of string filters. Note that the column name contains an
    ''' underscore, and it must match the query's column name exactly.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Sub_Category_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Sub_Category_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Sub_Category_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Sub_Category_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Sub_Category, with the same branch order as SetWhere_ItemType. An
    ''' empty code therefore selects the _Equals criterion without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Sub_Category(ByVal value As String, QueryOption As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN criterion for Sub_Category; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim newcri = Me.DataQuery.NewQueryCriteria()

            newcri.colname = "Sub_Category"

            newcri.op = GalriVik.DataqueryOps.InQuery

            newcri.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Sub_Category_IsNull()
        Me.m_DataQuery.AddCriteria("Sub_Category", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Sub_Category_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sub_Category", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' The value must be non-blank, must pass IsNumeric and must not convert to zero. "0" or "0.00"
    ''' therefore adds no criterion, so zero cannot be searched for as an exact price. An accepted
    ''' value is converted with CDec and sent as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Reg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals form, zero is allowed here: "0" adds a greater-than-zero filter. The
    ''' string that passed IsNumeric is handed on unconverted, labelled "Decimal", so the query
    ''' layer has to convert it.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_GreaterThan(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN criterion on a numeric column built from strings. The list goes in as given, without
    ''' numeric checks, and no DataType is set.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim newcri = Me.DataQuery.NewQueryCriteria()

            newcri.colname = "Reg_Price_NR"

            newcri.op = GalriVik.DataqueryOps.InQuery

            newcri.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the price column; the "Decimal" type name is passed, but the value slot is only
    ''' String.Empty.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Reg_Price_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Same rules as SetWhere_Reg_Price_NR_Equals: blank, non-numeric or zero input is ignored, and
    ''' other input is converted with CDec. For example, "12.50" becomes the Decimal 12.5.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero and negative numbers pass the guard here. The value goes on as the original string
    ''' under the "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Strings go into the IN list unchecked. An entry that is not numeric is not filtered out
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim newcri = Me.DataQuery.NewQueryCriteria()

            newcri.colname = "Amnt_NR"

            newcri.op = GalriVik.DataqueryOps.InQuery

            newcri.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Amnt_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Only input that IsDate accepts is used. It is converted with CDate before it is sent, and
    ''' the time part is kept, because this form sets no truncation.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("PriceChange_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Convenience overload. It calls the three-argument form with TruncDateField = True, so dates
    ''' are compared with their time part truncated unless the caller asks otherwise.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_PriceChange_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Builds either a Between criterion or a single-date equality, depending on which bounds
    ''' parse. A blank StartValue adds nothing even when EndValue is a valid date, so an open-ended
    ''' "up to" range cannot be made here. Use SetWhere_PriceChange_DT_LessThan for that.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing = False AndAlso String.IsNullOrEmpty(StartValue.Trim()) = False Then
            ' Both bounds must parse for a range. If EndValue is blank or invalid, control falls
            ' to the single-date branch below, so ("valid", "junk") becomes an equality on the
            ' start date.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "PriceChange_DT"

                    .value = CDate(StartValue)

                    .Endvalue = CDate(EndValue)

                    ' The Between branch sets no DataType, while the equality branch below sets
                    ' "DateTime".
                    .op = GalriVik.DataqueryOps.Between

                    .TruncDate = TruncDateField

                End With
            ElseIf IsDate(StartValue) Then

                ' Reached when only the start parses. The start date then becomes an exact match,
                ' still subject to TruncDateField.
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "PriceChange_DT"

                    .value = CDate(StartValue)

                    .op = GalriVik.DataqueryOps._Equals

                    .TruncDate = TruncDateField

                    ' The DataType is set explicitly here because NewQueryCriteria does not take a
                    ' type argument as AddCriteria does.
                    .DataType = "DateTime"

                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always truncates. This gives the same criterion as SetWhere_PriceChange_DT_Range(value,
    ''' invalidEnd, True), a single date matched without regard to time of day.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_DateTrunc(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False AndAlso IsDate(value) Then
            With Me.m_DataQuery.NewQueryCriteria

                .colname = "PriceChange_DT"

                .value = CDate(value)

                .op = GalriVik.DataqueryOps._Equals

                .TruncDate = True

                .DataType = "DateTime"

            End With

        End If
    End Sub

    ''' <summary>
    ''' Takes a Date already typed by the caller, so there is no guard and no parsing. Every call
    ''' adds a criterion, including for a Date with its default value.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("PriceChange_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' No guard, as with GreaterThan; no truncation flag is set.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("PriceChange_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' The null test takes no operand; only the type label "DateTime" is meaningful here.
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_IsNull()
        Me.m_DataQuery.AddCriteria("PriceChange_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_PriceChange_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("PriceChange_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' The PriceEnd_DT methods mirror the PriceChange_DT set. Unparsable or blank text adds
    ''' nothing; otherwise the CDate result goes in untruncated.
    ''' </summary>
    Public Sub SetWhere_PriceEnd_DT_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("PriceEnd_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, as the PriceChange_DT overload does.
    ''' </summary>
    Public Sub SetWhere_PriceEnd_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_PriceEnd_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A Between criterion is added only when both bounds parse. With only a start date it falls
    ''' back to an exact match, and with a blank start it adds nothing.
    ''' </summary>
    Public Sub SetWhere_PriceEnd_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing = False AndAlso String.IsNullOrEmpty(StartValue.Trim()) = False Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "PriceEnd_DT"

                    .value = CDate(StartValue)

                    .Endvalue = CDate(EndValue)

                    .op = GalriVik.DataqueryOps.Between

                    .TruncDate = TruncDateField

                End With
            ElseIf IsDate(StartValue) Then

                ' Single-date fallback for PriceEnd_DT; the caller's TruncDateField still applies
                ' here.
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "PriceEnd_DT"

                    .value = CDate(StartValue)

                    .op = GalriVik.DataqueryOps._Equals

                    .TruncDate = TruncDateField

                    .DataType = "DateTime"

                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exact date match on PriceEnd_DT with truncation always on. Invalid text is ignored.
    ''' </summary>
    Public Sub SetWhere_PriceEnd_DT_DateTrunc(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False AndAlso IsDate(value) Then
            With Me.m_DataQuery.NewQueryCriteria

                .colname = "PriceEnd_DT"

                .value = CDate(value)

                .op = GalriVik.DataqueryOps._Equals

                .TruncDate = True

                .DataType = "DateTime"

            End With

        End If
    End Sub

    ''' <summary>
    ''' Date parameter, so no validation is needed or done; the criterion is always added.
    ''' </summary>
    Public Sub SetWhere_PriceEnd_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("PriceEnd_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_PriceEnd_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("PriceEnd_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' IsNull test on PriceEnd_DT; the String.Empty value only fills the slot.
    ''' </summary>
    Public Sub SetWhere_PriceEnd_DT_IsNull()
        Me.m_DataQuery.AddCriteria("PriceEnd_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_PriceEnd_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("PriceEnd_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Mix_Name_TX has the same string filter set as ItemType. Blank input is skipped, and the
    ''' value is passed on untrimmed.
    ''' </summary>
    Public Sub SetWhere_Mix_Name_TX_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mix_Name_TX_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mix_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Mix_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mix_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code mapping as SetWhere_ItemType: "C", "E" or empty, "SW", "EW", "ENC". Unknown codes
    ''' add no criterion.
    ''' </summary>
    Public Sub SetWhere_Mix_Name_TX(ByVal value As String, QueryOption As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list for Mix_Name_TX. It is skipped when the list is empty, and the list object itself is
    ''' stored.
    ''' </summary>
    Public Sub SetWhere_Mix_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim newcri = Me.DataQuery.NewQueryCriteria()

            newcri.colname = "Mix_Name_TX"

            newcri.op = GalriVik.DataqueryOps.InQuery

            newcri.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mix_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Mix_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Mix_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mix_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' UPC has only the Equals, Contains, StartsWith, EndsWith and EqualsNoCase forms here, with no
    ''' option-code dispatcher, IN list or null tests. The value stays a string, so leading zeros in
    ''' a code are kept.
    ''' </summary>
    Public Sub SetWhere_UPC_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_UPC_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_UPC_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_UPC_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' As for the other columns, it differs from SetWhere_UPC_Equals only by the trailing True
    ''' passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_UPC_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim()) = False Then
            Me.m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

End Class
