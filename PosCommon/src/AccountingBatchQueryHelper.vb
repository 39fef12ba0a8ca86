Imports System.Collections.Generic
Imports GalriVik

''' <summary>
''' All Database query functions for the Accounting_Batch table will be in this class.
''' </summary>
Public Class AccountingBatchQueryHelper

    Inherits BaseQueryHelper

#Region " Where Criteria to select a batch for a house pymt export "
    ''' <summary>
    ''' Setup the data query conditions to include a subQuery in the where clause to select only the batches that hold house payment or house charge entries
    ''' </summary>
    Public Sub SetWhere_Batch_HousePymtOrHouseCharge()

        ' A batch qualifies when at least one of its Accounting_Entries rows has a house
        ' payment sale detail id or a house charge payment id. Batches with no entries are
        ' never selected. A batch id that appears many times in the subquery still yields each
        ' batch row once, because IN only tests membership.
        Dim oSearchCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        oSearchCriteria.colname = "Accounting_Batch_ID"
        oSearchCriteria.op = DataqueryOps.InQuery
        ' This subquery is fixed text and takes no caller input. The table and column names
        ' are not checked here and must match the Accounting_Entries schema. It selects on
        ' Accounting_Batch_ID, so it must stay a single-column select to be valid inside IN.
        oSearchCriteria.NamedSubQuery = "Select Accounting_Batch_ID from Accounting_Entries where (House_Pymt_Sale_Dtl_ID is not null or House_Charge_Pymt_ID is not null)"
        oSearchCriteria.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

    End Sub
#End Region

#Region " Where Criteria to select batches by the passed in list of batch ids"
    ''' <summary>
    ''' Setup the data query conditions to include the list of batches to select
    ''' </summary>
    ''' <param name="ids">List of the key values for the rows to return</param>
    Public Sub SetWhere_Accounting_Batch_ID_In(ByVal ids As IEnumerable(Of Decimal))
        ' Nothing or an empty sequence must not reach the InList path. Those inputs go to the
        ' IsNull fallback instead, which the comment below relies on to return no row.
        If (ids IsNot Nothing) AndAlso (ids.Count > 0) Then
            ' A Decimal? set drops duplicates by numeric value before the string step. 5D and
            ' 5.0D compare equal here, so only the first one seen is kept and then passed on.
            Dim nullable_list As New HashSet(Of Decimal?)
            For Each v As Decimal In ids
                nullable_list.Add(v)
            Next

            ' The argument is a HashSet(Of Decimal?), so this call resolves to the Decimal?
            ' overload, not back to this one.
            SetWhere_Accounting_Batch_ID_In(nullable_list)
        Else
            'Detected an empty list.  Just set something to be queried that will not return a row.
            Me.SetWhere_Accounting_Batch_ID_IsNull()
        End If

    End Sub

    ''' <summary>
    ''' Setup the data query conditions to include the list of batches to select
    ''' </summary>
    ''' <param name="ids">List of the key values for the rows to return</param>
    Public Sub SetWhere_Accounting_Batch_ID_In(ByVal ids As IEnumerable(Of Decimal?))

        ' Nothing and an empty sequence both go to the IsNull fallback. Count here is the LINQ
        ' extension on IEnumerable, so the whole sequence is walked once for the count and
        ' again by the loop below.
        If (ids IsNot Nothing) AndAlso (ids.Count > 0) Then
            ' The set holds text, so duplicates are dropped by string. Two Decimal? values
            ' that are numerically equal but differ in scale, such as 5D and 5.0D, give "5"
            ' and "5.0" and both stay in the list.
            Dim id_list As New HashSet(Of String)
            For Each v As Decimal? In ids
                ' Nothing entries are skipped. A sequence holding only Nothing still passes
                ' the Count test above, so it reaches the InList criteria with an empty id
                ' list instead of taking the IsNull fallback.
                If (v.HasValue) Then
                    ' Decimal keeps its scale in ToString, so 5D becomes "5" and 5.0D becomes
                    ' "5.0". ToString also uses the current culture, so a fractional id is
                    ' written with that culture's decimal separator. Whole-number ids are not
                    ' affected by the separator.
                    id_list.Add(v.Value.ToString())
                End If
            Next

            Dim oSearchCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            oSearchCriteria.colname = "Accounting_Batch_ID"
            oSearchCriteria.op = DataqueryOps.InQuery
            oSearchCriteria.StaticInValues = id_list.ToList()
            oSearchCriteria.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        Else
            'Detected an empty list.  Just set something to be queried that will not return a row.
            Me.SetWhere_Accounting_Batch_ID_IsNull()
        End If
    End Sub
#End Region

#Region " Where Criteria for field Accounting_Batch_ID "
    ''' <summary>
    ''' Setup the data query conditions for the Accounting_Batch_ID field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition</remarks>
    Public Sub SetWhere_Accounting_Batch_ID_Equals(ByVal value As String)
        ' Blank, non-numeric and zero values add no condition. "0" and "0.00" both fail
        ' CDbl(value) <> 0, so a zero id can never be selected through this method. Trim is
        ' only used for the blank test; IsNumeric and CDec see the untrimmed text. Both follow
        ' the current culture for separators.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Accounting_Batch_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Accounting_Batch_ID field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard GT condition</remarks>
    Public Sub SetWhere_Accounting_Batch_ID_GreaterThan(ByVal value As String)
        ' Unlike the Equals method, zero is allowed here, so "0" asks for every id greater
        ' than zero. The value is passed on as the original string with a "Decimal" type tag
        ' rather than being converted with CDec.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Accounting_Batch_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Setup the where condition to select the rows with a Accounting_Batch_ID column from the provided list of values
    ''' </summary>
    ''' <param name="values">List of Accounting_Batch_ID column values to test for</param>
    Public Sub SetWhere_Accounting_Batch_ID_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing, because Count is read without a check. An empty list
        ' adds no Accounting_Batch_ID condition at all. That differs from
        ' SetWhere_Accounting_Batch_ID_In, which falls back to IsNull so an empty list selects
        ' nothing.
        If (values.Count > 0) Then
            Dim oSearchCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            oSearchCriteria.colname = "Accounting_Batch_ID"
            oSearchCriteria.op = DataqueryOps.InQuery
            oSearchCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Accounting_Batch_ID field in a where clause
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IsNull()
        ' Both SetWhere_Accounting_Batch_ID_In overloads call this as their empty-list
        ' fallback. Their comments expect it to match no row, so a change to what it selects
        ' changes what an empty id list returns.
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Accounting_Batch_ID field in a where clause
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Where Criteria for field Batch_Name_TX "
    ''' <summary>
    ''' Setup the data query conditions for the Batch_Name_TX field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition (case sensitive)</remarks>
    Public Sub SetWhere_Batch_Name_TX_Equals(ByVal value As String)
        ' Trim is only used to reject blank input. The value itself is passed untrimmed, so "
        ' abc" is searched with its leading space.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Batch_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Batch_Name_TX field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard CT condition (ignores case)</remarks>
    Public Sub SetWhere_Batch_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Batch_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Batch_Name_TX field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard SW condition (ignores case)</remarks>
    Public Sub SetWhere_Batch_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Batch_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Batch_Name_TX field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EW condition (ignores case)</remarks>
    Public Sub SetWhere_Batch_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Batch_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Batch_Name_TX field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition (ignores case)</remarks>
    Public Sub SetWhere_Batch_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Batch_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Batch_Name_TX field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <param name="QueryOption">Code used to specify what query is generated.  C=Contains, SW=StartsWith, EW=EndsWith, ENC=Equals (ignores case), E or blank=Equals</param>
    Public Sub SetWhere_Batch_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' QueryOption is matched exactly and in this order. "E", blank and Nothing all
            ' give case-sensitive Equals, because VB compares Nothing as equal to
            ' String.Empty. A blank option is taken by the "E" branch before the "ENC" test is
            ' reached, so only "ENC" itself gives Equals ignoring case. Any other code adds no
            ' condition.
            If (QueryOption = "C") Then
                Me.m_DataQuery.AddCriteria("Batch_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Batch_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Batch_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Batch_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Batch_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setup the where condition to select the rows with a Batch_Name_TX column from the provided list of values
    ''' </summary>
    ''' <param name="values">List of Batch_Name_TX column values to test for</param>
    Public Sub SetWhere_Batch_Name_TX_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing, because Count is read unchecked. An empty list adds no
        ' Batch_Name_TX condition rather than selecting nothing.
        If (values.Count > 0) Then
            Dim oSearchCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            oSearchCriteria.colname = "Batch_Name_TX"
            oSearchCriteria.op = DataqueryOps.InQuery
            oSearchCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Batch_Name_TX field in a where clause
    ''' </summary>
    Public Sub SetWhere_Batch_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Batch_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Batch_Name_TX field in a where clause
    ''' </summary>
    Public Sub SetWhere_Batch_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Batch_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Where Criteria for field Batch_DT "
    ''' <summary>
    ''' Setup the data query conditions for the Batch_DT field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition</remarks>
    Public Sub SetWhere_Batch_DT_Equals(ByVal value As String)
        ' CDate keeps any time of day, and text without a time is read as midnight. This
        ' condition has no TruncDate, so it matches only a column value at that exact instant.
        ' Use SetWhere_Batch_DT_DateTrunc to match the whole day.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
            m_DataQuery.AddCriteria("Batch_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Batch_DT field in a where clause
    ''' </summary>
    ''' <param name="StartValue">String containing the date value to use in the where clause as the beginning of the date range</param>
    ''' <param name="EndValue">String containing the date value to use in the where clause as the end of the date range</param>
    ''' <remarks>
    ''' Defaults to truncating the column to compare only the day component of the column values (TruncDate = True)
    ''' If a null/blank StartValue is passed in, then the call is ignored.
    ''' If a null/blank EndValue is passed in, then only the StartValue date is matched
    ''' </remarks>
    Public Sub SetWhere_Batch_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Passing True means the default overload compares the column by day only. Call the
        ' three-argument overload with False to compare full date and time.
        SetWhere_Batch_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Batch_DT field in a where clause
    ''' </summary>
    ''' <param name="StartValue">String containing the date value to use in the where clause as the beginning of the date range</param>
    ''' <param name="EndValue">String containing the date value to use in the where clause as the end of the date range</param>
    ''' <param name="TruncDateField">Boolean value to determine if the date field should be truncated to the day when used in the query</param>
    ''' <remarks>
    ''' If a null/blank StartValue is passed in, then the call is ignored.
    ''' If a null/blank EndValue is passed in, then only the StartValue date is matched
    ''' </remarks>
    Public Sub SetWhere_Batch_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Nothing or blank StartValue adds nothing. An unparsable StartValue also adds
        ' nothing, even when EndValue is a valid date.
        If (StartValue IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' IsDate returns False for Nothing, blank or unparsable text. In those cases a
            ' missing or bad EndValue falls to the single-date Equals branch rather than
            ' failing. IsDate and CDate follow the current culture, so the same text can be
            ' read as different days on different machines. An EndValue earlier than
            ' StartValue is neither checked nor swapped.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim oSearchCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                oSearchCriteria.colname = "Batch_DT"
                oSearchCriteria.value = CDate(StartValue)
                oSearchCriteria.Endvalue = CDate(EndValue)
                oSearchCriteria.op = DataqueryOps.Between
                oSearchCriteria.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim oSearchCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                oSearchCriteria.colname = "Batch_DT"
                oSearchCriteria.value = CDate(StartValue)
                oSearchCriteria.op = DataqueryOps._Equals
                ' With TruncDateField False this branch matches only the exact instant in
                ' StartValue. A date given without a time is read as midnight.
                oSearchCriteria.TruncDate = TruncDateField
                oSearchCriteria.DataType = "DateTime"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Batch_DT field in a where clause.  Date will be trunc to day before comparing to the db value.
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition</remarks>
    Public Sub SetWhere_Batch_DT_DateTrunc(ByVal value As String)
        ' Gives the same criteria as SetWhere_Batch_DT_Range with only a StartValue and
        ' TruncDateField True.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
            Dim oSearchCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            oSearchCriteria.colname = "Batch_DT"
            oSearchCriteria.value = CDate(value)
            oSearchCriteria.op = DataqueryOps._Equals
            oSearchCriteria.TruncDate = True
            oSearchCriteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Batch_DT field in a where clause
    ''' </summary>
    ''' <param name="value">DateTime value to use in the where clause</param>
    ''' <remarks>Standard GT condition</remarks>
    Public Sub SetWhere_Batch_DT_GreaterThan(ByVal value As DateTime)
        ' The DateTime is not checked. A default (MinValue) date is added as a real bound
        ' rather than being treated as "no value". The comparison is strict, so a row equal to
        ' the value is not matched.
        m_DataQuery.AddCriteria("Batch_DT", CObj(value), "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Batch_DT field in a where clause
    ''' </summary>
    ''' <param name="value">DateTime value to use in the where clause</param>
    ''' <remarks>Standard LT condition</remarks>
    Public Sub SetWhere_Batch_DT_LessThan(ByVal value As DateTime)
        ' This is strict like GreaterThan. Pairing the two leaves out rows that fall exactly
        ' on either bound; the Range methods cover both ends instead.
        m_DataQuery.AddCriteria("Batch_DT", CObj(value), "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Batch_DT field in a where clause
    ''' </summary>
    Public Sub SetWhere_Batch_DT_IsNull()
        m_DataQuery.AddCriteria("Batch_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Batch_DT field in a where clause
    ''' </summary>
    Public Sub SetWhere_Batch_DT_IsNotNull()
        m_DataQuery.AddCriteria("Batch_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Where Criteria for field Import_DT "
    ''' <summary>
    ''' Setup the data query conditions for the Import_DT field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition</remarks>
    Public Sub SetWhere_Import_DT_Equals(ByVal value As String)
        ' CDate keeps any time of day, so without TruncDate this matches only that exact
        ' instant. Use SetWhere_Import_DT_DateTrunc to match a whole day.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
            m_DataQuery.AddCriteria("Import_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Import_DT field in a where clause
    ''' </summary>
    ''' <param name="StartValue">String containing the date value to use in the where clause as the beginning of the date range</param>
    ''' <param name="EndValue">String containing the date value to use in the where clause as the end of the date range</param>
    ''' <remarks>
    ''' Defaults to truncating the column to compare only the day component of the column values (TruncDate = True)
    ''' If a null/blank StartValue is passed in, then the call is ignored.
    ''' If a null/blank EndValue is passed in, then only the StartValue date is matched
    ''' </remarks>
    Public Sub SetWhere_Import_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Passing True means the default overload compares the column by day only. Call the
        ' three-argument overload with False to compare full date and time.
        SetWhere_Import_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Import_DT field in a where clause
    ''' </summary>
    ''' <param name="StartValue">String containing the date value to use in the where clause as the beginning of the date range</param>
    ''' <param name="EndValue">String containing the date value to use in the where clause as the end of the date range</param>
    ''' <param name="TruncDateField">Boolean value to determine if the date field should be truncated to the day when used in the query</param>
    ''' <remarks>
    ''' If a null/blank StartValue is passed in, then the call is ignored.
    ''' If a null/blank EndValue is passed in, then only the StartValue date is matched
    ''' </remarks>
    Public Sub SetWhere_Import_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If (StartValue IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' The range rules match SetWhere_Batch_DT_Range. A missing or unparsable EndValue
            ' gives a single-date Equals, an unparsable StartValue adds nothing, and parsing
            ' follows the current culture.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim oSearchCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                oSearchCriteria.colname = "Import_DT"
                oSearchCriteria.value = CDate(StartValue)
                oSearchCriteria.Endvalue = CDate(EndValue)
                oSearchCriteria.op = DataqueryOps.Between
                oSearchCriteria.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim oSearchCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                oSearchCriteria.colname = "Import_DT"
                oSearchCriteria.value = CDate(StartValue)
                oSearchCriteria.op = DataqueryOps._Equals
                oSearchCriteria.TruncDate = TruncDateField
                oSearchCriteria.DataType = "DateTime"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Import_DT field in a where clause.  Date will be trunc to day before comparing to the db value.
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition</remarks>
    Public Sub SetWhere_Import_DT_DateTrunc(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
            Dim oSearchCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            oSearchCriteria.colname = "Import_DT"
            oSearchCriteria.value = CDate(value)
            oSearchCriteria.op = DataqueryOps._Equals
            oSearchCriteria.TruncDate = True
            oSearchCriteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Import_DT field in a where clause
    ''' </summary>
    ''' <param name="value">DateTime value to use in the where clause</param>
    ''' <remarks>Standard GT condition</remarks>
    Public Sub SetWhere_Import_DT_GreaterThan(ByVal value As DateTime)
        ' The value is not checked, and a default DateTime is added as a real bound. The
        ' comparison is strict, so a row equal to the value is excluded.
        m_DataQuery.AddCriteria("Import_DT", CObj(value), "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Import_DT field in a where clause
    ''' </summary>
    ''' <param name="value">DateTime value to use in the where clause</param>
    ''' <remarks>Standard LT condition</remarks>
    Public Sub SetWhere_Import_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Import_DT", CObj(value), "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Import_DT field in a where clause
    ''' </summary>
    Public Sub SetWhere_Import_DT_IsNull()
        m_DataQuery.AddCriteria("Import_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Import_DT field in a where clause
    ''' </summary>
    Public Sub SetWhere_Import_DT_IsNotNull()
        m_DataQuery.AddCriteria("Import_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Where Criteria for field Imported_YN "
    ''' <summary>
    ''' Setup the data query conditions for the Imported_YN field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition (case sensitive)</remarks>
    Public Sub SetWhere_Imported_YN_Equals(ByVal value As String)
        ' As with the other text fields, Trim only rejects blank input and the value is passed
        ' on untrimmed.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Imported_YN field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard CT condition (ignores case)</remarks>
    Public Sub SetWhere_Imported_YN_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Imported_YN field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard SW condition (ignores case)</remarks>
    Public Sub SetWhere_Imported_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Imported_YN field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EW condition (ignores case)</remarks>
    Public Sub SetWhere_Imported_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Imported_YN field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition (ignores case)</remarks>
    Public Sub SetWhere_Imported_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Imported_YN field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <param name="QueryOption">Code used to specify what query is generated.  C=Contains, SW=StartsWith, EW=EndsWith, ENC=Equals (ignores case), E or blank=Equals</param>
    Public Sub SetWhere_Imported_YN(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The option rules match SetWhere_Batch_Name_TX. "E", blank or Nothing give
            ' case-sensitive Equals, only "ENC" gives Equals ignoring case, and an unknown
            ' code adds no condition.
            If (QueryOption = "C") Then
                Me.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setup the where condition to select the rows with a Imported_YN column from the provided list of values
    ''' </summary>
    ''' <param name="values">List of Imported_YN column values to test for</param>
    Public Sub SetWhere_Imported_YN_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing, because Count is read unchecked. An empty list adds no
        ' Imported_YN condition.
        If (values.Count > 0) Then
            Dim oSearchCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            oSearchCriteria.colname = "Imported_YN"
            oSearchCriteria.op = DataqueryOps.InQuery
            oSearchCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Imported_YN field in a where clause
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IsNull()
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Imported_YN field in a where clause
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IsNotNull()
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Where Criteria for field Creat_DT "
    ''' <summary>
    ''' Setup the data query conditions for the Creat_DT field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition</remarks>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' CDate keeps any time of day, so without TruncDate this matches only that exact
        ' instant. Use SetWhere_Creat_DT_DateTrunc to match a whole day.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Creat_DT field in a where clause
    ''' </summary>
    ''' <param name="StartValue">String containing the date value to use in the where clause as the beginning of the date range</param>
    ''' <param name="EndValue">String containing the date value to use in the where clause as the end of the date range</param>
    ''' <remarks>
    ''' Defaults to truncating the column to compare only the day component of the column values (TruncDate = True)
    ''' If a null/blank StartValue is passed in, then the call is ignored.
    ''' If a null/blank EndValue is passed in, then only the StartValue date is matched
    ''' </remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Passing True means the default overload compares the column by day only. Call the
        ' three-argument overload with False to compare full date and time.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Creat_DT field in a where clause
    ''' </summary>
    ''' <param name="StartValue">String containing the date value to use in the where clause as the beginning of the date range</param>
    ''' <param name="EndValue">String containing the date value to use in the where clause as the end of the date range</param>
    ''' <param name="TruncDateField">Boolean value to determine if the date field should be truncated to the day when used in the query</param>
    ''' <remarks>
    ''' If a null/blank StartValue is passed in, then the call is ignored.
    ''' If a null/blank EndValue is passed in, then only the StartValue date is matched
    ''' </remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If (StartValue IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' The range rules match SetWhere_Batch_DT_Range. A missing or unparsable EndValue
            ' gives a single-date Equals, an unparsable StartValue adds nothing, and parsing
            ' follows the current culture.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim oSearchCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                oSearchCriteria.colname = "Creat_DT"
                oSearchCriteria.value = CDate(StartValue)
                oSearchCriteria.Endvalue = CDate(EndValue)
                oSearchCriteria.op = DataqueryOps.Between
                oSearchCriteria.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim oSearchCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                oSearchCriteria.colname = "Creat_DT"
                oSearchCriteria.value = CDate(StartValue)
                oSearchCriteria.op = DataqueryOps._Equals
                oSearchCriteria.TruncDate = TruncDateField
                oSearchCriteria.DataType = "DateTime"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Creat_DT field in a where clause.  Date will be trunc to day before comparing to the db value.
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition</remarks>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
            Dim oSearchCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            oSearchCriteria.colname = "Creat_DT"
            oSearchCriteria.value = CDate(value)
            oSearchCriteria.op = DataqueryOps._Equals
            oSearchCriteria.TruncDate = True
            oSearchCriteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Creat_DT field in a where clause
    ''' </summary>
    ''' <param name="value">DateTime value to use in the where clause</param>
    ''' <remarks>Standard GT condition</remarks>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        ' The value is not checked, and a default DateTime is added as a real bound. The
        ' comparison is strict, so a row equal to the value is excluded.
        m_DataQuery.AddCriteria("Creat_DT", CObj(value), "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Creat_DT field in a where clause
    ''' </summary>
    ''' <param name="value">DateTime value to use in the where clause</param>
    ''' <remarks>Standard LT condition</remarks>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", CObj(value), "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Creat_DT field in a where clause
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Creat_DT field in a where clause
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Where Criteria for field Creat_BY "
    ''' <summary>
    ''' Setup the data query conditions for the Creat_BY field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition (case sensitive)</remarks>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' As with the other text fields, Trim only rejects blank input and the value is passed
        ' on untrimmed.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Creat_BY field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard CT condition (ignores case)</remarks>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Creat_BY field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard SW condition (ignores case)</remarks>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Creat_BY field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EW condition (ignores case)</remarks>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Creat_BY field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition (ignores case)</remarks>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Creat_BY field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <param name="QueryOption">Code used to specify what query is generated.  C=Contains, SW=StartsWith, EW=EndsWith, ENC=Equals (ignores case), E or blank=Equals</param>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The option rules match SetWhere_Batch_Name_TX. "E", blank or Nothing give
            ' case-sensitive Equals, only "ENC" gives Equals ignoring case, and an unknown
            ' code adds no condition.
            If (QueryOption = "C") Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setup the where condition to select the rows with a Creat_BY column from the provided list of values
    ''' </summary>
    ''' <param name="values">List of Creat_BY column values to test for</param>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing, because Count is read unchecked. An empty list adds no
        ' Creat_BY condition.
        If (values.Count > 0) Then
            Dim oSearchCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            oSearchCriteria.colname = "Creat_BY"
            oSearchCriteria.op = DataqueryOps.InQuery
            oSearchCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Creat_BY field in a where clause
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Creat_BY field in a where clause
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Where Criteria for field Mod_DT "
    ''' <summary>
    ''' Setup the data query conditions for the Mod_DT field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition</remarks>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' CDate keeps any time of day, so without TruncDate this matches only that exact
        ' instant. Use SetWhere_Mod_DT_DateTrunc to match a whole day.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Mod_DT field in a where clause
    ''' </summary>
    ''' <param name="StartValue">String containing the date value to use in the where clause as the beginning of the date range</param>
    ''' <param name="EndValue">String containing the date value to use in the where clause as the end of the date range</param>
    ''' <remarks>
    ''' Defaults to truncating the column to compare only the day component of the column values (TruncDate = True)
    ''' If a null/blank StartValue is passed in, then the call is ignored.
    ''' If a null/blank EndValue is passed in, then only the StartValue date is matched
    ''' </remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Passing True means the default overload compares the column by day only. Call the
        ' three-argument overload with False to compare full date and time.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Mod_DT field in a where clause
    ''' </summary>
    ''' <param name="StartValue">String containing the date value to use in the where clause as the beginning of the date range</param>
    ''' <param name="EndValue">String containing the date value to use in the where clause as the end of the date range</param>
    ''' <param name="TruncDateField">Boolean value to determine if the date field should be truncated to the day when used in the query</param>
    ''' <remarks>
    ''' If a null/blank StartValue is passed in, then the call is ignored.
    ''' If a null/blank EndValue is passed in, then only the StartValue date is matched
    ''' </remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If (StartValue IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' The range rules match SetWhere_Batch_DT_Range. A missing or unparsable EndValue
            ' gives a single-date Equals, an unparsable StartValue adds nothing, and parsing
            ' follows the current culture.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim oSearchCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                oSearchCriteria.colname = "Mod_DT"
                oSearchCriteria.value = CDate(StartValue)
                oSearchCriteria.Endvalue = CDate(EndValue)
                oSearchCriteria.op = DataqueryOps.Between
                oSearchCriteria.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim oSearchCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                oSearchCriteria.colname = "Mod_DT"
                oSearchCriteria.value = CDate(StartValue)
                oSearchCriteria.op = DataqueryOps._Equals
                oSearchCriteria.TruncDate = TruncDateField
                oSearchCriteria.DataType = "DateTime"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Mod_DT field in a where clause.  Date will be trunc to day before comparing to the db value.
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition</remarks>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
            Dim oSearchCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            oSearchCriteria.colname = "Mod_DT"
            oSearchCriteria.value = CDate(value)
            oSearchCriteria.op = DataqueryOps._Equals
            oSearchCriteria.TruncDate = True
            oSearchCriteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Mod_DT field in a where clause
    ''' </summary>
    ''' <param name="value">DateTime value to use in the where clause</param>
    ''' <remarks>Standard GT condition</remarks>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        ' The value is not checked, and a default DateTime is added as a real bound. The
        ' comparison is strict, so a row equal to the value is excluded.
        m_DataQuery.AddCriteria("Mod_DT", CObj(value), "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Mod_DT field in a where clause
    ''' </summary>
    ''' <param name="value">DateTime value to use in the where clause</param>
    ''' <remarks>Standard LT condition</remarks>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", CObj(value), "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Mod_DT field in a where clause
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Mod_DT field in a where clause
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Where Criteria for field Mod_BY "
    ''' <summary>
    ''' Setup the data query conditions for the Mod_BY field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition (case sensitive)</remarks>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' As with the other text fields, Trim only rejects blank input and the value is passed
        ' on untrimmed.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Mod_BY field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard CT condition (ignores case)</remarks>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Mod_BY field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard SW condition (ignores case)</remarks>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Mod_BY field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EW condition (ignores case)</remarks>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Mod_BY field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition (ignores case)</remarks>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Mod_BY field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <param name="QueryOption">Code used to specify what query is generated.  C=Contains, SW=StartsWith, EW=EndsWith, ENC=Equals (ignores case), E or blank=Equals</param>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The option rules match SetWhere_Batch_Name_TX. "E", blank or Nothing give
            ' case-sensitive Equals, only "ENC" gives Equals ignoring case, and an unknown
            ' code adds no condition.
            If (QueryOption = "C") Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setup the where condition to select the rows with a Mod_BY column from the provided list of values
    ''' </summary>
    ''' <param name="values">List of Mod_BY column values to test for</param>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing, because Count is read unchecked. An empty list adds no
        ' Mod_BY condition.
        If (values.Count > 0) Then
            Dim oSearchCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            oSearchCriteria.colname = "Mod_BY"
            oSearchCriteria.op = DataqueryOps.InQuery
            oSearchCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Mod_BY field in a where clause
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Mod_BY field in a where clause
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Where Criteria for field Activ_YN "
    ''' <summary>
    ''' Setup the data query conditions for the Activ_YN field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition (case sensitive)</remarks>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' As with the other text fields, Trim only rejects blank input and the value is passed
        ' on untrimmed.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Activ_YN field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard CT condition (ignores case)</remarks>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Activ_YN field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard SW condition (ignores case)</remarks>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Activ_YN field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EW condition (ignores case)</remarks>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Activ_YN field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition (ignores case)</remarks>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Activ_YN field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <param name="QueryOption">Code used to specify what query is generated.  C=Contains, SW=StartsWith, EW=EndsWith, ENC=Equals (ignores case), E or blank=Equals</param>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The option rules match SetWhere_Batch_Name_TX. "E", blank or Nothing give
            ' case-sensitive Equals, only "ENC" gives Equals ignoring case, and an unknown
            ' code adds no condition.
            If (QueryOption = "C") Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setup the where condition to select the rows with a Activ_YN column from the provided list of values
    ''' </summary>
    ''' <param name="values">List of Activ_YN column values to test for</param>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing, because Count is read unchecked. An empty list adds no
        ' Activ_YN condition.
        If (values.Count > 0) Then
            Dim oSearchCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            oSearchCriteria.colname = "Activ_YN"
            oSearchCriteria.op = DataqueryOps.InQuery
            oSearchCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Activ_YN field in a where clause
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Activ_YN field in a where clause
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Where Criteria for field Accounting_Link_ID "
    ''' <summary>
    ''' Setup the data query conditions for the Accounting_Link_ID field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition (case sensitive)</remarks>
    Public Sub SetWhere_Accounting_Link_ID_Equals(ByVal value As String)
        ' Accounting_Link_ID is compared as a String, unlike Accounting_Batch_ID, which is
        ' Decimal. "7" does not equal "07", and the value is passed untrimmed after the blank
        ' test.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Accounting_Link_ID field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard CT condition (ignores case)</remarks>
    Public Sub SetWhere_Accounting_Link_ID_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Accounting_Link_ID field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard SW condition (ignores case)</remarks>
    Public Sub SetWhere_Accounting_Link_ID_StartsWith(ByVal value As String)
        ' This is a text comparison, so StartsWith "1" also matches "10" and "123".
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Accounting_Link_ID field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EW condition (ignores case)</remarks>
    Public Sub SetWhere_Accounting_Link_ID_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Accounting_Link_ID field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <remarks>Standard EQ condition (ignores case)</remarks>
    Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Accounting_Link_ID field in a where clause
    ''' </summary>
    ''' <param name="value">String containing the value to use in the where clause</param>
    ''' <param name="QueryOption">Code used to specify what query is generated.  C=Contains, SW=StartsWith, EW=EndsWith, ENC=Equals (ignores case), E or blank=Equals</param>
    Public Sub SetWhere_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The option rules match SetWhere_Batch_Name_TX. "E", blank or Nothing give
            ' case-sensitive Equals, only "ENC" gives Equals ignoring case, and an unknown
            ' code adds no condition.
            If (QueryOption = "C") Then
                Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setup the where condition to select the rows with a Accounting_Link_ID column from the provided list of values
    ''' </summary>
    ''' <param name="values">List of Accounting_Link_ID column values to test for</param>
    Public Sub SetWhere_Accounting_Link_ID_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing, because Count is read unchecked. An empty list adds no
        ' condition, so the query is not narrowed by Accounting_Link_ID.
        If (values.Count > 0) Then
            Dim oSearchCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            oSearchCriteria.colname = "Accounting_Link_ID"
            oSearchCriteria.op = DataqueryOps.InQuery
            oSearchCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Setup the data query conditions for the Accounting_Link_ID field in a where clause
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Setup the data query conditions for the Accounting_Link_ID field in a where clause
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
