' Adds WHERE criteria for price rows to the query that BaseQueryHelper holds. Each public
' SetWhere_ method checks its argument and, if it passes, adds one or more criteria made of a
' column name, an operator from DataqueryOps and a value. Single tests go through AddCriteria,
' which takes a column, a value, a type name and an operator. Tests that need more settings go
' through NewQueryCriteria and a With block: parentheses, Or/And connectors, date truncation, a
' Between end value, or a subquery. Grouped methods open and close their parentheses within one
' call. Blank, Nothing or unparseable text is ignored without error, except in the List2 methods,
' which throw through FormatListId.
Imports System.Globalization
Imports GalriVik

''' <summary>
''' Inherits the DataQuery property and the m_DataQuery field that every method below writes to.
''' Neither is checked for Nothing here, so both must exist before any SetWhere_ call, or the call
''' fails with a NullReferenceException.
''' </summary>
Public Class PriceQueryHelper
    Inherits BaseQueryHelper

#Region "Partial Methods"
    ''' <summary>
    ''' Builds the group (Store_ID = value OR Store_ID = 0 OR Store_ID IS NULL). For "12" this
    ''' matches rows for store 12, rows stored under store 0 and rows with no store at all. Nothing
    ''' or blank input adds no criteria.
    ''' </summary>
    Public Sub SetWhere_Store_ID_OR_ALL_STORES_Equals(ByVal value As String)
        ' Nothing is tested before Trim is called, because calling Trim on Nothing would throw a
        ' NullReferenceException. The same two-step guard recurs in most methods below.
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' This compares a String with an Integer, so the string is converted to a number.
                ' "0", "00" and "0.0" all count as zero and are skipped, and text that cannot be
                ' converted adds no criteria, since IsNumeric is checked first.
                If IsNumeric(value) AndAlso value <> 0 Then
                    'Store ID
                    With Me.DataQuery.NewQueryCriteria
                        .colname = "Store_ID"
                        ' The caller's string is stored as typed. The all-stores entry below
                        ' stores the Integer 0 instead.
                        .value = value
                        .op = DataqueryOps._Equals
                        ' The _Or on this entry and the next, together with the _And on the
                        ' closing IS NULL entry, form one OR group. That group is then joined by
                        ' AND to whatever criterion the caller adds afterwards.
                        .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                        ' StartParen here and EndParen on the last entry are set within the same
                        ' call. Removing either one would leave the generated parentheses
                        ' unbalanced.
                        .StartParen = True
                    End With
                    'All Stores
                    With Me.DataQuery.NewQueryCriteria
                        .colname = "Store_ID"
                        ' Rows whose Store_ID is 0 are matched in addition to the requested store,
                        ' whatever store number was passed.
                        .value = 0
                        .op = DataqueryOps._Equals
                        .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                    End With
                    'store id null
                    With Me.DataQuery.NewQueryCriteria
                        .colname = "Store_ID"
                        ' An IsNull test takes no operand, so no value is assigned to this entry.
                        .op = DataqueryOps.IsNull
                        .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
                        .EndParen = True
                    End With

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds (Store_ID = value OR Store_ID IS NULL) without the store-0 entry. There is no
    ''' IsNumeric or zero check, so "0" gives Store_ID = "0" OR Store_ID IS NULL, and any non-blank
    ''' text is stored as given.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Is_OR_IsNull(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                'Store ID
                With Me.DataQuery.NewQueryCriteria
                    .colname = "Store_ID"
                    .value = value
                    .op = DataqueryOps._Equals
                    .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                    ' Same parenthesis and connector layout as the all-stores method, but with two
                    ' entries instead of three.
                    .StartParen = True
                End With
                'store id null
                With Me.DataQuery.NewQueryCriteria
                    .colname = "Store_ID"
                    .op = DataqueryOps.IsNull
                    .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
                    .EndParen = True
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Restricts Part_ID to the Part_ID values of a VendorPartNo subquery. That subquery is
    ''' filtered to the given Vendor_ID and Activ_YN = "Y", and also to Default_Vendor_YN = "Y" when
    ''' Default_YN is True.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_DefaultVendorPartNo(ByVal Vendor_ID As Integer, ByVal Default_YN As Boolean)
        'column to filter on 
        With Me.DataQuery.NewQueryCriteria

            .colname = "Part_ID"
            .op = DataqueryOps.InQuery
            ' The subquery text carries no WHERE clause of its own. Its filters are kept as
            ' separate criteria in NameSubQueryCriteria, which is how the vendor and flag values
            ' reach it.
            .NamedSubQuery = "Select Part_ID from VendorPartNo"
            Dim vndrCrit As DataQueryCriteria 
            ' Each subquery criterion is a fresh DataQueryCriteria made here, not one from
            ' NewQueryCriteria, and it is placed only in NameSubQueryCriteria. No
            ' DataQueryCriteriaCondition is set, so the connector stays at its default.
            vndrCrit = New DataQueryCriteria
            vndrCrit.colname = "Vendor_ID"
            vndrCrit.op = DataqueryOps._Equals
            ' Vendor_ID is an Integer, so every call adds a vendor filter. There is no zero check,
            ' and 0 filters on vendor 0.
            vndrCrit.value = Vendor_ID
            .NameSubQueryCriteria.Add(vndrCrit)

            ' With Default_YN False the default-vendor test is left out, so any active
            ' VendorPartNo row for the vendor qualifies its Part_ID.
            If Default_YN Then
                Dim vndrCrit2 As DataQueryCriteria 
                vndrCrit2 = New DataQueryCriteria
                vndrCrit2.colname = "Default_Vendor_YN"
                vndrCrit2.op = DataqueryOps._Equals
                vndrCrit2.value = "Y"
                .NameSubQueryCriteria.Add(vndrCrit2)
            End If

            ' The active-flag test is added on both paths, after the optional default-vendor test.
            Dim vndrCrit3 As DataQueryCriteria
            vndrCrit3 = New DataQueryCriteria
            vndrCrit3.colname = "Activ_YN"
            vndrCrit3.op = DataqueryOps._Equals
            vndrCrit3.value = "Y"
            .NameSubQueryCriteria.Add(vndrCrit3)

        End With
    End Sub
    ''' <summary>
    ''' Uses the same subquery as the method above but with no vendor filter. Part_ID must appear in
    ''' a VendorPartNo row that is both active and marked as the default vendor, for any vendor.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_DefaultVendorPart()
        'column to filter on 
        With Me.DataQuery.NewQueryCriteria

            .colname = "Part_ID"
            .op = DataqueryOps.InQuery
            .NamedSubQuery = "Select Part_ID from VendorPartNo"
            Dim vndrCrit2 As DataQueryCriteria 
            vndrCrit2 = New DataQueryCriteria
            vndrCrit2.colname = "Default_Vendor_YN"
            vndrCrit2.op = DataqueryOps._Equals
            vndrCrit2.value = "Y"
            .NameSubQueryCriteria.Add(vndrCrit2)

            Dim vndrCrit3 As DataQueryCriteria
            vndrCrit3 = New DataQueryCriteria
            vndrCrit3.colname = "Activ_YN"
            vndrCrit3.op = DataqueryOps._Equals
            vndrCrit3.value = "Y"
            .NameSubQueryCriteria.Add(vndrCrit3)

        End With
    End Sub

    ''' <summary>
    ''' Unlike SetWhere_Store_ID_Equals, zero is not skipped here, so "0" adds Store_ID = 0. The
    ''' text is converted with CDec before it is stored under the type name "Decimal".
    ''' </summary>
    Public Sub SetWhere_Store_ID_EqualsExact(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds (End_Time_DT &gt; value OR End_Time_DT IS NULL). A Date argument is a value type and
    ''' cannot be Nothing, so the group is added on every call.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Greater_Than_OR_NULL(ByVal value As Date)
        With Me.DataQuery.NewQueryCriteria
            .colname = "End_Time_DT"
            .value = value
            .op = DataqueryOps.GreaterThan
            .StartParen = True
            ' The _Or here and the _And on the IS NULL entry close the group the same way as the
            ' store methods above.
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        End With
        With Me.DataQuery.NewQueryCriteria
            .colname = "End_Time_DT"
            .op = DataqueryOps.IsNull
            .EndParen = True
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End With

    End Sub

    ''' <summary>
    ''' Mirrors the method above with LessThan, building (End_Time_DT &lt; value OR End_Time_DT IS
    ''' NULL). Rows with no end time match both this and the GreaterThan form.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Less_Than_OR_NULL(ByVal value As Date)
        With Me.DataQuery.NewQueryCriteria
            .colname = "End_Time_DT"
            .value = value
            .op = DataqueryOps.LessThan
            .StartParen = True
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        End With
        With Me.DataQuery.NewQueryCriteria
            .colname = "End_Time_DT"
            .op = DataqueryOps.IsNull
            .EndParen = True
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End With

    End Sub

    ''' <summary>
    ''' Inclusive form, building (End_Time_DT &gt;= value OR End_Time_DT IS NULL). Combined with
    ''' SetWhere_Start_Time_DT_LessThanOrEqualTo for the same instant, it keeps rows that start at
    ''' or before that instant and end at or after it, or have no end.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_IsNull_OR_GreaterThanOrEqualTo(ByVal value As Date)
        With Me.DataQuery.NewQueryCriteria
            .colname = "End_Time_DT"
            .value = value
            .op = DataqueryOps.GreaterThanOrEqualTo
            .StartParen = True
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        End With
        With Me.DataQuery.NewQueryCriteria
            .colname = "End_Time_DT"
            .op = DataqueryOps.IsNull
            .EndParen = True
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End With
    End Sub

    ''' <summary>
    ''' A single test with no parentheses. Its _And connector joins it to the next criterion added.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_LessThanOrEqualTo(ByVal value As Date)
        With Me.DataQuery.NewQueryCriteria
            .colname = "Start_Time_DT"
            .value = value
            .op = DataqueryOps.LessThanOrEqualTo
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End With
    End Sub

    ''' <summary>
    ''' Clamps negative input to zero, then builds (Qualify_Qty_NR &lt; limit OR Qualify_Qty_NR IS
    ''' NULL). For example, -3 becomes 0, giving Qualify_Qty_NR &lt; 0 OR IS NULL, while 5 stays 5.
    ''' </summary>
    Public Sub SetWhere_Qualify_Qty_NR_Less_Than_OR_NULL(ByVal value As Decimal)
        ' The variable named zero holds the clamped input. It equals value whenever value is zero
        ' or more.
        Dim zero As Decimal = value
        If (zero < 0) Then
            zero = 0
        End If
        With Me.DataQuery.NewQueryCriteria
            .colname = "Qualify_Qty_NR"
            .value = zero
            .op = DataqueryOps.LessThan
            .StartParen = True
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        End With
        With Me.DataQuery.NewQueryCriteria
            .colname = "Qualify_Qty_NR"
            .op = DataqueryOps.IsNull
            .EndParen = True
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End With

    End Sub

    ''' <summary>
    ''' Puts the caller's text, unchanged, into NamedSubQuery for an IN test on Ref_Price_CD.
    ''' Nothing and blank are not checked. The List2 methods below show this property can also hold
    ''' a comma-separated list of literals instead of a SELECT.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_In(ByVal codes As String)
        'column to filter on 
        With Me.DataQuery.NewQueryCriteria

            .colname = "Ref_Price_CD"
            .op = DataqueryOps.InQuery
            .NamedSubQuery = codes

        End With
    End Sub

    ''' <summary>
    ''' NOT IN counterpart of SetWhere_Ref_Price_CD_In. The caller's text is likewise placed in
    ''' NamedSubQuery without checks.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_NOT_In(ByVal codes As String)
        'column to filter on 
        With Me.DataQuery.NewQueryCriteria

            .colname = "Ref_Price_CD"
            .op = DataqueryOps.NotInQuery
            .NamedSubQuery = codes

        End With
    End Sub

    ''' <summary>
    ''' 2018-01-23 TTP-50738
    ''' PriceQueryHelper.SetWhere_Item_ID_IN_List2
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read directly. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            'column to filter on
            With Me.DataQuery.NewQueryCriteria
                ' Builds Item_ID IN (list) from the entries, in the order they appear in values.
                .colname = "Item_ID"
                .op = DataqueryOps.InQuery
                Dim BuildString As String 
                BuildString = String.Empty
                ' Entries are joined with ", ". For example, {"12", "305"} gives "12, 305", and a
                ' single entry gives just that number with no separator.
                For Each value As String In values
                    ' A separator is written only once BuildString is non-empty. That holds after
                    ' the first entry, because FormatListId never returns an empty string.
                    If BuildString <> String.Empty Then
                        BuildString = BuildString & ", "
                    End If
                    ' FormatListId throws on a Nothing or non-numeric entry. The throw happens
                    ' after NewQueryCriteria has been called and before NamedSubQuery is assigned.
                    BuildString = BuildString & FormatListId(value)
                Next
                ' The finished list goes into NamedSubQuery with the InQuery operator, the same
                ' property that holds subquery text in the other IN methods.
                .NamedSubQuery = BuildString
            End With
        End If
    End Sub

    ''' <summary>
    ''' 2018-01-23 TTP-50738
    ''' PriceQueryHelper.SetWhere_Price_ID_IN_List2
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Price_ID_IN_List2(ByVal values As List(Of String))
        ' Same list building as SetWhere_Item_ID_IN_List2, applied to Price_ID. An empty list adds
        ' nothing, and a Nothing list throws when Count is read.
        If values.Count > 0 Then
            'column to filter on
            With Me.DataQuery.NewQueryCriteria
                .colname = "Price_ID"
                .op = DataqueryOps.InQuery
                Dim BuildString As String 
                BuildString = String.Empty
                For Each value As String In values
                    If BuildString <> String.Empty Then
                        BuildString = BuildString & ", "
                    End If
                    ' Each entry is normalised by FormatListId, so "0042" is written as "42" and "
                    ' 7 " as "7".
                    BuildString = BuildString & FormatListId(value)
                Next
                .NamedSubQuery = BuildString
            End With
        End If
    End Sub

    ''' <summary>
    ''' Checks one list entry and returns it as decimal text formatted with the invariant culture.
    ''' Only digits, an optional minus sign and a period reach the IN list, whatever the machine's
    ''' regional settings.
    ''' </summary>
    Private Shared Function FormatListId(ByVal value As String) As String
        ' OrElse tests Nothing first, so IsNumeric never sees Nothing. Either failure raises the
        ' same exception.
        If value Is Nothing OrElse Not IsNumeric(value) Then
            ' The parameter name reported is "values", the list parameter of the public callers,
            ' rather than this function's own parameter.
            Throw New ArgumentException("List contains a non-numeric ID.", "values")
        End If
        ' CDec parses under VB's conversion rules for the current culture, while ToString with
        ' InvariantCulture fixes the output format. Decimal's default format adds no group
        ' separators, so 1000 is written as "1000".
        Return CDec(value).ToString(CultureInfo.InvariantCulture)
    End Function

#End Region

    ''' <summary>
    ''' Adds Price_ID = value as a Decimal. Nothing, blank, non-numeric and zero input ("0", "0.00")
    ''' add nothing, because value &lt;&gt; 0 converts the string to a number before comparing.
    ''' </summary>
    Public Sub SetWhere_Price_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        m_DataQuery.AddCriteria("Price_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals form, zero is accepted, so "0" adds Price_ID &gt; 0. The string is passed
    ''' as given rather than through CDec, with "Decimal" as its type name.
    ''' </summary>
    Public Sub SetWhere_Price_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Price_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Price_ID IS NULL. String.Empty fills the value argument, since the test takes no
    ''' operand from the caller.
    ''' </summary>
    Public Sub SetWhere_Price_ID_IsNull()
        m_DataQuery.AddCriteria("Price_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' A zero amount cannot be searched for here: "0" and "0.0" are skipped like a blank. "12.5"
    ''' adds Amnt_NR = 12.5 after conversion with CDec.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts any numeric text, including zero and negatives, so "-1" adds Amnt_NR &gt; -1.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Amnt_NR IS NULL, with String.Empty filling the unused value argument.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The blank check uses a trimmed copy, but the untrimmed value is what gets stored, so " ABC"
    ''' keeps its leading space. No fifth argument is passed to AddCriteria here.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The Contains, StartsWith, EndsWith and EqualsNoCase forms all pass a trailing True to
    ''' AddCriteria, which the plain Equals form omits. The value is passed as typed, and no
    ''' wildcard characters are added here.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Ref_Price_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Ref_Price_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Ref_Price_CD_Equals only by the trailing True argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Chooses the operator from a code: "C" contains, "E" equals, "SW" starts with, "EW" ends
    ''' with, and "ENC" equals with the trailing True. Any other code adds nothing, even for a
    ''' non-blank value.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then

                ' The codes are compared as whole strings, so "SW" must be passed exactly. A
                ' partial code such as "S" falls to the empty Else branch.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)
                Else

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Ref_Price_CD IS NULL, with String.Empty in the value slot.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    'StartDate & EndDate & StartTime & EndTime
    Public Sub SetWhere_Start_Time_DT_Equals(ByVal value As String)
        ' IsDate guards CDate, so text that does not parse as a date is ignored instead of
        ' throwing. Both follow VB's date parsing for the current culture. Unlike the DateTrunc
        ' form, TruncDate is not set here.
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    m_DataQuery.AddCriteria("Start_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-argument overload that passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Start_Time_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A valid start and a valid end give one Between criterion. A valid start with an end that is
    ''' Nothing, blank or not a date falls back to an equality on the start alone. A Nothing, blank
    ''' or unparseable start adds nothing, whatever EndValue holds.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim()) Then
                ' IsDate(Nothing) returns False, so a Nothing EndValue takes the ElseIf branch
                ' instead of throwing.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Start_Time_DT"                    
                        .value = CDate(StartValue)
                        ' Endvalue carries the upper bound of the Between, and value carries the
                        ' lower bound.
                        .Endvalue = CDate(EndValue)
                        .op = DataqueryOps.Between
                        .TruncDate = TruncDateField
                    End With
                ElseIf IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Start_Time_DT"
                        .value = CDate(StartValue)
                        .op = DataqueryOps._Equals
                        ' The fallback keeps the caller's TruncDateField, so through the
                        ' two-argument overload it also compares with truncation.
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the start-only branch of SetWhere_Start_Time_DT_Range, except that TruncDate is
    ''' always True here.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Start_Time_DT"
                        .value = CDate(value)
                        .op = DataqueryOps._Equals
                        .TruncDate = True
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    Public Sub SetWhere_Start_Time_DT_GreaterThan(ByVal value As Date)
        ' The Date parameter is a value type, so this criterion is added on every call, even when
        ' the default Date value is passed.
        m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Start_Time_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Start_Time_DT_IsNull()
        ' Adds Start_Time_DT IS NULL, with String.Empty filling the value argument.
        m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    'StartDate & EndDate & StartTime & EndTime
    Public Sub SetWhere_End_Time_DT_Equals(ByVal value As String)
        ' Equality on End_Time_DT with the parsed date. Text that IsDate rejects is skipped
        ' silently.
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    m_DataQuery.AddCriteria("End_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, as the Start_Time_DT overload does.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_End_Time_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same flow as SetWhere_Start_Time_DT_Range, applied to End_Time_DT. For example, a valid
    ''' start with EndValue "n/a" yields a single End_Time_DT = start criterion.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim()) Then
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "End_Time_DT"
                        .value = CDate(StartValue)
                        .Endvalue = CDate(EndValue)
                        .op = DataqueryOps.Between
                        .TruncDate = TruncDateField
                    End With
                ElseIf IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "End_Time_DT"
                        .value = CDate(StartValue)
                        .op = DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always truncates. This matches calling the three-argument Range method with a valid start,
    ''' an invalid end and True.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "End_Time_DT"
                        .value = CDate(value)
                        .op = DataqueryOps._Equals
                        .TruncDate = True
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    Public Sub SetWhere_End_Time_DT_GreaterThan(ByVal value As Date)
        ' Single strict comparison with no IS NULL alternative, so rows with no end time are not
        ' matched. The grouped _OR_NULL methods above include them.
        m_DataQuery.AddCriteria("End_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_End_Time_DT_LessThan(ByVal value As Date)
        ' Like the GreaterThan form, rows whose End_Time_DT is null are not matched here.
        m_DataQuery.AddCriteria("End_Time_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_End_Time_DT_IsNull()
        ' Adds End_Time_DT IS NULL. This selects rows with no end time, which the grouped methods
        ' include alongside their comparison.
        m_DataQuery.AddCriteria("End_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' ID 0 cannot be targeted here, since zero input is skipped. The List2 form does accept "0".
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed, so "0" adds Item_ID &gt; 0. The raw string is passed with type name
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Item_ID IS NULL, with String.Empty in the value slot.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Skips zero, so it cannot select the store-0 rows that SetWhere_Store_ID_OR_ALL_STORES_Equals
    ''' includes. SetWhere_Store_ID_EqualsExact does accept "0".
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' "0" is accepted and adds Store_ID &gt; 0. That excludes both the store-0 rows and, as a
    ''' strict comparison, rows with a null Store_ID.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Store_ID IS NULL. SetWhere_Store_ID_Is_OR_IsNull combines this test with an equality in
    ''' one group.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' For example, "7" adds Mix_Match_ID = 7 after CDec, while "abc" and "0" add nothing.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        m_DataQuery.AddCriteria("Mix_Match_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Numeric text is passed unconverted, so "07" is handed to AddCriteria as "07" with type name
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_Mix_Match_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Mix_Match_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Mix_Match_ID IS NULL, with String.Empty filling the value argument.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_ID_IsNull()
        m_DataQuery.AddCriteria("Mix_Match_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Same zero-skipping equality as the other ID columns, applied to Promo_ID.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        m_DataQuery.AddCriteria("Promo_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike Promo_ID equality, zero is accepted, so "0" gives Promo_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Promo_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Promo_ID IS NULL.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_IsNull()
        m_DataQuery.AddCriteria("Promo_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    'CreationDate & LastModDate
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Equality on Creat_DT with the parsed date and no TruncDate setting. The DateTrunc form
        ' below sets truncation.
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True for the Creat_DT range.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Between when both strings parse as dates, otherwise equality on the start when only the
    ''' start parses, otherwise nothing. The start is checked for Nothing and blank before IsDate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim()) Then
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"                  
                        .value = CDate(StartValue)
                        .Endvalue = CDate(EndValue)
                        .op = DataqueryOps.Between
                        .TruncDate = TruncDateField
                    End With
                ElseIf IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .value = CDate(StartValue)
                        .op = DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forces TruncDate to True and sets DataType "DateTime", matching the start-only branch of the
    ''' Range method.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .value = CDate(value) 
                        .op = DataqueryOps._Equals
                        .TruncDate = True
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' Strict comparison. The Date argument cannot be Nothing, so the criterion is always
        ' added.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' Strict comparison with no null alternative, so rows with a null Creat_DT are not
        ' matched.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        ' Adds Creat_DT IS NULL, with String.Empty in the value slot.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Exact text match with no trailing True. The stored value keeps any surrounding spaces, since
    ''' only the check trims.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the text with the trailing True. No wildcard characters are added here, so "adm" is
    ''' handed over as "adm".
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefix match with the trailing True flag, following the same pattern as the other StartsWith
    ''' methods.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Suffix match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Creat_BY_Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch as in SetWhere_Ref_Price_CD. An empty or Nothing QueryOption gives the plain
    ''' equality, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then

                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
                Else

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Creat_BY IS NULL.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    'LastModDate
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Equality on Mod_DT with the parsed date. Input that IsDate rejects adds nothing.
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same three outcomes as the other Range methods: Between, start-only equality, or nothing.
    ''' They depend on whether StartValue and EndValue each parse as dates.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim()) Then
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .value = CDate(StartValue)
                        .Endvalue = CDate(EndValue)
                        .op = DataqueryOps.Between
                        .TruncDate = TruncDateField
                    End With
                ElseIf IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .value = CDate(StartValue)
                        .op = DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Truncated equality on Mod_DT, always with TruncDate True and DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .value = CDate(value)
                        .op = DataqueryOps._Equals
                        .TruncDate = True
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' Always added, since the Date argument cannot be Nothing.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        ' Strict comparison, so rows with a null Mod_DT are not matched.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        ' Adds Mod_DT IS NULL.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match, with the untrimmed value stored.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Contains match with the trailing True. Blank or Nothing input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suffix match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True, the only difference from SetWhere_Mod_BY_Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same code dispatch as the other text columns. For example, ("smith", "SW") adds a StartsWith
    ''' criterion on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then

                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
                Else

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Mod_BY IS NULL.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The flag is compared as text with no restriction to particular letters. The VendorPartNo
    ''' subqueries above use "Y" for a column of the same name.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Contains on a flag column uses the same trailing True as the other Contains methods.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suffix match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True, so "y" is handed over as typed and not converted to "Y"
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same code dispatch as the other text columns. For example, ("Y", "E") adds the plain
    ''' equality Activ_YN = "Y".
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then

                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
                Else

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Activ_YN IS NULL.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the promotion name text, stored as typed, untrimmed.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Contains match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suffix match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same code dispatch as the other text columns. An unknown code such as "X" adds nothing even
    ''' for a non-blank name.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then

                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals, True)
                Else

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Promo_Name_TX IS NULL.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Promo_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Uses the same Part_ID column that the VendorPartNo subquery methods restrict. Calling both
    ''' adds both criteria, and zero input is skipped here.
    ''' </summary>
    Public Sub SetWhere_Part_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        m_DataQuery.AddCriteria("Part_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted, so "0" adds Part_ID &gt; 0. The raw string is passed.
    ''' </summary>
    Public Sub SetWhere_Part_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Part_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Part_ID IS NULL.
    ''' </summary>
    Public Sub SetWhere_Part_ID_IsNull()
        m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the discount code, untrimmed.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_CD_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Contains match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_CD_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suffix match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same code dispatch as SetWhere_Ref_Price_CD, applied to Ref_Discount_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then

                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals, True)
                Else

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Ref_Discount_CD IS NULL.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Discount_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' A zero cap cannot be searched for, since zero is skipped. "0.5" adds Max_Discount_NR = 0.5
    ''' after CDec.
    ''' </summary>
    Public Sub SetWhere_Max_Discount_NR_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        m_DataQuery.AddCriteria("Max_Discount_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero and negatives are accepted, so "0" adds Max_Discount_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Max_Discount_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Max_Discount_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Max_Discount_NR IS NULL.
    ''' </summary>
    Public Sub SetWhere_Max_Discount_NR_IsNull()
        m_DataQuery.AddCriteria("Max_Discount_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Zero-skipping equality with CDec conversion, as for the other ID columns.
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        m_DataQuery.AddCriteria("Ref_Cust_Group_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' "0" is accepted and adds Ref_Cust_Group_ID &gt; 0. A null group does not satisfy that strict
    ''' comparison.
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Ref_Cust_Group_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Ref_Cust_Group_ID IS NULL.
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Cust_Group_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Formula text is matched as typed, including any surrounding spaces, since only the blank
    ''' check trims.
    ''' </summary>
    Public Sub SetWhere_Formula_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Contains match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Formula_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Formula_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suffix match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Formula_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Formula_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same code dispatch as the other text columns. An empty or Nothing QueryOption gives the
    ''' plain equality.
    ''' </summary>
    Public Sub SetWhere_Formula_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then

                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps._Equals, True)
                Else

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Formula_TX IS NULL.
    ''' </summary>
    Public Sub SetWhere_Formula_TX_IsNull()
        m_DataQuery.AddCriteria("Formula_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Zero is skipped, so "0" adds nothing. SetWhere_Qualify_Qty_NR_Less_Than_OR_NULL is the
    ''' grouped form that also takes null quantities.
    ''' </summary>
    Public Sub SetWhere_Qualify_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    If value <> 0 Then
                        m_DataQuery.AddCriteria("Qualify_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, so "0" adds Qualify_Qty_NR &gt; 0. The raw string is passed with type
    ''' name "Decimal".
    ''' </summary>
    Public Sub SetWhere_Qualify_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Qualify_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Qualify_Qty_NR IS NULL on its own, outside any parenthesised group.
    ''' </summary>
    Public Sub SetWhere_Qualify_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qualify_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


End Class
