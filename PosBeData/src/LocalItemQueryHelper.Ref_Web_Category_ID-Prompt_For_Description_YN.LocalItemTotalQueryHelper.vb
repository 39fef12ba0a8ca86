' Turns caller-supplied text into filter conditions on the m_DataQuery object inherited from
' BaseQueryHelper, one column and one comparison per method. Each SetWhere method passes at most
' one criterion to m_DataQuery and returns without doing anything when its input is blank or
' cannot be parsed, so raw form values can be passed straight in. Numeric columns are checked with
' IsNumeric, date columns with IsDate, and string columns only for blankness. The partial
' LocalItemQueryHelper adds conditions for two more columns, and LocalItemTotalQueryHelper covers
' quantity, date and history columns in the same pattern.
Imports System
Imports GalriVik
Imports GalriVik.BaseQueryHelper

Partial Public Class LocalItemQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' Unlike the Equals methods below, the raw string goes to AddCriteria unconverted and zero is
    ''' accepted, so "0" yields a Ref_Web_Category_ID &gt; 0 condition while "abc" fails IsNumeric
    ''' and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Category_ID_GreaterThan(ByVal value As String)
        ' Whitespace-only input such as "   " trims to empty and is ignored, but a non-blank value
        ' is passed on untrimmed, surrounding spaces included.
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Ref_Web_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Takes no input, so it always adds a condition, using the column's declared "Decimal" type.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Web_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Plain equality passes no trailing flag to AddCriteria; compare EqualsNoCase, which differs
    ''' only by that flag.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_Equals(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the fifth AddCriteria argument, the same
    ''' flag EqualsNoCase uses.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_Contains(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Prompt_For_Description_YN_StartsWith(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Prompt_For_Description_YN_EndsWith(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Identical to the Equals method except for the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_EqualsNoCase(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Chooses the comparison from a short code: "C", "E", "SW", "EW" or "ENC". A code matching
    ''' none of them falls through every branch and adds no criterion at all.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN(ByVal value As String, ByVal QueryOption As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.Contains, True)
            Return
        End If
        ' An empty code selects plain equality here. A Nothing code does too, because the VB =
        ' operator treats a Nothing string as equal to String.Empty.
        If QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps._Equals)
            Return
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.StartsWith, True)
            Return
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.EndsWith, True)
            Return
        End If
        ' Only the "ENC" code reaches this branch, giving the flagged equality that EqualsNoCase
        ' produces.
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps._Equals, True)
            Return
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test with the "String" type and needs no value from the caller.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
End Class
''' <summary>
''' Query helper for item total columns; every method feeds the m_DataQuery inherited from
''' BaseQueryHelper, and each kind of column follows a fixed set of methods: numeric, string, or
''' date.
''' </summary>
Public Class LocalItemTotalQueryHelper
    Inherits BaseQueryHelper
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        ' Zero is treated as "no filter": "0" or "0.00" pass IsNumeric but CDbl gives 0, so the
        ' method returns before adding anything. A caller cannot use this method to match Item_ID
        ' = 0.
        If CDbl(value) = 0 Then Return
        ' The value is converted with CDec here, whereas the GreaterThan variant passes the
        ' original string; "12" becomes the Decimal 12.
        m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        ' No zero check, so "0" produces Item_ID > 0, in contrast to the Equals method above.
        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds a null test on Item_ID with no caller input.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Last_Ordered_Qty_NR_Equals(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        ' Same zero rule as Item_ID: a quantity of "0" adds no criterion instead of matching zero
        ' quantities.
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Last_Ordered_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Last_Ordered_Qty_NR_GreaterThan(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        ' Passes the unconverted string, so numeric text such as "5.0" reaches AddCriteria exactly
        ' as typed.
        m_DataQuery.AddCriteria("Last_Ordered_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Last_Ordered_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Last_Ordered_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Activ_YN is filtered as a string; only blankness is checked, so any non-blank text is
    ''' accepted.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same code dispatch as the other string columns: "C", "E" or empty, "SW", "EW", "ENC".
    ''' Unrecognised codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            Return
        End If
        If QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            Return
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            Return
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            Return
        End If
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            Return
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Text that IsDate rejects is ignored silently; accepted text is converted with CDate
        ' before it is passed on.
        If Not IsDate(value) Then Return
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' The two-argument overload defaults TruncDateField to True, so ranges built through it carry
    ''' TruncDate = True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' Only StartValue is checked for blankness; a blank or invalid EndValue is handled by the
        ' branches below.
        If IsNothing(StartValue) OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return
        ' When both ends parse, a Between criterion is configured with both converted dates and
        ' the caller's TruncDate choice. The first matching branch returns, so the single-date
        ' branch is not reached.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' The criterion object comes from NewQueryCriteria, and its fields are filled in one
            ' by one, unlike the single AddCriteria call used elsewhere.
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            crit.colname = "Mod_DT"
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            crit.op = DataqueryOps.Between
            crit.TruncDate = TruncDateField
            Return
        End If
        ' If EndValue is blank or unparseable but StartValue is a date, the range becomes an
        ' equality on the start date, still honouring TruncDateField.
        If IsDate(StartValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            crit.colname = "Mod_DT"
            crit.value = CDate(StartValue)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Always sets TruncDate to True, matching the single-date branch of the range method when
    ''' TruncDateField is True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsDate(value) Then Return
        Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        crit.colname = "Mod_DT"
        crit.value = CDate(value)
        crit.op = DataqueryOps._Equals
        crit.TruncDate = True
        crit.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' The parameter is already a DateTime, so no blankness or IsDate check is needed or done.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As System.DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds a null test on Mod_DT without any caller input.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' PO_DT uses exactly the same date rules as Mod_DT: IsDate validation and CDate conversion.
    ''' </summary>
    Public Sub SetWhere_PO_DT_Equals(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsDate(value) Then Return
        m_DataQuery.AddCriteria("PO_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, as the Mod_DT overload does.
    ''' </summary>
    Public Sub SetWhere_PO_DT_Range(StartValue As String, EndValue As String)
        SetWhere_PO_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_PO_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If IsNothing(StartValue) OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return
        ' With both ends valid, a Between criterion is configured and the method returns. With
        ' only a valid start, the equality fallback below applies.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            crit.colname = "PO_DT"
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            crit.op = DataqueryOps.Between
            crit.TruncDate = TruncDateField
            Return
        End If
        If IsDate(StartValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            crit.colname = "PO_DT"
            crit.value = CDate(StartValue)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Equality on PO_DT with TruncDate always True; invalid or blank text is ignored.
    ''' </summary>
    Public Sub SetWhere_PO_DT_DateTrunc(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsDate(value) Then Return
        Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        crit.colname = "PO_DT"
        crit.value = CDate(value)
        crit.op = DataqueryOps._Equals
        crit.TruncDate = True
        crit.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Typed DateTime input, passed straight to AddCriteria without validation.
    ''' </summary>
    Public Sub SetWhere_PO_DT_GreaterThan(ByVal value As System.DateTime)
        m_DataQuery.AddCriteria("PO_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_PO_DT_IsNull()
        m_DataQuery.AddCriteria("PO_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sales_History_NR_Equals(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        ' Zero means "no filter" here too, so "0" never becomes Sales_History_NR = 0.
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Sales_History_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Sales_History_NR_GreaterThan(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsNumeric(value) Then Return
        ' Passes the string unconverted, and zero is allowed.
        m_DataQuery.AddCriteria("Sales_History_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Sales_History_NR_IsNull()
        m_DataQuery.AddCriteria("Sales_History_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Despite the suffix, this column is passed with type "String", so input is only checked for
    ''' blankness and not with IsNumeric; "30" and "30.0" are different values.
    ''' </summary>
    Public Sub SetWhere_History_Days_Setting_NR_Equals(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("History_Days_Setting_NR", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_History_Days_Setting_NR_Contains(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("History_Days_Setting_NR", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_History_Days_Setting_NR_StartsWith(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("History_Days_Setting_NR", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_History_Days_Setting_NR_EndsWith(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("History_Days_Setting_NR", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_History_Days_Setting_NR_EqualsNoCase(ByVal value As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("History_Days_Setting_NR", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same dispatch codes as the other string columns. An empty or Nothing code gives plain
    ''' equality, and an unknown code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_History_Days_Setting_NR(ByVal value As String, ByVal QueryOption As String)
        If IsNothing(value) OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("History_Days_Setting_NR", value, "String", DataqueryOps.Contains, True)
            Return
        End If
        If QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("History_Days_Setting_NR", value, "String", DataqueryOps._Equals)
            Return
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("History_Days_Setting_NR", value, "String", DataqueryOps.StartsWith, True)
            Return
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("History_Days_Setting_NR", value, "String", DataqueryOps.EndsWith, True)
            Return
        End If
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("History_Days_Setting_NR", value, "String", DataqueryOps._Equals, True)
            Return
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test typed as "String" for History_Days_Setting_NR.
    ''' </summary>
    Public Sub SetWhere_History_Days_Setting_NR_IsNull()
        m_DataQuery.AddCriteria("History_Days_Setting_NR", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
End Class
