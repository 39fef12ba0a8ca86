' Turns raw caller values into query conditions on a set of department columns, one group of
' SetWhere methods per column. Each method names the column, picks an operator from DataqueryOps
' and a type tag ("Decimal", "String" or "DateTime"). It then records the condition on the
' inherited query object, either through AddCriteria or by filling in the object returned by
' NewQueryCriteria. String inputs are checked first: a Nothing, blank, non-numeric or non-date
' value makes the method return without adding anything. Callers can therefore pass unfilled form
' fields, and only filled ones become conditions. Every method works on the same query object, so
' a caller builds a compound filter by calling several of them.
Imports GalriVik

''' <summary>
''' Numeric ID and size columns use "Decimal" and reject zero on equality. Text columns also offer
''' partial matches, case-insensitive equality and an option-code dispatcher. Date columns offer
''' ranges, truncated-date equality and strict DateTime bounds.
''' </summary>
Public Class HQDeptQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Only the implicit base constructor runs. m_DataQuery and DataQuery are not declared in this
    ''' class, so their setup happens outside it.
    ''' </summary>
    Public Sub New()

    End Sub


#Region "Dept_ID"

    ''' <summary>
    ''' Rejects Nothing, blank or non-numeric input, then converts to Decimal. For example, "12"
    ''' adds Dept_ID = 12D, while "abc" or "   " adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        ' A zero value is treated as "no filter", so "0" or "0.00" (CDbl gives 0) add no
        ' condition. No caller can filter Dept_ID = 0 through this method.
        If CDbl(value) = 0 Then Return
        ' The Decimal from CDec goes to the query, not the original string.
        m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Dept_ID字段使用[大于]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        ' Unlike Equals, the original string is passed unconverted and zero is not filtered out.
        ' For example, "0" adds Dept_ID > 0.
        m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' values must not be Nothing, because Count is read without a check. An empty list adds no
    ''' condition.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
        If values.Count <= 0 Then Return
        ' Uses MyBase.DataQuery rather than m_DataQuery and fills in the returned criteria object
        ' field by field. No AddCriteria call follows, and DataType is left unset.
        Dim c1 = MyBase.DataQuery.NewQueryCriteria()
        c1.colname = "Dept_ID"
        c1.op = DataqueryOps.InQuery
        ' The caller's list object itself is assigned, so later changes to that list are seen
        ' through StaticInValues. Items are not checked for being numeric.
        c1.StaticInValues = values
    End Sub

    ''' <summary>
    ''' There is no input, so a condition is always added; String.Empty only fills the value slot
    ''' that AddCriteria takes.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Name_TX"

    ''' <summary>
    ''' Only the blank test uses Trim; the untrimmed value is sent, so " A " keeps its spaces. The
    ''' trailing True argument used by the partial-match methods is omitted here.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Name_TX字段使用[Contains包含]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Partial matches pass True as the extra AddCriteria argument, as the ENC option does for
        ' equality.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Name_TX字段使用[开始部分匹配]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Name_TX字段使用[结尾部分匹配]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Same call as Name_TX_Equals except for the trailing True, which the dispatcher's
    ''' documentation gives as the case-insensitive form (ENC).
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' 字段(Name_TX)使用用户指定的查询选项构建查询条件
    ''' </summary>
    ''' <param name="value">匹配值</param>
    ''' <param name="QueryOption">匹配选项：C-包含,E-等于,SW-开头匹配,EW-结尾部分匹配,ENC-等于忽略大小写(Exaf Match No Case Sensitive)</param>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        ' Maps the option code to an operator. Comparison uses the VB "=" operator, where a
        ' Nothing string equals String.Empty, so a Nothing or empty option takes the E branch. Any
        ' other code, such as "X", adds no condition.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            ' An empty option has already been taken by the E branch above, so only the literal
            ' "ENC" reaches this call.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same rules as the Dept_ID list: a non-Nothing list is required, an empty list is ignored,
    ''' and the list reference is stored unchecked.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        If values.Count <= 0 Then Return
        Dim c1 = MyBase.DataQuery.NewQueryCriteria()
        c1.colname = "Name_TX"
        c1.op = DataqueryOps.InQuery
        c1.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the condition; String.Empty stands in for the unused value argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Creat_DT"

    ''' <summary>
    ''' Requires parseable date text. The full CDate value, including any time part, is matched with
    ''' no truncation flag set.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) = False Then Return
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Creat_DT字段使用[Between范围]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDate to True, so range bounds are matched on the date part per the
        ' parameter documentation.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Creat_DT字段使用[Between范围]运算符构建查询条件
    ''' </summary>
    ''' <param name="TruncDateField">在查询时是否自动清除datefield中的time portion,默认给True</param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is required; EndValue may be Nothing or blank because IsDate then
        ' returns False.
        If StartValue Is Nothing Then Return
        If String.IsNullOrEmpty(StartValue.Trim()) Then Return

        ' When both parse, a Between condition is built. This branch sets no DataType, unlike the
        ' single-date branch below. If StartValue fails to parse, nothing is added even when
        ' EndValue is valid.
        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            With dqc
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                ' Passes the caller's choice through, so the three-argument overload can keep time
                ' parts in the comparison.
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            ' Start parses but end is blank or unparseable: the range collapses to equality on the
            ' start value. With the default overload this matches the start date regardless of
            ' time.
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            With dqc
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub
    ''' <summary>
    ''' Creat_DT字段截取时间部分匹配日期
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) = False Then Return

        ' Same result as SetWhere_Creat_DT_Range(value, "") via the two-argument overload:
        ' equality with TruncDate forced True.
        Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        With dqc
            .colname = "Creat_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With


    End Sub

    ''' <summary>
    ''' Creat_DT字段使用[大于]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        ' Takes a DateTime, so no parsing or blank check is needed. The bound is strict, and
        ' pairing it with LessThan gives an open interval that excludes both ends.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Creat_DT字段使用[小于]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        ' Strict upper bound on the exact DateTime passed; no truncation flag is set.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unconditional null test; String.Empty fills the value slot.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Creat_BY"

    ''' <summary>
    ''' Untrimmed text is sent as typed, and equality is added without the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Creat_BY字段使用[Contains包含]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Partial match with the trailing True flag; blank or Nothing input adds nothing.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Creat_BY字段使用[开始部分匹配]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Creat_BY字段使用[结尾部分匹配]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Equality with the trailing True flag, the form the dispatcher maps to "ENC".
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' 字段(Creat_BY)使用用户指定的查询选项构建查询条件
    ''' </summary>
    ''' <param name="value">匹配值</param>
    ''' <param name="QueryOption">匹配选项：C-包含,E-等于,SW-开头匹配,EW-结尾部分匹配,ENC-等于忽略大小写(Exaf Match No Case Sensitive)</param>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        ' Same option mapping as Name_TX. A Nothing or empty option falls to "E" (plain equality),
        ' and unknown codes add no condition.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            ' Reached only for the literal "ENC", since an empty option stops at the E branch.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list fails at Count. An empty list is skipped. The list object is stored as given.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count <= 0 Then Return
        Dim c1 = MyBase.DataQuery.NewQueryCriteria()
        c1.colname = "Creat_BY"
        c1.op = DataqueryOps.InQuery
        c1.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the null test for Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Mod_DT"

    ''' <summary>
    ''' Date parsing as for Creat_DT: unparseable text is ignored, and the full date-time value is
    ''' compared.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) = False Then Return
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Mod_DT字段使用[Between范围]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always truncates dates.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mod_DT字段使用[Between范围]运算符构建查询条件
    ''' </summary>
    ''' <param name="TruncDateField">在查询时是否自动清除datefield中的time portion,默认给True</param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank start cancels the whole range, whatever EndValue holds.
        If StartValue Is Nothing Then Return
        If String.IsNullOrEmpty(StartValue.Trim()) Then Return

        ' Both ends valid gives Between without a DataType. A valid start alone gives truncated or
        ' exact equality, depending on TruncDateField.
        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            With dqc
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            ' Fallback when the end is missing or unparseable: equality on the start value, tagged
            ' "DateTime".
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            With dqc
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub
    ''' <summary>
    ''' Mod_DT字段截取时间部分匹配日期
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) = False Then Return

        ' Forced truncation makes this match any time on the given date.
        Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        With dqc
            .colname = "Mod_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With


    End Sub

    ''' <summary>
    ''' Mod_DT字段使用[大于]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        ' Strict lower bound; the DateTime parameter means no validation path exists.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Mod_DT字段使用[小于]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        ' Strict upper bound on the exact value passed.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Mod_BY"

    ''' <summary>
    ''' Untrimmed value, plain equality.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Mod_BY字段使用[Contains包含]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Mod_BY字段使用[开始部分匹配]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Mod_BY字段使用[结尾部分匹配]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Differs from Mod_BY_Equals only by the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' 字段(Mod_BY)使用用户指定的查询选项构建查询条件
    ''' </summary>
    ''' <param name="value">匹配值</param>
    ''' <param name="QueryOption">匹配选项：C-包含,E-等于,SW-开头匹配,EW-结尾部分匹配,ENC-等于忽略大小写(Exaf Match No Case Sensitive)</param>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        ' Dispatch as for Name_TX: an empty or Nothing option means plain equality, and an
        ' unrecognised option adds nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            ' Only "ENC" arrives here; the empty option was handled by the E branch.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The list must be non-Nothing; an empty list adds nothing, and the reference is kept as is.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count <= 0 Then Return
        Dim c1 = MyBase.DataQuery.NewQueryCriteria()
        c1.colname = "Mod_BY"
        c1.op = DataqueryOps.InQuery
        c1.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the null test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Activ_YN"

    ''' <summary>
    ''' Any non-blank text is accepted; there is no check against particular values.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Activ_YN字段使用[Contains包含]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Partial match with the trailing True flag.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Activ_YN字段使用[开始部分匹配]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Activ_YN字段使用[结尾部分匹配]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Equality with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' 字段(Activ_YN)使用用户指定的查询选项构建查询条件
    ''' </summary>
    ''' <param name="value">匹配值</param>
    ''' <param name="QueryOption">匹配选项：C-包含,E-等于,SW-开头匹配,EW-结尾部分匹配,ENC-等于忽略大小写(Exaf Match No Case Sensitive)</param>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        ' Same option mapping: "C", "E"/empty/Nothing, "SW", "EW", "ENC". Other codes add no
        ' condition.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same list rules: non-Nothing required, empty ignored, list stored unchecked.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count <= 0 Then Return
        Dim c1 = MyBase.DataQuery.NewQueryCriteria()
        c1.colname = "Activ_YN"
        c1.op = DataqueryOps.InQuery
        c1.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the null test.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Sq_Ft_NR"

    ''' <summary>
    ''' Numeric equality rules as for Dept_ID: non-numeric or zero input is ignored, and other
    ''' values go through CDec.
    ''' </summary>
    Public Sub SetWhere_Sq_Ft_NR_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        ' For example, "0" adds nothing, while "1500" adds Sq_Ft_NR = 1500D.
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Sq_Ft_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Sq_Ft_NR字段使用[大于]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Sq_Ft_NR_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        ' The raw string is sent and zero is allowed, so "0" adds Sq_Ft_NR > 0.
        m_DataQuery.AddCriteria("Sq_Ft_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Same list rules as Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Sq_Ft_NR_IN_List(values As List(Of String))
        If values.Count <= 0 Then Return
        Dim c1 = MyBase.DataQuery.NewQueryCriteria()
        c1.colname = "Sq_Ft_NR"
        c1.op = DataqueryOps.InQuery
        c1.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the null test.
    ''' </summary>
    Public Sub SetWhere_Sq_Ft_NR_IsNull()
        m_DataQuery.AddCriteria("Sq_Ft_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sq_Ft_NR_IsNotNull()
        m_DataQuery.AddCriteria("Sq_Ft_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Account_Set_ID"

    ''' <summary>
    ''' Numeric equality; a zero value means no filter.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Account_Set_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Account_Set_ID字段使用[大于]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        ' Unconverted string with zero allowed, unlike Equals.
        m_DataQuery.AddCriteria("Account_Set_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Same list rules: the list must be non-Nothing, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IN_List(values As List(Of String))
        If values.Count <= 0 Then Return
        Dim c1 = MyBase.DataQuery.NewQueryCriteria()
        c1.colname = "Account_Set_ID"
        c1.op = DataqueryOps.InQuery
        c1.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the null test.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IsNull()
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Account_Set_ID_IsNotNull()
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "StoreLiveCloud_Dept_ID"

    ''' <summary>
    ''' Numeric equality; Nothing, blank, non-numeric or zero input adds nothing.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Dept_ID_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("StoreLiveCloud_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' StoreLiveCloud_Dept_ID字段使用[大于]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Dept_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) = False Then Return
        ' Raw string and zero allowed, as for the other GreaterThan methods on numeric columns.
        m_DataQuery.AddCriteria("StoreLiveCloud_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Same list rules: non-Nothing required, empty ignored, reference stored.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Dept_ID_IN_List(values As List(Of String))
        If values.Count <= 0 Then Return
        Dim c1 = MyBase.DataQuery.NewQueryCriteria()
        c1.colname = "StoreLiveCloud_Dept_ID"
        c1.op = DataqueryOps.InQuery
        c1.StaticInValues = values
    End Sub

    ''' <summary>
    ''' Always adds the null test.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_StoreLiveCloud_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "StoreLiveCloud_LastLocalUpdate_DT"

    ''' <summary>
    ''' Parseable text only; the full date-time is compared without truncation.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) = False Then Return
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' StoreLiveCloud_LastLocalUpdate_DT字段使用[Between范围]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults to truncated matching of range bounds.
        SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' StoreLiveCloud_LastLocalUpdate_DT字段使用[Between范围]运算符构建查询条件
    ''' </summary>
    ''' <param name="TruncDateField">在查询时是否自动清除datefield中的time portion,默认给True</param>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Without a usable start, no condition is added.
        If StartValue Is Nothing Then Return
        If String.IsNullOrEmpty(StartValue.Trim()) Then Return

        ' Both ends valid gives Between with no DataType set. If only the start is valid, the Else
        ' branch adds equality instead.
        If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            With dqc
                .colname = "StoreLiveCloud_LastLocalUpdate_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            ' Fallback equality on the start value, with the caller's truncation choice.
            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            With dqc
                .colname = "StoreLiveCloud_LastLocalUpdate_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub
    ''' <summary>
    ''' StoreLiveCloud_LastLocalUpdate_DT字段截取时间部分匹配日期
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc(ByVal value As String)
        ' Rejects Nothing, blank or unparseable text before building a forced-truncation equality.
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If IsDate(value) = False Then Return

        Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        With dqc
            .colname = "StoreLiveCloud_LastLocalUpdate_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With


    End Sub

    ''' <summary>
    ''' StoreLiveCloud_LastLocalUpdate_DT字段使用[大于]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan(value As DateTime)
        ' Strict lower bound on the exact DateTime; no parsing step applies.
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' StoreLiveCloud_LastLocalUpdate_DT字段使用[小于]运算符构建查询条件
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan(value As DateTime)
        ' Strict upper bound. Used together with GreaterThan, both endpoints are excluded.
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Always adds the null test for this column.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds the not-null test; String.Empty only fills the value slot.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region


End Class
