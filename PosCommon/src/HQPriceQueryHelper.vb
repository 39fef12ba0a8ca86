''' <summary>
''' Builds filter criteria, one call at a time, for queries over price rows whose columns include
''' Price_ID, Amnt_NR, Item_ID, Store_ID, several code, amount and ID columns, and the
''' Start_Time_DT, End_Time_DT, Creat_DT and Mod_DT times. Each method either calls
''' m_DataQuery.AddCriteria with a column name, a value, a type name ("Decimal", "String" or
''' "DateTime") and an operator, or takes an object from NewQueryCriteria and sets its column,
''' operator and values directly. That second form is used for date ranges, bracketed either-or
''' tests and IN lists. Most inputs arrive as strings and are checked first, so blank or unparseable
''' text makes the method return without touching the query. The class holds no fields of its own,
''' so several SetWhere calls can be combined on the same inherited query object.
''' </summary>
Public Class HQPriceQueryHelper

    Inherits GalriVik.BaseQueryHelper

    Public Sub SetWhere_End_Time_DT_Greater_Than_OR_NULL(ByVal value As DateTime)

        ' The first criterion tests End_Time_DT against value, opens a parenthesis and carries
        ' _Or. The second, made right after, tests for null and closes the parenthesis, so the two
        ' form one bracketed test. Reversing the two blocks would close the bracket before it is
        ' opened.
        With DataQuery.NewQueryCriteria
            .colname = "End_Time_DT"
            .value = value
            .op = GalriVik.DataqueryOps.GreaterThan
            .StartParen = True
            .DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
        End With

        ' No value is set because IsNull compares with none. GreaterThan is strict, so a row whose
        ' End_Time_DT equals value exactly is matched by neither half of the pair.
        With DataQuery.NewQueryCriteria
            .colname = "End_Time_DT"
            .op = GalriVik.DataqueryOps.IsNull
            .EndParen = True
            .DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
        End With

    End Sub

    Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))
        ' The items are joined into one text and passed as NamedSubQuery, not as StaticInValues
        ' like the other IN_List methods. For example, {"12", "40", "7"} gives "12, 40, 7". Items
        ' that are not numeric are skipped, and the rest are written in invariant culture. If none
        ' is left the list is "NULL", which matches no row. An empty list adds no criterion, and a
        ' Nothing list throws NullReferenceException at Count.
        If values.Count > 0 Then
            ' The criterion is created only after Count is checked, so an empty list leaves the
            ' query untouched. A non-empty list whose items are all non-numeric still creates this
            ' InQuery criterion, with the "NULL" text described above.
            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            Criter.colname = "Item_ID"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Dim strTemp As String = String.Empty
            For Each item As String In values
                ' IsNumeric decides per item, so {"5", "abc", "9"} keeps 5 and 9 and silently
                ' drops "abc".
                If Not IsNumeric(item) Then Continue For
                ' The separator is added before every kept item except the first, so there is no
                ' leading or trailing comma.
                If strTemp <> String.Empty Then
                    strTemp = strTemp & ", "
                End If
                ' CDec parses the item under the current culture, and ToString with
                ' InvariantCulture writes it back with a dot as the decimal point. The joined text
                ' therefore never holds a culture's comma decimal separator, which would read as
                ' an extra list separator.
                strTemp = strTemp & CDec(item).ToString(Globalization.CultureInfo.InvariantCulture)
            Next
            If strTemp = String.Empty Then strTemp = "NULL"
            Criter.NamedSubQuery = strTemp

        End If
    End Sub

    Public Sub SetWhere_Ref_Price_CD_In(ByVal codes As String)
        ' codes goes into NamedSubQuery exactly as given, without the numeric filtering and
        ' joining done by SetWhere_Item_ID_IN_List2. The caller must supply text already in the
        ' form the InQuery operator takes. There is no guard here, so even an empty or Nothing
        ' codes creates the criterion.
        Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

        Criter.colname = "Ref_Price_CD"
        Criter.op = GalriVik.DataqueryOps.InQuery
        Criter.NamedSubQuery = codes

    End Sub

    '=============================================================================================================
    '   Row:    Price_ID
    '           Column Label: price_id
    '=============================================================================================================

    Public Sub SetWhere_Price_ID_Equals(ByVal value As String) '   'Selects all rows where Price_ID = value
        ' VB's = treats Nothing and "" as equal, so one test rejects both, and OrElse stops Trim
        ' from being called on Nothing. Text of spaces only, such as "   ", is rejected by the
        ' Trim test.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        ' Zero is rejected too, so "0" or "0.00" adds no criterion and a Price_ID of 0 cannot be
        ' searched through this method. A 30-digit number passes IsNumeric and CDbl but exceeds
        ' Decimal's range, so the CType below throws OverflowException for it.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub

        ' The text is converted to Decimal here, so AddCriteria gets a number that agrees with the
        ' "Decimal" type name.
        m_DataQuery.AddCriteria("Price_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    '   'Selects all rows where Price_ID > value
    Public Sub SetWhere_Price_ID_GreaterThan(ByVal value As String)
        ' Unlike the Equals method, zero and negatives pass, so "0" adds Price_ID > 0. The text
        ' itself, not a converted Decimal, is handed to AddCriteria with the "Decimal" type name.
        If value = Nothing OrElse value.Trim() = String.Empty OrElse Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Price_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Price_ID_IN_List(ByVal values As List(Of String))
        ' Only the count is checked. Items are not tested with IsNumeric or converted, and values
        ' is assigned to StaticInValues as passed. An empty list adds nothing, and a Nothing list
        ' throws NullReferenceException at Count.
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Price_ID"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub


    Public Sub SetWhere_Price_ID_IsNull() '   'Selects all  rows where Price_ID is null

        ' There is no guard, so every call reaches AddCriteria. The IsNull and IsNotNull methods
        ' of each column take no input.
        m_DataQuery.AddCriteria("Price_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Price_ID_IsNotNull() '   'Selects all  rows where Price_ID is not null

        m_DataQuery.AddCriteria("Price_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    '=============================================================================================================
    '   Row:    Amnt_NR
    '           Column Label: amnt_nr
    '=============================================================================================================

    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String) '   'Selects all rows where Amnt_NR = value
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        ' The same zero rule holds for Amnt_NR, so an amount of exactly 0 cannot be matched this
        ' way. "-2.5" passes, because CDbl gives -2.5 and not 0.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub

        ' The conversion can throw for numeric text that Double accepts but Decimal cannot hold,
        ' since only CDbl was tried above.
        m_DataQuery.AddCriteria("Amnt_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    '   'Selects all rows where Amnt_NR > value
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        ' Here "0" is accepted. SetWhere_Amnt_NR_GreaterThan("0") adds Amnt_NR > 0, while
        ' SetWhere_Amnt_NR_Equals("0") adds nothing.
        If value = Nothing OrElse value.Trim() = String.Empty OrElse Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        ' Items such as "12.5" or "abc" go to StaticInValues as text, because no numeric check is
        ' made in the IN_List methods.
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Amnt_NR"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub


    Public Sub SetWhere_Amnt_NR_IsNull() '   'Selects all  rows where Amnt_NR is null

        ' This is called without arguments and reaches AddCriteria on each call. The same holds
        ' for the IsNotNull method below.
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Amnt_NR_IsNotNull() '   'Selects all  rows where Amnt_NR is not null

        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    '=============================================================================================================
    '   Row:    Ref_Price_CD
    '           Column Label: ref_price_cd
    '=============================================================================================================

    Public Sub SetWhere_Ref_Price_CD_Equals(ByVal value As String) '   'Selects all rows where Ref_Price_CD = value (typically 1 value)
        ' Text columns need only the blank check. The value is passed untouched, so " AB " keeps
        ' its spaces, because Trim is used only in the test.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Ref_Price_CD_Contains(ByVal value As String) '   'Selects all rows where Ref_Price_CD contains these values
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        ' Contains, StartsWith, EndsWith and EqualsNoCase pass a fifth argument of True, and
        ' Equals does not. That flag is the only difference between the Equals and EqualsNoCase
        ' methods.
        m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Ref_Price_CD_StartsWith(ByVal value As String)
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        ' StartsWith needs the same non-blank value as the other text operators. A value that is
        ' only spaces adds nothing, even though a column could begin with spaces.
        m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Ref_Price_CD_EndsWith(ByVal value As String)
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Ref_Price_CD_EqualsNoCase(ByVal value As String)

        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        ' This is the same AddCriteria call as SetWhere_Ref_Price_CD_Equals except for the
        ' trailing True.
        m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub


    Public Sub SetWhere_Ref_Price_CD(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked before QueryOption is read, so a blank value adds nothing whatever
        ' option is given.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        ' QueryOption picks the operator: "C" gives Contains, "E" or an empty option gives Equals,
        ' "SW" gives StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with the True flag.
        ' VB compares Nothing equal to String.Empty, so a Nothing option takes the Equals branch.
        ' Any other code, such as "X", matches no branch and adds nothing.
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.Contains, True)

        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'Equals
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals)

        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'IsEqualsNoCase
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    Public Sub SetWhere_Ref_Price_CD_IN_List(ByVal values As List(Of String))
        ' Each code in values reaches StaticInValues as given, with no trimming. Unlike the
        ' single-value methods, empty strings inside the list are not filtered out.
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Ref_Price_CD"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub


    Public Sub SetWhere_Ref_Price_CD_IsNull() 'Selects all  rows where Ref_Price_CD is null

        ' There is no guard; each call reaches AddCriteria with IsNull.
        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Ref_Price_CD_IsNotNull() '   'Selects all  rows where Ref_Price_CD is not null

        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '=============================================================================================================
    ' column_Label: start_time_dt
    '   Row:    Start_Time_DT
    '=============================================================================================================


    ' column_Label: start_time_dt
    Public Sub SetWhere_Start_Time_DT_Equals(ByVal value As String) '   'Selects all rows where Start_Time_DT = value
        ' IsDate guards the CType below, so text that does not parse as a date under the current
        ' culture returns quietly instead of throwing InvalidCastException.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        If Not IsDate(value) Then Exit Sub

        ' TruncDate is not set here. SetWhere_Start_Time_DT_DateTrunc makes the same _Equals test
        ' with TruncDate set to True.
        m_DataQuery.AddCriteria("Start_Time_DT", CType(value, DateTime), "DateTime", GalriVik.DataqueryOps._Equals)

    End Sub

    'column Label: start_time_dt
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload delegates with TruncDateField set to True.
        SetWhere_Start_Time_DT_Range(StartValue, EndValue, True)

    End Sub

    'column Label: start_time_dt
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, _
        ByVal EndValue As String,
        ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for blank. EndValue may be blank, Nothing or not a date, and
        ' that simply sends the call to the single-date branch.
        If StartValue = Nothing OrElse StartValue.Trim() = String.Empty Then Exit Sub

        ' Both values parse gives Between from StartValue to EndValue. Only StartValue parses
        ' gives _Equals on StartValue. StartValue not a date gives nothing. For example, a valid
        ' start with an end of "open" yields an _Equals criterion, not an open-ended range, and an
        ' end alone is never used. Nothing here checks that the start comes before the end.
        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then

            With m_DataQuery.NewQueryCriteria
                .colname = "Start_Time_DT"
                .value = CType(StartValue, DateTime)
                .Endvalue = CType(EndValue, DateTime)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With

        ElseIf IsDate(StartValue) Then

            ' This branch builds the same criterion as SetWhere_Start_Time_DT_DateTrunc when
            ' TruncDateField is True.
            With m_DataQuery.NewQueryCriteria
                .colname = "Start_Time_DT"
                .value = CType(StartValue, DateTime)

                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub

    'column Label: start_time_dt
    Public Sub SetWhere_Start_Time_DT_DateTrunc(ByVal value As String)

        ' The same blank and IsDate checks as the Equals method apply. The difference is that
        ' TruncDate is set to True on the criterion.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        If Not IsDate(value) Then Exit Sub

        With m_DataQuery.NewQueryCriteria
            .colname = "Start_Time_DT"
            .value = CType(value, DateTime)
            .op = GalriVik.DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub

    'column Label: start_time_dt
    Public Sub SetWhere_Start_Time_DT_GreaterThan(ByVal value As DateTime) '   'Selects all rows greater than

        ' The parameter is already a DateTime, so there is no parsing or blank check, and each
        ' call reaches AddCriteria, even with a default DateTime.
        m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    'column Label: start_time_dt
    Public Sub SetWhere_Start_Time_DT_LessThan(ByVal value As DateTime) '   'Selects all rows less than 

        ' GreaterThan and LessThan are both strict, so combining them leaves out rows that fall
        ' exactly on either bound.
        m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    'column Label: start_time_dt
    Public Sub SetWhere_Start_Time_DT_IsNull() '   'Selects all  rows where Start_Time_DT is null

        ' The type name stays "DateTime" even though no value is compared.
        m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    'column Label: start_time_dt
    Public Sub SetWhere_Start_Time_DT_IsNotNull() '   'Selects all  rows where Start_Time_DT is not null

        m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '=============================================================================================================
    ' column_Label: end_time_dt
    '   Row:    End_Time_DT
    '=============================================================================================================


    ' column_Label: end_time_dt
    Public Sub SetWhere_End_Time_DT_Equals(ByVal value As String) '   'Selects all rows where End_Time_DT = value
        ' An unparseable string such as "tomorrow-ish" fails IsDate and adds nothing.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        If Not IsDate(value) Then Exit Sub

        ' The conversion uses the same current-culture parsing that IsDate just approved, so it is
        ' expected to succeed here.
        m_DataQuery.AddCriteria("End_Time_DT", CType(value, DateTime), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub

    'column Label: end_time_dt
    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' TruncDateField defaults to True in this shorter form; call the three-argument overload
        ' to pass False.
        SetWhere_End_Time_DT_Range(StartValue, EndValue, True)

    End Sub

    'column Label: end_time_dt
    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, _
        ByVal EndValue As String,
        ByVal TruncDateField As Boolean)
        ' Nothing or blank StartValue ends the call before EndValue is examined, so a range with
        ' only an end date adds no criterion.
        If StartValue = Nothing OrElse StartValue.Trim() = String.Empty Then Exit Sub

        ' A start that parses, with a non-date end, falls to the _Equals branch. The range then
        ' becomes a single-date match on End_Time_DT.
        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then

            With m_DataQuery.NewQueryCriteria
                .colname = "End_Time_DT"
                .value = CType(StartValue, DateTime)
                .Endvalue = CType(EndValue, DateTime)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With

        ElseIf IsDate(StartValue) Then

            With m_DataQuery.NewQueryCriteria
                .colname = "End_Time_DT"
                .value = CType(StartValue, DateTime)

                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub

    'column Label: end_time_dt
    Public Sub SetWhere_End_Time_DT_DateTrunc(ByVal value As String)

        ' This works like the single-date branch of SetWhere_End_Time_DT_Range with TruncDateField
        ' forced to True.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        If Not IsDate(value) Then Exit Sub

        With m_DataQuery.NewQueryCriteria
            .colname = "End_Time_DT"
            .value = CType(value, DateTime)
            .op = GalriVik.DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub

    'column Label: end_time_dt
    Public Sub SetWhere_End_Time_DT_GreaterThan(ByVal value As DateTime)

        ' Only the comparison is added, without the IsNull alternative that
        ' SetWhere_End_Time_DT_Greater_Than_OR_NULL brackets with it.
        m_DataQuery.AddCriteria("End_Time_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    'column Label: end_time_dt
    Public Sub SetWhere_End_Time_DT_LessThan(ByVal value As DateTime)
        ' value is used as given, with no truncation. A time-of-day part therefore takes part in
        ' the comparison.
        m_DataQuery.AddCriteria("End_Time_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    'column Label: end_time_dt
    Public Sub SetWhere_End_Time_DT_IsNull() '   'Selects all  rows where End_Time_DT is null
        ' There is no guard, so each call adds the IsNull test on End_Time_DT.
        m_DataQuery.AddCriteria("End_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    'column Label: end_time_dt
    Public Sub SetWhere_End_Time_DT_IsNotNull() '   'Selects all  rows where End_Time_DT is not null
        m_DataQuery.AddCriteria("End_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '=============================================================================================================
    '   Row:    Item_ID
    '           Column Label: item_id
    '=============================================================================================================

    Public Sub SetWhere_Item_ID_Equals(ByVal value As String) '   'Selects all rows where Item_ID = value
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        ' "0" and "0.0" add nothing. A negative ID such as "-3" is accepted because only zero is
        ' excluded.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    '   'Selects all rows where Item_ID > value
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' The raw text goes to AddCriteria, so "  7" keeps its leading spaces in the value handed
        ' over.
        If value = Nothing OrElse value.Trim() = String.Empty OrElse Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' On the same column, SetWhere_Item_ID_IN_List2 drops non-numeric items and sends joined
        ' text. Here the list goes to StaticInValues unfiltered, so {"12", "abc"} keeps "abc".
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Item_ID"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub


    Public Sub SetWhere_Item_ID_IsNull() '   'Selects all  rows where Item_ID is null

        ' The type name stays "Decimal" for the null tests as well.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull() '   'Selects all  rows where Item_ID is not null

        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    '=============================================================================================================
    '   Row:    Store_ID
    '           Column Label: store_id
    '=============================================================================================================

    Public Sub SetWhere_Store_ID_Equals(ByVal value As String) '   'Selects all rows where Store_ID = value
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        ' A Store_ID of 0 cannot be matched through this method because the zero test exits first.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub

        ' CType parses the text a second time, this time as Decimal. Text with more digits than
        ' Decimal holds throws here rather than returning.
        m_DataQuery.AddCriteria("Store_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    '   'Selects all rows where Store_ID > value
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value = Nothing OrElse value.Trim() = String.Empty OrElse Not IsNumeric(value) Then Exit Sub

        ' Zero and negative text pass here, unlike the Equals method, so "0" gives Store_ID > 0.
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' Nothing is checked beyond Count > 0. A list holding a single empty string still creates
        ' the criterion.
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Store_ID"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub


    Public Sub SetWhere_Store_ID_IsNull() '   'Selects all  rows where Store_ID is null

        ' There is no guard; each call adds the IsNull criterion on Store_ID.
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull() '   'Selects all  rows where Store_ID is not null

        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    '=============================================================================================================
    '   Row:    Mix_Match_ID
    '           Column Label: mix_match_id
    '=============================================================================================================

    Public Sub SetWhere_Mix_Match_ID_Equals(ByVal value As String) '   'Selects all rows where Mix_Match_ID = value
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        ' Blank, non-numeric and zero input all return before AddCriteria. "5.0" passes and is
        ' converted to Decimal 5.0.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Mix_Match_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    '   'Selects all rows where Mix_Match_ID > value
    Public Sub SetWhere_Mix_Match_ID_GreaterThan(ByVal value As String)
        If value = Nothing OrElse value.Trim() = String.Empty OrElse Not IsNumeric(value) Then Exit Sub

        ' GreaterThan passes the text unconverted, while Equals converts it first. Callers get
        ' different value types for the two operators.
        m_DataQuery.AddCriteria("Mix_Match_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Mix_Match_ID_IN_List(ByVal values As List(Of String))
        ' values reaches StaticInValues as given, so duplicates such as {"4", "4"} are kept.
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Mix_Match_ID"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub


    Public Sub SetWhere_Mix_Match_ID_IsNull() '   'Selects all  rows where Mix_Match_ID is null

        ' This is called without arguments, and each call reaches AddCriteria.
        m_DataQuery.AddCriteria("Mix_Match_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Mix_Match_ID_IsNotNull() '   'Selects all  rows where Mix_Match_ID is not null

        m_DataQuery.AddCriteria("Mix_Match_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    '=============================================================================================================
    '   Row:    Promo_ID
    '           Column Label: promo_id
    '=============================================================================================================

    Public Sub SetWhere_Promo_ID_Equals(ByVal value As String) '   'Selects all rows where Promo_ID = value
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        ' As with the other numeric Equals methods, the CDbl test means "0" is ignored. A caller
        ' wanting Promo_ID = 0 has no route through this method.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Promo_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    '   'Selects all rows where Promo_ID > value
    Public Sub SetWhere_Promo_ID_GreaterThan(ByVal value As String)
        If value = Nothing OrElse value.Trim() = String.Empty OrElse Not IsNumeric(value) Then Exit Sub

        ' Only blank and non-numeric text is rejected, so "0" and "-1" both add a criterion.
        m_DataQuery.AddCriteria("Promo_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Promo_ID_IN_List(ByVal values As List(Of String))
        ' An empty list is skipped, and a Nothing list throws at Count before any criterion is
        ' made.
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Promo_ID"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub


    Public Sub SetWhere_Promo_ID_IsNull() '   'Selects all  rows where Promo_ID is null

        ' Each call adds the IsNull criterion, since there is no condition.
        m_DataQuery.AddCriteria("Promo_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Promo_ID_IsNotNull() '   'Selects all  rows where Promo_ID is not null

        m_DataQuery.AddCriteria("Promo_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    '=============================================================================================================
    ' column_Label: creat_dt
    '   Row:    Creat_DT
    '=============================================================================================================


    ' column_Label: creat_dt
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String) '   'Selects all rows where Creat_DT = value
        ' IsDate and CType both follow the current culture. The same day written in another
        ' culture's order may be read differently or rejected.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        If Not IsDate(value) Then Exit Sub

        m_DataQuery.AddCriteria("Creat_DT", CType(value, DateTime), "DateTime", GalriVik.DataqueryOps._Equals)

    End Sub

    'column Label: creat_dt
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This delegates with TruncDateField True, the same default as the other Range methods.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)

    End Sub

    'column Label: creat_dt
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, _
        ByVal EndValue As String,
        ByVal TruncDateField As Boolean)
        ' The blank test covers only StartValue. An empty EndValue fails IsDate and leads to the
        ' single-date branch.
        If StartValue = Nothing OrElse StartValue.Trim() = String.Empty Then Exit Sub

        ' Between is used only when both strings parse. A start of "abc" with a valid end adds
        ' nothing at all.
        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then

            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CType(StartValue, DateTime)
                .Endvalue = CType(EndValue, DateTime)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With

        ElseIf IsDate(StartValue) Then

            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CType(StartValue, DateTime)

                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub

    'column Label: creat_dt
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        ' This is the date-only form of SetWhere_Creat_DT_Equals, with TruncDate set to True on
        ' the criterion.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        If Not IsDate(value) Then Exit Sub

        With m_DataQuery.NewQueryCriteria
            .colname = "Creat_DT"
            .value = CType(value, DateTime)
            .op = GalriVik.DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub

    'column Label: creat_dt
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)

        ' There are no checks, because a DateTime cannot be blank. Each call reaches AddCriteria
        ' with GreaterThan.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    'column Label: creat_dt
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        ' Combined with SetWhere_Creat_DT_GreaterThan, this gives a window that excludes both
        ' bounds.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    'column Label: creat_dt
    Public Sub SetWhere_Creat_DT_IsNull() '   'Selects all  rows where Creat_DT is null
        ' There is no guard; each call reaches AddCriteria.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    'column Label: creat_dt
    Public Sub SetWhere_Creat_DT_IsNotNull() '   'Selects all  rows where Creat_DT is not null
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '=============================================================================================================
    '   Row:    Creat_BY
    '           Column Label: creat_by
    '=============================================================================================================

    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String) '   'Selects all rows where Creat_BY = value (typically 1 value)
        ' The value is passed exactly as typed, so leading and trailing spaces stay part of the
        ' comparison.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String) '   'Selects all rows where Creat_BY contains these values
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        ' The True flag is shared with StartsWith, EndsWith and EqualsNoCase, but not with the
        ' plain Equals method.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub


    ''' <summary>
    ''' A blank value ends the call before QueryOption is examined.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        ' "C" gives Contains, "E", an empty option or Nothing gives Equals, "SW" gives StartsWith,
        ' "EW" gives EndsWith, and "ENC" gives Equals with True. Any other code adds nothing.
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'Equals
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)

        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'IsEqualsNoCase
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' Creat_BY values are assigned untouched, with no trimming or blank filtering of the
        ' items.
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Creat_BY"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub


    Public Sub SetWhere_Creat_BY_IsNull() 'Selects all  rows where Creat_BY is null

        ' This takes no input and reaches AddCriteria with IsNull on every call.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull() '   'Selects all  rows where Creat_BY is not null

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '=============================================================================================================
    ' column_Label: mod_dt
    '   Row:    Mod_DT
    '=============================================================================================================


    ' column_Label: mod_dt
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String) '   'Selects all rows where Mod_DT = value
        ' Only strings that pass IsDate reach the conversion, so malformed input returns instead
        ' of throwing.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        If Not IsDate(value) Then Exit Sub

        m_DataQuery.AddCriteria("Mod_DT", CType(value, DateTime), "DateTime", GalriVik.DataqueryOps._Equals)

    End Sub

    'column Label: mod_dt
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' TruncDateField is fixed at True for this overload.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)

    End Sub

    'column Label: mod_dt
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, _
        ByVal EndValue As String,
        ByVal TruncDateField As Boolean)
        ' Nothing or whitespace in StartValue returns at once, whatever EndValue holds.
        If StartValue = Nothing OrElse StartValue.Trim() = String.Empty Then Exit Sub

        ' Both dates give Between, a valid start alone gives _Equals, and an invalid start gives
        ' nothing. TruncDateField is applied in either of the first two cases.
        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then

            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CType(StartValue, DateTime)
                .Endvalue = CType(EndValue, DateTime)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With

        ElseIf IsDate(StartValue) Then

            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CType(StartValue, DateTime)

                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub

    'column Label: mod_dt
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        ' The same guards as SetWhere_Mod_DT_Equals apply, with TruncDate forced True on the
        ' criterion.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        If Not IsDate(value) Then Exit Sub

        With m_DataQuery.NewQueryCriteria
            .colname = "Mod_DT"
            .value = CType(value, DateTime)
            .op = GalriVik.DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub

    'column Label: mod_dt
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)

        ' There is no validation because the parameter is already a DateTime.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    'column Label: mod_dt
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        ' This uses a strict LessThan, so a row exactly at value is not matched.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    'column Label: mod_dt
    Public Sub SetWhere_Mod_DT_IsNull() '   'Selects all  rows where Mod_DT is null
        ' This is called without arguments; each call adds IsNull on Mod_DT.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    'column Label: mod_dt
    Public Sub SetWhere_Mod_DT_IsNotNull() '   'Selects all  rows where Mod_DT is not null
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '=============================================================================================================
    '   Row:    Mod_BY
    '           Column Label: mod_by
    '=============================================================================================================

    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String) '   'Selects all rows where Mod_BY = value (typically 1 value)
        ' The blank test is the only gate, and the text then goes to AddCriteria unchanged.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String) '   'Selects all rows where Mod_BY contains these values
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        ' Contains passes True as the fifth argument, as do StartsWith, EndsWith and EqualsNoCase.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub


    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked first, so a blank value with any QueryOption adds nothing.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        ' Option codes map as in the other dispatchers: "C", "E" or empty, "SW", "EW" and "ENC".
        ' Unrecognised codes add no criterion.
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'Equals
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)

        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'IsEqualsNoCase
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' Only an empty list is skipped, and the items are not checked.
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Mod_BY"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub


    Public Sub SetWhere_Mod_BY_IsNull() 'Selects all  rows where Mod_BY is null

        ' There is no guard; each call reaches AddCriteria with IsNull.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull() '   'Selects all  rows where Mod_BY is not null

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '=============================================================================================================
    '   Row:    Activ_YN
    '           Column Label: activ_yn
    '=============================================================================================================

    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String) '   'Selects all rows where Activ_YN = value (typically 1 value)
        ' The value is compared as text, with only the blank check before it.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String) '   'Selects all rows where Activ_YN contains these values
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        ' Contains on this column takes the same True flag as the other substring operators.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub


    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before the option is read.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        ' "C", "E" or empty, "SW", "EW" and "ENC" pick the operator. Nothing for QueryOption
        ' behaves like an empty option and selects Equals. Other codes add nothing.
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'Equals
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)

        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'IsEqualsNoCase
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' values reaches StaticInValues as passed once it has at least one item.
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Activ_YN"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub


    Public Sub SetWhere_Activ_YN_IsNull() 'Selects all  rows where Activ_YN is null

        ' Each call adds the IsNull criterion, with no input needed.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull() '   'Selects all  rows where Activ_YN is not null

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '=============================================================================================================
    '   Row:    Part_ID
    '           Column Label: part_id
    '=============================================================================================================

    Public Sub SetWhere_Part_ID_Equals(ByVal value As String) '   'Selects all rows where Part_ID = value
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        ' Zero is ignored, so "0" adds nothing, while "12" is converted to Decimal 12.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Part_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    '   'Selects all rows where Part_ID > value
    Public Sub SetWhere_Part_ID_GreaterThan(ByVal value As String)
        ' Part_ID > 0 can be asked for here with "0", because this method has no zero test.
        If value = Nothing OrElse value.Trim() = String.Empty OrElse Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Part_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Part_ID_IN_List(ByVal values As List(Of String))
        ' The items are not checked for being numeric, even though the column's other methods use
        ' the "Decimal" type name.
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Part_ID"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub


    Public Sub SetWhere_Part_ID_IsNull() '   'Selects all  rows where Part_ID is null

        ' There is no guard; each call reaches AddCriteria.
        m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Part_ID_IsNotNull() '   'Selects all  rows where Part_ID is not null

        m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    '=============================================================================================================
    '   Row:    Ref_Discount_CD
    '           Column Label: ref_discount_cd
    '=============================================================================================================

    Public Sub SetWhere_Ref_Discount_CD_Equals(ByVal value As String) '   'Selects all rows where Ref_Discount_CD = value (typically 1 value)
        ' Only the blank test applies, and the text goes to AddCriteria unchanged.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Ref_Discount_CD_Contains(ByVal value As String) '   'Selects all rows where Ref_Discount_CD contains these values
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        ' Contains carries the True flag, like the other substring and no-case operators.
        m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Ref_Discount_CD_StartsWith(ByVal value As String)
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Ref_Discount_CD_EndsWith(ByVal value As String)
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Ref_Discount_CD_EqualsNoCase(ByVal value As String)

        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub


    Public Sub SetWhere_Ref_Discount_CD(ByVal value As String, ByVal QueryOption As String)
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        ' The option codes map exactly as in SetWhere_Ref_Price_CD. For example, "SW" with "AB"
        ' adds StartsWith "AB" with True, while "Q" adds nothing.
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps.Contains, True)

        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'Equals
            m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps._Equals)

        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'IsEqualsNoCase
            m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    Public Sub SetWhere_Ref_Discount_CD_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a non-empty one is assigned without filtering.
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Ref_Discount_CD"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub


    Public Sub SetWhere_Ref_Discount_CD_IsNull() 'Selects all  rows where Ref_Discount_CD is null

        ' This takes no input, and each call adds IsNull on Ref_Discount_CD.
        m_DataQuery.AddCriteria("Ref_Discount_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Ref_Discount_CD_IsNotNull() '   'Selects all  rows where Ref_Discount_CD is not null

        m_DataQuery.AddCriteria("Ref_Discount_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '=============================================================================================================
    '   Row:    Max_Discount_NR
    '           Column Label: max_discount_nr
    '=============================================================================================================

    Public Sub SetWhere_Max_Discount_NR_Equals(ByVal value As String) '   'Selects all rows where Max_Discount_NR = value
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        ' The zero test means an exact Max_Discount_NR of 0 cannot be matched, while "0.5" passes.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Max_Discount_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    '   'Selects all rows where Max_Discount_NR > value
    Public Sub SetWhere_Max_Discount_NR_GreaterThan(ByVal value As String)
        ' Any numeric text, including "0", passes here and is sent unconverted.
        If value = Nothing OrElse value.Trim() = String.Empty OrElse Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Max_Discount_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Max_Discount_NR_IN_List(ByVal values As List(Of String))
        ' values goes to StaticInValues as given, so "5" and "5.0" stay two separate items.
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Max_Discount_NR"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub


    Public Sub SetWhere_Max_Discount_NR_IsNull() '   'Selects all  rows where Max_Discount_NR is null

        ' There is no guard; each call reaches AddCriteria.
        m_DataQuery.AddCriteria("Max_Discount_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Max_Discount_NR_IsNotNull() '   'Selects all  rows where Max_Discount_NR is not null

        m_DataQuery.AddCriteria("Max_Discount_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    '=============================================================================================================
    '   Row:    Ref_Cust_Group_ID
    '           Column Label: ref_cust_group_id
    '=============================================================================================================

    Public Sub SetWhere_Ref_Cust_Group_ID_Equals(ByVal value As String) '   'Selects all rows where Ref_Cust_Group_ID = value
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        ' Blank, non-numeric and zero text all return early. Other numeric text is converted to
        ' Decimal below.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Cust_Group_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    '   'Selects all rows where Ref_Cust_Group_ID > value
    Public Sub SetWhere_Ref_Cust_Group_ID_GreaterThan(ByVal value As String)
        ' Unlike the Equals method, "0" is accepted and the text is passed without conversion.
        If value = Nothing OrElse value.Trim() = String.Empty OrElse Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Cust_Group_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Ref_Cust_Group_ID_IN_List(ByVal values As List(Of String))
        ' Only the count is checked before the list reaches StaticInValues.
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Ref_Cust_Group_ID"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub


    Public Sub SetWhere_Ref_Cust_Group_ID_IsNull() '   'Selects all  rows where Ref_Cust_Group_ID is null

        ' This is called without arguments; each call adds IsNull on Ref_Cust_Group_ID.
        m_DataQuery.AddCriteria("Ref_Cust_Group_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Ref_Cust_Group_ID_IsNotNull() '   'Selects all  rows where Ref_Cust_Group_ID is not null

        m_DataQuery.AddCriteria("Ref_Cust_Group_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    '=============================================================================================================
    ' column_Label: formula_tx
    '   Row:    Formula_TX
    '=============================================================================================================


    ' column_Label: formula_tx
    Public Sub SetWhere_Formula_TX_Equals(ByVal value As String) '   'Selects all rows where Formula_TX = value
        ' Formula_TX text is compared as given, including any spaces around it.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    'column Label: formula_tx
    Public Sub SetWhere_Formula_TX_Contains(ByVal value As String) '   'Selects all rows where Formula_TX contains these values
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        ' Contains with True matches the flag used by StartsWith, EndsWith and EqualsNoCase on
        ' this column.
        m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    'column Label: formula_tx
    Public Sub SetWhere_Formula_TX_StartsWith(ByVal value As String) '   'Selects all rows where Formula_TX starts with value
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    'column Label: formula_tx
    Public Sub SetWhere_Formula_TX_EndsWith(ByVal value As String) '   'Selects all rows where Formula_TX ends with value
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    'column Label: formula_tx
    Public Sub SetWhere_Formula_TX_EqualsNoCase(ByVal value As String) '   'Selects all rows where Formula_TX = value(value is case insensitive)

        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    'column Label: formula_tx
    Public Sub SetWhere_Formula_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value test comes before the option test, so a blank value adds nothing for any
        ' option.
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub

        ' "C", "E" or empty, "SW", "EW" and "ENC" select the operator, as in the other
        ' dispatchers. An unknown code leaves the query unchanged.
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'Equals
            m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps._Equals)

        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'IsEqualsNoCase
            m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub


    'column Label: formula_tx
    Public Sub SetWhere_Formula_TX_IN_List(ByVal values As List(Of String))
        ' Items are assigned as passed, without trimming or blank filtering.
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Formula_TX"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub

    'column Label: formula_tx
    Public Sub SetWhere_Formula_TX_IsNull() '   'Selects all  rows where Formula_TX is null

        ' This takes no input; each call reaches AddCriteria with IsNull.
        m_DataQuery.AddCriteria("Formula_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    'column Label: formula_tx
    Public Sub SetWhere_Formula_TX_IsNotNull() '   'Selects all  rows where Formula_TX is not null

        m_DataQuery.AddCriteria("Formula_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '=============================================================================================================
    '   Row:    Qualify_Qty_NR
    '           Column Label: qualify_qty_nr
    '=============================================================================================================

    Public Sub SetWhere_Qualify_Qty_NR_Equals(ByVal value As String) '   'Selects all rows where Qualify_Qty_NR = value
        If value = Nothing OrElse value.Trim() = String.Empty Then Exit Sub
        ' Zero is excluded, so a quantity of "0" adds no criterion, while "1" gives Qualify_Qty_NR
        ' = 1.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Qualify_Qty_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    '   'Selects all rows where Qualify_Qty_NR > value
    Public Sub SetWhere_Qualify_Qty_NR_GreaterThan(ByVal value As String)
        If value = Nothing OrElse value.Trim() = String.Empty OrElse Not IsNumeric(value) Then Exit Sub

        ' "0" is accepted here and adds Qualify_Qty_NR > 0 with the text unconverted.
        m_DataQuery.AddCriteria("Qualify_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Qualify_Qty_NR_IN_List(ByVal values As List(Of String))
        ' An empty list is skipped, a Nothing list throws at Count, and any other list is assigned
        ' unchecked.
        If values.Count > 0 Then

            Dim Criter As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria

            Criter.colname = "Qualify_Qty_NR"

            Criter.op = GalriVik.DataqueryOps.InQuery

            Criter.StaticInValues = values

        End If
    End Sub


    Public Sub SetWhere_Qualify_Qty_NR_IsNull() '   'Selects all  rows where Qualify_Qty_NR is null

        ' There is no guard; each call adds IsNull on Qualify_Qty_NR.
        m_DataQuery.AddCriteria("Qualify_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    Public Sub SetWhere_Qualify_Qty_NR_IsNotNull() '   'Selects all  rows where Qualify_Qty_NR is not null

        ' Like its IsNull partner, this has no input and reaches AddCriteria on each call.
        m_DataQuery.AddCriteria("Qualify_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub

    '=============================================================================================================

End Class
