' Builds a DbCommand from a DataQuery by appending filter text with numbered placeholders to the
' query's SelectStr, then adding one parameter per placeholder. GetCommand walks the criteria in
' order. Plain criteria go through AddQueryToCommand, which picks one of the overridable
' Add…Condition methods. Criteria that carry a named subquery or static IN values are written
' inline, and any inner criteria recurse through the same path. Every method appends to the shared
' m_QueryString and advances the shared m_ParamNumber counter, so placeholder numbers follow
' emission order. Derived classes supply the placeholder prefix, the concatenation operator, the
' command object and the parameter-adding overloads.
Imports System.Data.Common
Public MustInherit Class BaseQueryGenerator
    Protected m_ParamPrefix As String
    ''' <summary>
    ''' GetCommand fills in and returns this object without ever creating it, so it must be assigned
    ''' before GetCommand is called.
    ''' </summary>
    Protected m_Cmd As DbCommand
    ''' <summary>
    ''' SQL text under construction, which every Add…Condition method appends to during a single
    ''' GetCommand call.
    ''' </summary>
    Protected m_QueryString As String
    ''' <summary>
    ''' String-concatenation operator placed between the '%' wildcards and the placeholder in the
    ''' LIKE conditions.
    ''' </summary>
    Protected m_Catnator As String
    ''' <summary>
    ''' Number of the last placeholder issued; each parameterised condition increments it before
    ''' use, so numbering starts at 1.
    ''' </summary>
    Protected m_ParamNumber As Integer = 0
    Public Overridable Function GetCommand(dq As DataQuery) As DbCommand
        Me.m_QueryString = dq.SelectStr
        ' Resetting the counter lets the same instance be reused, because each call restarts its
        ' placeholders at 1.
        Me.m_ParamNumber = 0
        'if there are parameters in the query add them to the cmd object
        If dq.SelectStr IsNot Nothing AndAlso dq.SelectStr.ToUpper.IndexOf("SELECT") >= 0 Then
            ' A connector is only needed when criteria exist; an existing "where" gets " and "
            ' unless the text already ends in and, or or where.
            If dq.Criteria.Count > 0 And Not m_QueryString.ToLower.Contains("where") Then
                m_QueryString += " where "
            ElseIf dq.Criteria.Count > 0 AndAlso Not m_QueryString.Trim.ToLower.EndsWith("and") AndAlso Not m_QueryString.Trim.ToLower.EndsWith("or") AndAlso Not m_QueryString.Trim.ToLower.EndsWith("where") Then
                m_QueryString += " and "
            End If
            ' Example with prefix "@", criteria "A Equals, And" and "B Between": this appends " A
            ' = @1 and  B between @2 and @3" and adds parameters 1 to 3.
            For i = 0 To dq.Criteria.Count - 1
                Dim IsLastCriteria As Boolean = False
                If i = dq.Criteria.Count - 1 Then
                    IsLastCriteria = True
                End If
                'check if there is a subquery here
                If dq.Criteria(i).NamedSubQuery <> String.Empty Or dq.Criteria(i).StaticInValues.Count > 0 Then
                    ' Subquery or IN-list branch: the column is written here directly instead of
                    ' through AddQueryToCommand.
                    If dq.Criteria(i).StartParen = True Then
                        m_QueryString += "("
                    End If
                    If dq.Criteria(i).TableName <> String.Empty Then
                        m_QueryString += dq.Criteria(i).TableName & "."
                    End If
                    m_QueryString += dq.Criteria(i).colname
                    If dq.Criteria(i).op = DataqueryOps.InQuery Then
                        m_QueryString += " In (" & dq.Criteria(i).NamedSubQuery
                    ElseIf dq.Criteria(i).op = DataqueryOps.NotInQuery Then
                        m_QueryString += " Not In (" & dq.Criteria(i).NamedSubQuery
                    End If
                    ' Inner criteria get " where " or " and " appended after the subquery text,
                    ' following the same rules as the outer query. Static values are only listed
                    ' when this first test fails.
                    If dq.Criteria(i).NameSubQueryCriteria.Count > 0 AndAlso Not dq.Criteria(i).NamedSubQuery.ToLower.Contains("where") Then
                        m_QueryString += " where "
                    ElseIf dq.Criteria(i).StaticInValues.Count > 0 Then
                        Dim InVals As String = String.Empty
                        For Each inValue In dq.Criteria(i).StaticInValues
                            ' Each static value takes the next placeholder number. Values 5 and 7
                            ' arriving with the counter at 2 yield "@3, @4".
                            m_ParamNumber += 1
                            If InVals <> String.Empty Then
                                InVals += ", "
                            End If
                            InVals += Me.m_ParamPrefix & Me.m_ParamNumber.ToString
                            AddParam(Me.m_ParamNumber, inValue, dq.Criteria(i).DataType)
                        Next
                        m_QueryString += InVals
                    ElseIf dq.Criteria(i).NameSubQueryCriteria.Count > 0 AndAlso Not dq.Criteria(i).NamedSubQuery.Trim.ToLower.EndsWith("and") AndAlso Not dq.Criteria(i).NamedSubQuery.Trim.ToLower.EndsWith("or") AndAlso Not dq.Criteria(i).NamedSubQuery.Trim.ToLower.EndsWith("where") Then
                        m_QueryString += " and "
                    End If
                    ' Inner criteria share m_QueryString and m_ParamNumber with the outer query,
                    ' so their numbers continue the outer sequence.
                    For i2 = 0 To dq.Criteria(i).NameSubQueryCriteria.Count - 1
                        Dim IsLastCriteria2 As Boolean = False
                        If i2 = dq.Criteria(i).NameSubQueryCriteria.Count - 1 Then
                            IsLastCriteria2 = True
                        End If
                        AddQueryToCommand(dq.Criteria(i).NameSubQueryCriteria(i2), IsLastCriteria2)
                    Next
                    m_QueryString += ")"
                    If dq.Criteria(i).EndParen = True Then
                        m_QueryString += ")"
                    End If
                    ' No connector is appended after the final criterion, so the WHERE clause does
                    ' not end in a dangling and/or.
                    If Not IsLastCriteria Then
                        If dq.Criteria(i).DataQueryCriteriaCondition = DataQueryCriteriaCondition._And Then
                            m_QueryString += " and "
                        ElseIf dq.Criteria(i).DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or Then
                            m_QueryString += " or "
                        End If
                    End If
                Else
                    AddQueryToCommand(dq.Criteria(i), IsLastCriteria)
                End If
            Next
            ' GROUP BY and ORDER BY are appended after every criterion, so they follow the WHERE
            ' clause.
            If dq.GroupBy IsNot Nothing AndAlso dq.GroupBy <> String.Empty Then
                Me.m_QueryString = m_QueryString & " group by " & dq.GroupBy
            End If
            If dq.OrderBy IsNot Nothing AndAlso dq.OrderBy <> String.Empty Then
                Me.m_QueryString = m_QueryString & " order by " & dq.OrderBy
            End If
        Else
            'assume stored proc
            For i = 0 To dq.Criteria.Count - 1
                ' A SelectStr that is Nothing or lacks "SELECT" is treated as a procedure name.
                ' Criteria then become parameters named by their column, and operators and
                ' parentheses are ignored.
                AddParam(dq.Criteria(i).colname, dq.Criteria(i).value, dq.Criteria(i).DataType)
            Next
            Me.m_Cmd.CommandType = CommandType.StoredProcedure
        End If
        Me.m_Cmd.CommandText = m_QueryString
        Return m_Cmd
    End Function
    ''' <summary>
    ''' Writes one criterion: an optional "(", the condition chosen by op, an optional ")", and the
    ''' and/or connector unless it is the last criterion.
    ''' </summary>
    Private Sub AddQueryToCommand(dqc As DataQueryCriteria, IsLastCriteria As Boolean)
        If dqc.StartParen = True Then
            m_QueryString += "("
        End If
        ' The counter is incremented before each call, so the method called receives the number of
        ' its own placeholder. An op matched by no branch appends only parentheses and connector.
        If dqc.op = DataqueryOps._Equals Then
            Me.m_ParamNumber += 1
            AddEqualsCondition(dqc, Me.m_ParamNumber)
        ElseIf dqc.op = DataqueryOps.GreaterThan Then
            Me.m_ParamNumber += 1
            AddGreaterThanCondition(dqc, Me.m_ParamNumber)
        ElseIf dqc.op = DataqueryOps.GreaterThanOrEqualTo Then
            Me.m_ParamNumber += 1
            AddGreaterThanOrEqualToCondition(dqc, Me.m_ParamNumber)
        ElseIf dqc.op = DataqueryOps.IsNull Then
            ' IS NULL and IS NOT NULL take no value, so they consume no parameter number.
            AddIsNullCondition(dqc)
        ElseIf dqc.op = DataqueryOps.NotEqual Then
            Me.m_ParamNumber += 1
            AddNotEqualsCondition(dqc, Me.m_ParamNumber)
        ElseIf dqc.op = DataqueryOps.Contains Then
            m_ParamNumber += 1
            AddContainsCondition(dqc, Me.m_ParamNumber)
        ElseIf dqc.op = DataqueryOps.Startswith Then
            Me.m_ParamNumber += 1
            AddStartsWithCondition(dqc, Me.m_ParamNumber)
        ElseIf dqc.op = DataqueryOps.EndsWith Then
            Me.m_ParamNumber += 1
            AddEndsWithCondition(dqc, Me.m_ParamNumber)
        ElseIf dqc.op = DataqueryOps.IsNotNull Then
            AddIsNotNullCondition(dqc)
        ElseIf dqc.op = DataqueryOps.Between Then
            m_ParamNumber += 1
            AddBetweenCondition(dqc, Me.m_ParamNumber)
        ElseIf dqc.op = DataqueryOps.LessThan Then
            m_ParamNumber += 1
            AddLessThanCondition(dqc, Me.m_ParamNumber)
        ElseIf dqc.op = DataqueryOps.LessThanOrEqualTo Then
            m_ParamNumber += 1
            AddLessThanOrEqualToCondition(dqc, Me.m_ParamNumber)
        End If
        If dqc.EndParen = True Then
            m_QueryString += ")"
        End If
        If Not IsLastCriteria Then
            If dqc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And Then
                m_QueryString += " and "
            ElseIf dqc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or Then
                m_QueryString += " or "
            End If
        End If
    End Sub
    ''' <summary>
    ''' Named overload used by the stored-procedure path; as written here it adds nothing, so named
    ''' parameters appear only when a derived class overrides it.
    ''' </summary>
    Protected Overridable Sub AddParam(paramName As String, Value As Object, DataType As String)
        'do nothing
    End Sub
    ''' <summary>
    ''' Numbered overload called for every placeholder; the number passed matches the one written
    ''' into the SQL text.
    ''' </summary>
    Protected MustOverride Sub AddParam(paramNumber As Integer, Value As Object, DataType As String)
    Protected MustOverride Sub AddParam(paramNumber As Integer, Value As Object, t As SqlDbType)
    Protected Overridable Sub AddEqualsCondition(dq As DataQueryCriteria, paramnumber As Integer)
        ' ForceCase wraps both sides in upper() so the comparison ignores case. Other operators
        ' ignore ForceCase.
        If dq.ForceCase Then
            m_QueryString += " upper(" & dq.GetFullColumnName() & ") = upper(" & m_ParamPrefix & paramnumber.ToString & ")"
        ElseIf dq.TableName <> String.Empty Then
            m_QueryString += " " & dq.TableName & "." & dq.colname & " = " & m_ParamPrefix & paramnumber.ToString
        Else
            m_QueryString += " " & dq.colname & " = " & m_ParamPrefix & paramnumber.ToString
        End If
        AddParam(paramnumber, dq.value, dq.DataType)

    End Sub
    Protected Overridable Sub AddGreaterThanOrEqualToCondition(dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TableName <> String.Empty Then
            m_QueryString += " " & dq.TableName & "." & dq.colname & " >= " & m_ParamPrefix & paramnumber.ToString
        Else
            m_QueryString += " " & dq.colname & " >= " & m_ParamPrefix & paramnumber.ToString
        End If
        AddParam(paramnumber, dq.value, dq.DataType)
    End Sub
    Protected Overridable Sub AddGreaterThanCondition(dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TableName <> String.Empty Then
            m_QueryString += " " & dq.TableName & "." & dq.colname & " > " & m_ParamPrefix & paramnumber.ToString
        Else
            m_QueryString += " " & dq.colname & " > " & m_ParamPrefix & paramnumber.ToString
        End If
        AddParam(paramnumber, dq.value, dq.DataType)
    End Sub
    ''' <summary>
    ''' Here the column name comes from GetFullColumnName, while other methods build "table.col"
    ''' themselves from TableName.
    ''' </summary>
    Protected Overridable Sub AddLessThanCondition(dq As DataQueryCriteria, paramnumber As Integer)
        m_QueryString += " " & dq.GetFullColumnName() & " < " & m_ParamPrefix & paramnumber.ToString
        AddParam(paramnumber, dq.value, dq.DataType)
    End Sub
    Protected Overridable Sub AddLessThanOrEqualToCondition(dq As DataQueryCriteria, paramnumber As Integer)
        m_QueryString += " " & dq.GetFullColumnName() & " <= " & m_ParamPrefix & paramnumber.ToString
        AddParam(paramnumber, dq.value, dq.DataType)
    End Sub
    ''' <summary>
    ''' A trailing space is appended, so the connector that follows gets doubled spacing but stays
    ''' valid SQL.
    ''' </summary>
    Protected Overridable Sub AddIsNullCondition(dq As DataQueryCriteria)
        If dq.TableName <> String.Empty Then
            m_QueryString += " " & dq.TableName & "." & dq.colname & " is null "
        Else
            m_QueryString += " " & dq.colname & " is null "
        End If
    End Sub
    Protected Overridable Sub AddIsNotNullCondition(dq As DataQueryCriteria)
        m_QueryString += " " & dq.GetFullColumnName() & " is not null "
    End Sub
    Protected Overridable Sub AddNotEqualsCondition(dq As DataQueryCriteria, paramnumber As Integer)
        If dq.ForceCase Then
            m_QueryString += " upper(" & dq.GetFullColumnName() & ") <> upper(" & m_ParamPrefix & paramnumber.ToString & ")"
        ElseIf dq.TableName <> String.Empty Then
            m_QueryString += " " & dq.TableName & "." & dq.colname & " <> " & m_ParamPrefix & paramnumber.ToString
        Else
            m_QueryString += " " & dq.colname & " <> " & m_ParamPrefix & paramnumber.ToString
        End If
        AddParam(paramnumber, dq.value, dq.DataType)
    End Sub
    Protected Overridable Sub AddContainsCondition(dq As DataQueryCriteria, paramnumber As Integer)
        If dq.TableName <> String.Empty Then
            m_QueryString += " upper(" & dq.TableName & "." & dq.colname & ") like '%' " & Me.m_Catnator & " upper(" & m_ParamPrefix & paramnumber.ToString & ") " & Me.m_Catnator & " '%'"
        Else
            m_QueryString += " upper(" & dq.colname & ") like '%' " & Me.m_Catnator & " upper(" & m_ParamPrefix & paramnumber.ToString & ") " & Me.m_Catnator & " '%'"
        End If
        AddParam(paramnumber, dq.value, dq.DataType)
    End Sub
    Protected Overridable Sub AddStartsWithCondition(dq As DataQueryCriteria, paramnumber As Integer)
        ' Only a trailing '%' is added, so matches must begin with the parameter value; both sides
        ' are upper-cased.
        m_QueryString += " upper(" & dq.GetFullColumnName() & ") like upper(" & m_ParamPrefix & paramnumber.ToString & ") " & Me.m_Catnator & "'%'"
        AddParam(paramnumber, dq.value, dq.DataType)
    End Sub
    Protected Overridable Sub AddEndsWithCondition(dq As DataQueryCriteria, paramnumber As Integer)
        ' Only a leading '%' is added, so the column value must end with the parameter.
        m_QueryString += " upper(" & dq.GetFullColumnName() & ") like '%' " & Me.m_Catnator & " upper(" & m_ParamPrefix & paramnumber.ToString & ") "
        AddParam(paramnumber, dq.value, dq.DataType)
    End Sub
    Protected Overridable Sub AddBetweenCondition(dq As DataQueryCriteria, paramnumber As Integer)
        m_QueryString += " " & dq.GetFullColumnName() & " between " & m_ParamPrefix & paramnumber.ToString & " and " & m_ParamPrefix & (paramnumber + 1)
        AddParam(paramnumber, dq.value, dq.DataType)
        ' The second number is claimed on the shared counter, so the next criterion starts after
        ' both Between placeholders rather than reusing @3.
        m_ParamNumber += 1
        AddParam(Me.m_ParamNumber, dq.Endvalue, dq.DataType)
    End Sub
End Class
