' Builds the WHERE filter for a manufacturing-order query by turning loosely typed caller input
' into criteria on the inherited query object. Each SetWhere_ method targets one column with one
' operator, so callers combine filters by calling several methods in turn before the query runs.
' Empty, whitespace-only, non-numeric or non-date text is quietly skipped, so a blank search field
' adds no filter. Two methods build IN-subquery criteria with a nested sub-criterion instead of a
' plain comparison. The String-column methods also offer a dispatcher that picks the operator from
' a short option code.
Imports GalriVik

''' <summary>
''' Gets its query object from BaseQueryHelper, reached here both as Me.DataQuery and as
''' m_DataQuery; every method only adds to that object's criteria and never removes any.
''' </summary>
Public Class MfgOrderQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Keeps orders that have at least one detail line whose item carries a UPC row with exactly
    ''' this UPC_TX text. Unlike the other filters, a Nothing or blank UPC is not screened out and
    ''' is passed through as the comparison value.
    ''' </summary>
    Sub SetWhere_Mfg_Order_ID_IN_SKUorUPC(UPC As String)

        Dim subquery As DataQueryCriteria
        ' The outer criterion comes from the query's NewQueryCriteria and is then filled in place;
        ' nothing below adds it to the query separately.
        subquery = Me.DataQuery.NewQueryCriteria
        subquery.colname = "Mfg_Order_ID"
        subquery.op = DataqueryOps.InQuery
        ' The inner join limits the subquery to detail lines whose Item_ID has a UPC row; the
        ' Mfg_Order_ID it returns is matched against the outer Mfg_Order_ID.
        subquery.NamedSubQuery = "Select Mfg_Order_ID from Mfg_Order_Dtl INNER JOIN UPC ON UPC.Item_ID = Mfg_Order_Dtl.Item_ID"
        Dim subcr As DataQueryCriteria
        ' This sub-criterion is built directly with New and attached only to the subquery's
        ' NameSubQueryCriteria, so it restricts the inner select rather than the outer query.
        subcr = New DataQueryCriteria
        subcr.colname = "UPC.UPC_TX"
        subcr.op = DataqueryOps._Equals
        subcr.value = UPC
        subquery.NameSubQueryCriteria.Add(subcr)

    End Sub

    ''' <summary>
    ''' Restricts Mfg_Order_ID to the Master_Mfg_Template_ID values found on Item rows whose Item_ID
    ''' equals the argument.
    ''' </summary>
    Sub SetWhere_Mfg_Order_ID_IN_Item_ID(Item_ID As Integer)
        ' Zero and negative IDs add nothing, so callers can pass 0 to mean no item filter.
        If Item_ID > 0 Then
            Dim subquery As DataQueryCriteria
            subquery = Me.DataQuery.NewQueryCriteria
            subquery.colname = "Mfg_Order_ID"
            subquery.op = DataqueryOps.InQuery
            ' The subquery selects Master_Mfg_Template_ID, and those values are compared against
            ' the outer Mfg_Order_ID column.
            subquery.NamedSubQuery = "Select Master_Mfg_Template_ID from Item"
            Dim subcr As DataQueryCriteria
            subcr = New DataQueryCriteria
            subcr.colname = "Item_ID"
            subcr.op = DataqueryOps._Equals
            subcr.value = Item_ID
            subquery.NameSubQueryCriteria.Add(subcr)
        End If
    End Sub

    ''' <summary>
    ''' Exact match on Mfg_Order_ID from free text, for example "12" adds Mfg_Order_ID = 12 as a
    ''' Decimal.
    ''' </summary>
    Sub SetWhere_Mfg_Order_ID_Equals(value As String)
        ' Nothing and whitespace-only strings return before Trim or IsNumeric can act on them, so
        ' " " adds no filter.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            ' Any numeric text equal to zero, such as "0" or "0.00", is treated as no selection
            ' and adds no criterion.
            If CDbl(value) = 0 Then Return
            ' CDec turns the checked text into a Decimal so the criterion holds a number rather
            ' than the raw string.
            m_DataQuery.AddCriteria("Mfg_Order_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Adds Mfg_Order_ID &gt; value; text that is not numeric adds nothing.
    ''' </summary>
    Sub SetWhere_Mfg_Order_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            ' Unlike the Equals form, zero is not skipped and the original string is passed
            ' unconverted, so "0" yields Mfg_Order_ID > "0".
            m_DataQuery.AddCriteria("Mfg_Order_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Adds an IN criterion over a fixed list of Mfg_Order_ID values; a Nothing list raises
    ''' NullReferenceException at the Count check.
    ''' </summary>
    Sub SetWhere_Mfg_Order_ID_IN_List(values As List(Of String))

        ' An empty list adds nothing rather than an IN () that could match no rows.
        If values.Count > 0 Then
            Dim subcr As DataQueryCriteria
            subcr = Me.DataQuery.NewQueryCriteria
            subcr.colname = "Mfg_Order_ID"
            subcr.op = DataqueryOps.InQuery
            subcr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Matches orders whose Mfg_Order_ID is null; the operator is the whole test and no caller
    ''' input is involved.
    ''' </summary>
    Sub SetWhere_Mfg_Order_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_Order_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    Sub SetWhere_Mfg_Order_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Order_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Mfg_Order_DT, including the time part, because TruncDate is not set here;
    ''' text IsDate rejects adds nothing.
    ''' </summary>
    Sub SetWhere_Mfg_Order_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Mfg_Order_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Default overload: calls the three-argument form with TruncDateField True.
    ''' </summary>
    Sub SetWhere_Mfg_Order_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mfg_Order_DT_Range(StartValue, EndValue, TruncDateField:=True)
    End Sub

    ''' <summary>
    ''' Picks a Between criterion when both ends parse as dates, and otherwise a single-day equality
    ''' on the start value alone.
    ''' </summary>
    Sub SetWhere_Mfg_Order_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' Only StartValue is screened for Nothing or blank; EndValue is tested just by IsDate
        ' below.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return

        ' With valid start and end, the result is Mfg_Order_DT between the two values;
        ' TruncDateField is passed on as TruncDate.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            cr.colname = "Mfg_Order_DT"
            cr.value = CDate(StartValue)
            cr.Endvalue = CDate(EndValue)
            cr.op = GalriVik.DataqueryOps.Between
            cr.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            cr.colname = "Mfg_Order_DT"
            cr.value = CDate(StartValue)
            cr.op = GalriVik.DataqueryOps._Equals
            cr.TruncDate = TruncDateField
            ' DataType is set on this single-value branch only, not on the Between branch above.
            cr.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Equality on Mfg_Order_DT with TruncDate always on, matching the same-day behaviour of the
    ''' range method's start-only branch.
    ''' </summary>
    Sub SetWhere_Mfg_Order_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            cr.colname = "Mfg_Order_DT"
            cr.value = CDate(value)
            cr.op = GalriVik.DataqueryOps._Equals
            cr.TruncDate = True
            cr.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>
    ''' Strictly-after comparison on Mfg_Order_DT; a Date is a value type, so there is no Nothing or
    ''' blank case to skip.
    ''' </summary>
    Sub SetWhere_Mfg_Order_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Mfg_Order_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' Strictly-before counterpart of the GreaterThan method; combining both gives an open interval
    ''' that excludes its ends.
    ''' </summary>
    Sub SetWhere_Mfg_Order_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Mfg_Order_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Matches rows where Mfg_Order_DT is null; String.Empty only fills the value argument.
    ''' </summary>
    Sub SetWhere_Mfg_Order_DT_IsNull()
        m_DataQuery.AddCriteria("Mfg_Order_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub


    Sub SetWhere_Mfg_Order_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Order_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Case-sensitive form: AddCriteria is called without the trailing True that the other string
    ''' operators pass.
    ''' </summary>
    Sub SetWhere_Ref_Mfg_Order_Sts_CD_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Substring search on the status code; whitespace-only input is skipped, but any other value
    ''' is passed on untrimmed.
    ''' </summary>
    Sub SetWhere_Ref_Mfg_Order_Sts_CD_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' The trailing True is the one argument this call shares with StartsWith, EndsWith and
        ' EqualsNoCase and that plain Equals omits.
        m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub


    Sub SetWhere_Ref_Mfg_Order_Sts_CD_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub


    Sub SetWhere_Ref_Mfg_Order_Sts_CD_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub


    ''' <summary>
    ''' Same _Equals operator as SetWhere_Ref_Mfg_Order_Sts_CD_Equals; the only difference is the
    ''' trailing True argument.
    ''' </summary>
    Sub SetWhere_Ref_Mfg_Order_Sts_CD_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Chooses the operator from a code: "C" contains, "E" equals, "SW" starts with, "EW" ends
    ''' with, "ENC" equals with the trailing True.
    ''' </summary>
    Sub SetWhere_Ref_Mfg_Order_Sts_CD(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Codes are compared exactly, so "c", "sw" or any other code matches no Case and adds
        ' nothing.
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ' Select Case takes the first matching Case, so an empty QueryOption lands here and
            ' gives the form without the trailing True.
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ' String.Empty is also listed here, but the "E" Case above already claims it, so only
            ' "ENC" reaches this arm.
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select

    End Sub


    ''' <summary>
    ''' IN filter over a fixed list of status codes; an empty list adds nothing and a Nothing list
    ''' throws at Count.
    ''' </summary>
    Sub SetWhere_Ref_Mfg_Order_Sts_CD_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim subcr As DataQueryCriteria
            subcr = Me.DataQuery.NewQueryCriteria
            subcr.colname = "Ref_Mfg_Order_Sts_CD"
            subcr.op = DataqueryOps.InQuery
            subcr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Ref_Mfg_Order_Sts_CD; the value argument is a placeholder and the column type
    ''' is given as String.
    ''' </summary>
    Sub SetWhere_Ref_Mfg_Order_Sts_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    Sub SetWhere_Ref_Mfg_Order_Sts_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Source_Warehouse_ID; non-numeric text and any value equal to zero, such as
    ''' "0.0", add no criterion.
    ''' </summary>
    Sub SetWhere_Source_Warehouse_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            If CDbl(value) = 0 Then Return
            m_DataQuery.AddCriteria("Source_Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Adds Source_Warehouse_ID &gt; value with the raw string; zero is accepted here, unlike in
    ''' the Equals form.
    ''' </summary>
    Sub SetWhere_Source_Warehouse_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Source_Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Static IN list on Source_Warehouse_ID; the list's strings are handed over as they are,
    ''' without numeric checks.
    ''' </summary>
    Sub SetWhere_Source_Warehouse_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim subcr As DataQueryCriteria
            subcr = Me.DataQuery.NewQueryCriteria
            subcr.colname = "Source_Warehouse_ID"
            subcr.op = DataqueryOps.InQuery
            subcr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Source_Warehouse_ID, declared with the Decimal type used by its other filters.
    ''' </summary>
    Sub SetWhere_Source_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Source_Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    Sub SetWhere_Source_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Source_Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Dest_Warehouse_ID, converted with CDec; for example "7" filters to 7 and "0" is
    ''' ignored.
    ''' </summary>
    Sub SetWhere_Dest_Warehouse_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            If CDbl(value) = 0 Then Return
            m_DataQuery.AddCriteria("Dest_Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Raw-string greater-than on Dest_Warehouse_ID, applied only when IsNumeric accepts the text.
    ''' </summary>
    Sub SetWhere_Dest_Warehouse_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dest_Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' IN list on Dest_Warehouse_ID; nothing is added for an empty list.
    ''' </summary>
    Sub SetWhere_Dest_Warehouse_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim subcr As DataQueryCriteria
            subcr = Me.DataQuery.NewQueryCriteria
            subcr.colname = "Dest_Warehouse_ID"
            subcr.op = DataqueryOps.InQuery
            subcr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Dest_Warehouse_ID; the paired IsNotNull below differs only in the operator.
    ''' </summary>
    Sub SetWhere_Dest_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Dest_Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub


    Sub SetWhere_Dest_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dest_Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact Creat_DT match with no truncation, so a stored time of day must match too; use
    ''' DateTrunc for a whole day.
    ''' </summary>
    Sub SetWhere_Creat_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument overload that turns truncation on by default.
    ''' </summary>
    Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, TruncDateField:=True)
    End Sub

    ''' <summary>
    ''' Same decision path as the Mfg_Order_DT range: Between when both ends are dates, start-only
    ''' equality when just StartValue parses, nothing otherwise.
    ''' </summary>
    Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return

        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            cr.colname = "Creat_DT"
            cr.value = CDate(StartValue)
            cr.Endvalue = CDate(EndValue)
            cr.op = GalriVik.DataqueryOps.Between
            cr.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            cr.colname = "Creat_DT"
            cr.value = CDate(StartValue)
            cr.op = GalriVik.DataqueryOps._Equals
            cr.TruncDate = TruncDateField
            cr.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Same-day match on Creat_DT; TruncDate is forced on whatever the caller's other settings are.
    ''' </summary>
    Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            cr.colname = "Creat_DT"
            cr.value = CDate(value)
            cr.op = GalriVik.DataqueryOps._Equals
            cr.TruncDate = True
            cr.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>
    ''' Creat_DT strictly greater than the given Date; every call adds a criterion.
    ''' </summary>
    Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' Creat_DT strictly less than the given Date; every call adds a criterion.
    ''' </summary>
    Sub SetWhere_Creat_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on Creat_DT, typed as DateTime like the column's other filters.
    ''' </summary>
    Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub


    Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Case-sensitive equality on Creat_BY; the value is used untrimmed, so leading or trailing
    ''' spaces take part in the match.
    ''' </summary>
    Sub SetWhere_Creat_BY_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Contains filter on Creat_BY, passed with the trailing True.
    ''' </summary>
    Sub SetWhere_Creat_BY_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub


    ''' <summary>
    ''' Prefix filter on Creat_BY; blank input is skipped.
    ''' </summary>
    Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub


    Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub


    ''' <summary>
    ''' EqualsNoCase differs from Equals only by the trailing True passed to AddCriteria.
    ''' </summary>
    Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for Creat_BY, using the same codes and the same first-match handling
    ''' of an empty code as the other string columns.
    ''' </summary>
    Sub SetWhere_Creat_BY(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' An unrecognised QueryOption, or Nothing when it is compared as an empty string, resolves
        ' to the matching Case or to none; none adds nothing.
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select

    End Sub


    ''' <summary>
    ''' IN list on Creat_BY; an empty list is a no-op.
    ''' </summary>
    Sub SetWhere_Creat_BY_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim subcr As DataQueryCriteria
            subcr = Me.DataQuery.NewQueryCriteria
            subcr.colname = "Creat_BY"
            subcr.op = DataqueryOps.InQuery
            subcr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Creat_BY; no input is read.
    ''' </summary>
    Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Mod_DT with no truncation; unparseable text adds nothing.
    ''' </summary>
    Sub SetWhere_Mod_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Delegates with TruncDateField True, so ranges compare whole days by default.
    ''' </summary>
    Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, TruncDateField:=True)
    End Sub

    ''' <summary>
    ''' Builds Between or start-only equality on Mod_DT; a blank StartValue stops here even when
    ''' EndValue is valid.
    ''' </summary>
    Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return

        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            cr.colname = "Mod_DT"
            cr.value = CDate(StartValue)
            cr.Endvalue = CDate(EndValue)
            cr.op = GalriVik.DataqueryOps.Between
            cr.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            cr.colname = "Mod_DT"
            cr.value = CDate(StartValue)
            cr.op = GalriVik.DataqueryOps._Equals
            cr.TruncDate = TruncDateField
            cr.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Whole-day match on Mod_DT with TruncDate fixed on.
    ''' </summary>
    Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsDate(value) Then
            Dim cr As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            cr.colname = "Mod_DT"
            cr.value = CDate(value)
            cr.op = GalriVik.DataqueryOps._Equals
            cr.TruncDate = True
            cr.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>
    ''' Mod_DT after the given Date; the Date overload bypasses string parsing entirely.
    ''' </summary>
    Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' Mod_DT before the given Date, exclusive of the value itself.
    ''' </summary>
    Sub SetWhere_Mod_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on Mod_DT.
    ''' </summary>
    Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub


    Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Case-sensitive equality on Mod_BY without the trailing True.
    ''' </summary>
    Sub SetWhere_Mod_BY_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Substring filter on Mod_BY with the trailing True.
    ''' </summary>
    Sub SetWhere_Mod_BY_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub


    Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub


    Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub


    ''' <summary>
    ''' Equality on Mod_BY carrying the trailing True, the same call as the "ENC" option.
    ''' </summary>
    Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Mod_BY dispatcher: "C", "E" or empty, "SW", "EW" and "ENC" map to the same calls as the
    ''' single-purpose methods above.
    ''' </summary>
    Sub SetWhere_Mod_BY(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select

    End Sub


    ''' <summary>
    ''' IN list on Mod_BY, skipped for an empty list.
    ''' </summary>
    Sub SetWhere_Mod_BY_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim subcr As DataQueryCriteria
            subcr = Me.DataQuery.NewQueryCriteria
            subcr.colname = "Mod_BY"
            subcr.op = DataqueryOps.InQuery
            subcr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Mod_BY.
    ''' </summary>
    Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on Activ_YN, passed as a String with no check on which characters are allowed.
    ''' </summary>
    Sub SetWhere_Activ_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Contains filter on Activ_YN with the trailing True.
    ''' </summary>
    Sub SetWhere_Activ_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub


    Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub


    Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub


    ''' <summary>
    ''' Same operator as the Activ_YN Equals method, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Activ_YN dispatcher; an empty QueryOption gives the plain Equals call, and an unknown code
    ''' gives nothing.
    ''' </summary>
    Sub SetWhere_Activ_YN(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select

    End Sub


    ''' <summary>
    ''' IN list on Activ_YN; an empty list adds no criterion.
    ''' </summary>
    Sub SetWhere_Activ_YN_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim subcr As DataQueryCriteria
            subcr = Me.DataQuery.NewQueryCriteria
            subcr.colname = "Activ_YN"
            subcr.op = DataqueryOps.InQuery
            subcr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Activ_YN.
    ''' </summary>
    Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Case-sensitive equality on the order name; whitespace-only names are ignored.
    ''' </summary>
    Sub SetWhere_Mfg_Order_Name_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Substring search on Mfg_Order_Name_TX with the trailing True.
    ''' </summary>
    Sub SetWhere_Mfg_Order_Name_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub


    Sub SetWhere_Mfg_Order_Name_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub


    Sub SetWhere_Mfg_Order_Name_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub


    ''' <summary>
    ''' Name equality with the trailing True, matching the "ENC" branch of the dispatcher below.
    ''' </summary>
    Sub SetWhere_Mfg_Order_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Name dispatcher; the value check runs before the code is read, so a blank value adds nothing
    ''' for any QueryOption.
    ''' </summary>
    Sub SetWhere_Mfg_Order_Name_TX(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select

    End Sub


    ''' <summary>
    ''' IN list on Mfg_Order_Name_TX; empty lists are skipped.
    ''' </summary>
    Sub SetWhere_Mfg_Order_Name_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim subcr As DataQueryCriteria
            subcr = Me.DataQuery.NewQueryCriteria
            subcr.colname = "Mfg_Order_Name_TX"
            subcr.op = DataqueryOps.InQuery
            subcr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Mfg_Order_Name_TX.
    ''' </summary>
    Sub SetWhere_Mfg_Order_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Mfg_Order_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    Sub SetWhere_Mfg_Order_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Order_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Case-sensitive equality on Status, separate from the Ref_Mfg_Order_Sts_CD filters and not
    ''' linked to them.
    ''' </summary>
    Sub SetWhere_Status_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Contains filter on Status with the trailing True.
    ''' </summary>
    Sub SetWhere_Status_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub


    Sub SetWhere_Status_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub


    Sub SetWhere_Status_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub


    ''' <summary>
    ''' Status equality with the trailing True.
    ''' </summary>
    Sub SetWhere_Status_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Status dispatcher using the same codes; when several calls are made they each add their own
    ''' criterion rather than replacing earlier ones.
    ''' </summary>
    Sub SetWhere_Status(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.Contains, True)
            Case "E", String.Empty
                m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            Case "ENC", String.Empty
                m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select

    End Sub


    ''' <summary>
    ''' IN list on Status; nothing happens for an empty list.
    ''' </summary>
    Sub SetWhere_Status_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim subcr As DataQueryCriteria
            subcr = Me.DataQuery.NewQueryCriteria
            subcr.colname = "Status"
            subcr.op = DataqueryOps.InQuery
            subcr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Status.
    ''' </summary>
    Sub SetWhere_Status_IsNull()
        m_DataQuery.AddCriteria("Status", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Not-null test on Status; calling both this and IsNull adds two contradictory criteria, since
    ''' neither removes the other.
    ''' </summary>
    Sub SetWhere_Status_IsNotNull()
        m_DataQuery.AddCriteria("Status", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


End Class
