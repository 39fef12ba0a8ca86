Imports GalriVik

''' <summary>
''' Sets WHERE criteria for V_AppliedPymts on the inherited m_DataQuery. Each call produces at most
''' one criterion, and blank or unparsable text is dropped silently rather than raising.
''' </summary>
Public Class V_AppliedPymtsQueryHelper
    Inherits BaseQueryHelper

#Region "Private Methods to setup query criteria"
    ''' <summary>
    ''' The class declares no fields of its own. Every SetWhere method writes through m_DataQuery or
    ''' the DataQuery property inherited from BaseQueryHelper, and none of them returns or reads
    ''' back a value, so callers see the effect of these calls only through that inherited query.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Three gates run in order. Nothing or whitespace-only text returns first, then text that
    ''' IsNumeric rejects, then any value equal to zero as a Double. Only after all three is the
    ''' text converted to Decimal. For example, "-0.0" passes IsNumeric, CDbl gives 0, and no
    ''' criterion is added.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals (ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				' Zero counts as no filter. "0" or "0.00" returns without a criterion, while
				' "12.5" adds Sale_ID = 12.5 as a Decimal.
				If CDbl(value) = 0 Then
					Exit Sub
			    End If
			    ' A digit string too long for Decimal, such as thirty nines, passes IsNumeric and
			    ' CDbl but makes this Decimal conversion throw, so input that overflows Decimal
			    ' raises here instead of being dropped.
			    m_DataQuery.AddCriteria("Sale_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
			End If
		End If
    End Sub
    ''' <summary>
    ''' Only Nothing, whitespace-only and non-numeric text are filtered out. No Trim is applied
    ''' before IsNumeric, and the raw string reaches AddCriteria with any spaces it had.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan (ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		    If IsNumeric(value )  Then 
			' Unlike Equals, zero is not skipped here, so "0" yields Sale_ID > 0. The string is
			' passed as given, with no conversion to Decimal.
			m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan )
		    End If
		End If
    End Sub

    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String ))
        ' An empty list adds no filter, and a Nothing list throws NullReferenceException at Count.
        ' The entries go in as strings with no numeric check.
        If values.Count > 0 Then
            ' The criterion comes from DataQuery.NewQueryCriteria and is filled in place rather
            ' than going through AddCriteria. No DataType is set, unlike the "Decimal" named by
            ' the other Sale_ID methods.
            Dim query As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            query.colname = "Sale_ID"
            query.op = DataqueryOps.InQuery
            ' Entries are neither checked nor trimmed, so a list such as {"3", "abc"} is accepted
            ' as it is.
            query.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Every call reaches AddCriteria with no condition, so, unlike the value-taking methods, this
    ''' one cannot return without adding a criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        ' No argument is taken. String.Empty fills the value slot, and "Decimal" still names the
        ' column type.
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Pairs with IsNull above, and only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Uses the same three gates as SetWhere_Sale_ID_Equals. A price such as "19.99" passes them
    ''' and is sent as Decimal 19.99, while "0.00" gives CDbl 0 and stops at the zero check.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' As with Sale_ID, a zero price such as "0.00" adds no criterion, so a zero price
                ' cannot be searched through Equals.
                If CDbl(value) = 0 Then
                    Exit Sub
                End If
                ' The Double from CDbl is used only for the zero test. The criterion gets the
                ' Decimal conversion, so "0.1" is sent as the exact Decimal 0.1.
                m_DataQuery.AddCriteria("Unit_Price_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A negative such as "-5" passes IsNumeric and yields Unit_Price_NR &gt; -5, because no lower
    ''' bound is applied.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' Zero is not skipped, and the string is passed unconverted, as in the other
                ' GreaterThan methods.
                m_DataQuery.AddCriteria("Unit_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Unit_Price_NR_IN_List(ByVal values As List(Of String))
        ' Same list rules as Sale_ID: an empty list adds nothing and a Nothing list throws at
        ' Count.
        If values.Count > 0 Then
            ' As with Sale_ID, the criterion comes from DataQuery.NewQueryCriteria and carries no
            ' DataType.
            Dim query As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            query.colname = "Unit_Price_NR"
            query.op = DataqueryOps.InQuery
            ' The entries are not checked for being numeric, so the list may hold any text.
            query.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds an IsNull criterion without looking at any Unit_Price_NR criteria already set
    ''' on the query.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Unit_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals (ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' Whitespace-only input is skipped, but the untrimmed value is what gets stored, so
			' leading and trailing spaces take part in the match.
			m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
		End If
    End Sub

    ''' <summary>
    ''' Leading and trailing spaces are kept here too, so " AB" is passed with its leading space.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains, StartsWith and EndsWith all pass the same trailing True flag as
            ' EqualsNoCase.
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
		End If
    End Sub

    ''' <summary>
    ''' Uses the same blank gate as Contains, and only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Startswith, True)
		End If
    End Sub

    ''' <summary>
    ''' Uses the same blank gate as Contains, and only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
		End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True is the only difference from the Equals overload above.
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
		End If
    End Sub

    ''' <summary>
    ''' Dispatches on the QueryOption codes C, E, SW, EW and ENC. Any other code adds no criterion,
    ''' and a blank value adds nothing whatever the option.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD(ByVal value As String, ByVal QueryOption As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Options are compared with =, and under VB string comparison a Nothing QueryOption
            ' equals String.Empty, so Nothing takes the same path as "".
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
            End If
		End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Dtl_CD_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing and a Nothing list throws at Count. The entries are matched
        ' as given, so case and spacing count.
        If values.Count > 0 Then
            ' As with the other list methods, the criterion is filled in place from
            ' DataQuery.NewQueryCriteria and no DataType is set.
            Dim query As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            query.colname = "Ref_Sale_Dtl_CD"
            query.op = DataqueryOps.InQuery
            query.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
        ' String.Empty fills the value slot; the operator alone sets the test.
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Every call adds the criterion, because no input is checked.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Creat_BY uses the same string pattern as Ref_Sale_Dtl_CD: Equals is called without the flag,
    ''' and the Contains, StartsWith, EndsWith and EqualsNoCase variants pass True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals (ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' The value is stored untrimmed; whitespace-only input adds nothing.
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
		End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Blank input returns before this call, so a Contains search on whitespace alone is
            ' never built.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
		End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value passes through untrimmed, as in the other Creat_BY methods.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
		End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value passes through untrimmed, as in the other Creat_BY methods.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
		End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Differs from SetWhere_Creat_BY_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
		End If
    End Sub

    ''' <summary>
    ''' Dispatches like SetWhere_Ref_Sale_Dtl_CD. "C", "SW", "EW" and "ENC" pass True, while "E" or
    ''' an empty or Nothing option does not. Any other option adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
		End If
    End Sub

    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count, and an empty list adds no criterion.
        If values.Count > 0 Then
            Dim query As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            query.colname = "Creat_BY"
            query.op = DataqueryOps.InQuery
            query.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        ' String.Empty fills the value slot, and the operator alone sets the test.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unlike DateTrunc, this leaves TruncDate unset and passes the parsed value through
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals (ByVal value As String)
		' IsDate is checked before CType runs, so text that IsDate rejects adds nothing instead of
		' throwing in the conversion. Both read the text under the current culture.
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' No TruncDate is set, so the full Date, with any time part the text carried, is
                ' passed to AddCriteria.
                m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
            End If
		End If
    End Sub

    Public Sub SetWhere_Creat_DT_Range (ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always sets TruncDate to True on the resulting criterion.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' StartValue decides whether anything is added. EndValue only chooses between a between-range
    ''' and a match on the start date alone.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue gets the Nothing and blank check. EndValue goes straight to IsDate.
        If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate returns False for Nothing and for "", so a missing or unparsable EndValue
            ' falls through to an equality match on StartValue.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' NewQueryCriteria returns the criterion, which this With block fills in place. No
                ' AddCriteria call is made on this path.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    ' CType parses with the current culture, so the same text can give a different
                    ' date under other regional settings.
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    ' This branch sets no DataType, while the equality branch below sets
                    ' "DateTime". StartValue and EndValue are not compared, so a start later than
                    ' the end is passed in that order.
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' This is reached when either text is not a date. If StartValue is the bad one,
                ' this check fails as well and nothing is added, even with a valid EndValue.
                If IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .value = CType(StartValue, Date)
                        .op = DataqueryOps._Equals
                        ' The caller's flag is used here too, so the three-argument form with
                        ' False gives an equality match on the start date with TruncDate False.
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same criterion as the Range fallback, but with TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc (ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' Sets the same five properties as the equality branch of the Range method. The
                ' two-argument Range called with a blank EndValue therefore builds the same
                ' criterion as this method.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CType(value, Date)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
		End If
    End Sub

    ''' <summary>
    ''' The parameter is a Date, so there is no blank check. Passing Nothing sends Date.MinValue and
    ''' matches every later Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan (ByVal value As Date)
        ' No truncation flag is passed, so the time part of value goes to AddCriteria unchanged.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Passing Nothing sends Date.MinValue, so the Lt test then matches almost no rows.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan (ByVal value As Date)
        ' Like GreaterThan, the Date goes straight to AddCriteria with DataType "DateTime" and no
        ' further check.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        ' String.Empty fills the value slot even though the column type is given as DateTime.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        ' Every call adds the criterion, and String.Empty again fills the unused value slot.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Mod_By follows the same string pattern as Creat_BY, column name aside.
    ''' </summary>
    Public Sub SetWhere_Mod_By_Equals (ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' The value is stored untrimmed; whitespace-only input adds nothing.
			m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals)
		End If
    End Sub

    Public Sub SetWhere_Mod_By_Contains(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Passes True like the other non-Equals string variants, with the value untrimmed.
            m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.Contains, True)
		End If
    End Sub

    Public Sub SetWhere_Mod_By_StartsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Passes True like the other non-Equals string variants, with the value untrimmed.
            m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.Startswith, True)
		End If
    End Sub

    Public Sub SetWhere_Mod_By_EndsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Passes True like the other non-Equals string variants, with the value untrimmed.
            m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.EndsWith, True)
		End If
    End Sub

    Public Sub SetWhere_Mod_By_EqualsNoCase(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Differs from SetWhere_Mod_By_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals, True)
		End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other string columns. For example, value "ab" with option "SW" adds a
    ''' StartsWith criterion with True, while the same value with option "" adds Equals without the
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Mod_By(ByVal value As String, ByVal QueryOption As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals, True)
            End If
		End If
    End Sub

    Public Sub SetWhere_Mod_By_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count, and an empty list adds no criterion.
        If values.Count > 0 Then
            Dim query As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            query.colname = "Mod_By"
            query.op = DataqueryOps.InQuery
            query.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_By_IsNull()
        m_DataQuery.AddCriteria("Mod_By", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_By_IsNotNull()
        m_DataQuery.AddCriteria("Mod_By", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_Dt follows the Creat_DT pattern, so Equals passes the parsed Date through AddCriteria
    ''' with no TruncDate.
    ''' </summary>
    Public Sub SetWhere_Mod_Dt_Equals (ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_Dt", CType(value, Date), "DateTime", DataqueryOps._Equals)
            End If
		End If
    End Sub

    Public Sub SetWhere_Mod_Dt_Range (ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True, as the Creat_DT overload does.
        SetWhere_Mod_Dt_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The same rules hold as in the Creat_DT overload: only StartValue is blank-checked, the
    ''' Between criterion carries no DataType, and the equality fallback uses TruncDateField and
    ''' "DateTime".
    ''' </summary>
    Public Sub SetWhere_Mod_Dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A missing or unparsable EndValue falls back to equality on StartValue, as for
            ' Creat_DT.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_Dt"
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' A bad StartValue makes this fail as well, so nothing is added whatever EndValue
                ' holds.
                If IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Mod_Dt"
                        .value = CType(StartValue, Date)
                        .op = DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' TruncDate is always set to True here, which matches SetWhere_Mod_Dt_Range called with a
    ''' blank or unparsable EndValue.
    ''' </summary>
    Public Sub SetWhere_Mod_Dt_DateTrunc (ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_Dt"
                    .value = CType(value, Date)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
		End If
    End Sub

    ''' <summary>
    ''' The Date parameter has no blank check; Nothing arrives as Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Mod_Dt_GreaterThan (ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_Dt", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' The Date goes straight to AddCriteria with no check, as in SetWhere_Mod_Dt_GreaterThan.
    ''' </summary>
    Public Sub SetWhere_Mod_Dt_LessThan (ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_Dt", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_Dt_IsNull()
        ' String.Empty fills the value slot under a DateTime type, as for Creat_DT.
        m_DataQuery.AddCriteria("Mod_Dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_Dt_IsNotNull()
        m_DataQuery.AddCriteria("Mod_Dt", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Activ_YN_Equals (ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			' The value is stored untrimmed, so " Y" and "Y" give different criteria.
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
		End If
    End Sub

    ''' <summary>
    ''' Activ_YN uses the string pattern of the columns above, so a one-letter value such as "Y"
    ''' still goes through Contains with True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
		End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Passes the value untrimmed, with True.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
		End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Passes the value untrimmed, with True.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
		End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Differs from SetWhere_Activ_YN_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
		End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other string columns. Value "y" with option "ENC" adds Equals with
    ''' True, and "y" with "E" adds Equals without it.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
		End If
    End Sub

    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count, and an empty list adds no criterion.
        If values.Count > 0 Then
            Dim query As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            query.colname = "Activ_YN"
            query.op = DataqueryOps.InQuery
            query.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        ' Every call adds the criterion, because no input is checked.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Store_ID uses the numeric pattern of Sale_ID. "5" adds Store_ID = 5 as Decimal, "0" or "0.0"
    ''' add nothing, and "abc" fails IsNumeric and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals (ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				' A zero Store_ID adds no criterion.
				If CDbl(value) = 0 Then
					Exit Sub
			    End If
			    ' As for Sale_ID, text too large for Decimal passes the earlier checks and throws
			    ' here.
			    m_DataQuery.AddCriteria("Store_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
			End If
		End If
    End Sub
    ''' <summary>
    ''' A negative such as "-1" is accepted too and passed as text, giving Store_ID &gt; -1.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan (ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		    If IsNumeric(value )  Then 
			' Zero is not skipped; "0" yields Store_ID > 0.
			m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan )
		    End If
		End If
    End Sub

    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String ))
        If values.Count > 0 Then
            ' The criterion is filled in place from DataQuery.NewQueryCriteria, with no DataType,
            ' and the entries are left unchecked.
            Dim query As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            query.colname = "Store_ID"
            query.op = DataqueryOps.InQuery
            query.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
        ' The Decimal type is named even though String.Empty fills the value slot.
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same gates as Unit_Price_NR. "2.50" becomes Decimal 2.50, while "0.00" is skipped at the
    ''' zero check.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' A zero Ext_Price_NR adds no criterion.
                If CDbl(value) = 0 Then
                    Exit Sub
                End If
                m_DataQuery.AddCriteria("Ext_Price_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ext_Price_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only IsNumeric is checked, so "-3" yields Ext_Price_NR > -3.
            If IsNumeric(value) Then
                ' Zero is not skipped; "0" yields Ext_Price_NR > 0.
                m_DataQuery.AddCriteria("Ext_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ext_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' As with the other numeric columns, the list criterion gets no DataType and no
            ' numeric check.
            Dim query As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            query.colname = "Ext_Price_NR"
            query.op = DataqueryOps.InQuery
            query.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ext_Price_NR_IsNull()
        ' Every call adds the criterion, because no input is checked.
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ext_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Trans_DT uses the Creat_DT pattern. The parsed Date goes to AddCriteria with no TruncDate,
    ''' and text that IsDate rejects adds nothing.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Equals (ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Trans_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
            End If
		End If
    End Sub

    Public Sub SetWhere_Trans_DT_Range (ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True.
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' If both texts parse, StartValue becomes value and EndValue becomes Endvalue exactly as
    ''' given, with no reordering. If only StartValue parses, one equality criterion on it is built
    ''' instead.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A missing or unparsable EndValue falls back to equality on StartValue alone.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_DT"
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' A bad StartValue makes this fail as well, so nothing is added whatever EndValue
                ' holds.
                If IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Trans_DT"
                        .value = CType(StartValue, Date)
                        .op = DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' TruncDate is always True here, which matches the two-argument Trans_DT Range called with a
    ''' blank EndValue.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_DateTrunc (ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_DT"
                    .value = CType(value, Date)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
		End If
    End Sub

    ''' <summary>
    ''' The Date parameter has no blank check; Nothing arrives as Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_GreaterThan (ByVal value As Date)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' The Date goes straight to AddCriteria with no check, as in SetWhere_Trans_DT_GreaterThan.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_LessThan (ByVal value As Date)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Trans_DT_IsNull()
        ' String.Empty fills the value slot under a DateTime type, as for the other date columns.
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Trans_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Cust_ID uses the numeric pattern of Sale_ID. "42" adds Cust_ID = 42 as Decimal, "0" adds
    ''' nothing, and non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals (ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
			If IsNumeric(value) Then
				' A zero Cust_ID adds no criterion.
				If CDbl(value) = 0 Then
					Exit Sub
			    End If
			    ' As for Sale_ID, text too large for Decimal passes the earlier checks and throws
			    ' here.
			    m_DataQuery.AddCriteria("Cust_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
			End If
		End If
    End Sub
    Public Sub SetWhere_Cust_ID_GreaterThan (ByVal value As String)
		If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
		    ' A negative such as "-1" is accepted too and passed as text, giving Cust_ID > -1.
		    If IsNumeric(value )  Then 
			' Zero is not skipped; "0" yields Cust_ID > 0.
			m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan )
		    End If
		End If
    End Sub

    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String ))
        ' A Nothing list throws at Count, and an empty list adds no criterion. No DataType is set
        ' on the criterion.
        If values.Count > 0 Then
            Dim query As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            query.colname = "Cust_ID"
            query.op = DataqueryOps.InQuery
            query.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cust_ID_IsNull()
        ' Every call adds the criterion, because no input is checked.
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cust_ID_IsNotNull()
        ' Pairs with IsNull above, and only the operator differs.
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
