''' <summary>
''' Builds a filter for a customer-card record set by adding criteria to the query object held by
''' the base class, with one public method per column and comparison. Each column has equality,
''' list, null and not-null methods. Text columns add contains, starts-with, ends-with and no-case
''' variants, and date columns add range, truncated-date and greater/less-than methods. Inputs given
''' as text are screened first: Nothing, blank, unparseable and (for numeric equality) zero values
''' add no criterion. The class declares no fields, and every method other than the constructor
''' works through the base class's m_DataQuery or DataQuery, directly or through a shared
''' dispatcher.
''' </summary>
Public Class CustomerCardRemoveCharQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' The constructor has no body, so the implicit MyBase.New() is the only initialisation;
    ''' m_DataQuery has to come ready from the base class before any SetWhere call uses it.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Compare Cust_Card_ID Equal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cust_Card_ID_Equals(ByVal value As String)
        ' The Nothing test comes before Trim because calling Trim on Nothing would raise an
        ' exception instead of quietly skipping the filter.
        If Not value Is Nothing Then
            ' Whitespace-only input such as "   " trims to an empty string and is ignored, so a
            ' blank search box adds no condition.
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                ' Text that is not numeric, such as "abc", falls through silently: no criterion is
                ' added and no error is reported to the caller.
                If IsNumeric(value) Then
                    ' Zero means no filter here: "0" and "0.00" both give CDbl 0 and stop, while
                    ' "42" gives 42 and goes on to add the criterion.
                    If CDbl(value) <> 0 Then
                        ' CDec turns the text into a Decimal before it is stored, so "42" and
                        ' "42.0" both add an equality test against 42 labelled "Decimal".
                        MyBase.m_DataQuery.AddCriteria("Cust_Card_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals method there is no zero check here, so "0" is accepted and adds a
    ''' greater-than test against zero.
    ''' </summary>
    Public Sub SetWhere_Cust_Card_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If IsNumeric(value) Then
                    ' The original text is handed to AddCriteria, not a CDec result, though it is
                    ' labelled "Decimal" like the converted value in the Equals method.
                    MyBase.m_DataQuery.AddCriteria("Cust_Card_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Test the Value in Cust_Card_ID in a List of Values
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cust_Card_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list itself is not tested for Nothing, so a caller must always pass a list object;
        ' an empty list skips the criterion entirely.
        If values.Count > 0 Then
            ' This criterion is obtained from NewQueryCriteria and filled in field by field
            ' because the set of values goes into StaticInValues, which the single value argument
            ' of AddCriteria does not carry.
            Dim dq As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Cust_Card_ID"
            dq.op = GalriVik.DataqueryOps.InQuery
            ' The entries stay strings even though the column is numeric; nothing in this method
            ' converts or screens them, so blank or non-numeric entries pass through.
            dq.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Query Cust_Card_ID for NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cust_Card_ID_IsNull()
        ' Takes no input, so there is no guard; the "Decimal" label matches the one used for this
        ' column by the Equals method.
        MyBase.m_DataQuery.AddCriteria("Cust_Card_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Query Cust_Card_ID for for Not NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cust_Card_ID_IsNotNull()
        ' Same call shape as IsNull with only the operator changed.
        MyBase.m_DataQuery.AddCriteria("Cust_Card_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compare Cust_ID Equal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' Same four-step screen as for Cust_Card_ID: Nothing, blank, non-numeric and zero values
        ' each stop before AddCriteria is reached.
        If Not value Is Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If IsNumeric(value) Then
                    ' For "7" the checks pass (not Nothing, not blank, numeric, CDbl 7 is not 0),
                    ' so a Decimal 7 equality test is added; "0" stops here.
                    If CDbl(value) <> 0 Then
                        MyBase.m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' No zero check, so any numeric text, including "0", adds a greater-than criterion.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If IsNumeric(value) Then
                    ' The value reaches AddCriteria as the caller's string, unchanged by CDec.
                    MyBase.m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Test the Value in Cust_ID in a List of Values
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list adds nothing; a Nothing list is not screened before Count is read.
        If values.Count > 0 Then
            Dim dq As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Cust_ID"
            dq.op = GalriVik.DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Query Cust_ID for NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cust_ID_IsNull()
        ' Unconditional: every call reaches AddCriteria, since there is no input to screen.
        MyBase.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Query Cust_ID for for Not NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cust_ID_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compare Card_TX Equal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Card_TX_Equals(ByVal value As String)
        ' Code "E" leads to the equality branch that calls AddCriteria without the trailing True
        ' argument.
        SetWhere_Card_TX(value, "E")
    End Sub
    Public Sub SetWhere_Card_TX_Contains(ByVal value As String)
        ' Code "C" selects the Contains operator in the shared method.
        SetWhere_Card_TX(value, "C")
    End Sub
    Public Sub SetWhere_Card_TX_StartsWith(ByVal value As String)
        SetWhere_Card_TX(value, "SW")
    End Sub
    Public Sub SetWhere_Card_TX_EndsWith(ByVal value As String)
        SetWhere_Card_TX(value, "EW")
    End Sub
    ''' <summary>
    ''' "ENC" reaches the same _Equals operator as "E"; the only difference in the call is the
    ''' trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Card_TX_EqualsNoCase(ByVal value As String)
        SetWhere_Card_TX(value, "ENC")
    End Sub
    ''' <summary>
    ''' Shared dispatcher for the five Card_TX wrappers: QueryOption picks the operator, and any
    ''' code other than "C", "E", "SW", "EW", "ENC" or an empty string passes the value checks but
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Card_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            ' The blank test uses the trimmed text, but the untrimmed value is what gets stored,
            ' so " 1234 " is kept with its spaces.
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                ' For value "1234" with code "C", a Contains criterion for "1234" is added with
                ' the trailing True argument.
                If QueryOption = "C" Then
                    MyBase.m_DataQuery.AddCriteria("Card_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    MyBase.m_DataQuery.AddCriteria("Card_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    ' StartsWith and EndsWith both pass the trailing True argument, like Contains
                    ' and ENC; only the "E" branch omits it.
                    MyBase.m_DataQuery.AddCriteria("Card_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    MyBase.m_DataQuery.AddCriteria("Card_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    MyBase.m_DataQuery.AddCriteria("Card_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Test the Value in Card_TX in a List of Values
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Card_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Strings from the caller go into StaticInValues as given; duplicates or blanks in the
        ' list are not filtered out here.
        If values.Count > 0 Then
            Dim dq As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Card_TX"
            dq.op = GalriVik.DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Query Card_TX for NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Card_TX_IsNull()
        ' The "String" label matches the one the dispatcher uses for this column.
        MyBase.m_DataQuery.AddCriteria("Card_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Query Card_TX for for Not NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Card_TX_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Card_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compare Card_Name_TX Equal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Card_Name_TX_Equals(ByVal value As String)
        ' Each of the five Card_Name_TX wrappers only supplies a fixed code; all screening happens
        ' in the shared method below.
        SetWhere_Card_Name_TX(value, "E")
    End Sub
    Public Sub SetWhere_Card_Name_TX_Contains(ByVal value As String)
        SetWhere_Card_Name_TX(value, "C")
    End Sub
    Public Sub SetWhere_Card_Name_TX_StartsWith(ByVal value As String)
        SetWhere_Card_Name_TX(value, "SW")
    End Sub
    Public Sub SetWhere_Card_Name_TX_EndsWith(ByVal value As String)
        SetWhere_Card_Name_TX(value, "EW")
    End Sub
    Public Sub SetWhere_Card_Name_TX_EqualsNoCase(ByVal value As String)
        SetWhere_Card_Name_TX(value, "ENC")
    End Sub
    ''' <summary>
    ''' Same dispatch table as for Card_TX with the column name changed; a new code has to be added
    ''' to each column's dispatcher separately.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            ' A blank name is treated as no filter, so clearing a name field removes nothing and
            ' adds nothing.
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If QueryOption = "C" Then
                    ' Contains matching on the name: "ann" with code "C" adds a Contains criterion
                    ' for "ann".
                    MyBase.m_DataQuery.AddCriteria("Card_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    MyBase.m_DataQuery.AddCriteria("Card_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    MyBase.m_DataQuery.AddCriteria("Card_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    MyBase.m_DataQuery.AddCriteria("Card_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    MyBase.m_DataQuery.AddCriteria("Card_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Test the Value in Card_Name_TX in a List of Values
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Card_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The values are not trimmed or checked individually before being stored.
        If values.Count > 0 Then
            Dim dq As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Card_Name_TX"
            dq.op = GalriVik.DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Query Card_Name_TX for NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Card_Name_TX_IsNull()
        ' Null test on the name column, labelled "String" like the other Card_Name_TX criteria.
        MyBase.m_DataQuery.AddCriteria("Card_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Query Card_Name_TX for for Not NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Card_Name_TX_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Card_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compare Creat_DT Equal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' The same Nothing-then-blank order protects Trim from a Nothing value.
        If Not value Is Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                ' IsDate and CDate use the same parsing rules, so text that passes here converts
                ' below; text such as "soon" adds nothing.
                If IsDate(value) Then
                    ' Compares the full DateTime including its time part; no TruncDate flag is set
                    ' here, unlike the DateTrunc method for this column.
                    MyBase.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Test the Creat_DT as a Range of Value
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload fixes TruncDateField at True and forwards to the
        ' three-argument version.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is screened for Nothing and blank; EndValue goes straight to IsDate,
        ' which returns False for Nothing or empty text.
        If Not StartValue Is Nothing Then
            If Not (String.IsNullOrEmpty(StartValue.Trim())) Then
            ' Both parse as dates: one Between criterion is built with the start in value and the
            ' end in Endvalue; the two are not reordered if the end comes first.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim dq As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
                dq.colname = "Creat_DT"
                dq.value = CDate(StartValue)
                dq.Endvalue = CDate(EndValue)
                dq.op = GalriVik.DataqueryOps.Between
                dq.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim dq As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
                dq.colname = "Creat_DT"
                dq.value = CDate(StartValue)
                dq.op = GalriVik.DataqueryOps._Equals
                dq.TruncDate = TruncDateField
                    ' If StartValue is not a date, neither branch runs and nothing is added, even
                    ' when EndValue is a valid date.
                    dq.DataType = "DateTime"
                End If ' Value2 is a Date
            End If ' Value is not Null
        End If ' Value is Not Nothing
    End Sub
    ''' <summary>
    ''' Test the Creat_DT as a SINGLE Date with the time truncated, IE: 2020-12-31 10:11:12
    ''' is a true match for 2020-12-31
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Text that does not parse as a date adds nothing and raises no error.
                If IsDate(value) Then
                    ' By Date 
                    Dim dq As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
                    dq.colname = "Creat_DT"
                    dq.value = CDate(value)
                    dq.op = GalriVik.DataqueryOps._Equals
                    ' TruncDate is always True here, so unlike the Equals method the time part
                    ' does not take part in the match.
                    dq.TruncDate = True
                    dq.DataType = "DateTime"
                End If ' Value is a Date
            End If ' Value is Not Empty
        End If ' Value is not Nothing
    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so there is no parsing or blank check; an unset Date argument
    ''' is Date.MinValue and still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        MyBase.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' Mirror of GreaterThan with the LessThan operator; calling both with two dates gives an
        ' open range as an alternative to the Range method.
        MyBase.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Query Creat_DT for NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' No input and no guard, labelled "DateTime" like the other Creat_DT criteria.
        MyBase.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Query Creat_DT for for Not NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compare Creat_BY Equal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Delegates with code "E", the equality branch without the trailing True argument.
        SetWhere_Creat_BY(value, "E")
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        SetWhere_Creat_BY(value, "C")
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        SetWhere_Creat_BY(value, "SW")
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        SetWhere_Creat_BY(value, "EW")
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        SetWhere_Creat_BY(value, "ENC")
    End Sub
    ''' <summary>
    ''' Dispatcher for the Creat_BY wrappers, identical in shape to the one for Card_TX apart from
    ''' the column name.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            ' An all-space user value is treated as absent and adds no criterion.
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If QueryOption = "C" Then
                    MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    ' A StartsWith match with value "adm" adds a StartsWith criterion for "adm"
                    ' with the trailing True argument.
                    MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Test the Value in Creat_BY in a List of Values
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Empty lists are skipped so that an unused multi-select adds no IN condition.
        If values.Count > 0 Then
            Dim dq As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Creat_BY"
            dq.op = GalriVik.DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Query Creat_BY for NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_IsNull()
        ' Adds a null test on Creat_BY every time it is called.
        MyBase.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Query Creat_BY for for Not NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compare Mod_DT Equal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Same screen as Creat_DT equality: Nothing, blank and non-date text each add nothing.
        If Not value Is Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If IsDate(value) Then
                    ' Matches the full timestamp; use SetWhere_Mod_DT_DateTrunc to match by day
                    ' only.
                    MyBase.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Test the Mod_DT as a Range of Value
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards with TruncDateField set to True.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' EndValue is not screened here; an unusable end turns the range into a single-date
        ' equality test on StartValue.
        If Not StartValue Is Nothing Then
            If Not (String.IsNullOrEmpty(StartValue.Trim())) Then
            ' With two valid dates a Between criterion is built on Mod_DT, its truncation
            ' controlled by TruncDateField.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim dq As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
                dq.colname = "Mod_DT"
                dq.value = CDate(StartValue)
                dq.Endvalue = CDate(EndValue)
                dq.op = GalriVik.DataqueryOps.Between
                dq.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim dq As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
                dq.colname = "Mod_DT"
                dq.value = CDate(StartValue)
                dq.op = GalriVik.DataqueryOps._Equals
                dq.TruncDate = TruncDateField
                    dq.DataType = "DateTime"
                End If ' Value2 is a Date
            End If ' Value is not Null
        End If ' Value is Not Nothing
    End Sub
    ''' <summary>
    ''' Test the Mod_DT as a SINGLE Date with the time truncated, IE: 2020-12-31 10:11:12
    ''' is a true match for 2020-12-31
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    ' By Date 
                    Dim dq As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
                    dq.colname = "Mod_DT"
                    dq.value = CDate(value)
                    dq.op = GalriVik.DataqueryOps._Equals
                    ' Truncation is forced on regardless of the caller, so any time given in the
                    ' value text does not narrow the match.
                    dq.TruncDate = True
                    dq.DataType = "DateTime"
                End If ' Value is a Date
            End If ' Value is Not Empty
        End If ' Value is not Nothing
    End Sub
    ''' <summary>
    ''' No guard, since a Date argument cannot be Nothing or blank.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        MyBase.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        MyBase.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Query Mod_DT for NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_IsNull()
        ' Null test on Mod_DT, added on every call.
        MyBase.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Query Mod_DT for for Not NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compare Mod_BY Equal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Each of the five Mod_BY wrappers passes a fixed code to the shared method below.
        SetWhere_Mod_BY(value, "E")
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        SetWhere_Mod_BY(value, "C")
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        SetWhere_Mod_BY(value, "SW")
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        SetWhere_Mod_BY(value, "EW")
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        SetWhere_Mod_BY(value, "ENC")
    End Sub
    ''' <summary>
    ''' Dispatcher for Mod_BY; an unrecognised code such as "X" passes the value checks and then
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If QueryOption = "C" Then
                    ' Contains branch: the untrimmed value is stored with the trailing True
                    ' argument.
                    MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    ' Equality without the trailing True argument; "ENC" goes to the same operator
                    ' with it.
                    MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Test the Value in Mod_BY in a List of Values
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list is not guarded; an empty one adds nothing.
        If values.Count > 0 Then
            Dim dq As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Mod_BY"
            dq.op = GalriVik.DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Query Mod_BY for NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_IsNull()
        MyBase.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Query Mod_BY for for Not NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compare Activ_YN Equal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Code "E" is routed to the equality branch without the trailing True argument.
        SetWhere_Activ_YN(value, "E")
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        SetWhere_Activ_YN(value, "C")
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        SetWhere_Activ_YN(value, "SW")
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        SetWhere_Activ_YN(value, "EW")
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        SetWhere_Activ_YN(value, "ENC")
    End Sub
    ''' <summary>
    ''' Dispatcher for Activ_YN using the same five codes; the column is labelled "String", so
    ''' values reach it as text, not Booleans.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            ' A blank value adds nothing, so passing "" leaves the column unfiltered rather than
            ' matching empty values; use IsNull for that.
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If QueryOption = "C" Then
                    MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Test the Value in Activ_YN in a List of Values
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Lets a caller match several Activ_YN values in one criterion instead of one equality per
        ' value.
        If values.Count > 0 Then
            Dim dq As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Activ_YN"
            dq.op = GalriVik.DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Query Activ_YN for NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_IsNull()
        ' Null test on Activ_YN, added on every call.
        MyBase.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Query Activ_YN for for Not NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compare Ref_Customer_Card_CD Equal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Customer_Card_CD_Equals(ByVal value As String)
        ' Code "E" is routed to the equality branch without the trailing True argument.
        SetWhere_Ref_Customer_Card_CD(value, "E")
    End Sub
    Public Sub SetWhere_Ref_Customer_Card_CD_Contains(ByVal value As String)
        SetWhere_Ref_Customer_Card_CD(value, "C")
    End Sub
    Public Sub SetWhere_Ref_Customer_Card_CD_StartsWith(ByVal value As String)
        SetWhere_Ref_Customer_Card_CD(value, "SW")
    End Sub
    Public Sub SetWhere_Ref_Customer_Card_CD_EndsWith(ByVal value As String)
        SetWhere_Ref_Customer_Card_CD(value, "EW")
    End Sub
    Public Sub SetWhere_Ref_Customer_Card_CD_EqualsNoCase(ByVal value As String)
        SetWhere_Ref_Customer_Card_CD(value, "ENC")
    End Sub
    ''' <summary>
    ''' Dispatcher for Ref_Customer_Card_CD; the value is stored as given, only its blankness is
    ''' checked on the trimmed copy.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_Card_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If QueryOption = "C" Then
                    MyBase.m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    MyBase.m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    MyBase.m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    ' EndsWith match with the trailing True argument, like the StartsWith and
                    ' Contains branches.
                    MyBase.m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    MyBase.m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Test the Value in Ref_Customer_Card_CD in a List of Values
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Customer_Card_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Values go into StaticInValues unchanged and unscreened.
        If values.Count > 0 Then
            Dim dq As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Ref_Customer_Card_CD"
            dq.op = GalriVik.DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Query Ref_Customer_Card_CD for NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Customer_Card_CD_IsNull()
        ' Null test on Ref_Customer_Card_CD, added on every call.
        MyBase.m_DataQuery.AddCriteria("Ref_Customer_Card_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Query Ref_Customer_Card_CD for for Not NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Customer_Card_CD_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Ref_Customer_Card_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compare StoreLiveCloud_Cust_Card_ID Equal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_StoreLiveCloud_Cust_Card_ID_Equals(ByVal value As String)
        ' Numeric equality with the same rules as Cust_Card_ID: Nothing, blank, non-numeric and
        ' zero inputs are skipped.
        If Not value Is Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If IsNumeric(value) Then
                    ' Zero is skipped, so "0" cannot be used to find rows whose value is zero
                    ' through this method.
                    If CDbl(value) <> 0 Then
                        ' The matched value is the CDec conversion, labelled "Decimal".
                        MyBase.m_DataQuery.AddCriteria("StoreLiveCloud_Cust_Card_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Zero is not skipped here, and the raw string is what gets stored.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Cust_Card_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If IsNumeric(value) Then
                    MyBase.m_DataQuery.AddCriteria("StoreLiveCloud_Cust_Card_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Test the Value in StoreLiveCloud_Cust_Card_ID in a List of Values
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_StoreLiveCloud_Cust_Card_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list adds nothing; the entries are strings even though the column is labelled
        ' "Decimal" elsewhere.
        If values.Count > 0 Then
            Dim dq As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "StoreLiveCloud_Cust_Card_ID"
            dq.op = GalriVik.DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Query StoreLiveCloud_Cust_Card_ID for NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_StoreLiveCloud_Cust_Card_ID_IsNull()
        ' Null test labelled "Decimal", matching the Equals method for this column.
        MyBase.m_DataQuery.AddCriteria("StoreLiveCloud_Cust_Card_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Query StoreLiveCloud_Cust_Card_ID for for Not NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_StoreLiveCloud_Cust_Card_ID_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("StoreLiveCloud_Cust_Card_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compare Primary_Card_YN Equal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Primary_Card_YN_Equals(ByVal value As String)
        ' Code "E" is routed to the equality branch without the trailing True argument.
        SetWhere_Primary_Card_YN(value, "E")
    End Sub
    Public Sub SetWhere_Primary_Card_YN_Contains(ByVal value As String)
        SetWhere_Primary_Card_YN(value, "C")
    End Sub
    Public Sub SetWhere_Primary_Card_YN_StartsWith(ByVal value As String)
        SetWhere_Primary_Card_YN(value, "SW")
    End Sub
    Public Sub SetWhere_Primary_Card_YN_EndsWith(ByVal value As String)
        SetWhere_Primary_Card_YN(value, "EW")
    End Sub
    Public Sub SetWhere_Primary_Card_YN_EqualsNoCase(ByVal value As String)
        SetWhere_Primary_Card_YN(value, "ENC")
    End Sub
    ''' <summary>
    ''' Dispatcher for Primary_Card_YN; like Activ_YN the column is handled as text.
    ''' </summary>
    Public Sub SetWhere_Primary_Card_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If QueryOption = "C" Then
                    MyBase.m_DataQuery.AddCriteria("Primary_Card_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    MyBase.m_DataQuery.AddCriteria("Primary_Card_YN", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    MyBase.m_DataQuery.AddCriteria("Primary_Card_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    MyBase.m_DataQuery.AddCriteria("Primary_Card_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' Reached only for "ENC", because the empty code is already taken by the "E"
                    ' branch.
                    MyBase.m_DataQuery.AddCriteria("Primary_Card_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Test the Value in Primary_Card_YN in a List of Values
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Primary_Card_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Lets several Primary_Card_YN values be matched at once.
        If values.Count > 0 Then
            Dim dq As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Primary_Card_YN"
            dq.op = GalriVik.DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Query Primary_Card_YN for NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Primary_Card_YN_IsNull()
        ' Null test on Primary_Card_YN, added on every call.
        MyBase.m_DataQuery.AddCriteria("Primary_Card_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Query Primary_Card_YN for for Not NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Primary_Card_YN_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Primary_Card_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compare StoreLiveCloud_LastLocalUpdate_DT Equal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals(ByVal value As String)
        ' Same Nothing, blank and IsDate screen as the other date equality methods.
        If Not value Is Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If IsDate(value) Then
                    ' Matches the full timestamp; no TruncDate flag is set in this method.
                    MyBase.m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Test the StoreLiveCloud_LastLocalUpdate_DT as a Range of Value
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards with TruncDateField set to True, so by default the range compares dates without
        ' their time parts.
        SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is screened for Nothing and blank; EndValue relies on IsDate returning
        ' False for Nothing or empty text.
        If Not StartValue Is Nothing Then
            If Not (String.IsNullOrEmpty(StartValue.Trim())) Then
            ' Both valid: one Between criterion spanning start to end on
            ' StoreLiveCloud_LastLocalUpdate_DT.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim dq As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
                dq.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                dq.value = CDate(StartValue)
                dq.Endvalue = CDate(EndValue)
                dq.op = GalriVik.DataqueryOps.Between
                dq.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim dq As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
                dq.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                dq.value = CDate(StartValue)
                dq.op = GalriVik.DataqueryOps._Equals
                dq.TruncDate = TruncDateField
                    dq.DataType = "DateTime"
                End If ' Value2 is a Date
            End If ' Value is not Null
        End If ' Value is Not Nothing
    End Sub
    ''' <summary>
    ''' Test the StoreLiveCloud_LastLocalUpdate_DT as a SINGLE Date with the time truncated, IE: 2020-12-31 10:11:12
    ''' is a true match for 2020-12-31
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    ' By Date 
                    Dim dq As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
                    dq.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                    dq.value = CDate(value)
                    dq.op = GalriVik.DataqueryOps._Equals
                    ' Truncation is always on here, whatever time part the value text carries.
                    dq.TruncDate = True
                    dq.DataType = "DateTime"
                End If ' Value is a Date
            End If ' Value is Not Empty
        End If ' Value is not Nothing
    End Sub
    ''' <summary>
    ''' Takes a Date directly; there is no guard, so every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan(ByVal value As Date)
        MyBase.m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' LessThan mirror of the method above.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan(ByVal value As Date)
        MyBase.m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Query StoreLiveCloud_LastLocalUpdate_DT for NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull()
        ' Null test on StoreLiveCloud_LastLocalUpdate_DT, labelled "DateTime".
        MyBase.m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Query StoreLiveCloud_LastLocalUpdate_DT for for Not NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compare Payment_Processor_Card_TX Equal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Payment_Processor_Card_TX_Equals(ByVal value As String)
        ' Code "E" is routed to the equality branch without the trailing True argument.
        SetWhere_Payment_Processor_Card_TX(value, "E")
    End Sub
    Public Sub SetWhere_Payment_Processor_Card_TX_Contains(ByVal value As String)
        SetWhere_Payment_Processor_Card_TX(value, "C")
    End Sub
    Public Sub SetWhere_Payment_Processor_Card_TX_StartsWith(ByVal value As String)
        SetWhere_Payment_Processor_Card_TX(value, "SW")
    End Sub
    Public Sub SetWhere_Payment_Processor_Card_TX_EndsWith(ByVal value As String)
        SetWhere_Payment_Processor_Card_TX(value, "EW")
    End Sub
    Public Sub SetWhere_Payment_Processor_Card_TX_EqualsNoCase(ByVal value As String)
        SetWhere_Payment_Processor_Card_TX(value, "ENC")
    End Sub
    ''' <summary>
    ''' Dispatcher for Payment_Processor_Card_TX with the same five codes and value checks as the
    ''' other text columns.
    ''' </summary>
    Public Sub SetWhere_Payment_Processor_Card_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If QueryOption = "C" Then
                    ' Contains match: "9876" with code "C" adds a Contains criterion for "9876".
                    MyBase.m_DataQuery.AddCriteria("Payment_Processor_Card_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    MyBase.m_DataQuery.AddCriteria("Payment_Processor_Card_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    MyBase.m_DataQuery.AddCriteria("Payment_Processor_Card_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    MyBase.m_DataQuery.AddCriteria("Payment_Processor_Card_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    MyBase.m_DataQuery.AddCriteria("Payment_Processor_Card_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Test the Value in Payment_Processor_Card_TX in a List of Values
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Payment_Processor_Card_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list adds nothing; the entries are stored without trimming.
        If values.Count > 0 Then
            Dim dq As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Payment_Processor_Card_TX"
            dq.op = GalriVik.DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Query Payment_Processor_Card_TX for NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Payment_Processor_Card_TX_IsNull()
        ' Null test on Payment_Processor_Card_TX, added on every call.
        MyBase.m_DataQuery.AddCriteria("Payment_Processor_Card_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Query Payment_Processor_Card_TX for for Not NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Payment_Processor_Card_TX_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Payment_Processor_Card_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compare RemoveCharsCard_TX Equal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_RemoveCharsCard_TX_Equals(ByVal value As String)
        ' Code "E" is routed to the equality branch without the trailing True argument.
        SetWhere_RemoveCharsCard_TX(value, "E")
    End Sub
    Public Sub SetWhere_RemoveCharsCard_TX_Contains(ByVal value As String)
        SetWhere_RemoveCharsCard_TX(value, "C")
    End Sub
    Public Sub SetWhere_RemoveCharsCard_TX_StartsWith(ByVal value As String)
        SetWhere_RemoveCharsCard_TX(value, "SW")
    End Sub
    Public Sub SetWhere_RemoveCharsCard_TX_EndsWith(ByVal value As String)
        SetWhere_RemoveCharsCard_TX(value, "EW")
    End Sub
    Public Sub SetWhere_RemoveCharsCard_TX_EqualsNoCase(ByVal value As String)
        SetWhere_RemoveCharsCard_TX(value, "ENC")
    End Sub
    ''' <summary>
    ''' Dispatcher for RemoveCharsCard_TX; it filters on the stored column value as given and does
    ''' not change the search text in any way.
    ''' </summary>
    Public Sub SetWhere_RemoveCharsCard_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            ' A blank search value adds nothing, whatever QueryOption is.
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If QueryOption = "C" Then
                    MyBase.m_DataQuery.AddCriteria("RemoveCharsCard_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    MyBase.m_DataQuery.AddCriteria("RemoveCharsCard_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    MyBase.m_DataQuery.AddCriteria("RemoveCharsCard_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    MyBase.m_DataQuery.AddCriteria("RemoveCharsCard_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' Reached only for "ENC"; an empty code has already been taken by the "E"
                    ' branch.
                    MyBase.m_DataQuery.AddCriteria("RemoveCharsCard_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Test the Value in RemoveCharsCard_TX in a List of Values
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_RemoveCharsCard_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list adds nothing; a Nothing list is not guarded before Count is read.
        If values.Count > 0 Then
            Dim dq As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "RemoveCharsCard_TX"
            dq.op = GalriVik.DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Query RemoveCharsCard_TX for NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_RemoveCharsCard_TX_IsNull()
        ' Null test on RemoveCharsCard_TX, added on every call.
        MyBase.m_DataQuery.AddCriteria("RemoveCharsCard_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Query RemoveCharsCard_TX for for Not NULL Value
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_RemoveCharsCard_TX_IsNotNull()
        ' Not-null test on RemoveCharsCard_TX, the same call shape as IsNull with the operator
        ' changed.
        MyBase.m_DataQuery.AddCriteria("RemoveCharsCard_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
