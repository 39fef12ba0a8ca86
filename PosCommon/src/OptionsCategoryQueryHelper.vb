' Turns caller-supplied filter values into criteria on the inherited query object for the
' Options_Category columns, with one group of SetWhere methods per column. Each method does one of
' two things. Either it calls AddCriteria on m_DataQuery with a column name, a value, a type label
' and a DataqueryOps operator, or it takes a DataQueryCriteria from NewQueryCriteria and fills its
' fields in place for IN lists, date ranges, date truncation and the item subquery. String inputs
' are screened first, so blank, non-numeric or non-date text adds no criterion rather than raising
' an error. Criteria accumulate on the same inherited query across calls, and no method here
' removes or replaces an earlier one.
Option Explicit On
Option Strict On
Imports GalriVik

Public Class OptionsCategoryQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Limits categories to those linked to one item through Item_Options. The outer column is
    ''' matched with InQuery against a named subquery. The item filter goes as a separate criterion
    ''' in NameSubQueryCriteria, not inside the SQL text, which is why the subquery string has no
    ''' WHERE of its own. ItemId is not screened, so 0 or a negative id still adds the filter.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_IN_Item_Options(ByVal ItemId As Integer)
        '-- generates named subquery
        '--  Options_Category_ID In 
        '-- (Select Item_Options.Options_Category_ID from Item_Options INNER JOIN Options_Category ON  Options_Category.Options_Category_ID = Item_Options.Options_Category_ID Where  Item_Options.Item_ID=500000)


        Dim dq As DataQueryCriteria

        ' NewQueryCriteria is reached through DataQuery here, while other hand-built criteria use
        ' m_DataQuery. The returned object is filled in place, and no AddCriteria call follows.
        dq = DataQuery.NewQueryCriteria
        ' Qualified with the table name, unlike the bare column names elsewhere in this class,
        ' because the subquery text joins two tables that both carry an Options_Category_ID
        ' column.
        dq.colname = "Options_Category.Options_Category_ID"
        dq.op = DataqueryOps.InQuery
        dq.NamedSubQuery = "Select Item_Options.Options_Category_ID from Item_Options INNER JOIN Options_Category ON  Options_Category.Options_Category_ID = Item_Options.Options_Category_ID"

        'Add Criterirs for the subquery
        Dim dqsub As New DataQueryCriteria
        ' Example: ItemId 42 gives the sub-criterion Item_Options.Item_ID = 42 on the subquery
        ' rows, so only categories attached to item 42 satisfy the outer InQuery.
        dqsub.colname = "Item_Options.Item_ID"
        dqsub.op = DataqueryOps._Equals
        dqsub.value = ItemId
        ' Attaching dqsub is what ties the item filter to the subquery; the subquery text alone
        ' selects category ids for every item in Item_Options.
        dq.NameSubQueryCriteria.Add(dqsub)

    End Sub

    ''' <summary>
    ''' A zero id is treated as no filter: "0" and "0.00" pass IsNumeric but fail CDbl(value)
    ''' &lt;&gt; 0, so nothing is added. "17" becomes the Decimal 17, compared with _Equals.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            Me.m_DataQuery.AddCriteria("Options_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the _Equals variant, zero is accepted here, so "0" adds Options_Category_ID &gt; 0.
    ''' The string itself is passed, with only the Decimal type label, rather than a converted
    ''' number.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Options_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    '   Options_Category_ID
    Public Sub SetWhere_Options_Category_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' values must not be Nothing, since Count is read without a check; an empty list adds no
        ' criterion. Entries go to StaticInValues without numeric screening or trimming, so each
        ' string reaches the query as given.
        If (values.Count > 0) Then
            Dim dq As DataQueryCriteria
            dq = Me.DataQuery.NewQueryCriteria
            dq.colname = "Options_Category_ID"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull and IsNotNull take no input and add their criterion on every call. String.Empty
    ''' occupies the value argument, while the operator carries the test.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Options_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Options_Category_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Options_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Whitespace-only input counts as empty, but the value is passed untrimmed: "  " adds nothing,
    ''' while " Soup " is matched with its spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The Contains, StartsWith, EndsWith and EqualsNoCase variants pass a trailing True to
    ''' AddCriteria that plain _Equals omits; the same split repeats for every text column below.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on a short option code: C is contains, E or an empty string is plain equals, SW
    ''' is starts with, EW is ends with, and ENC is equals with the trailing True. The = comparison
    ''' follows the Option Compare setting; under Binary, "c" or any unknown code passes the value
    ''' check yet adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If (QueryOption = "C") Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    '   Name_TX
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Same contract as the category id list: a Nothing list fails on Count, an empty list adds
        ' nothing, and entries are not trimmed or filtered.
        If (values.Count > 0) Then
            Dim dq As DataQueryCriteria
            dq = Me.DataQuery.NewQueryCriteria
            dq.colname = "Name_TX"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds its criterion unconditionally; calling it after an equality filter on the same column
    ''' leaves both in the query.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' IsDate rejects text that is not a date, and CDate then parses with the current culture. A
    ''' day-month string with both parts under 13 is read in whichever order the regional settings
    ''' use. The full DateTime, including any time part, is compared with _Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form sets TruncDate to True for the range, so callers wanting the
    ''' untruncated comparison must use the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue decides whether anything is added: a blank or non-date start adds nothing even
    ''' when EndValue is a valid date. EndValue may be Nothing or malformed, because IsDate returns
    ''' False for both and the method then falls back to a single-date match.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' When both strings are dates, a Between criterion is built with value as the lower
            ' bound and Endvalue as the upper. Their order is not checked, so a start later than
            ' the end is passed through as given.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim dd As DataQueryCriteria
                dd = Me.m_DataQuery.NewQueryCriteria
                dd.colname = "Creat_DT"
                dd.value = CDate(StartValue)
                dd.Endvalue = CDate(EndValue)
                dd.op = DataqueryOps.Between
                dd.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim dd As DataQueryCriteria
                dd = Me.m_DataQuery.NewQueryCriteria
                dd.colname = "Creat_DT"
                dd.value = CDate(StartValue)
                dd.op = DataqueryOps._Equals
                dd.TruncDate = TruncDateField
                dd.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same screening as SetWhere_Creat_DT_Equals but builds the criterion by hand,
    ''' because TruncDate can only be set on the criteria object. The AddCriteria calls in this
    ''' class never pass a truncation flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Dim dq As DataQueryCriteria
            dq = Me.m_DataQuery.NewQueryCriteria
            dq.colname = "Creat_DT"
            dq.value = CDate(value)
            dq.op = DataqueryOps._Equals
            dq.TruncDate = True
            dq.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' The typed DateTime parameter needs no screening, so this and LessThan add a criterion on
    ''' every call. A caller passing Nothing gets DateTime.MinValue, which still yields a filter.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()
        ' String.Empty fills the value slot while the DateTime label still accompanies the IsNull
        ' operator.
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The Creat_BY methods mirror the Name_TX group line for line, differing only in the column
    ''' name: whitespace-only input is skipped and values pass untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as SetWhere_Name_TX. A Nothing or empty QueryOption gives plain equals, and
    ''' an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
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
    '   Creat_BY
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws on Count; an empty list adds nothing.
        If (values.Count > 0) Then
            Dim dq As DataQueryCriteria
            dq = Me.DataQuery.NewQueryCriteria
            dq.colname = "Creat_BY"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The Mod_DT methods repeat the Creat_DT logic against Mod_DT, including the culture-dependent
    ''' CDate parse and the full time-of-day comparison for _Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Range on Mod_DT: a blank or non-date start adds nothing, valid start and end dates give
    ''' Between with TruncDate from the flag, and a valid start alone gives _Equals on that date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim dd As DataQueryCriteria
                dd = Me.m_DataQuery.NewQueryCriteria
                dd.colname = "Mod_DT"
                dd.value = CDate(StartValue)
                dd.Endvalue = CDate(EndValue)
                dd.op = DataqueryOps.Between
                dd.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim dd As DataQueryCriteria
                dd = Me.m_DataQuery.NewQueryCriteria
                dd.colname = "Mod_DT"
                dd.value = CDate(StartValue)
                dd.op = DataqueryOps._Equals
                dd.TruncDate = TruncDateField
                dd.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Built by hand so TruncDate can be True; whitespace-only or non-date input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Dim dq As DataQueryCriteria
            dq = Me.m_DataQuery.NewQueryCriteria
            dq.colname = "Mod_DT"
            dq.value = CDate(value)
            dq.op = DataqueryOps._Equals
            dq.TruncDate = True
            dq.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' The typed parameter means no input check, so a criterion is always added.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The Mod_BY methods follow the Creat_BY pattern: whitespace-only input is skipped, and the
    ''' untrimmed value is passed with the String label.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The option code is resolved in order C, then E or empty, then SW, EW and ENC. The first
    ''' match wins, and no match adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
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
    '   Mod_BY
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is read directly, so the list must be non-Nothing; zero entries adds nothing.
        If (values.Count > 0) Then
            Dim dq As DataQueryCriteria
            dq = Me.DataQuery.NewQueryCriteria
            dq.colname = "Mod_BY"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Activ_YN is filtered as text rather than as a Boolean. Whatever string the caller supplies
    ''' is compared as given, and the Contains or StartsWith variants treat it like any other text
    ''' column.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' A Nothing or empty QueryOption gives plain equals. An unrecognised code passes the value
    ''' check but still adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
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
    '   Activ_YN
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Values go to StaticInValues unscreened; an empty list adds nothing.
        If (values.Count > 0) Then
            Dim dq As DataQueryCriteria
            dq = Me.DataQuery.NewQueryCriteria
            dq.colname = "Activ_YN"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Store_ID uses the same numeric screen as Options_Category_ID: "0" is skipped here, while
    ''' "abc" fails IsNumeric and is skipped too.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            Me.m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero passes this check, and the raw string is passed with the Decimal label, as in the
    ''' category id version.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    '   Store_ID
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list fails on Count; entries are not checked as numbers.
        If (values.Count > 0) Then
            Dim dq As DataQueryCriteria
            dq = Me.DataQuery.NewQueryCriteria
            dq.colname = "Store_ID"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on every call, with String.Empty in the value slot.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Show_On_POS_YN, like Activ_YN, is matched as free text. Whitespace-only input adds nothing,
    ''' and the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Show_On_POS_YN_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Show_On_POS_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Show_On_POS_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Show_On_POS_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch as the other text columns: C, E or empty, SW, EW, ENC. A Nothing QueryOption
    ''' counts as empty and picks plain equals.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If (QueryOption = "C") Then
                Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    '   Show_On_POS_YN
    Public Sub SetWhere_Show_On_POS_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list adds nothing, while a Nothing list throws when Count is read.
        If (values.Count > 0) Then
            Dim dq As DataQueryCriteria
            dq = Me.DataQuery.NewQueryCriteria
            dq.colname = "Show_On_POS_YN"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Show_On_POS_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Show_On_POS_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the not-null test unconditionally.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Show_On_POS_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

End Class
