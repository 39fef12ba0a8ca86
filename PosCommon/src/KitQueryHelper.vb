' Builds the WHERE filters for a kit query by turning caller input, mostly text from search
' fields, into criteria on the query object inherited from BaseQueryHelper. Each column gets a
' family of setters. Numeric columns get equality, greater-than, IN-list and null tests. Text
' columns add contains, starts-with, ends-with, a second equality form and a dispatcher driven by
' a short option code. Date columns add ranges and day-level equality. Every value-taking setter
' validates first and quietly adds nothing when the input is Nothing, blank or of the wrong kind,
' so a caller can pass every search field and only the filled ones become criteria; each call adds
' to the same shared query in the order the calls are made.
Imports GalriVik

''' <summary>
''' Holds no state of its own; every method writes into m_DataQuery, or into DataQuery for the
''' IN-list setters, both supplied by BaseQueryHelper.
''' </summary>
Public Class KitQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds nothing to the base constructor; the query object that all the SetWhere methods fill
    ''' comes from BaseQueryHelper.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Same body as SetWhere_Item_ID_IN_List further down. An empty list is skipped. A Nothing list
    ''' throws NullReferenceException at values.Count because, unlike the single-value setters,
    ''' there is no Nothing check.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criteria object comes from DataQuery.NewQueryCriteria and is filled through its
            ' properties rather than through AddCriteria. Only the column, the operator and the
            ' list are set.
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Item_ID"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The guard relies on AndAlso short-circuiting. Nothing stops before Trim is called,
    ''' whitespace-only text stops before IsNumeric, and only numeric text reaches CDbl. Zero counts
    ''' as no filter: "0" or "0.00" give CDbl = 0 and add nothing, so this setter cannot search for
    ''' an ID of 0.
    ''' </summary>
    Public Sub SetWhere_Kit_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            ' CDec converts the text before it is handed over, so "12" and "12.0" both become the
            ' decimal 12.
            m_DataQuery.AddCriteria("Kit_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals setter, zero is accepted here: "0" passes and adds Kit_ID greater than 0.
    ''' </summary>
    Public Sub SetWhere_Kit_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw string is passed, not a converted number; only the "Decimal" type name tells
            ' the query how to read it.
            m_DataQuery.AddCriteria("Kit_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Only the list count is checked. The strings inside are not run through IsNumeric, even
    ''' though the other Kit_ID setters treat the column as Decimal.
    ''' </summary>
    Public Sub SetWhere_Kit_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Kit_ID"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input; String.Empty fills the value slot because a null test has nothing to
    ''' compare. Calling both IsNull and IsNotNull adds both criteria.
    ''' </summary>
    Public Sub SetWhere_Kit_ID_IsNull()
        m_DataQuery.AddCriteria("Kit_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Counterpart of SetWhere_Kit_ID_IsNull, using the same empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Kit_ID_IsNotNull()
        m_DataQuery.AddCriteria("Kit_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same rules as SetWhere_Kit_ID_Equals: "7" passes and is sent as decimal 7, "abc" fails
    ''' IsNumeric, and "0" is dropped by the zero check.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Negative input passes, since only IsNumeric is tested: "-1" adds Item_ID greater than -1,
    ''' with the text passed as it stands.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds the same criterion as SetWhere_Item_ID_IN_List2, so either name gives an identical
    ''' result.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Item_ID"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Uses String.Empty as a placeholder value, like every null test in this class.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero is rejected here as for the other numeric equality setters; any other numeric text is
    ''' converted with CDec before it is added.
    ''' </summary>
    Public Sub SetWhere_Kit_Item_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Kit_Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts zero and negative numbers; the value reaches AddCriteria still as text.
    ''' </summary>
    Public Sub SetWhere_Kit_Item_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Kit_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Only an empty list is ignored; the values are passed through without numeric validation.
    ''' </summary>
    Public Sub SetWhere_Kit_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Kit_Item_ID"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no argument, so each call adds one more null criterion on Kit_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Kit_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Kit_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Kit_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Kit_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The zero rule means a filter for Qty_NR = 0 cannot be made with this method: "0" is accepted
    ''' as a call but adds nothing.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passing "0" here is the way to select positive quantities, because this setter does not drop
    ''' zero.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Same IN-list pattern as the other columns; a non-empty list is attached as is.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Qty_NR"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The text must pass IsDate. CDate then parses it using the current culture settings, so the
    ''' same text can mean different days on machines with different regional formats. No TruncDate
    ''' flag is given here, unlike the DateTrunc variant.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form calls the three-argument overload with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Only StartValue gets the Nothing and blank check. EndValue goes straight to IsDate, which
    ''' returns False for Nothing or empty text, so a missing end date is not an error and simply
    ''' changes which branch runs.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' When both dates are valid this adds a Between criterion. When StartValue is valid
            ' and EndValue is "" or not a date, control falls to the Else branch and the result is
            ' equality on the start date alone.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The criteria object is obtained from NewQueryCriteria and set property by
                ' property rather than through AddCriteria; TruncDate carries the caller's flag.
                Dim aCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                aCrit.colname = "Creat_DT"
                aCrit.value = CDate(StartValue)
                aCrit.Endvalue = CDate(EndValue)
                aCrit.op = GalriVik.DataqueryOps.Between
                aCrit.TruncDate = TruncDateField
            Else
                ' If StartValue is not a date, nothing is added whatever EndValue holds; a valid
                ' start is always required.
                If IsDate(StartValue) Then
                    Dim aCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    aCrit.colname = "Creat_DT"
                    aCrit.value = CDate(StartValue)
                    aCrit.op = GalriVik.DataqueryOps._Equals
                    aCrit.TruncDate = TruncDateField
                    aCrit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality with TruncDate forced to True. This is the same criterion that the Range setter
    ''' builds when only a start date is valid and the flag is left at its default.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim aCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            aCrit.colname = "Creat_DT"
            aCrit.value = CDate(value)
            aCrit.op = GalriVik.DataqueryOps._Equals
            aCrit.TruncDate = True
            aCrit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime, so there is no parsing and no blank check; the value is always added,
    ''' including DateTime.MinValue from an unassigned variable.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Mirror of SetWhere_Creat_DT_GreaterThan. Calling both bounds the date from each side, as an
    ''' alternative to the Between criterion from SetWhere_Creat_DT_Range.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on the date column; String.Empty is only a placeholder alongside the "DateTime"
    ''' type name.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text setters reject only Nothing and whitespace-only input. The value is not trimmed, so "
    ''' abc " is sent with its spaces.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the trailing AddCriteria argument, as do StartsWith, EndsWith and
    ''' EqualsNoCase; plain Equals is the only text setter here that leaves it out.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Creat_BY_Equals only by that trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps QueryOption codes to operators: "C" gives Contains, "E" or empty gives Equals, "SW"
    ''' gives StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with the trailing True. Any
    ''' other code, such as "X", adds nothing, and the value checks above still apply first.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at values.Count; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Creat_BY"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Uses String.Empty with the "String" type name as a placeholder for the null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same parsing rules as SetWhere_Creat_DT_Equals: culture-dependent CDate and no TruncDate
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, as the Creat_DT range overload does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' EndValue has no blank check of its own; IsDate on Nothing or "" returns False and sends
    ''' control to the single-date branch.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both valid gives Between from start to end. A valid start with an invalid end gives
            ' equality on the start date. An invalid start gives nothing at all.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim aCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                aCrit.colname = "Mod_DT"
                aCrit.value = CDate(StartValue)
                aCrit.Endvalue = CDate(EndValue)
                aCrit.op = GalriVik.DataqueryOps.Between
                aCrit.TruncDate = TruncDateField
            Else
                ' Fallback when EndValue is not a date. Unlike the Between branch, this one also
                ' sets DataType explicitly.
                If IsDate(StartValue) Then
                    Dim aCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    aCrit.colname = "Mod_DT"
                    aCrit.value = CDate(StartValue)
                    aCrit.op = GalriVik.DataqueryOps._Equals
                    aCrit.TruncDate = TruncDateField
                    aCrit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' TruncDate is always True here, whatever the caller would pass to the Range overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim aCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            aCrit.colname = "Mod_DT"
            aCrit.value = CDate(value)
            aCrit.op = GalriVik.DataqueryOps._Equals
            aCrit.TruncDate = True
            aCrit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' No validation: a DateTime argument is added exactly as given.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Pair with SetWhere_Mod_DT_GreaterThan to bound the modification date from both sides.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Placeholder value as in every null test.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Untrimmed value, no trailing flag; rejected only when Nothing or whitespace-only.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Same operator and trailing True argument as the other Contains setters.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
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
    ''' Same code mapping as SetWhere_Creat_BY: "C", "E" or empty, "SW", "EW" and "ENC"; an unknown
    ''' code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Values go in without trimming or checking; a Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Mod_BY"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input; repeated calls add repeated criteria.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Treated as free text: nothing limits the input to particular letters, so any non-blank
    ''' string is accepted.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on this column works like the other text columns, with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as the other text dispatchers. For example, value "Y" with
    ''' QueryOption "E" adds Activ_YN equals "Y", while the same value with "ENC" adds the same
    ''' equality plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' No check that the list entries are non-blank.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Activ_YN"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sends the text untrimmed: leading or trailing spaces typed into a search field stay in the
    ''' compared value.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Rejects whitespace-only text before adding the criterion, so an empty search box adds no
    ''' filter.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatch by code as in the other text columns; for example "SW" with value "Ab" adds a
    ''' StartsWith criterion on Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A non-empty list is attached without per-item checks.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Name_TX"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Handled with the "String" type name rather than "Decimal", so there is no IsNumeric check
    ''' and text such as "A-100" is accepted.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Because the column is text, partial matches such as Contains are available here, which the
    ''' Decimal columns do not offer.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code mapping as the other text dispatchers; codes are compared exactly as given.
    ''' </summary>
    Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts any strings, since the column is treated as text.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "ItemNum"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_ItemNum_IsNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_ItemNum_IsNotNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Only Nothing and whitespace-only input are ignored; everything else is added as typed.
    ''' </summary>
    Public Sub SetWhere_Base_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Base_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds Contains with the trailing True argument, like the other partial-match setters.
    ''' </summary>
    Public Sub SetWhere_Base_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Base_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Base_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Base_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Base_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Base_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Base_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Base_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes; an unknown code leaves the query unchanged even though the value passed
    ''' its checks.
    ''' </summary>
    Public Sub SetWhere_Base_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Base_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Base_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Base_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Base_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Base_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Empty list means no filter; a Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_Base_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Base_Name_TX"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Base_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Base_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Base_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Base_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text column: no numeric check and no trimming of the value.
    ''' </summary>
    Public Sub SetWhere_BaseItemNum_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("BaseItemNum", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains filter with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_BaseItemNum_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("BaseItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_BaseItemNum_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("BaseItemNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_BaseItemNum_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("BaseItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_BaseItemNum_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("BaseItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches by option code exactly as SetWhere_ItemNum does for its own column.
    ''' </summary>
    Public Sub SetWhere_BaseItemNum(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("BaseItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("BaseItemNum", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("BaseItemNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("BaseItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("BaseItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Values are attached as typed, with no conversion.
    ''' </summary>
    Public Sub SetWhere_BaseItemNum_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "BaseItemNum"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_BaseItemNum_IsNull()
        m_DataQuery.AddCriteria("BaseItemNum", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_BaseItemNum_IsNotNull()
        m_DataQuery.AddCriteria("BaseItemNum", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The zero rule applies: a margin of "0" is dropped. A negative margin such as "-5" passes,
    ''' because only equality to zero is tested.
    ''' </summary>
    Public Sub SetWhere_Kit_Target_Margin_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Kit_Target_Margin_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts "0", so this setter can select margins above zero, which the Equals setter cannot.
    ''' </summary>
    Public Sub SetWhere_Kit_Target_Margin_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Kit_Target_Margin_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Entries are not converted to decimals; the list is attached as given.
    ''' </summary>
    Public Sub SetWhere_Kit_Target_Margin_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Kit_Target_Margin_NR"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Kit_Target_Margin_NR_IsNull()
        m_DataQuery.AddCriteria("Kit_Target_Margin_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Kit_Target_Margin_NR_IsNotNull()
        m_DataQuery.AddCriteria("Kit_Target_Margin_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' "0" is ignored, so a filter for a zero regular price cannot be built with this method.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Reg_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Raw text passed, with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Reg_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Reg_Price_NR"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Reg_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same validation as the other ID equality setters: numeric, non-blank and non-zero.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Invoice_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any numeric text, zero included.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Invoice_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Only the list count is tested; the ID strings are not validated.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Invoice_Dtl_ID"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test with the usual empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Invoice_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero is treated as no filter; other numeric text is converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Reg_Kit_Dtl_Price_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Reg_Kit_Dtl_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The value is not converted and is passed as the original string.
    ''' </summary>
    Public Sub SetWhere_Reg_Kit_Dtl_Price_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Kit_Dtl_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Reg_Kit_Dtl_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Reg_Kit_Dtl_Price_NR"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Reg_Kit_Dtl_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Kit_Dtl_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Kit_Dtl_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Kit_Dtl_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' "0" or "0.0" adds nothing; "19.95" adds Ext_Price_NR equal to decimal 19.95.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Ext_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted here, unlike the Equals setter.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ext_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Ext_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Ext_Price_NR"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ext_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ext_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same zero rule: a Cost_NR of exactly zero cannot be filtered for through this setter.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passing "0" selects costs above zero.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' A non-empty list of cost strings is attached without numeric checks.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            aCrit.colname = "Cost_NR"
            aCrit.op = GalriVik.DataqueryOps.InQuery
            aCrit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Placeholder String.Empty with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Counterpart of SetWhere_Cost_NR_IsNull; calling both adds both criteria.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
