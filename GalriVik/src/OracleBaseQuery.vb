' Builds parameterised Oracle SELECT commands from criteria that callers place in the public
' collections, each keyed by column name, or that SetQuery loads from a BaseQueryHelper.
' GetSelectCommand walks the collections in a fixed order and appends one where-condition per
' entry to the base select text. Each placeholder is named after the running parameter count, and
' the matching OracleParameter is added to the shared command oc. ConvertQuery takes a second
' route: it copies the same collections, in the same order, into the helper's DataQuery criteria
' and lets OracleQueryGenerator build the command. Because oc and the DataQuery keep what earlier
' calls added, ClearAllCriteria is what resets both between builds.
Imports Devart.Data.Oracle
Public Class OracleBaseQuery
    Implements IQuery
    ''' <summary>
    ''' The command is shared by every build, and its Parameters count drives the placeholder
    ''' numbering in GetSelectCommand, so parameters left from an earlier build shift every new
    ''' placeholder number.
    ''' </summary>
    Public oc As OracleCommand = New OracleCommand

    ''' <summary>
    ''' Column name to value, rendered as a plain "column = :n" condition.
    ''' </summary>
    Public params As New Hashtable
    ''' <summary>
    ''' Holds INQueryHelper entries, each rendered as an "in" or "not in" subquery with its own
    ''' inner criteria.
    ''' </summary>
    Public inParams As New ArrayList
    Public StartsWithParams As New Hashtable
    Public StartsWithParamsNoUpper As New Hashtable
    Public EndsWithParams As New Hashtable
    ''' <summary>
    ''' Column name to value, compared with both sides wrapped in upper(), so the match ignores
    ''' case.
    ''' </summary>
    Public EqualsUpper As New Hashtable
    Public ContainsParams As New Hashtable
    Public DateTruncParams As New Hashtable
    ''' <summary>
    ''' Holds BetweenDateQueryHelper entries; each adds two Date parameters, a start and an end.
    ''' </summary>
    Public BetweenDateTruncParams As New ArrayList
    Public GreaterThanParams As New Hashtable
    Public DateGreaterThanParams As New Hashtable
    Public DateLessThanParams As New Hashtable
    Public LessThanParams As New Hashtable
    ''' <summary>
    ''' Holds only column names; these add "is null" text and no parameter, so they never move the
    ''' placeholder numbering.
    ''' </summary>
    Public IsNullParams As New List(Of String)
    Public DebugOn As Boolean = False
    ''' <summary>
    ''' The getter returns the last full statement. The setter also seeds the base select, but only
    ''' while the base is empty, so the first assignment becomes the prefix that GetSelectCommand
    ''' builds on and later assignments leave it alone.
    ''' </summary>
    Public Property SelectStr() As String
        Get
            Return m_StatementStr
        End Get
        Set(ByVal value As String)
            m_StatementStr = value
            If String.IsNullOrEmpty(m_SelectStr) Then
                m_SelectStr = value
            End If
        End Set
    End Property
    Private m_StatementStr As String = ""
    Public UpdateRowWithDBValuesAfterInsertOrUpdate As Boolean = True
    Public ReadOnly Property GroupBy() As String
        Get
            Return m_GroupBy

        End Get
    End Property

    ''' <summary>
    ''' The base select text before any where clause; GetSelectCommand appends its conditions to
    ''' this, never to the previous full statement.
    ''' </summary>
    Protected m_SelectStr As String = ""
    Private OrderBy As String
    Private m_GroupBy As String


    ''' <summary>
    ''' Every block follows one pattern: the first condition of the whole build opens with " where
    ''' ", and each later one opens with " and ". In VB the + binds tighter than &amp;, so "Count +
    ''' 1" is worked out before it is joined into the text. Text and parameter are made in the same
    ''' pass, so each name matches its placeholder. For example, params {A=1} and GreaterThanParams
    ''' {B=5} on an empty oc give " where  A = :1 and  B &gt; :2", with parameters named 1 and 2.
    ''' </summary>
    Public Function GetSelectCommand() As OracleCommand Implements IQuery.GetSelectCommand
        Dim str As String = String.Empty

        Dim en As IDictionaryEnumerator = [params].GetEnumerator

        Dim in1 As INQueryHelper
        Dim beParam As BetweenDateQueryHelper
        While en.MoveNext
            If str <> String.Empty Then
                str &= " and "
            Else
                str = " where "
            End If
            str &= " " & en.Key.ToString() & " = :" & oc.Parameters.Count + 1

            ' Dates are bound with an explicit OracleDbType.Date; any other value goes through the
            ' (name, value) constructor, which leaves the provider to pick the type from the
            ' value.
            If TypeOf (en.Value) Is Date Then
                ' if key value pair is a date then you need convert
                Dim p1 As OracleParameter = New OracleParameter(oc.Parameters.Count + 1, OracleDbType.Date, ParameterDirection.Input)
                p1.Value = en.Value
                oc.Parameters.Add(p1)
            Else
                Dim p2 As OracleParameter = New OracleParameter(oc.Parameters.Count + 1, en.Value)
                oc.Parameters.Add(p2)
            End If


        End While

        ' greater than query
        en = GreaterThanParams.GetEnumerator
        Dim Param0 As OracleParameter
        While en.MoveNext
            If str <> String.Empty Then
                str &= " and "
            Else
                str = " where "
            End If
            str &= " " & en.Key.ToString() & " > :" & oc.Parameters.Count + 1

            ' if key value pair is a date then you need convert
            If TypeOf (en.Value) Is Date Then
                Param0 = New OracleParameter(oc.Parameters.Count + 1, OracleDbType.Date, ParameterDirection.Input)
                Param0.Value = en.Value
                oc.Parameters.Add(Param0)
            Else
                Dim p2 As OracleParameter = New OracleParameter(oc.Parameters.Count + 1, en.Value)
                oc.Parameters.Add(p2)
            End If

        End While

        ' greater than Date query
        en = DateGreaterThanParams.GetEnumerator
        Dim Param As OracleParameter

        While en.MoveNext
            If str <> String.Empty Then
                str &= " and "
            Else
                str = " where "
            End If
            str &= " " & en.Key.ToString() & " > :" & oc.Parameters.Count + 1

            ' Every value in this group is bound as Date, whatever its .NET type, unlike
            ' GreaterThanParams, which checks the type first.
            Param = New OracleParameter(oc.Parameters.Count + 1, OracleDbType.Date)
            Param.Value = en.Value

            oc.Parameters.Add(Param)

        End While

        ' date less than query
        en = DateLessThanParams.GetEnumerator
        Dim Param2 As OracleParameter
        While en.MoveNext


            If str <> String.Empty Then
                str &= " and "
            Else
                str = " where "
            End If
            str &= " " & en.Key.ToString() & " < :" & oc.Parameters.Count + 1

            Param2 = New OracleParameter(oc.Parameters.Count + 1, OracleDbType.Date)
            Param2.Value = en.Value

            oc.Parameters.Add(Param2)

        End While

        ' less than  query
        en = LessThanParams.GetEnumerator
        Dim Param3 As OracleParameter
        While en.MoveNext


            If str <> String.Empty Then
                str &= " and "
            Else
                str = " where "
            End If
            str &= " " & en.Key.ToString() & " < :" & oc.Parameters.Count + 1

            ' No Date check here: the value is always bound through the (name, value) constructor.
            Param3 = New OracleParameter(oc.Parameters.Count + 1, en.Value)
            oc.Parameters.Add(Param3)
        End While

        ' Like Queries start with
        en = StartsWithParams.GetEnumerator
        Dim Param1 As OracleParameter
        While en.MoveNext
            If str <> String.Empty Then
                str &= " and "
            Else
                str = " where "
            End If


            'add in upper case
            str &= " upper(" & en.Key.ToString() & ") like " & "upper(:" & oc.Parameters.Count + 1 & ")" & "|| '%'"
            Param1 = New OracleParameter(oc.Parameters.Count + 1, en.Value)

            oc.Parameters.Add(Param1)

        End While

        'Like Queries ends with
        en = EndsWithParams.GetEnumerator
        Dim Param6 As OracleParameter
        While en.MoveNext
            If str <> String.Empty Then
                str &= " and "
            Else
                str = " where "
            End If

            ' add in upper case
            str &= " upper(" & en.Key.ToString() & ") like " & "upper('%'||:" & oc.Parameters.Count + 1 & ")"
            Param6 = New OracleParameter(oc.Parameters.Count + 1, en.Value)

            oc.Parameters.Add(Param6)

        End While

        ' Equals without upper case
        en = EqualsUpper.GetEnumerator
        Dim Param7 As OracleParameter
        While en.MoveNext
            If str <> String.Empty Then
                str &= " and "
            Else
                str = " where "
            End If

            ' add in upper case
            str &= " upper(" & en.Key.ToString() & ") = " & "upper(:" & oc.Parameters.Count + 1 & ")"
            Param7 = New OracleParameter(oc.Parameters.Count + 1, en.Value)

            oc.Parameters.Add(Param7)

        End While

        ' Like Queries start with no upper case
        en = StartsWithParamsNoUpper.GetEnumerator
        Dim Param8 As OracleParameter
        While en.MoveNext
            If str <> String.Empty Then
                str &= " and "
            Else
                str = " where "
            End If

            ' Neither side is uppercased, so this prefix match keeps case.
            str &= " " & en.Key.ToString() & " like " & ":" & oc.Parameters.Count + 1 & "|| '%'"
            Param8 = New OracleParameter(oc.Parameters.Count + 1, en.Value)

            oc.Parameters.Add(Param8)

        End While


        'Like queries contains
        Dim Param10 As OracleParameter
        en = ContainsParams.GetEnumerator
        While en.MoveNext
            If str <> String.Empty Then
                str &= " and "
            Else
                str = " where "
            End If

            ' The bound value is wrapped in '%' on both sides after uppercasing, so it matches
            ' anywhere in the column and ignores case.
            str &= " upper(" & en.Key.ToString() & ") like '%' || upper(:" & oc.Parameters.Count + 1 & ")|| '%'"
            Param10 = New OracleParameter(oc.Parameters.Count + 1, en.Value)

            oc.Parameters.Add(Param10)

        End While

        '//Is null queries
        For Each s As String In IsNullParams
            If str <> String.Empty Then
                str &= " and "
            Else
                str = " where "
            End If
            ' No parameter is added, so later placeholder numbers stay as they were.
            str &= " " & s & " is null "


        Next
        '  date query data reader will truncate the date
        'so casting it into oracle data form
        en = DateTruncParams.GetEnumerator
        Dim Param4 As OracleParameter
        Dim Param5 As OracleParameter
        While en.MoveNext
            If str <> String.Empty Then
                str &= " and "
            Else
                str = " where "
            End If
            ' Both placeholders get the same value, so the range runs from midnight of that day to
            ' trunc(day) + .99999 of a day, which is about 86399 seconds, or 23:59:59. A value at
            ' 14:30 on some day therefore matches every row on that calendar day.
            str &= en.Key.ToString _
                  & " between " _
                  & "trunc(:" & oc.Parameters.Count + 1 & ")" _
                  & " and to_date(" _
                  & "trunc(:" & oc.Parameters.Count + 2 & "))" _
                  & " + .99999 "

            ' Param4 is created before any Add and takes the name Count+1. Param5 is created after
            ' Param4 is added, so its Count+1 equals the Count+2 used in the text; with 3 existing
            ' parameters, the names are 4 and 5.
            Param4 = New OracleParameter(oc.Parameters.Count + 1, OracleDbType.Date, ParameterDirection.Input)
            Param4.Value = en.Value

            oc.Parameters.Add(Param4)

            Param5 = New OracleParameter(oc.Parameters.Count + 1, OracleDbType.Date, ParameterDirection.Input)
            Param5.Value = en.Value

            oc.Parameters.Add(Param5)
        End While
        'now lets do between date trunc for same day between start date and end date
        Dim beParamEn As IEnumerator = BetweenDateTruncParams.GetEnumerator
        Dim beDateParam As OracleParameter
        Dim beDateParam2 As OracleParameter
        Dim bewhere As String
        ' Unlike the other blocks, this one adds the " and " prefix through bewhere. When this is
        ' the first condition, str becomes " where " and bewhere stays empty.
        While (beParamEn.MoveNext)
            beParam = beParamEn.Current
            bewhere = String.Empty
            If str <> String.Empty Then
                bewhere = " and "
            Else
                str = " where "
            End If
            ' TruncDateField gives the whole-day span from trunc(start) through the end of
            ' trunc(end)'s day.
            If beParam.TruncDateField Then
                bewhere &= " " & beParam.Field
                str &= bewhere _
                      & " between " _
                      & "trunc(:" & oc.Parameters.Count + 1 & ")" _
                      & " and to_date(" _
                      & "trunc(:" & oc.Parameters.Count + 2 & "))" _
                      & " + .99999"

            Else
                bewhere &= beParam.Field
                ' TruncParameterField truncates both bounds but adds no .99999, so rows later than
                ' midnight on the end day fall outside.
                If beParam.TruncParameterField Then
                    ' special case where truncating the parameters (right side of between)
                    'in between user wants the parameters trucnated 
                    str &= bewhere _
                          & " between " _
                          & "trunc(:" & oc.Parameters.Count + 1 & ")" _
                          & " and trunc(:" & oc.Parameters.Count + 2 & ")"
                Else
                    ' With neither flag set, the column is compared with the raw start and end
                    ' values.
                    str &= bewhere _
                      & " between :" & oc.Parameters.Count + 1 _
                                   & " and :" & oc.Parameters.Count + 2

                End If
            End If
            ' Whatever text shape was chosen above, two Date parameters are always added, in
            ' start-then-end order, to match :n+1 and :n+2.
            beDateParam = New OracleParameter(oc.Parameters.Count + 1, OracleDbType.Date, ParameterDirection.Input)
            beDateParam.Value = beParam.StartDate

            oc.Parameters.Add(beDateParam)

            beDateParam2 = New OracleParameter(oc.Parameters.Count + 1, OracleDbType.Date, ParameterDirection.Input)
            beDateParam2.Value = beParam.EndDate

            oc.Parameters.Add(beDateParam2)
        End While
        Dim where As Boolean
        Dim En1, en2, en3, en4 As IDictionaryEnumerator
        Dim en5 As IEnumerator
        Dim P11 As OracleParameter
        Dim pIn As OracleParameter

        ' Each helper becomes "column in (subselect ...)". The where flag is reset for each
        ' helper, so the first inner criterion of that helper adds " Where 1=1" and every inner
        ' condition can then start with " and ".
        For Each in1 In inParams
            where = False
            If str <> String.Empty Then
                str &= " and "
            Else
                str = " where "
            End If


            If in1.NotIn Then
                str &= " " & in1.MainQueryField & " Not in (" & in1.SelectCommand
            Else
                str &= " " & in1.MainQueryField & " in (" & in1.SelectCommand
            End If

            ' Either collection being non-empty opens the inner where here, but this block only
            ' enumerates WhereParams; the ContainsParams entries are added further down.
            If in1.WhereParams.Count > 0 Or in1.ContainsParams.Count > 0 Then
                ' we have parameters need to add a where and then add the params

                If Not where Then
                    str &= " Where 1=1"
                    where = True
                End If
                En1 = in1.WhereParams.GetEnumerator

                While En1.MoveNext
                    str &= " and " & En1.Key.ToString() & " = :" & oc.Parameters.Count + 1
                    pIn = New OracleParameter((oc.Parameters.Count + 1), En1.Value)

                    oc.Parameters.Add(pIn)
                End While

            End If
            If in1.GreaterThanParams.Count > 0 Then

                ' we have parameters need to add a where and then add the params

                If Not where Then
                    str &= " Where 1=1"
                    where = True

                End If
                en2 = in1.GreaterThanParams.GetEnumerator

                While en2.MoveNext
                    str &= " and " & en2.Key.ToString() & " > :" & oc.Parameters.Count + 1
                    pIn = New OracleParameter((oc.Parameters.Count + 1), en2.Value)

                    oc.Parameters.Add(pIn)
                End While

            End If
            If in1.ContainsParams.Count > 0 Then

                ' we have parameters need to add a where and then add the params

                If Not where Then
                    str &= " Where 1=1"
                    where = True

                End If
                en3 = in1.ContainsParams.GetEnumerator

                While en3.MoveNext
                    str &= " and " & "upper(" & en3.Key.ToString() & ") like " & "'%' || " & "upper(" & ":" & oc.Parameters.Count + 1 & ")||'%'"
                    pIn = New OracleParameter((oc.Parameters.Count + 1), en3.Value)

                    oc.Parameters.Add(pIn)
                End While

            End If

            If in1.DateParams.Count > 0 Then

                ' we have parameters need to add a where and then add the params

                If Not where Then
                    str &= " Where 1=1"
                    where = True
                End If
                en4 = in1.DateParams.GetEnumerator

                While en4.MoveNext
                    ' Same whole-day span as DateTruncParams, with the value bound twice; CDate
                    ' throws an InvalidCastException if the value cannot be converted to a date.
                    str &= " and " _
                         & en4.Key.ToString() _
                         & " between trunc(:" & oc.Parameters.Count + 1 & ")" _
                         & " and  to_date(" _
                         & "trunc(:" & oc.Parameters.Count + 2 & "))" _
                         & " + .99999 "

                    P11 = New OracleParameter(oc.Parameters.Count + 1, OracleDbType.Date, ParameterDirection.Input)
                    P11.Value = CDate(en4.Value)

                    oc.Parameters.Add(P11)

                    P11 = New OracleParameter(oc.Parameters.Count + 1, OracleDbType.Date, ParameterDirection.Input)
                    P11.Value = CDate(en4.Value)

                    oc.Parameters.Add(P11)

                End While

            End If


            If in1.BetweenDateTruncParams.Count > 0 Then
                ' we have parameters need to add a where and then add the params

                If Not where Then
                    str &= " Where 1=1"
                    where = True

                End If
                en5 = in1.BetweenDateTruncParams.GetEnumerator
                Dim bedate As BetweenDateQueryHelper
                Dim P12 As OracleParameter
                Dim P13 As OracleParameter
                Dim bewhere2 As String

                ' Only the TruncDateField shape is handled here; TruncParameterField is not
                ' checked inside subqueries.
                While en5.MoveNext
                    bewhere2 = " and "
                    bedate = en5.Current
                    If bedate.TruncDateField Then
                        bewhere2 &= " " & bedate.Field
                        str &= bewhere2 _
                                & " between " _
                                & "trunc(:" & oc.Parameters.Count + 1 & ")" _
                                & " and to_date(" _
                                & "trunc(:" & oc.Parameters.Count + 2 & "))" _
                                & " + .99999"
                    Else
                        bewhere2 &= bedate.Field
                        str &= bewhere2 _
                        & " between :" & oc.Parameters.Count + 1 _
                                       & " and :" & oc.Parameters.Count + 2

                    End If

                    P12 = New OracleParameter(oc.Parameters.Count + 1, OracleDbType.Date, ParameterDirection.Input)
                    P12.Value = bedate.StartDate
                    oc.Parameters.Add(P12)

                    P13 = New OracleParameter(oc.Parameters.Count + 1, OracleDbType.Date, ParameterDirection.Input)
                    P13.Value = bedate.EndDate

                    oc.Parameters.Add(P13)


                End While

            End If
            Dim counter As Integer = 0
            ' Static values are added as bound placeholders right after the subselect text and its
            ' inner criteria. With an empty SelectCommand, no criteria, values "X" and "Y" and 3
            ' existing parameters, the text is " col in (:4, :5)".
            For Each CharParam As String In in1.InCharValues
                If counter > 0 Then
                    str &= ", "
                End If
                str &= ":" & oc.Parameters.Count + 1
                Dim p As OracleParameter = New OracleParameter(oc.Parameters.Count + 1, CharParam)
                oc.Parameters.Add(p)
                counter += 1
            Next


            ' Closes the parenthesis opened with "in (" for this helper.
            str &= ")"

        Next


        ' This goes through the SelectStr setter, so the full text lands in the last-statement
        ' field. The base only takes this text if it was still empty, in which case the where text
        ' itself becomes the base.
        SelectStr = m_SelectStr & str

        ' In VB a string that is Nothing compares equal to String.Empty, so a GroupBy that was
        ' never set adds no clause.
        If GroupBy <> String.Empty Then
            SelectStr &= " group by " & GroupBy
        End If
        ' OrderBy is tested for Nothing on its own before its length is read.
        If OrderBy IsNot Nothing Then
            If OrderBy.Length > 0 Then
                SelectStr &= " order by " & OrderBy
            End If
        End If

        oc.CommandText = SelectStr

        Return oc
    End Function

    ''' <summary>
    ''' Emptying the base first lets the SelectStr setter seed it again, so qry becomes the new
    ''' prefix for later builds.
    ''' </summary>
    Protected Sub SetNewSelectStmt(ByVal qry As String)
        m_SelectStr = ""
        SelectStr = qry
    End Sub
    ''' <summary>
    ''' The helper's OrderBy is set as well, so both copies keep the same value.
    ''' </summary>
    Public Sub SetOrderBy(ByVal order As String)
        OrderBy = order
        m_QueryHelper.OrderBy = order
    End Sub
    ''' <summary>
    ''' After SetQuery these collections are the helper's own objects, so clearing them also empties
    ''' the helper's collections. The full statement falls back to the base select, and the
    ''' DataQuery criteria used by ConvertQuery are cleared too. OrderBy and GroupBy are not reset.
    ''' </summary>
    Public Sub ClearAllCriteria()

        [params].Clear()
        inParams.Clear()
        StartsWithParams.Clear()
        StartsWithParamsNoUpper.Clear()
        ContainsParams.Clear()
        DateTruncParams.Clear()
        BetweenDateTruncParams.Clear()
        GreaterThanParams.Clear()
        EndsWithParams.Clear()
        EqualsUpper.Clear()
        LessThanParams.Clear()
        DateGreaterThanParams.Clear()
        DateLessThanParams.Clear()
        IsNullParams.Clear()
        If oc IsNot Nothing Then
            oc.Parameters.Clear()
        End If
        m_StatementStr = m_SelectStr
        QueryHelper.DataQuery.Criteria.Clear()
    End Sub
    Private m_QueryHelper As New BaseQueryHelper
    ''' <summary>
    ''' This function accepts a source and destinations rows and merges all the values into the destination rows
    ''' </summary>
    ''' <param name="sourceRow"></param>
    ''' <param name="DestinationRow"></param>
    ''' <remarks>
    ''' this function accepts data rows and merges the values into the destination, (doesnt delete values from the destination 
    ''' </remarks>
    Public Sub MergeRows(ByVal sourceRow As System.Data.DataRow, ByVal DestinationRow As System.Data.DataRow)
        ' Copies every column of the source into the destination by name; each source column name
        ' must exist in the destination table or the indexer throws. Destination columns absent
        ' from the source keep their values. AcceptChanges then marks the destination row as
        ' unchanged, so the merged values do not show as pending edits.
        Dim col As System.Data.DataColumn
        For Each col In sourceRow.Table.Columns
            DestinationRow(col.ColumnName) = sourceRow(col.ColumnName)

        Next
        DestinationRow.AcceptChanges()
    End Sub
    ''' <summary>
    ''' The collections are taken by reference, not copied, so later changes through either object
    ''' are seen by both. GroupBy is always replaced. OrderBy is replaced only when the helper's
    ''' value is non-empty, and Nothing counts as empty, so an order set earlier survives. A
    ''' non-empty override select replaces the base text.
    ''' </summary>
    Public Sub SetQuery(ByVal q As BaseQueryHelper)
        m_QueryHelper = q
        [params] = q.Params
        inParams = q.InParams
        StartsWithParams = q.StartsWithParams
        StartsWithParamsNoUpper = q.StartsWithParamsNoUpper
        ContainsParams = q.ContainsParams
        DateTruncParams = q.DateTruncParams
        BetweenDateTruncParams = q.BetweenDateTruncParams
        GreaterThanParams = q.GreaterThanParams
        IsNullParams = q.IsNullParams
        EndsWithParams = q.EndsWithParams
        EqualsUpper = q.EqualsUpper
        LessThanParams = q.LessThanParams
        DateGreaterThanParams = q.DateGreaterThanParams
        DateLessThanParams = q.DateLessThanParams
        m_GroupBy = q.GroupBy
        If q.OrderBy <> String.Empty Then
            OrderBy = q.OrderBy
        End If
        If q.OverRideSelectStr <> String.Empty Then
            SetNewSelectStmt(q.OverRideSelectStr)
        End If
    End Sub

    Public Property QueryHelper() As BaseQueryHelper
        Get
            Return m_QueryHelper
        End Get
        Set(ByVal value As BaseQueryHelper)
            m_QueryHelper = value
        End Set
    End Property
    Public Function ConvertQuery() As Devart.Data.Oracle.OracleCommand
        ' Criteria are appended to the helper's existing DataQuery, which is never cleared here,
        ' so calling this twice without ClearAllCriteria adds each criterion twice.
        Dim q As DataQuery = m_QueryHelper.DataQuery
        Dim en As IDictionaryEnumerator = [params].GetEnumerator

        Dim inq As INQueryHelper


        While en.MoveNext
            ' The trailing True argument is passed only for the groups that GetSelectCommand wraps
            ' in upper(): StartsWithParams, EndsWithParams, EqualsUpper and ContainsParams.
            q.AddCriteria(en.Key.ToString(), en.Value, DataqueryOps._Equals)
        End While

        ' greater than query
        en = GreaterThanParams.GetEnumerator
        While en.MoveNext
            q.AddCriteria(en.Key.ToString(), en.Value, DataqueryOps.GreaterThan)
        End While

        ' greater than Date query
        en = DateGreaterThanParams.GetEnumerator
        While en.MoveNext
            ' Date bounds map to the same GreaterThan op as plain values; no separate date typing
            ' is recorded at this point.
            q.AddCriteria(en.Key.ToString(), en.Value, DataqueryOps.GreaterThan)
        End While

        ' date less than query
        en = DateLessThanParams.GetEnumerator
        While en.MoveNext
            q.AddCriteria(en.Key.ToString(), en.Value, DataqueryOps.LessThan)
        End While

        ' less than  query
        en = LessThanParams.GetEnumerator
        While en.MoveNext
            q.AddCriteria(en.Key.ToString(), en.Value, DataqueryOps.LessThan)
        End While

        ' Like Queries start with
        en = StartsWithParams.GetEnumerator
        While en.MoveNext
            q.AddCriteria(en.Key.ToString(), en.Value, DataqueryOps.Startswith, True)
        End While

        'Like Queries ends with
        en = EndsWithParams.GetEnumerator
        While en.MoveNext
            q.AddCriteria(en.Key.ToString(), en.Value, DataqueryOps.EndsWith, True)
        End While

        ' Equals in upper case
        en = EqualsUpper.GetEnumerator
        While en.MoveNext
            q.AddCriteria(en.Key.ToString(), en.Value, DataqueryOps._Equals, True)
        End While

        ' Like Queries start with no upper case
        en = StartsWithParamsNoUpper.GetEnumerator
        While en.MoveNext
            q.AddCriteria(en.Key.ToString(), en.Value, DataqueryOps.Startswith)
        End While


        'Like queries contains
        en = ContainsParams.GetEnumerator
        While en.MoveNext
            q.AddCriteria(en.Key.ToString, en.Value, DataqueryOps.Contains, True)
        End While

        '//Is null queries
        For Each s As String In IsNullParams
            ' IsNull criteria carry String.Empty as their value, because the comparison needs no
            ' operand.
            q.AddCriteria(s, String.Empty, DataqueryOps.IsNull)
        Next
        en = DateTruncParams.GetEnumerator

        While en.MoveNext
            ' These criteria are filled in after q.NewQueryCriteria returns them; unlike the
            ' subquery criteria further down, they are not added to q.Criteria here.
            Dim c As DataQueryCriteria = q.NewQueryCriteria

            c.colname = en.Key.ToString
            c.value = en.Value
            ' The whole-day range that GetSelectCommand writes out becomes a single _Equals
            ' criterion flagged TruncDate.
            c.op = DataqueryOps._Equals
            c.TruncDate = True
        End While
        'now lets do between date trunc for same day between start date and end date
        Dim beParamEn As IEnumerator = BetweenDateTruncParams.GetEnumerator
        Dim beParam As BetweenDateQueryHelper
        Dim c1 As DataQueryCriteria

        While (beParamEn.MoveNext)
            beParam = beParamEn.Current
            c1 = q.NewQueryCriteria
            If beParam.TruncDateField Then
                c1.TruncDate = True
            End If
            ' TruncDate follows TruncDateField only; TruncParameterField is not carried into the
            ' criterion.
            c1.op = DataqueryOps.Between

            c1.colname = beParam.Field
            c1.value = beParam.StartDate
            c1.Endvalue = beParam.EndDate
        End While

        For Each inq In inParams
            ' Each in-helper becomes one InQuery or NotInQuery criterion, added to q.Criteria
            ' before it is filled in. Its inner conditions go into NameSubQueryCriteria, not into
            ' q's top-level list.
            Dim NewQCrit As New DataQueryCriteria
            q.Criteria.Add(NewQCrit)
            If inq.NotIn Then
                NewQCrit.op = DataqueryOps.NotInQuery
            Else
                NewQCrit.op = DataqueryOps.InQuery

            End If
            NewQCrit.NamedSubQuery = inq.SelectCommand

            NewQCrit.colname = inq.MainQueryField


            If inq.WhereParams.Count > 0 Or inq.ContainsParams.Count > 0 Then
                ' we have parameters need to add a where and then add the params


                Dim En1 As System.Collections.IDictionaryEnumerator = inq.WhereParams.GetEnumerator

                While En1.MoveNext
                    Dim crit As New DataQueryCriteria
                    NewQCrit.NameSubQueryCriteria.Add(crit)
                    crit.op = DataqueryOps._Equals
                    crit.colname = En1.Key.ToString
                    crit.value = En1.Value

                End While

            End If
            If inq.GreaterThanParams.Count > 0 Then

                ' we have parameters need to add a where and then add the params


                Dim En2 As System.Collections.IDictionaryEnumerator = inq.GreaterThanParams.GetEnumerator

                While En2.MoveNext
                    Dim crit1 As New DataQueryCriteria
                    NewQCrit.NameSubQueryCriteria.Add(crit1)
                    crit1.op = DataqueryOps.GreaterThan
                    crit1.colname = En2.Key.ToString
                    crit1.value = En2.Value

                End While

            End If
            If inq.ContainsParams.Count > 0 Then

                ' we have parameters need to add a where and then add the params


                Dim En3 As System.Collections.IDictionaryEnumerator = inq.ContainsParams.GetEnumerator

                While En3.MoveNext
                    Dim crit2 As New DataQueryCriteria
                    NewQCrit.NameSubQueryCriteria.Add(crit2)
                    crit2.op = DataqueryOps.Contains
                    crit2.colname = En3.Key.ToString
                    crit2.value = En3.Value

                End While

            End If

            If inq.DateParams.Count > 0 Then

                ' we have parameters need to add a where and then add the params


                Dim En4 As IDictionaryEnumerator = inq.DateParams.GetEnumerator

                While En4.MoveNext
                    Dim crit3 As New DataQueryCriteria
                    NewQCrit.NameSubQueryCriteria.Add(crit3)
                    crit3.op = DataqueryOps._Equals
                    ' Inner DateParams become truncated equality criteria, matching the whole-day
                    ' span that GetSelectCommand writes out.
                    crit3.TruncDate = True

                    crit3.colname = En4.Key.ToString
                    crit3.value = En4.Value


                End While

            End If


            If inq.BetweenDateTruncParams.Count > 0 Then
                ' we have parameters need to add a where and then add the params


                Dim En5 As System.Collections.IEnumerator = inq.BetweenDateTruncParams.GetEnumerator
                Dim bedate As BetweenDateQueryHelper
                While En5.MoveNext

                    bedate = En5.Current
                    Dim crit3 As New DataQueryCriteria
                    NewQCrit.NameSubQueryCriteria.Add(crit3)
                    crit3.op = DataqueryOps.Between
                    ' Inside subqueries, TruncDate is set for every between criterion, whatever
                    ' the helper's TruncDateField says.
                    crit3.TruncDate = True
                    crit3.colname = bedate.Field
                    crit3.value = bedate.StartDate
                    crit3.Endvalue = bedate.EndDate


                End While

            End If

            For Each CharParam As String In inq.InCharValues
                ' Static values are kept as literals in StaticInValues; no parameter is created
                ' here.
                NewQCrit.StaticInValues.Add(CharParam)
            Next

        Next
        ' An existing DataQuery select is kept. Otherwise SelectStr is used, which is the full
        ' statement with its where text if GetSelectCommand has already run, and the base select
        ' if it has not.
        If q.SelectStr = String.Empty Then
            q.SelectStr = SelectStr
        End If

        ' A Nothing m_GroupBy compares equal to String.Empty here, so it is skipped.
        If m_GroupBy <> String.Empty Then
            q.GroupBy = m_GroupBy

        End If
        If OrderBy <> String.Empty Then
            q.OrderBy = OrderBy

        End If

        Dim OracleConverter As New OracleQueryGenerator
        Dim oc As New OracleCommand

        ' The generator builds a fresh command from q; the shared field oc and its parameters play
        ' no part in this result.
        Return CType(OracleConverter.GetCommand(q), Devart.Data.Oracle.OracleCommand)



    End Function
End Class
