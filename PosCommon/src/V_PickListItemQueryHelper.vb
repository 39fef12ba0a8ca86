' Builds filter criteria for one query whose columns cover transfer detail lines, items,
' locations, warehouses, categories, prices, quantities and dates. Every setter works on the same
' query object, m_DataQuery. Each column gets a family of setters picked by its type tag: numeric
' columns take strings that must parse as numbers, text columns take non-blank strings with a
' match mode, and date columns take parseable date strings or Date values. Blank, Nothing,
' non-numeric or unparseable input makes a setter return without touching the query, so callers
' can pass raw form fields and only the filled ones become criteria. Simple tests go through
' AddCriteria, while ranges, whole-day date matches, IN lists and the transfer sub-query fill in
' the criterion object that NewQueryCriteria hands back. No setter removes or resets a criterion,
' so each call adds to what earlier calls set up.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports GalriVik
Imports System.Collections.Generic

''' <summary>
''' Declares no fields of its own. Every setter works through m_DataQuery or through criterion
''' objects from NewQueryCriteria, and none returns a value, so a caller sees the effect only in the
''' query being built.
''' </summary>
Public Class V_PickListItemQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Restricts Item_ID to the Item_ID values of a sub-query over Transfer_Dtl, and that sub-query
    ''' is itself filtered to the given TransferID. Unlike the numeric Equals setters, there is no
    ''' zero or blank check: TransferID 0 still produces the sub-query with Transfer_ID = 0.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Transfer(ByVal TransferID As Integer)


        ' The outer criterion comes from DataQuery.NewQueryCriteria and is filled in place. No
        ' AddCriteria call follows, so it reaches the query only through the object
        ' NewQueryCriteria returned.
        Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()

        LogicalCriteria.colname = "Item_ID"
        ' InQuery combined with NamedSubQuery, rather than StaticInValues, is what makes this an
        ' IN test against a sub-select instead of against a fixed list of values.
        LogicalCriteria.op = DataqueryOps.InQuery
        ' Holds only the inner SELECT text. Its filter is not written into this string; it is
        ' supplied as structured criteria through NameSubQueryCriteria below.
        LogicalCriteria.NamedSubQuery = "Select Item_ID from Transfer_Dtl"

        ' Built with New rather than through NewQueryCriteria, so it reaches the query only by
        ' being added to the sub-query's criteria list on the last line.
        Dim sbCriteria As New DataQueryCriteria
        sbCriteria.colname = "Transfer_ID"
        sbCriteria.op = DataqueryOps._Equals
        ' The Integer goes in unchanged. For example, TransferID 42 gives an inner test of
        ' Transfer_ID = 42, so Item_ID must appear among the Transfer_Dtl rows of transfer 42.
        sbCriteria.value = TransferID


        ' Attaches the Transfer_ID test to the sub-query. Without this line the sub-query text
        ' carries no Transfer_ID filter at all.
        LogicalCriteria.NameSubQueryCriteria.Add(sbCriteria)
    End Sub

    ''' <summary>
    ''' Add Where_Transfer_Dtl_ID_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_Equals(ByVal value As String)
        ' Nothing is tested before Trim is called, so a Nothing string returns quietly instead of
        ' throwing. A whitespace-only string is also treated as no filter.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' The zero test runs on a Double and the stored value is a Decimal. "17" adds
                ' Transfer_Dtl_ID = 17, while "0" or "0.00" adds nothing, so this setter treats
                ' zero as an empty filter. Text that fails IsNumeric is dropped the same way.
                m_DataQuery.AddCriteria("Transfer_Dtl_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Transfer_Dtl_ID_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_GreaterThan(ByVal value As String)
        ' Uses the same Nothing and blank guard as the Equals setter, but no zero test follows, so
        ' "0" does become a criterion here.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' The string itself is passed; IsNumeric only checks it and nothing converts it.
                ' For example, "250" adds Transfer_Dtl_ID > "250" with the Decimal type tag, and
                ' "-1" is accepted as well.
                m_DataQuery.AddCriteria("Transfer_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Transfer_Dtl_ID_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read with no guard. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            ' The criterion is filled in place on the object NewQueryCriteria returns. Unlike the
            ' single-value setters, no AddCriteria call follows.
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Transfer_Dtl_ID"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The caller's strings become the IN set with no numeric check, so each entry should
            ' already be valid Transfer_Dtl_ID text such as "5".
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and adds an IsNull test on Transfer_Dtl_ID with the Decimal tag on every
    ''' call.
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Transfer_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds the opposite test, keeping rows where Transfer_Dtl_ID has a value.
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Transfer_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Transfer_ID_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_Equals(ByVal value As String)
        ' Nothing is checked before Trim, so a Nothing Transfer_ID string returns without error.
        ' Whitespace-only input counts as no filter.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' For example, "1024" passes IsNumeric and CDbl gives 1024, which is not zero, so
                ' Transfer_ID = 1024 is added as a Decimal. "x12" fails IsNumeric and "0" fails
                ' the zero test, and neither adds anything.
                m_DataQuery.AddCriteria("Transfer_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Transfer_ID_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' There is no conversion and no zero test, so "0" adds Transfer_ID > "0". That is
                ' how a caller can ask for any positive Transfer_ID.
                m_DataQuery.AddCriteria("Transfer_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Transfer_ID_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count. An empty list is the no-filter case.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Transfer_ID"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The entries are not checked as numbers here, even though the Equals and GreaterThan
            ' setters handle this column with the Decimal tag.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Needs no argument and adds an IsNull test on Transfer_ID each time it is called.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_IsNull()
        m_DataQuery.AddCriteria("Transfer_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Transfer_ID_IsNotNull()
        m_DataQuery.AddCriteria("Transfer_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Item_ID_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' A Nothing or blank Item_ID string means no filter. The trimmed copy is used only for
        ' this emptiness test.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' The untrimmed string is what IsNumeric and CType see. For example, "7.5" passes
                ' both checks and is stored as Decimal 7.5, while "0" is taken as no filter.
                m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Item_ID_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' A strict greater-than on Item_ID, using the caller's string unchanged once
                ' IsNumeric accepts it.
                m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Item_ID_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' values must be non-Nothing, and when it is empty the call does nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Item_ID"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The list of Item_ID strings is used as the IN set without conversion to Decimal.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Item_ID with the Decimal tag; the caller passes no value.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Qty_NR_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' A quantity of zero cannot be filtered for through this setter, because "0" is
                ' taken as an empty filter. "12" gives Qty_NR = 12.
                m_DataQuery.AddCriteria("Qty_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Qty_NR_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' Here zero is accepted, so "0" adds Qty_NR > "0", which keeps only rows whose
                ' Qty_NR is positive.
                m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Qty_NR_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))
        ' Count is read before anything else, so a Nothing list throws and an empty one adds
        ' nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Qty_NR"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The quantities are taken as strings, unchecked and unconverted.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Qty_NR with the Decimal tag, for rows where no quantity is stored.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Source_Location_ID_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Source_Location_ID_Equals(ByVal value As String)
        ' A Nothing or whitespace-only Source_Location_ID means no filter.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' For example, "3" adds Source_Location_ID = 3 as a Decimal. A non-numeric string
                ' such as "A3", or a zero, adds nothing.
                m_DataQuery.AddCriteria("Source_Location_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Source_Location_ID_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Source_Location_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' Accepts any numeric text, zero and negatives included, and passes it through as
                ' a string.
                m_DataQuery.AddCriteria("Source_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Source_Location_ID_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Source_Location_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; an empty list adds no criterion.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Source_Location_ID"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Source_Location_ID strings go straight into the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Source_Location_ID; it takes no parameters.
    ''' </summary>
    Public Sub SetWhere_Source_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Source_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Source_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Source_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Destination_Location_ID_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Destination_Location_ID_Equals(ByVal value As String)
        ' The Destination_Location_ID string is dropped when Nothing or blank.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' "0" is taken as no filter, and only a non-zero number produces
                ' Destination_Location_ID = value as a Decimal.
                m_DataQuery.AddCriteria("Destination_Location_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Destination_Location_ID_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Destination_Location_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' A greater-than test with the raw string; here "0" is a valid threshold.
                m_DataQuery.AddCriteria("Destination_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Destination_Location_ID_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Destination_Location_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Destination_Location_ID"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Destination_Location_ID strings are handed over as the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Destination_Location_ID with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Destination_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Destination_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Destination_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Destination_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Creat_DT_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        ' Blank or Nothing input returns before IsDate is called. IsDate also rejects text that
        ' does not parse as a date under the current culture, so a malformed value is dropped
        ' without error.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsDate(value) Then
                ' No TruncDate flag is set on this path, in contrast to the Range and DateTrunc
                ' setters, so the parsed DateTime is handed to AddCriteria with its time part as
                ' given.
                m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form forwards with TruncDateField True, so callers get a truncated
    ''' comparison unless they use the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Picks the criterion by which inputs parse. Start and end both dates gives BETWEEN from start
    ''' to end. A parseable start with a blank or unparseable end gives an equals test on the start
    ''' alone. A blank start adds nothing even when the end is a valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate returns False for Nothing, so a Nothing EndValue reaches the start-only
            ' branch rather than throwing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Creat_DT"
                ' Start and end are neither sorted nor swapped; an end earlier than the start is
                ' passed through exactly as given.
                qc.value = CType(StartValue, Date)
                qc.Endvalue = CType(EndValue, Date)
                qc.op = DataqueryOps.BETWEEN
                ' TruncDate follows the caller's flag, which is True when the two-argument
                ' overload is used.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Creat_DT"
                qc.value = CType(StartValue, Date)
                qc.op = DataqueryOps._Equals
                ' The same TruncDateField governs this start-only match, so with True it compares
                ' on the day of the start value.
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Matches Creat_DT to the given value with TruncDate forced True rather than taken from a
    ''' parameter. That is the difference from SetWhere_Creat_DT_Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' Built on the object from m_DataQuery.NewQueryCriteria and filled in place; no
                ' AddCriteria call is made.
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Creat_DT"
                qc.value = CType(value, Date)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = True
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria on date field Creat_DT     
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' Takes a Date, not a string, so there is no parse or blank check. An unset Date variable
        ' (Date.MinValue) still becomes a criterion.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' Set criteria on date field Creat_DT     
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' A strict less-than on Creat_DT. Pair it with the GreaterThan setter to get an open
        ' interval that excludes both end points.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Set criteria on date field Creat_DT is null
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' Adds an IsNull test on Creat_DT under the DateTime tag.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Set criteria on date field Creat_DT is Not null
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        ' Keeps only rows that have a Creat_DT value.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Add Where_Creat_BY_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        ' Only Nothing and whitespace-only strings are rejected. The value is passed untrimmed, so
        ' " abc" and "abc" become different filters.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' No trailing flag is passed here, which is the one difference from
            ' SetWhere_Creat_BY_EqualsNoCase.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Same blank guard as the other Creat_BY setters; the operator is Contains and the call passes
    ''' the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith test on Creat_BY, with the same trailing True flag as Contains.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' Adds an EndsWith test on Creat_BY. The value is sent as typed, spaces included.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same operator as SetWhere_Creat_BY_Equals; only the extra True argument to
    ''' AddCriteria tells the two apart.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_Creat_BY. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' Dispatches on a short mode code after the usual blank check. C means Contains, E or
        ' empty means plain equals, SW means StartsWith, EW means EndsWith, and ENC means equals
        ' with the trailing True flag. Any other code adds nothing.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' Codes are compared with VB's = on strings, under which Nothing equals an empty
            ' string, so a Nothing QueryOption takes the plain-equals branch.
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


    ''' <summary>
    ''' Add Where_Creat_BY_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count. An empty list leaves the query unchanged.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Creat_BY"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Creat_BY strings form the IN set exactly as given, with no trimming.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Creat_BY with the String tag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Keeps rows where Creat_BY has a value.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Mod_DT_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        ' Returns early on Nothing or blank input, and then again if the text does not parse as a
        ' date.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsDate(value) Then
                ' An exact DateTime equality on Mod_DT with no TruncDate flag. For a whole-day
                ' match, use SetWhere_Mod_DT_DateTrunc.
                m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults the truncation flag to True by delegating to the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A parseable start with a parseable end gives BETWEEN. A parseable start alone gives equals
    ''' on the start. A blank or non-date start adds nothing, whatever the end holds.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both strings must parse. If only EndValue is bad, the call is not rejected; it falls
            ' to the start-only branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CType(StartValue, Date)
                qc.Endvalue = CType(EndValue, Date)
                qc.op = DataqueryOps.BETWEEN
                ' With TruncDateField True, the bounds are compared by day.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CType(StartValue, Date)
                qc.op = DataqueryOps._Equals
                ' The caller's truncation choice also applies to this start-only equals test.
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always truncates. This is the whole-day counterpart of SetWhere_Mod_DT_Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' The criterion lives on the object NewQueryCriteria returns and is not passed to
                ' AddCriteria.
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CType(value, Date)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = True
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria on date field Mod_DT     
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' The Date parameter makes any parse check unnecessary, but it also means a default Date
        ' is accepted as a bound.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' Set criteria on date field Mod_DT     
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        ' A strict less-than bound on Mod_DT, with no truncation flag.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Set criteria on date field Mod_DT is null
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        ' Adds an IsNull test on Mod_DT under the DateTime tag.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Set criteria on date field Mod_DT is Not null
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        ' Keeps only rows whose Mod_DT is set.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Add Where_Mod_BY_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        ' Nothing and whitespace-only Mod_BY values add no criterion; anything else is passed
        ' untrimmed.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains test on Mod_BY with the trailing True flag that the equals form omits.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith test on Mod_BY, with the same blank guard and trailing flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' Adds an EndsWith test on Mod_BY; the value is not trimmed, so trailing spaces take part in
    ''' the match.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Passes True where SetWhere_Mod_BY_Equals passes nothing, over the same _Equals operator.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_Mod_BY. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' Maps C, E or empty, SW, EW and ENC to Contains, Equals, StartsWith, EndsWith and Equals
        ' with the True flag. An unknown code silently adds nothing.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' A lowercase "c" is not the same string as "C" under a binary comparison, so mode
            ' codes should be sent in capitals.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_Mod_BY_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; an empty list is the no-filter case.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Mod_BY"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Mod_BY strings become the IN set unchanged.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Mod_BY, for rows with no Mod_BY value.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Activ_YN_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        ' The Activ_YN value is used only when it is non-Nothing and has non-space characters.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' A plain equality on Activ_YN with no trailing flag.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains test on Activ_YN, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith test on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' Adds an EndsWith test on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Activ_YN_Equals only by the True flag on the AddCriteria call.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_Activ_YN. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' Chooses the operator for Activ_YN from QueryOption as in the other mode setters. A blank
        ' value stops the call before the code is even looked at.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' For example, QueryOption "C" with value "Y" adds Contains "Y" on Activ_YN, and
            ' QueryOption "E" with the same value adds Activ_YN = "Y".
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


    ''' <summary>
    ''' Add Where_Activ_YN_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' values must be a list, possibly empty. Nothing throws on Count.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Activ_YN"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Activ_YN strings are handed over as the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Activ_YN with the String tag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Style_TX_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)

        ' A blank Style_TX means no filter; otherwise the text is used exactly as typed.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' A plain equality on Style_TX with no trailing flag.
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains test on Style_TX with the True flag. For example, "12" would match on any
    ''' Style_TX containing 12.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith test on Style_TX; the same blank guard applies.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' Adds an EndsWith test on Style_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an _Equals test on Style_TX with the True flag, which is what separates it from
    ''' SetWhere_Style_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_Style_TX. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        ' Resolves QueryOption for Style_TX: C, E or empty, SW, EW and ENC each pick an operator,
        ' and an unrecognised code is ignored without error.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' A Nothing QueryOption compares equal to an empty string and so does not match "C".
            ' It falls through to the plain-equals branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_Style_TX_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; an empty one adds no criterion.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Style_TX"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Style_TX values go into the IN set as given.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Size_TX_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)

        ' Style is shared with the other text columns: Nothing and whitespace-only Size_TX values
        ' are skipped.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' An exact match on Size_TX with no trailing flag.
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains test on Size_TX with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith test on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' An EndsWith test on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The True flag on an _Equals test is the only difference from SetWhere_Size_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_Size_TX. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        ' Routes the Size_TX value to one of the five match modes through QueryOption; an unknown
        ' code means no criterion.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' The tests run in order and the first match wins. Each code maps to exactly one
            ' branch, except the empty code, which the E test claims first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_Size_TX_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Size_TX"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Size_TX strings are used as the IN set without trimming.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Size_TX with the String tag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Mfg_ID_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        ' Nothing and blank Mfg_ID strings leave the query unchanged.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' "45" gives Mfg_ID = 45 as a Decimal. "0" and non-numeric text such as "n/a" are
                ' both skipped.
                m_DataQuery.AddCriteria("Mfg_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Mfg_ID_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' Zero is allowed here, and the numeric text is passed as a string, so "0" gives
                ' Mfg_ID > "0".
                m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Mfg_ID_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        ' Count is read without a Nothing check; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Mfg_ID"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Mfg_ID strings are not validated as numbers before becoming the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Mfg_ID with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Color_ID_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
        ' A Nothing or blank Color_ID is taken as no filter.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' Only a non-zero number adds Color_ID = value, so "0" cannot be used to look for
                ' a Color_ID of zero.
                m_DataQuery.AddCriteria("Color_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Color_ID_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' Accepts any numeric text, including "0", as the lower bound and passes it
                ' unconverted.
                m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Color_ID_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
        ' An empty list is a no-op; a Nothing list throws.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Color_ID"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Color_ID strings go to StaticInValues unchecked.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Color_ID.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Color_ID_IsNotNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Vendor_Name_TX_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)

        ' A blank Vendor_Name_TX adds nothing; other text is kept with its spaces.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' A plain equality with no trailing flag, in contrast to
            ' SetWhere_Vendor_Name_TX_EqualsNoCase.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains test on Vendor_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith test on Vendor_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' An EndsWith test on Vendor_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' An _Equals test on Vendor_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_Vendor_Name_TX. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Maps QueryOption to a Vendor_Name_TX match. For example, "SW" with "Ac" adds StartsWith
        ' "Ac", and "XX" adds nothing.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' The plain-equals branch also catches an empty or Nothing QueryOption, so a caller
            ' that leaves the option unset gets an exact match.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_Vendor_Name_TX_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        ' values must be non-Nothing; empty means no filter.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Vendor_Name_TX"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Vendor_Name_TX strings form the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Color_Name_TX_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)

        ' A Nothing or blank Color_Name_TX is ignored.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' An exact match on Color_Name_TX with no trailing flag.
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains test on Color_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith test on Color_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' An EndsWith test on Color_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' An _Equals test with the True flag, which is what sets it apart from
    ''' SetWhere_Color_Name_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_Color_Name_TX. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Selects the Color_Name_TX operator from QueryOption, with the same codes and
        ' fall-through order as the other text columns.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' Only the exact strings "C", "E", "SW", "EW" and "ENC" or an empty code produce a
            ' criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_Color_Name_TX_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IN_List(ByVal values As List(Of String))
        ' Count is read without a guard, so the list must exist. Zero entries adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Color_Name_TX"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Color_Name_TX strings are used as the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Color_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_ItemNum_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_ItemNum_Equals(ByVal value As String)

        ' Although ItemNum is matched as text, the same blank guard as the other string columns
        ' applies: Nothing or whitespace means no filter.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' An exact match on ItemNum as a String. A value like "00123" is compared as text, not
            ' as a number.
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains test on ItemNum with the True flag.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith test on ItemNum with the True flag. For example, "AB" would keep ItemNum values
    ''' beginning with AB.
    ''' </summary>
    Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' An EndsWith test on ItemNum with the True flag.
    ''' </summary>
    Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' An _Equals test on ItemNum with the True flag.
    ''' </summary>
    Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_ItemNum. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
        ' Chooses the ItemNum operator from QueryOption; an unrecognised code leaves the query
        ' unchanged.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' "C" is tested first, then E or empty, SW, EW and finally ENC, and the first matching
            ' test decides the operator.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_ItemNum_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_ItemNum_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "ItemNum"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The ItemNum strings become the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on ItemNum with the String tag.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IsNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ItemNum_IsNotNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Ref_Unit_CD_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        ' Ref_Unit_CD is handled as a number: Nothing or blank input is skipped.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' "2" gives Ref_Unit_CD = 2 as a Decimal. Zero or non-numeric text adds nothing.
                m_DataQuery.AddCriteria("Ref_Unit_CD", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Ref_Unit_CD_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' The numeric text is passed unconverted and zero is accepted.
                m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Ref_Unit_CD_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Ref_Unit_CD"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Ref_Unit_CD strings are not checked as numbers.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Ref_Unit_CD with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Name_TX_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)

        ' A Nothing or blank Name_TX means no criterion.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' An exact match on Name_TX with no trailing flag.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains test on Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith test on Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' An EndsWith test on Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' An _Equals test on Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_Name_TX. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Uses QueryOption to choose among the five Name_TX match modes. An empty code means plain
        ' equals, and an unknown code means nothing is added.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' A Nothing QueryOption compares equal to "" in VB string comparison, so it lands in
            ' the E branch, not here.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_Name_TX_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' values must exist. When it is empty, the call does nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Name_TX"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Name_TX strings go to the IN set untouched.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_SourceLocation_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_SourceLocation_Equals(ByVal value As String)

        ' SourceLocation is a text column distinct from Source_Location_ID; a blank value adds
        ' nothing.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' An exact match on SourceLocation with no trailing flag.
            m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains test on SourceLocation with the True flag.
    ''' </summary>
    Public Sub SetWhere_SourceLocation_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith test on SourceLocation with the True flag.
    ''' </summary>
    Public Sub SetWhere_SourceLocation_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' An EndsWith test on SourceLocation with the True flag.
    ''' </summary>
    Public Sub SetWhere_SourceLocation_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' An _Equals test on SourceLocation with the True flag.
    ''' </summary>
    Public Sub SetWhere_SourceLocation_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_SourceLocation. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_SourceLocation(ByVal value As String, ByVal QueryOption As String)
        ' Dispatches the SourceLocation match on QueryOption, with the same codes as the other
        ' text setters.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' For example, "EW" with "North" adds EndsWith "North" on SourceLocation, and a
            ' lowercase "ew" adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_SourceLocation_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_SourceLocation_IN_List(ByVal values As List(Of String))
        ' Count is read without a Nothing check; an empty list is a no-op.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "SourceLocation"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The SourceLocation strings form the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on SourceLocation.
    ''' </summary>
    Public Sub SetWhere_SourceLocation_IsNull()
        m_DataQuery.AddCriteria("SourceLocation", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_SourceLocation_IsNotNull()
        m_DataQuery.AddCriteria("SourceLocation", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_DestinationLocation_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_DestinationLocation_Equals(ByVal value As String)

        ' DestinationLocation is the text counterpart of Destination_Location_ID; Nothing or blank
        ' input is skipped.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' An exact match on DestinationLocation with no trailing flag.
            m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains test on DestinationLocation with the True flag.
    ''' </summary>
    Public Sub SetWhere_DestinationLocation_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith test on DestinationLocation with the True flag.
    ''' </summary>
    Public Sub SetWhere_DestinationLocation_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' An EndsWith test on DestinationLocation with the True flag.
    ''' </summary>
    Public Sub SetWhere_DestinationLocation_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' An _Equals test on DestinationLocation with the True flag.
    ''' </summary>
    Public Sub SetWhere_DestinationLocation_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_DestinationLocation. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_DestinationLocation(ByVal value As String, ByVal QueryOption As String)
        ' Resolves the DestinationLocation match mode from QueryOption; the value is checked for
        ' blank before the code is read.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' Each recognised code adds exactly one criterion, and an unrecognised code adds none.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_DestinationLocation_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_DestinationLocation_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "DestinationLocation"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The DestinationLocation strings are handed over as the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on DestinationLocation.
    ''' </summary>
    Public Sub SetWhere_DestinationLocation_IsNull()
        m_DataQuery.AddCriteria("DestinationLocation", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_DestinationLocation_IsNotNull()
        m_DataQuery.AddCriteria("DestinationLocation", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Source_Warehouse_ID_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_ID_Equals(ByVal value As String)
        ' Nothing or blank Source_Warehouse_ID strings leave the query as it was.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' "8" gives Source_Warehouse_ID = 8 as a Decimal, while "0" is treated the same as
                ' an empty field.
                m_DataQuery.AddCriteria("Source_Warehouse_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Source_Warehouse_ID_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' The bound is passed as the caller's string. "0" is accepted and gives
                ' Source_Warehouse_ID > "0".
                m_DataQuery.AddCriteria("Source_Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Source_Warehouse_ID_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Source_Warehouse_ID"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Source_Warehouse_ID strings are not validated as numbers.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Source_Warehouse_ID with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Source_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Source_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Source_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Destination_Warehouse_ID_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Destination_Warehouse_ID_Equals(ByVal value As String)
        ' A blank or Nothing Destination_Warehouse_ID means no filter.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' Only non-zero numeric text adds Destination_Warehouse_ID = value as a Decimal;
                ' "abc" and "0" add nothing.
                m_DataQuery.AddCriteria("Destination_Warehouse_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Destination_Warehouse_ID_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Destination_Warehouse_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' A strict greater-than with the unconverted numeric string; zero is allowed.
                m_DataQuery.AddCriteria("Destination_Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Destination_Warehouse_ID_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Destination_Warehouse_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Destination_Warehouse_ID"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Destination_Warehouse_ID strings are used as given.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Destination_Warehouse_ID.
    ''' </summary>
    Public Sub SetWhere_Destination_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Destination_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Destination_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Destination_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Qty_Available_Nr_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Qty_Available_Nr_Equals(ByVal value As String)
        ' Nothing or whitespace-only Qty_Available_Nr input is ignored.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' "0" is treated as no filter, so rows with Qty_Available_Nr of zero cannot be
                ' picked out through this setter. "5" gives Qty_Available_Nr = 5.
                m_DataQuery.AddCriteria("Qty_Available_Nr", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Qty_Available_Nr_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Qty_Available_Nr_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' With "0" this adds Qty_Available_Nr > "0", keeping only rows that have some
                ' quantity available.
                m_DataQuery.AddCriteria("Qty_Available_Nr", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Qty_Available_Nr_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Qty_Available_Nr_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; an empty list is the no-filter case.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Qty_Available_Nr"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Qty_Available_Nr strings go straight into the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Qty_Available_Nr.
    ''' </summary>
    Public Sub SetWhere_Qty_Available_Nr_IsNull()
        m_DataQuery.AddCriteria("Qty_Available_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_Available_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Qty_Available_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Dest_Current_Qty_Available_Nr_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Dest_Current_Qty_Available_Nr_Equals(ByVal value As String)
        ' A Nothing or blank Dest_Current_Qty_Available_Nr is skipped.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' Non-zero numeric text becomes a Decimal equality. For example, "2.5" gives
                ' Dest_Current_Qty_Available_Nr = 2.5, while "0" adds nothing.
                m_DataQuery.AddCriteria("Dest_Current_Qty_Available_Nr", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Dest_Current_Qty_Available_Nr_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Dest_Current_Qty_Available_Nr_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' Passes the numeric text through, so "-1" adds Dest_Current_Qty_Available_Nr >
                ' "-1" and lets zero quantities through.
                m_DataQuery.AddCriteria("Dest_Current_Qty_Available_Nr", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Dest_Current_Qty_Available_Nr_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Dest_Current_Qty_Available_Nr_IN_List(ByVal values As List(Of String))
        ' Count is read without a Nothing check; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Dest_Current_Qty_Available_Nr"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Dest_Current_Qty_Available_Nr strings become the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Dest_Current_Qty_Available_Nr.
    ''' </summary>
    Public Sub SetWhere_Dest_Current_Qty_Available_Nr_IsNull()
        m_DataQuery.AddCriteria("Dest_Current_Qty_Available_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dest_Current_Qty_Available_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Dest_Current_Qty_Available_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Category_Name_TX_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Equals(ByVal value As String)

        ' A blank Category_Name_TX is ignored; other text keeps its spaces.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' An exact match on Category_Name_TX with no trailing flag.
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains test on Category_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith test on Category_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' An EndsWith test on Category_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' An _Equals test on Category_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_Category_Name_TX. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Selects the Category_Name_TX operator from QueryOption; the codes and the empty-code
        ' fallback are the same as for the other text columns.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' "C" gives Contains. A Nothing or empty code is caught by the next test and gives
            ' plain equals.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_Category_Name_TX_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Category_Name_TX"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Category_Name_TX strings form the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Category_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Dept_Name_TX_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)

        ' A Nothing or blank Dept_Name_TX adds no criterion.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' An exact match on Dept_Name_TX with no trailing flag.
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains test on Dept_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith test on Dept_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' An EndsWith test on Dept_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' An _Equals test on Dept_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_Dept_Name_TX. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Maps QueryOption to a Dept_Name_TX match; an unrecognised code results in no criterion.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' The codes are whole strings, so "CO" or "C " match none of the branches.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_Dept_Name_TX_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Dept_Name_TX"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Dept_Name_TX strings are passed as the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Category_ID_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        ' Nothing or blank Category_ID strings are skipped.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' "14" gives Category_ID = 14 as a Decimal; "0" is taken as no filter.
                m_DataQuery.AddCriteria("Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Category_ID_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' The numeric string is passed unconverted, and a zero bound is accepted.
                m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Category_ID_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        ' Count is read without a guard; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Category_ID"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Category_ID strings are not checked as numbers.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Category_ID with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Dept_ID_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' A Nothing or blank Dept_ID means no filter.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' Non-zero numeric text gives Dept_ID = value as a Decimal. Zero and non-numeric
                ' text are dropped.
                m_DataQuery.AddCriteria("Dept_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Dept_ID_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' Adds a strict greater-than on Dept_ID with the caller's string, zero allowed.
                m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Dept_ID_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Dept_ID"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Dept_ID strings become the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_SubCategory_Name_Tx_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx_Equals(ByVal value As String)

        ' A blank SubCategory_Name_Tx adds nothing; note the column name's mixed casing, which is
        ' kept exactly in every call.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' An exact match on SubCategory_Name_Tx with no trailing flag.
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains test on SubCategory_Name_Tx with the True flag.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith test on SubCategory_Name_Tx with the True flag.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' An EndsWith test on SubCategory_Name_Tx with the True flag.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' An _Equals test on SubCategory_Name_Tx with the True flag.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_SubCategory_Name_Tx. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx(ByVal value As String, ByVal QueryOption As String)
        ' Chooses the SubCategory_Name_Tx operator from QueryOption; the value must be non-blank
        ' before any code is considered.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' Unknown codes fall off the end of the chain without adding a criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_SubCategory_Name_Tx_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "SubCategory_Name_Tx"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The SubCategory_Name_Tx strings form the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on SubCategory_Name_Tx.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx_IsNull()
        m_DataQuery.AddCriteria("SubCategory_Name_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_SubCategory_Name_Tx_IsNotNull()
        m_DataQuery.AddCriteria("SubCategory_Name_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Sell_Price_Nr_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Sell_Price_Nr_Equals(ByVal value As String)
        ' Nothing or blank Sell_Price_Nr strings are skipped.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' "9.99" gives Sell_Price_Nr = 9.99 as a Decimal, and "0" is skipped. A numeric
                ' string beyond Decimal range, such as "1E30", passes IsNumeric and CDbl but makes
                ' the Decimal conversion throw OverflowException.
                m_DataQuery.AddCriteria("Sell_Price_Nr", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Sell_Price_Nr_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Sell_Price_Nr_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' "0" adds Sell_Price_Nr > "0", keeping priced rows; the text is not converted
                ' first.
                m_DataQuery.AddCriteria("Sell_Price_Nr", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Sell_Price_Nr_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Sell_Price_Nr_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Sell_Price_Nr"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The price strings are used as the IN set without conversion.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Sell_Price_Nr.
    ''' </summary>
    Public Sub SetWhere_Sell_Price_Nr_IsNull()
        m_DataQuery.AddCriteria("Sell_Price_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sell_Price_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Sell_Price_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Reg_Price_Nr_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Reg_Price_Nr_Equals(ByVal value As String)
        ' A Nothing or blank Reg_Price_Nr is ignored.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' A zero price cannot be matched here because "0" is treated as empty. "20" gives
                ' Reg_Price_Nr = 20.
                m_DataQuery.AddCriteria("Reg_Price_Nr", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Reg_Price_Nr_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Reg_Price_Nr_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' The bound keeps its original text, so "19.50" is passed as that string with the
                ' Decimal tag.
                m_DataQuery.AddCriteria("Reg_Price_Nr", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Reg_Price_Nr_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Reg_Price_Nr_IN_List(ByVal values As List(Of String))
        ' Count is read without a Nothing check; an empty list is a no-op.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Reg_Price_Nr"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Reg_Price_Nr strings become the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Reg_Price_Nr.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_Nr_IsNull()
        m_DataQuery.AddCriteria("Reg_Price_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_Price_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Price_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Exp_DT_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Exp_DT_Equals(ByVal value As String)

        ' Blank input and text that IsDate rejects both leave the query unchanged.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsDate(value) Then
                ' An exact DateTime equality on Exp_DT with no TruncDate flag;
                ' SetWhere_Exp_DT_DateTrunc is the whole-day form.
                m_DataQuery.AddCriteria("Exp_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delegates with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Exp_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Both dates parse: BETWEEN. Only the start parses: equals on the start. A blank or non-date
    ''' start: nothing, even with a valid end.
    ''' </summary>
    Public Sub SetWhere_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A Nothing EndValue makes IsDate False rather than throwing, which sends the call to
            ' the start-only branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Exp_DT"
                qc.value = CType(StartValue, Date)
                qc.Endvalue = CType(EndValue, Date)
                qc.op = DataqueryOps.BETWEEN
                ' The caller's flag decides whether Exp_DT is compared by day across the range.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Exp_DT"
                qc.value = CType(StartValue, Date)
                qc.op = DataqueryOps._Equals
                ' The start-only match uses the same truncation choice as the range would have.
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always sets TruncDate True, matching Exp_DT to the day of the given value.
    ''' </summary>
    Public Sub SetWhere_Exp_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' Filled in place on the object NewQueryCriteria returns; AddCriteria is not
                ' called.
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Exp_DT"
                qc.value = CType(value, Date)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = True
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria on date field Exp_DT     
    ''' </summary>
    Public Sub SetWhere_Exp_DT_GreaterThan(ByVal value As Date)
        ' A Date argument needs no parse, but a default Date is accepted as a bound just like any
        ' other.
        m_DataQuery.AddCriteria("Exp_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' Set criteria on date field Exp_DT     
    ''' </summary>
    Public Sub SetWhere_Exp_DT_LessThan(ByVal value As Date)
        ' A strict less-than on Exp_DT, with no truncation.
        m_DataQuery.AddCriteria("Exp_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Set criteria on date field Exp_DT is null
    ''' </summary>
    Public Sub SetWhere_Exp_DT_IsNull()
        ' Adds an IsNull test on Exp_DT.
        m_DataQuery.AddCriteria("Exp_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Set criteria on date field Exp_DT is Not null
    ''' </summary>
    Public Sub SetWhere_Exp_DT_IsNotNull()
        ' Keeps rows that have an Exp_DT.
        m_DataQuery.AddCriteria("Exp_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Add Where_Discount_DT_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Discount_DT_Equals(ByVal value As String)

        ' Nothing, blank and unparseable Discount_DT strings add nothing.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsDate(value) Then
                ' An exact DateTime match on Discount_DT with no truncation flag.
                m_DataQuery.AddCriteria("Discount_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forwards with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Discount_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds a BETWEEN when both strings are dates, an equals on the start when only the start is,
    ''' and nothing when the start is blank or not a date.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate runs on the untrimmed strings; the Trim above is used only to check the start
            ' for blanks.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Discount_DT"
                qc.value = CType(StartValue, Date)
                qc.Endvalue = CType(EndValue, Date)
                qc.op = DataqueryOps.BETWEEN
                ' TruncDate mirrors the caller's choice for both bounds.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Discount_DT"
                qc.value = CType(StartValue, Date)
                qc.op = DataqueryOps._Equals
                ' For a start-only call, the truncation flag carries over to the equals test.
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Whole-day match on Discount_DT, with TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' The criterion is configured on the NewQueryCriteria result, with no AddCriteria
                ' call.
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Discount_DT"
                qc.value = CType(value, Date)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = True
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria on date field Discount_DT     
    ''' </summary>
    Public Sub SetWhere_Discount_DT_GreaterThan(ByVal value As Date)
        ' Adds a greater-than on Discount_DT from a Date; there is no blank or parse step.
        m_DataQuery.AddCriteria("Discount_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' Set criteria on date field Discount_DT     
    ''' </summary>
    Public Sub SetWhere_Discount_DT_LessThan(ByVal value As Date)
        ' Adds a less-than on Discount_DT from a Date; the bound itself is excluded.
        m_DataQuery.AddCriteria("Discount_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Set criteria on date field Discount_DT is null
    ''' </summary>
    Public Sub SetWhere_Discount_DT_IsNull()
        ' Adds an IsNull test on Discount_DT.
        m_DataQuery.AddCriteria("Discount_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Set criteria on date field Discount_DT is Not null
    ''' </summary>
    Public Sub SetWhere_Discount_DT_IsNotNull()
        ' Keeps rows with a Discount_DT value.
        m_DataQuery.AddCriteria("Discount_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Add Where_Last_Sellable_DT_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_Equals(ByVal value As String)

        ' Unparseable or blank Last_Sellable_DT input is dropped without error.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsDate(value) Then
                ' An exact DateTime equality, not truncated to the day.
                m_DataQuery.AddCriteria("Last_Sellable_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses truncation by default by passing True to the three-argument form.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Last_Sellable_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' The start decides whether anything is added; the end only decides between BETWEEN and a
    ''' start-only equals.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A start that parses with an end that does not parse is not rejected. It produces the
            ' start-only equals below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Last_Sellable_DT"
                qc.value = CType(StartValue, Date)
                qc.Endvalue = CType(EndValue, Date)
                qc.op = DataqueryOps.BETWEEN
                ' The truncation flag applies to both bounds of the Last_Sellable_DT range.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Last_Sellable_DT"
                qc.value = CType(StartValue, Date)
                qc.op = DataqueryOps._Equals
                ' Same truncation rule for the start-only equals.
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forces TruncDate True so Last_Sellable_DT is compared by day.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' Filled on the object from m_DataQuery.NewQueryCriteria; no AddCriteria follows.
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Last_Sellable_DT"
                qc.value = CType(value, Date)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = True
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria on date field Last_Sellable_DT     
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_GreaterThan(ByVal value As Date)
        ' Adds a greater-than on Last_Sellable_DT from a Date; the bound itself is excluded.
        m_DataQuery.AddCriteria("Last_Sellable_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' Set criteria on date field Last_Sellable_DT     
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_LessThan(ByVal value As Date)
        ' Adds a less-than on Last_Sellable_DT from a Date; there is no validation.
        m_DataQuery.AddCriteria("Last_Sellable_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Set criteria on date field Last_Sellable_DT is null
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_IsNull()
        ' Adds an IsNull test on Last_Sellable_DT.
        m_DataQuery.AddCriteria("Last_Sellable_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Set criteria on date field Last_Sellable_DT is Not null
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_IsNotNull()
        ' Keeps only rows with a Last_Sellable_DT.
        m_DataQuery.AddCriteria("Last_Sellable_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Add Where_Source_Warehouse_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_Equals(ByVal value As String)

        ' Source_Warehouse is a text column separate from Source_Warehouse_ID; blank input adds
        ' nothing.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' An exact match on Source_Warehouse with no trailing flag.
            m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains test on Source_Warehouse with the True flag.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith test on Source_Warehouse with the True flag.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' An EndsWith test on Source_Warehouse with the True flag.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' An _Equals test on Source_Warehouse with the True flag.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_Source_Warehouse. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse(ByVal value As String, ByVal QueryOption As String)
        ' Chooses the Source_Warehouse match mode from QueryOption; unrecognised codes add
        ' nothing.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' For example, "ENC" with "Main" adds _Equals "Main" with the True flag, while "E"
            ' adds the same test without the flag.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_Source_Warehouse_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Source_Warehouse"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Source_Warehouse strings form the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Source_Warehouse.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_IsNull()
        m_DataQuery.AddCriteria("Source_Warehouse", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Source_Warehouse_IsNotNull()
        m_DataQuery.AddCriteria("Source_Warehouse", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Dest_Warehouse_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Dest_Warehouse_Equals(ByVal value As String)

        ' Dest_Warehouse is text, the counterpart of Destination_Warehouse_ID; Nothing or blank
        ' input is ignored.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' An exact match on Dest_Warehouse with no trailing flag.
            m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains test on Dest_Warehouse with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dest_Warehouse_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith test on Dest_Warehouse with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dest_Warehouse_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' An EndsWith test on Dest_Warehouse with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dest_Warehouse_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' An _Equals test on Dest_Warehouse with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dest_Warehouse_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_Dest_Warehouse. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_Dest_Warehouse(ByVal value As String, ByVal QueryOption As String)
        ' Picks the Dest_Warehouse operator from QueryOption, following the same code table as the
        ' other text setters.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' An empty or Nothing code skips "C" and takes the plain-equals branch next.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dest_Warehouse", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_Dest_Warehouse_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Dest_Warehouse_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; an empty list is a no-op.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Dest_Warehouse"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Dest_Warehouse strings become the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Dest_Warehouse.
    ''' </summary>
    Public Sub SetWhere_Dest_Warehouse_IsNull()
        m_DataQuery.AddCriteria("Dest_Warehouse", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dest_Warehouse_IsNotNull()
        m_DataQuery.AddCriteria("Dest_Warehouse", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Cost_NR_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        ' A Nothing or blank Cost_NR is taken as no filter.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' "3.75" gives Cost_NR = 3.75 as a Decimal. A cost of "0" is treated as empty and
                ' adds nothing.
                m_DataQuery.AddCriteria("Cost_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Cost_NR_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' Numeric text, zero included, is passed through unconverted as the lower bound.
                m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Cost_NR_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))
        ' values must be non-Nothing; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Cost_NR"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Cost_NR strings are not checked as numbers.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Last_Cost_NR_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Last_Cost_NR_Equals(ByVal value As String)
        ' Nothing or blank Last_Cost_NR input is skipped.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' Non-zero numeric text gives Last_Cost_NR = value; "0" and "n/a" add nothing.
                m_DataQuery.AddCriteria("Last_Cost_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Last_Cost_NR_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Last_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' The numeric string is passed as is, and "0" is allowed.
                m_DataQuery.AddCriteria("Last_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Last_Cost_NR_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Last_Cost_NR_IN_List(ByVal values As List(Of String))
        ' Count is read without a Nothing check; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Last_Cost_NR"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Last_Cost_NR strings become the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Last_Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Last_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Last_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Last_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Last_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_order_qty_nr_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_order_qty_nr_Equals(ByVal value As String)
        ' The lowercase column name order_qty_nr is used exactly in every call; Nothing or blank
        ' input is skipped.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' "6" gives order_qty_nr = 6 as a Decimal; a zero quantity is treated as no
                ' filter.
                m_DataQuery.AddCriteria("order_qty_nr", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_order_qty_nr_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_order_qty_nr_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' "0" adds order_qty_nr > "0", the way to keep rows that have an order quantity.
                m_DataQuery.AddCriteria("order_qty_nr", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_order_qty_nr_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_order_qty_nr_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "order_qty_nr"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The order_qty_nr strings form the IN set unchecked.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on order_qty_nr.
    ''' </summary>
    Public Sub SetWhere_order_qty_nr_IsNull()
        m_DataQuery.AddCriteria("order_qty_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_order_qty_nr_IsNotNull()
        m_DataQuery.AddCriteria("order_qty_nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Special_Price_NR_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Special_Price_NR_Equals(ByVal value As String)
        ' A Nothing or blank Special_Price_NR means no filter.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' Only a non-zero number produces Special_Price_NR = value, so "0" does not select
                ' rows with a zero special price.
                m_DataQuery.AddCriteria("Special_Price_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Special_Price_NR_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Special_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' Adds a strict greater-than with the caller's numeric string, zero accepted.
                m_DataQuery.AddCriteria("Special_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Special_Price_NR_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Special_Price_NR_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Special_Price_NR"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Special_Price_NR strings are handed over as the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Special_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Special_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Special_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Special_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Special_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Wholesale_YN_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Wholesale_YN_Equals(ByVal value As String)

        ' A blank Wholesale_YN adds nothing; the value is not trimmed.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' An exact match on Wholesale_YN with no trailing flag.
            m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains test on Wholesale_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Wholesale_YN_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith test on Wholesale_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Wholesale_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' An EndsWith test on Wholesale_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Wholesale_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' An _Equals test on Wholesale_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Wholesale_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_Wholesale_YN. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_Wholesale_YN(ByVal value As String, ByVal QueryOption As String)
        ' Maps QueryOption to a Wholesale_YN match; an unrecognised code leaves the query
        ' unchanged.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' "E" with "N" adds Wholesale_YN = "N"; "ENC" with "n" adds the flagged equals
            ' instead.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_Wholesale_YN_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Wholesale_YN_IN_List(ByVal values As List(Of String))
        ' values must exist; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Wholesale_YN"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Wholesale_YN strings become the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Wholesale_YN.
    ''' </summary>
    Public Sub SetWhere_Wholesale_YN_IsNull()
        m_DataQuery.AddCriteria("Wholesale_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Wholesale_YN_IsNotNull()
        m_DataQuery.AddCriteria("Wholesale_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Ordered_NR_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Ordered_NR_Equals(ByVal value As String)
        ' Nothing or blank Ordered_NR strings are ignored.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' "4" gives Ordered_NR = 4 as a Decimal; "0" is treated like an empty field.
                m_DataQuery.AddCriteria("Ordered_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Ordered_NR_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Ordered_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' The bound is the caller's numeric string; "0" is a valid threshold here.
                m_DataQuery.AddCriteria("Ordered_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Ordered_NR_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Ordered_NR_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Ordered_NR"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Ordered_NR strings form the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Ordered_NR.
    ''' </summary>
    Public Sub SetWhere_Ordered_NR_IsNull()
        m_DataQuery.AddCriteria("Ordered_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ordered_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ordered_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Finished_YN_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Finished_YN_Equals(ByVal value As String)

        ' A Nothing or blank Finished_YN adds no criterion.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            ' An exact match on Finished_YN with no trailing flag.
            m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains test on Finished_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Finished_YN_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith test on Finished_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Finished_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    ''' <summary>
    ''' An EndsWith test on Finished_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Finished_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' An _Equals test on Finished_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Finished_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Write SetWhere_Finished_YN. based on QueryOption
    ''' the selected LogicalCriteria based on QueryOption
    ''' </summary>
    Public Sub SetWhere_Finished_YN(ByVal value As String, ByVal QueryOption As String)
        ' Chooses the Finished_YN operator from QueryOption, with the same codes and order as the
        ' other text columns.
        If (value IsNot Nothing AndAlso
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' Only one branch can run per call, so at most one Finished_YN criterion is added.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Add Where_Finished_YN_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Finished_YN_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Finished_YN"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Finished_YN strings are handed over as the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Finished_YN.
    ''' </summary>
    Public Sub SetWhere_Finished_YN_IsNull()
        m_DataQuery.AddCriteria("Finished_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Finished_YN_IsNotNull()
        m_DataQuery.AddCriteria("Finished_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Last_Received_DT_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_Equals(ByVal value As String)

        ' Blank or unparseable Last_Received_DT text leaves the query untouched.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsDate(value) Then
                ' An exact DateTime equality on Last_Received_DT without truncation.
                m_DataQuery.AddCriteria("Last_Received_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes True as the truncation flag to the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Last_Received_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Both dates parse: BETWEEN. Only the start parses: equals on the start. Otherwise nothing,
    ''' even when only the end is a date.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A Nothing EndValue gives IsDate False without throwing, so the start-only branch
            ' handles it.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Last_Received_DT"
                qc.value = CType(StartValue, Date)
                qc.Endvalue = CType(EndValue, Date)
                qc.op = DataqueryOps.BETWEEN
                ' Truncation for the Last_Received_DT range comes from the caller's flag.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Last_Received_DT"
                qc.value = CType(StartValue, Date)
                qc.op = DataqueryOps._Equals
                ' The start-only equals uses the same truncation flag.
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always truncates, so Last_Received_DT is matched on the day of the given value.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' The criterion is built on the NewQueryCriteria result, and no AddCriteria call
                ' follows.
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Last_Received_DT"
                qc.value = CType(value, Date)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = True
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria on date field Last_Received_DT     
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_GreaterThan(ByVal value As Date)
        ' Adds a greater-than on Last_Received_DT from a Date; a default Date is accepted.
        m_DataQuery.AddCriteria("Last_Received_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' Set criteria on date field Last_Received_DT     
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_LessThan(ByVal value As Date)
        ' Adds a less-than on Last_Received_DT; the bound is excluded and not truncated.
        m_DataQuery.AddCriteria("Last_Received_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Set criteria on date field Last_Received_DT is null
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_IsNull()
        ' Adds an IsNull test on Last_Received_DT.
        m_DataQuery.AddCriteria("Last_Received_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Set criteria on date field Last_Received_DT is Not null
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_IsNotNull()
        ' Keeps rows with a Last_Received_DT.
        m_DataQuery.AddCriteria("Last_Received_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Add Where_Current_Min_Order_Qty_NR_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Current_Min_Order_Qty_NR_Equals(ByVal value As String)
        ' A Nothing or blank Current_Min_Order_Qty_NR is skipped.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' "10" gives Current_Min_Order_Qty_NR = 10 as a Decimal; "0" adds nothing.
                m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Current_Min_Order_Qty_NR_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Current_Min_Order_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' Numeric text including "0" is accepted and passed unconverted.
                m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Current_Min_Order_Qty_NR_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Current_Min_Order_Qty_NR_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Current_Min_Order_Qty_NR"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Current_Min_Order_Qty_NR strings become the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Current_Min_Order_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Current_Min_Order_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Current_Min_Order_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Order_Multiple_NR_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Order_Multiple_NR_Equals(ByVal value As String)
        ' Nothing or blank Order_Multiple_NR input is ignored.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' Only non-zero numeric text gives Order_Multiple_NR = value as a Decimal; "12" is
                ' kept and "0" is dropped.
                m_DataQuery.AddCriteria("Order_Multiple_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Order_Multiple_NR_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Order_Multiple_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' Adds a strict greater-than with the raw numeric string; zero is allowed.
                m_DataQuery.AddCriteria("Order_Multiple_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Order_Multiple_NR_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Order_Multiple_NR_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Order_Multiple_NR"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Order_Multiple_NR strings form the IN set.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Order_Multiple_NR.
    ''' </summary>
    Public Sub SetWhere_Order_Multiple_NR_IsNull()
        m_DataQuery.AddCriteria("Order_Multiple_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Order_Multiple_NR_IsNotNull()
        m_DataQuery.AddCriteria("Order_Multiple_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Skid_NR_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Skid_NR_Equals(ByVal value As String)
        ' A Nothing or blank Skid_NR means no filter.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) AndAlso
               (CDbl(value) <> 0) Then
                ' "1" gives Skid_NR = 1 as a Decimal; "0" and non-numeric text add nothing.
                m_DataQuery.AddCriteria("Skid_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Skid_NR_GreaterThan to with_clause
    ''' </summary>
    Public Sub SetWhere_Skid_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Check if we have valid number
            If (IsNumeric(value)) Then
                ' "0" adds Skid_NR > "0"; the string is not converted first.
                m_DataQuery.AddCriteria("Skid_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add Where_Skid_NR_ Enumerable List to with_clause
    ''' </summary>
    Public Sub SetWhere_Skid_NR_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; an empty list adds nothing.
        If values.Count > 0 Then
            Dim LogicalCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            LogicalCriteria.colname = "Skid_NR"
            LogicalCriteria.op = DataqueryOps.InQuery
            ' The Skid_NR strings become the IN set unchecked.
            LogicalCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Skid_NR.
    ''' </summary>
    Public Sub SetWhere_Skid_NR_IsNull()
        m_DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Skid_NR_IsNotNull()
        m_DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Add Where_Oldest_Receive_DT_Equals to with_clause
    ''' </summary>
    Public Sub SetWhere_Oldest_Receive_DT_Equals(ByVal value As String)

        ' Nothing, blank or non-date Oldest_Receive_DT text adds no criterion.
        If (value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsDate(value) Then
                ' An exact DateTime match on Oldest_Receive_DT with no truncation flag.
                m_DataQuery.AddCriteria("Oldest_Receive_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delegates with TruncDateField True, so by default the range is compared by day.
    ''' </summary>
    Public Sub SetWhere_Oldest_Receive_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Oldest_Receive_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A parseable start with a parseable end gives BETWEEN, and a parseable start alone gives
    ''' equals on the start. A blank start ends the call before the end is looked at.
    ''' </summary>
    Public Sub SetWhere_Oldest_Receive_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both checks use IsDate, so an end that does not parse turns the range into the
            ' start-only equals rather than an error.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Oldest_Receive_DT"
                qc.value = CType(StartValue, Date)
                qc.Endvalue = CType(EndValue, Date)
                qc.op = DataqueryOps.BETWEEN
                ' TruncDate applies the caller's choice to both bounds.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Oldest_Receive_DT"
                qc.value = CType(StartValue, Date)
                qc.op = DataqueryOps._Equals
                ' The start-only equals keeps the same truncation choice.
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' TruncDate is forced True here, matching Oldest_Receive_DT to the given day.
    ''' </summary>
    Public Sub SetWhere_Oldest_Receive_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' Filled in place on the NewQueryCriteria result, with no AddCriteria call.
                Dim qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Oldest_Receive_DT"
                qc.value = CType(value, Date)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = True
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set criteria on date field Oldest_Receive_DT     
    ''' </summary>
    Public Sub SetWhere_Oldest_Receive_DT_GreaterThan(ByVal value As Date)
        ' Adds a greater-than on Oldest_Receive_DT from a Date, with no parse or blank check.
        m_DataQuery.AddCriteria("Oldest_Receive_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>
    ''' Set criteria on date field Oldest_Receive_DT     
    ''' </summary>
    Public Sub SetWhere_Oldest_Receive_DT_LessThan(ByVal value As Date)
        ' Adds a strict less-than on Oldest_Receive_DT; the bound itself is excluded.
        m_DataQuery.AddCriteria("Oldest_Receive_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Set criteria on date field Oldest_Receive_DT is null
    ''' </summary>
    Public Sub SetWhere_Oldest_Receive_DT_IsNull()
        ' Adds an IsNull test on Oldest_Receive_DT under the DateTime tag.
        m_DataQuery.AddCriteria("Oldest_Receive_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Set criteria on date field Oldest_Receive_DT is Not null
    ''' </summary>
    Public Sub SetWhere_Oldest_Receive_DT_IsNotNull()
        ' Keeps only rows that have an Oldest_Receive_DT.
        m_DataQuery.AddCriteria("Oldest_Receive_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

End Class
