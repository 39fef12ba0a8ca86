''' <summary>
''' Turns loosely typed caller input into filter criteria on the inherited query object, one column
''' and one operator per method, covering an ID column, a name column, creation and modification
''' dates and users, and two flag columns. Each call adds at most one criterion, either through
''' AddCriteria on m_DataQuery or by filling in an object returned from NewQueryCriteria, and no
''' method removes or replaces an earlier criterion. String inputs that are Nothing, empty or only
''' whitespace are skipped instead of producing a filter, and so are numeric and date strings that
''' fail IsNumeric or IsDate. The QueryOption methods map short option codes onto the same operators
''' the dedicated methods use, and only the NewQueryCriteria path ever sets TruncDate, Endvalue or
''' StaticInValues.
''' </summary>
Public Class RefScaleDeptQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "where col = val"


    ''' <summary>
    ''' Adds an equality filter on Ref_Scale_Dept_ID only for a non-blank numeric string whose value
    ''' is not zero. For example "12" passes every guard and is stored as the Decimal 12, while "0",
    ''' "0.00" and "abc" all return without adding anything, so this method can't be used to select
    ''' an ID of zero.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_Dept_ID_Equals(ByVal value As String)
        If value Is Nothing Then Return
        ' Trim is used only for the blank test; the untrimmed string is what reaches IsNumeric and
        ' the conversions below.
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) Then
            ' CDbl serves only the zero test; the stored value is converted separately with CDec
            ' so that the criterion carries a Decimal to match its "Decimal" type tag.
            If CDbl(value) = 0 Then
                Return
            End If
        Else
            Return
        End If

        m_DataQuery.AddCriteria("Ref_Scale_Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub
#End Region

#Region "where col > val"
    ''' <summary>
    ''' Unlike the equality filter, zero is accepted here and the original string, not a converted
    ''' number, is passed with the "Decimal" tag, so "0" yields a criterion for values above zero.
    ''' Non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_Dept_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Scale_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
        End If
    End Sub
#End Region

#Region "where col in (val, val,val)"
    ''' <summary>
    ''' Builds an IN criterion by filling in, in place, the object NewQueryCriteria returns; no
    ''' AddCriteria call follows. The list must not be Nothing, because Count is read before any
    ''' other check, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit2 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit2.colname = "Ref_Scale_Dept_ID"
            crit2.op = GalriVik.DataqueryOps.InQuery
            crit2.StaticInValues = values
        End If
    End Sub
#End Region

#Region "where col is null"
    ''' <summary>
    ''' Adds its criterion on every call with no guard; String.Empty only fills the value argument,
    ''' since a null test needs no operand.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Scale_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub
#End Region

#Region "where col is not null"
    ''' <summary>
    ''' Same shape as the IsNull filter, differing only in the ISNOTNULL operator.
    ''' </summary>
    Public Sub SetWhere_Ref_Scale_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Scale_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
#End Region

#Region "where col = val"
    ''' <summary>
    ''' A string column needs no parsing, so the blank check is the only guard; a padded value such
    ''' as " abc " is passed on untrimmed.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
#End Region

#Region "where col contains"
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria,
    ''' which the plain equality call omits. No wildcard characters are added to the value here, so
    ''' any pattern building happens inside AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End Sub
#End Region

#Region "where col like 'val%' (starts with)"
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End Sub
#End Region

#Region "where col like '%val' (ends with)"
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End Sub
#End Region

#Region "where upper(col) = upper('val')"
    ''' <summary>
    ''' Identical to the exact-match call except for the trailing True flag; the region heading
    ''' describes the result as upper(col) = upper('val').
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
#End Region

#Region "where col = val - Uses query option - for use with QueryFramework"
    ''' <summary>
    ''' Maps an option code to one of the dedicated operators: "C" contains, "E" exact, "SW" starts
    ''' with, "EW" ends with, "ENC" equality with the True flag. An empty option, or Nothing, which
    ''' VB string equality treats as empty, takes the exact branch. Any other code adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Branches are tested in order and the first match wins, so the order decides where an
        ' empty option goes.
        If QueryOption = "C" Then 'Value contains 
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Value equals 
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Value starts with
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then 'Value ends with
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
#End Region

#Region "where col in (val, val,val)"
    ''' <summary>
    ''' Same shape as the ID list filter; the items are strings and none of them is checked, so only
    ''' an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit2 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit2.colname = "Name_TX"
            crit2.op = GalriVik.DataqueryOps.InQuery
            crit2.StaticInValues = values
        End If
    End Sub
#End Region

#Region "where col is null"
    ''' <summary>
    ''' Unconditional, like every IsNull method here, so each call contributes one criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
#End Region

#Region "where col is not null"
    ''' <summary>
    ''' Unconditional counterpart of the Name_TX IsNull filter.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
#End Region

#Region "where col = val"
    ''' <summary>
    ''' IsDate and CDate parse using the current culture's date formats. The criterion is a plain
    ''' equality through AddCriteria, which never sets TruncDate, unlike the DateTrunc and Range
    ''' methods.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
#End Region

#Region "where col between value1 and value2 - truncate date capability"
    ''' <summary>
    ''' The two-argument form fixes TruncDateField to True, so callers that don't choose get the
    ''' truncating behaviour.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Chooses between two criteria. If both strings parse as dates, a BETWEEN with value and
    ''' Endvalue is added. If only the start parses, because the end is blank, Nothing or not a
    ''' date, it falls back to equality on the start date. A start that is Nothing, blank or
    ''' unparsable adds nothing. Only StartValue is checked for Nothing before Trim; EndValue is
    ''' handed only to IsDate, which returns False for Nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing Then Return
        If String.IsNullOrEmpty(StartValue.Trim()) Then Return
        ' AndAlso keeps CDate(EndValue) from running unless both strings parse. The order of start
        ' and end is not checked, so a start later than the end is passed on as given.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.BETWEEN
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                ' Only this single-date branch sets DataType; the BETWEEN branch above leaves it
                ' as NewQueryCriteria supplies it.
                .DataType = "DateTime"
            End With
        End If
    End Sub
#End Region

#Region "where truncdate(col) = value"
    ''' <summary>
    ''' Gives the same criterion as the single-date branch of the Range method with TruncDateField
    ''' forced to True. It uses NewQueryCriteria because that is the only path in this class that
    ''' sets TruncDate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then
            Return
        End If
        If String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
#End Region

#Region "where col > val"
    ''' <summary>
    ''' Takes an already typed DateTime, so there is no parsing or blank check and every call adds a
    ''' criterion; passing Nothing gives DateTime.MinValue, which is still added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
            m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub
#End Region

#Region "where col < val"
    ''' <summary>
    ''' Like GreaterThan, no guard applies and TruncDate is never set on this criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LESSTHAN)
    End Sub
#End Region

#Region "where col is null"
    ''' <summary>
    ''' Unconditional null test on Creat_DT, tagged "DateTime".
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNULL)
    End Sub
#End Region

#Region "where col is not null"
    ''' <summary>
    ''' Unconditional not-null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
#End Region


#Region "where col = val"
    ''' <summary>
    ''' Exact match on Creat_BY with only the blank guard; the value is not trimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
#End Region

#Region "where col contains"
    ''' <summary>
    ''' Adds the trailing True flag, like the other partial-match methods.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End Sub
#End Region

#Region "where col like 'val%' (starts with)"
    ''' <summary>
    ''' Same guards as Contains, with the STARTSWITH operator.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End Sub
#End Region

#Region "where col like '%val' (ends with)"
    ''' <summary>
    ''' Same guards as Contains, with the ENDSWITH operator.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End Sub
#End Region

#Region "where upper(col) = upper('val')"
    ''' <summary>
    ''' Equality with the trailing True flag, as for Name_TX.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
#End Region

#Region "where col = val - Uses query option - for use with QueryFramework"
    ''' <summary>
    ''' Same option codes and order of tests as the Name_TX dispatcher; an unknown code leaves the
    ''' query unchanged.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
         If QueryOption = "C" Then 'Value contains 
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Value equals 
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then 'Value starts with
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then 'Value ends with
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
         ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
         End If
     End Sub
#End Region

#Region "where col in (val, val,val)"
    ''' <summary>
    ''' Values Nothing fails at Count; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit2 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit2.colname = "Creat_BY"
            crit2.op = GalriVik.DataqueryOps.InQuery
            crit2.StaticInValues = values
        End If
    End Sub
#End Region

#Region "where col is null"
    ''' <summary>
    ''' No guard, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
            m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
#End Region

#Region "where col is not null"
    ''' <summary>
    ''' No guard, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
            m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
#End Region

#Region "where col = val"
    ''' <summary>
    ''' Culture-dependent parse as for Creat_DT; an unparsable string adds nothing and no TruncDate
    ''' flag is set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
#End Region

#Region "where col between value1 and value2 - truncate date capability"
    ''' <summary>
    ''' Defaults TruncDateField to True, mirroring the Creat_DT overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same selection as the Creat_DT range: both dates give BETWEEN, a valid start alone gives
    ''' equality on the start, and anything else adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing Then Return
        If String.IsNullOrEmpty(StartValue.Trim()) Then Return
         ' AndAlso ensures CDate(EndValue) runs only once both strings are known to parse.
         If IsDate(StartValue) AndAlso IsDate(EndValue) Then
             With m_DataQuery.NewQueryCriteria()
                 .colname = "Mod_DT"
                 .value = CDate(StartValue)
                 .Endvalue = CDate(EndValue)
                 .op = GalriVik.DataqueryOps.BETWEEN
                 .TruncDate = TruncDateField
             End With
         ElseIf IsDate(StartValue) Then
             With m_DataQuery.NewQueryCriteria()
                 .colname = "Mod_DT"
                 .value = CDate(StartValue)
                 .op = GalriVik.DataqueryOps._Equals
                 .TruncDate = TruncDateField
                 .DataType = "DateTime"
             End With
         End If
     End Sub
#End Region

#Region "where truncdate(col) = value"
    ''' <summary>
    ''' Always sets TruncDate to True; the untruncated equality is SetWhere_Mod_DT_Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
            If value Is Nothing Then
                Return
            End If
            If String.IsNullOrEmpty(value.Trim()) Then
                Return
            End If
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_DT"
                    .value = CDate(value)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End Sub
#End Region

#Region "where col > val"
    ''' <summary>
    ''' Typed parameter, so there is no parse or blank guard and DateTime.MinValue from Nothing is
    ''' still added.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub
#End Region

#Region "where col < val"
    ''' <summary>
    ''' Same unguarded form as GreaterThan, with the LESSTHAN operator.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
            m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LESSTHAN)
    End Sub
#End Region

#Region "where col is null"
    ''' <summary>
    ''' Unconditional null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
         m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNULL)
    End Sub
#End Region

#Region "where col is not null"
    ''' <summary>
    ''' Unconditional not-null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
       m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
#End Region


#Region "where col = val"
    ''' <summary>
    ''' Exact match on Mod_BY with only the blank guard.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
#End Region

#Region "where col contains"
    ''' <summary>
    ''' Partial match; the trailing True flag is passed as for the other columns.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End Sub
#End Region

#Region "where col like 'val%' (starts with)"
    ''' <summary>
    ''' Same guards, STARTSWITH operator.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End Sub
#End Region

#Region "where col like '%val' (ends with)"
    ''' <summary>
    ''' Same guards, ENDSWITH operator.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End Sub
#End Region

#Region "where upper(col) = upper('val')"
    ''' <summary>
    ''' Equality with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
#End Region

#Region "where col = val - Uses query option - for use with QueryFramework"
    ''' <summary>
    ''' Same option dispatch as Name_TX; codes are compared as whole strings, so "SW" must arrive
    ''' exactly as written.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
         If QueryOption = "C" Then 'Value contains 
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Value equals 
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then 'Value starts with
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then 'Value ends with
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
         ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
         End If
     End Sub
#End Region

#Region "where col in (val, val,val)"
    ''' <summary>
    ''' Same list criterion shape as the other columns; the items are not checked.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit2 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit2.colname = "Mod_BY"
            crit2.op = GalriVik.DataqueryOps.InQuery
            crit2.StaticInValues = values
        End If
    End Sub
#End Region

#Region "where col is null"
    ''' <summary>
    ''' Unconditional null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
         m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
#End Region

#Region "where col is not null"
    ''' <summary>
    ''' Unconditional not-null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
       m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
#End Region

#Region "where col = val"
    ''' <summary>
    ''' Handled as free text: nothing restricts the value to a fixed set, so whatever non-blank
    ''' string is given is passed on unchanged.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
#End Region

#Region "where col contains"
    ''' <summary>
    ''' Partial matching on a flag column follows the same generated pattern as on the text columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End Sub
#End Region

#Region "where col like 'val%' (starts with)"
    ''' <summary>
    ''' Same guards, STARTSWITH operator.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End Sub
#End Region

#Region "where col like '%val' (ends with)"
    ''' <summary>
    ''' Same guards, ENDSWITH operator.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End Sub
#End Region

#Region "where upper(col) = upper('val')"
    ''' <summary>
    ''' Equality with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
#End Region

#Region "where col = val - Uses query option - for use with QueryFramework"
    ''' <summary>
    ''' Same option dispatch as the other string columns; an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
         If QueryOption = "C" Then 'Value contains 
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Value equals 
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then 'Value starts with
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then 'Value ends with
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
         ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
         End If
     End Sub
#End Region

#Region "where col in (val, val,val)"
    ''' <summary>
    ''' Only an empty list is skipped; a list holding blank strings still yields a criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit2 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit2.colname = "Activ_YN"
            crit2.op = GalriVik.DataqueryOps.InQuery
            crit2.StaticInValues = values
        End If
    End Sub
#End Region

#Region "where col is null"
    ''' <summary>
    ''' Unconditional null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
         m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
#End Region

#Region "where col is not null"
    ''' <summary>
    ''' Unconditional not-null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
       m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
#End Region

#Region "where col = val"
    ''' <summary>
    ''' Free-text equality on Default_YN with only the blank guard.
    ''' </summary>
    Public Sub SetWhere_Default_YN_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Default_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
#End Region

#Region "where col contains"
    ''' <summary>
    ''' Partial match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Default_YN_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Default_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End Sub
#End Region

#Region "where col like 'val%' (starts with)"
    ''' <summary>
    ''' Same guards, STARTSWITH operator.
    ''' </summary>
    Public Sub SetWhere_Default_YN_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Default_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End Sub
#End Region

#Region "where col like '%val' (ends with)"
    ''' <summary>
    ''' Same guards, ENDSWITH operator.
    ''' </summary>
    Public Sub SetWhere_Default_YN_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Default_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End Sub
#End Region

#Region "where upper(col) = upper('val')"
    ''' <summary>
    ''' Equality with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Default_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Default_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
#End Region

#Region "where col = val - Uses query option - for use with QueryFramework"
    ''' <summary>
    ''' Same option dispatch as the other string columns, with an empty option taking the exact
    ''' branch.
    ''' </summary>
    Public Sub SetWhere_Default_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
         If QueryOption = "C" Then 'Value contains 
            m_DataQuery.AddCriteria("Default_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Value equals 
            m_DataQuery.AddCriteria("Default_YN", value, "String", GalriVik.DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then 'Value starts with
            m_DataQuery.AddCriteria("Default_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then 'Value ends with
            m_DataQuery.AddCriteria("Default_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
         ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
         End If
     End Sub
#End Region

#Region "where col in (val, val,val)"
    ''' <summary>
    ''' Values Nothing fails at Count; an empty list adds nothing and the items are not checked.
    ''' </summary>
    Public Sub SetWhere_Default_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit2 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit2.colname = "Default_YN"
            crit2.op = GalriVik.DataqueryOps.InQuery
            crit2.StaticInValues = values
        End If
    End Sub
#End Region

#Region "where col is null"
    ''' <summary>
    ''' Unconditional null test on Default_YN.
    ''' </summary>
    Public Sub SetWhere_Default_YN_IsNull()
         m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
#End Region

#Region "where col is not null"
    ''' <summary>
    ''' Unconditional not-null test on Default_YN.
    ''' </summary>
    Public Sub SetWhere_Default_YN_IsNotNull()
       m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub
#End Region

End Class
