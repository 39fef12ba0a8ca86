Option Explicit On
Option Infer Off
Imports GalriVik

''' <summary>
''' Each SetWhere_ call adds at most one condition to m_DataQuery, which comes from BaseQueryHelper.
''' Input that fails a guard is dropped without any error, so a blank search field simply adds no
''' filter. Nothing in this class removes a condition once it is added.
''' </summary>
Public Class V_CustomerBalanceInfoQueryHelper
    Inherits BaseQueryHelper
#Region "       Where Sale_ID"
    ''' <summary>
    '''  Add a query parameter against the Sale_ID column
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        ' Nothing, empty and whitespace-only text add no condition. Zero also counts as no filter:
        ' "0" or "0.00" adds nothing, so this method cannot select a Sale_ID of zero.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            ' IsNumeric has already accepted the text before CDec reads it. For example, " 42 "
            ' passes the guard and becomes 42D.
            m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Sale_ID column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        ' Unlike Equals, this guard lets zero through, so "0" adds a greater-than-zero condition.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsNumeric(value)) Then
            ' The checked text goes on as given, not as a converted Decimal. The "Decimal" tag
            ' travels with it.
            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Sale_ID column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because reading Count on Nothing throws
        ' NullReferenceException. An empty list adds no condition.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Sale_ID"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the Sale_ID column
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        ' This needs no input, so it always adds the condition.
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the Sale_ID column
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where Cust_ID"
    ''' <summary>
    '''  Add a query parameter against the Cust_ID column
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' Blank text and any value equal to zero add nothing. A Cust_ID of zero cannot be matched
        ' through this method.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            ' For example, "7" becomes 7D. CDec runs only after IsNumeric and the zero test have
            ' both passed.
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Cust_ID column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        ' Zero is allowed here, unlike in Equals, so "0" gives a greater-than-zero condition on
        ' Cust_ID.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsNumeric(value)) Then
            ' The raw text is passed, with "Decimal" naming its type.
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Cust_ID column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException on Count. An empty list adds nothing.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Cust_ID"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the Cust_ID column
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        ' This always adds the condition, because there is no input to check.
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the Cust_ID column
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where Amnt_NR"
    ''' <summary>
    '''  Add a query parameter against the Amnt_NR column
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        ' This treats an amount of zero as no filter. "0", "0.0" and " 0 " all add nothing, so a
        ' zero Amnt_NR cannot be selected by equality here.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            ' For example, "12.50" becomes 12.5D before it is added.
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Amnt_NR column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        ' Zero and negative numbers both pass this guard. For example, "-5" adds a
        ' greater-than-minus-five condition.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsNumeric(value)) Then
            ' The text is passed unconverted, tagged "Decimal".
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Amnt_NR column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        ' The caller must pass a list, not Nothing. An empty list adds no condition.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Amnt_NR"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the Amnt_NR column
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        ' This always adds the condition, with no input needed.
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the Amnt_NR column
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where PymtType"
    ''' <summary>
    '''  Add a query parameter against the PymtType column
    ''' </summary>
    Public Sub SetWhere_PymtType_Equals(ByVal value As String)
        ' Whitespace-only text adds nothing. Any other value goes on untrimmed, so leading and
        ' trailing spaces become part of the match.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the PymtType column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_PymtType_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase all pass the trailing True. Equals
            ' does not.
            m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the PymtType column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_PymtType_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' The value is passed untrimmed, like every other string method in this class.
            m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the PymtType column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_PymtType_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Blank text adds nothing. Otherwise this matches the Contains call except for the
            ' operator.
            m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the PymtType column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_PymtType_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This is the same call as Equals apart from the trailing True.
            m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the PymtType column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    ''' <param name="QueryOption">Use the following values to specify the non-default query comparision operator: C --> Contains, 
    ''' E --> Exact match, SW --> Starts With, EW --> Ends With, ENC --> Exact match No Case </param>
    Public Sub SetWhere_PymtType(ByVal value As String, ByVal QueryOption As String)
        ' The blank check runs before the option is read, so a blank value adds nothing whatever
        ' the option.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Option codes must match whole: "C" selects Contains, while "Contains" or "CX" select
            ' nothing. A code not handled below adds no condition and raises no error.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" maps to StartsWith with the trailing True, the same as
                ' SetWhere_PymtType_StartsWith.
                m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PymtType", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the PymtType column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_PymtType_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException on Count. An empty list adds nothing.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "PymtType"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the PymtType column
    ''' </summary>
    Public Sub SetWhere_PymtType_IsNull()
        ' This always adds the condition. The String.Empty argument fills the value slot.
        m_DataQuery.AddCriteria("PymtType", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the PymtType column
    ''' </summary>
    Public Sub SetWhere_PymtType_IsNotNull()
        m_DataQuery.AddCriteria("PymtType", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where Pay_DT"
    ''' <summary>
    '''  Add a query parameter against the Pay_DT column
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Equals(ByVal value As String)
        ' IsDate filters out text that is not a date, so a mistyped date is ignored instead of
        ' reported.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsDate(value)) Then
            ' No TruncDate flag is set on this path, unlike DateTrunc and Range.
            m_DataQuery.AddCriteria("Pay_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Pay_DT column
    ''' </summary>
    ''' <param name="StartValue">A String that represents the start value of the corresponding database field to begin the range of matching values, inclusive</param>
    ''' <param name="EndValue">A String that represents the end value of the corresponding database field to end the range of matching values, inclusive</param>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This two-argument form passes True for TruncDateField.
        SetWhere_Pay_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Pay_DT column
    ''' </summary>
    ''' <param name="StartValue">A String that represents the start value of the corresponding database field to begin the range of matching values, inclusive</param>
    ''' <param name="EndValue">A String that represents the end value of the corresponding database field to end the range of matching values, inclusive</param>
    ''' <param name="TruncDateField">A Boolean value that indicates whether or not the database field's value should be truncated to a date value before
    ''' comparison. Defaults to True.</param>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for Nothing or blank. Without a start, nothing is added, even
        ' when EndValue holds a valid date.
        If (StartValue IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' A Between condition needs both ends to parse. IsDate(Nothing) is False, so a Nothing
            ' EndValue falls through to the single-date branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Pay_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    ' Nothing checks that the start comes first. Reversed bounds are passed on as
                    ' given.
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Pay_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    ' The caller's TruncDateField is honoured here as well, so the single-date
                    ' fallback follows the same truncation choice as the range.
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Pay_DT column that truncates the date value
    ''' of both the database field value and the Value parameter before comparing for equality.
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Pay_DT_DateTrunc(ByVal value As String)
        ' Blank text or text that is not a date adds nothing.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsDate(value)) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Pay_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                ' TruncDate is always True here, whatever the caller of Range would choose.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Pay_DT column
    ''' </summary>
    ''' <param name="value">A Date that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Pay_DT_GreaterThan(ByVal value As Date)
        ' value is a Date, so there is no parsing and no blank check. A Nothing argument arrives
        ' as the default Date (Date.MinValue) and is still added.
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Pay_DT column
    ''' </summary>
    ''' <param name="value">A Date that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Pay_DT_LessThan(ByVal value As Date)
        ' This has no guard, so every call adds a condition, including one with the default Date.
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the Pay_DT column
    ''' </summary>
    Public Sub SetWhere_Pay_DT_IsNull()
        ' This always adds the condition. The value slot holds String.Empty, not a Date.
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the Pay_DT column
    ''' </summary>
    Public Sub SetWhere_Pay_DT_IsNotNull()
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where Creat_DT"
    ''' <summary>
    '''  Add a query parameter against the Creat_DT column
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Unparseable or blank text adds nothing. Only text IsDate accepts reaches CDate.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsDate(value)) Then
            ' This equality carries no TruncDate flag, unlike Creat_DT_DateTrunc.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Creat_DT column
    ''' </summary>
    ''' <param name="StartValue">A String that represents the start value of the corresponding database field to begin the range of matching values, inclusive</param>
    ''' <param name="EndValue">A String that represents the end value of the corresponding database field to end the range of matching values, inclusive</param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This delegates with TruncDateField True.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Creat_DT column
    ''' </summary>
    ''' <param name="StartValue">A String that represents the start value of the corresponding database field to begin the range of matching values, inclusive</param>
    ''' <param name="EndValue">A String that represents the end value of the corresponding database field to end the range of matching values, inclusive</param>
    ''' <param name="TruncDateField">A Boolean value that indicates whether or not the database field's value should be truncated to a date value before
    ''' comparison. Defaults to True.</param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A missing or blank StartValue adds nothing, even when EndValue is a valid date.
        If (StartValue IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' Both ends must pass IsDate for Between. A Nothing or invalid EndValue drops to the
            ' equality branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    ' The bounds are passed in the order given, with no check that start precedes
                    ' end.
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Creat_DT column that truncates the date value
    ''' of both the database field value and the Value parameter before comparing for equality.
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsDate(value)) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                ' This always truncates, independent of any TruncDateField setting.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Creat_DT column
    ''' </summary>
    ''' <param name="value">A Date that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' There is no guard, so the default Date is added like any other value.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Creat_DT column
    ''' </summary>
    ''' <param name="value">A Date that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' This always adds a condition, because a Date argument cannot be blank.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the Creat_DT column
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' This always adds the condition.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the Creat_DT column
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where Reg_Num_NR"
    ''' <summary>
    '''  Add a query parameter against the Reg_Num_NR column
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        ' Blank text and any numeric zero add nothing. A Reg_Num_NR of zero cannot be matched
        ' here.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            ' For example, "3" becomes 3D.
            m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Reg_Num_NR column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        ' "0" passes this guard and adds a greater-than-zero condition.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsNumeric(value)) Then
            ' The checked text is passed as is, with the "Decimal" tag.
            m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Reg_Num_NR column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
        ' values must be a list. Nothing throws on Count, and an empty list adds no condition.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Reg_Num_NR"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the Reg_Num_NR column
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        ' This always adds the condition.
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the Reg_Num_NR column
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where pos_sale_nr"
    ''' <summary>
    '''  Add a query parameter against the pos_sale_nr column
    ''' </summary>
    Public Sub SetWhere_pos_sale_nr_Equals(ByVal value As String)
        ' Zero counts as no filter. "0" or "0.00" adds nothing, so pos_sale_nr zero is not
        ' searchable by equality.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            ' For example, "1001" becomes 1001D. Only text that IsNumeric accepted reaches CDec.
            m_DataQuery.AddCriteria("pos_sale_nr", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the pos_sale_nr column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_pos_sale_nr_GreaterThan(ByVal value As String)
        ' Zero and negative values pass here, unlike in Equals.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsNumeric(value)) Then
            ' The raw text goes on with the "Decimal" tag.
            m_DataQuery.AddCriteria("pos_sale_nr", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the pos_sale_nr column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_pos_sale_nr_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException. An empty one adds nothing.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "pos_sale_nr"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the pos_sale_nr column
    ''' </summary>
    Public Sub SetWhere_pos_sale_nr_IsNull()
        ' This always adds the condition.
        m_DataQuery.AddCriteria("pos_sale_nr", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the pos_sale_nr column
    ''' </summary>
    Public Sub SetWhere_pos_sale_nr_IsNotNull()
        m_DataQuery.AddCriteria("pos_sale_nr", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where Card_No_TX"
    ''' <summary>
    '''  Add a query parameter against the Card_No_TX column
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_Equals(ByVal value As String)
        ' Whitespace-only text adds nothing. The value is not trimmed before it is added, so a
        ' card number typed with a trailing space keeps that space.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Card_No_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Card_No_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This is the Contains form and passes the trailing True.
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Card_No_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Card_No_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Card_No_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Card_No_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This is the EndsWith form and passes the trailing True.
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Card_No_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Card_No_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This differs from Equals only by the trailing True.
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Card_No_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    ''' <param name="QueryOption">Use the following values to specify the non-default query comparision operator: C --> Contains, 
    ''' E --> Exact match, SW --> Starts With, EW --> Ends With, ENC --> Exact match No Case </param>
    Public Sub SetWhere_Card_No_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing before any option is considered.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' An unrecognised option code adds no condition and gives no error.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Card_No_TX column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_Card_No_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count. An empty list adds nothing.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Card_No_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the Card_No_TX column
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_IsNull()
        ' This always adds the condition.
        m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the Card_No_TX column
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where Ref_Sale_Pay_CD"
    ''' <summary>
    '''  Add a query parameter against the Ref_Sale_Pay_CD column
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(ByVal value As String)
        ' Blank text is ignored. Any other text goes on untrimmed.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Ref_Sale_Pay_CD column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This passes the trailing True, as the other partial and no-case matches do.
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Ref_Sale_Pay_CD column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Ref_Sale_Pay_CD column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Ref_Sale_Pay_CD column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This is the same call as Equals with the trailing True added.
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Ref_Sale_Pay_CD column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    ''' <param name="QueryOption">Use the following values to specify the non-default query comparision operator: C --> Contains, 
    ''' E --> Exact match, SW --> Starts With, EW --> Ends With, ENC --> Exact match No Case </param>
    Public Sub SetWhere_Ref_Sale_Pay_CD(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked for blank before the option, so a blank value adds nothing under
        ' any option.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Codes are compared as whole strings. Anything not listed adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Ref_Sale_Pay_CD column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Ref_Sale_Pay_CD"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the Ref_Sale_Pay_CD column
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull()
        ' This always adds the condition.
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the Ref_Sale_Pay_CD column
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where Invoice_ID"
    ''' <summary>
    '''  Add a query parameter against the Invoice_ID column
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
        ' Blank text and zero add nothing. An Invoice_ID of zero cannot be matched here.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            ' For example, "250" becomes 250D.
            m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Invoice_ID column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)
        ' Zero passes this guard, so "0" adds a greater-than-zero condition on Invoice_ID.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsNumeric(value)) Then
            ' The text is passed unconverted, tagged "Decimal".
            m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Invoice_ID column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count. An empty list adds no condition.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Invoice_ID"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the Invoice_ID column
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNull()
        ' This always adds the condition.
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the Invoice_ID column
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where Pymt_ID"
    ''' <summary>
    '''  Add a query parameter against the Pymt_ID column
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_Equals(ByVal value As String)
        ' Zero is treated as no filter. "0" adds nothing, so Pymt_ID zero cannot be selected by
        ' equality.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            ' For example, "88" becomes 88D before it is added.
            m_DataQuery.AddCriteria("Pymt_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Pymt_ID column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Pymt_ID_GreaterThan(ByVal value As String)
        ' "0" and negative text pass this guard, unlike in Equals.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
              AndAlso (IsNumeric(value)) Then
            ' The raw text goes on with the "Decimal" tag.
            m_DataQuery.AddCriteria("Pymt_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Pymt_ID column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_Pymt_ID_IN_List(ByVal values As List(Of String))
        ' values must be a list, since Nothing throws on Count. An empty list adds nothing.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Pymt_ID"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the Pymt_ID column
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IsNull()
        ' This always adds the condition.
        m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the Pymt_ID column
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IsNotNull()
        m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where InvoiceNo_TX"
    ''' <summary>
    '''  Add a query parameter against the InvoiceNo_TX column
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Equals(ByVal value As String)
        ' Whitespace-only text adds nothing. Surrounding spaces in other text stay in the value.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the InvoiceNo_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_InvoiceNo_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This passes the trailing True, like the other partial matches.
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the InvoiceNo_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_InvoiceNo_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the InvoiceNo_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_InvoiceNo_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the InvoiceNo_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_InvoiceNo_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This differs from Equals only by the trailing True.
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the InvoiceNo_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    ''' <param name="QueryOption">Use the following values to specify the non-default query comparision operator: C --> Contains, 
    ''' E --> Exact match, SW --> Starts With, EW --> Ends With, ENC --> Exact match No Case </param>
    Public Sub SetWhere_InvoiceNo_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever QueryOption holds.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the InvoiceNo_TX column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_InvoiceNo_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count. An empty list adds nothing.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "InvoiceNo_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the InvoiceNo_TX column
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IsNull()
        ' This always adds the condition.
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the InvoiceNo_TX column
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IsNotNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where Pay_CD"
    ''' <summary>
    '''  Add a query parameter against the Pay_CD column
    ''' </summary>
    Public Sub SetWhere_Pay_CD_Equals(ByVal value As String)
        ' Blank text is ignored. Other text is passed untrimmed.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Pay_CD column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Pay_CD_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This passes the trailing True.
            m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Pay_CD column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Pay_CD_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Pay_CD column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Pay_CD_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Pay_CD column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Pay_CD_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This is the same as Equals plus the trailing True.
            m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Pay_CD column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    ''' <param name="QueryOption">Use the following values to specify the non-default query comparision operator: C --> Contains, 
    ''' E --> Exact match, SW --> Starts With, EW --> Ends With, ENC --> Exact match No Case </param>
    Public Sub SetWhere_Pay_CD(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing before the option is read.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' An option outside C, E, SW, EW and ENC adds no condition.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Pay_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Pay_CD column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_Pay_CD_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no condition.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Pay_CD"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the Pay_CD column
    ''' </summary>
    Public Sub SetWhere_Pay_CD_IsNull()
        ' This always adds the condition.
        m_DataQuery.AddCriteria("Pay_CD", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the Pay_CD column
    ''' </summary>
    Public Sub SetWhere_Pay_CD_IsNotNull()
        m_DataQuery.AddCriteria("Pay_CD", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where Doc_Num_TX"
    ''' <summary>
    '''  Add a query parameter against the Doc_Num_TX column
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_Equals(ByVal value As String)
        ' Whitespace-only text adds nothing. Otherwise the value is passed as typed, spaces
        ' included.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Doc_Num_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Doc_Num_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This passes the trailing True, like the other partial and no-case forms.
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Doc_Num_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Doc_Num_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Doc_Num_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Doc_Num_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Doc_Num_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Doc_Num_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This differs from Equals only by the trailing True.
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Doc_Num_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    ''' <param name="QueryOption">Use the following values to specify the non-default query comparision operator: C --> Contains, 
    ''' E --> Exact match, SW --> Starts With, EW --> Ends With, ENC --> Exact match No Case </param>
    Public Sub SetWhere_Doc_Num_TX(ByVal value As String, ByVal QueryOption As String)
        ' The blank check comes first, so no option adds anything for a blank value.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Doc_Num_TX column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_Doc_Num_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count. An empty list adds nothing.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Doc_Num_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the Doc_Num_TX column
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_IsNull()
        ' This always adds the condition.
        m_DataQuery.AddCriteria("Doc_Num_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the Doc_Num_TX column
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_IsNotNull()
        m_DataQuery.AddCriteria("Doc_Num_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where Ref_Customer_CD"
    ''' <summary>
    '''  Add a query parameter against the Ref_Customer_CD column
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_CD_Equals(ByVal value As String)
        ' Blank text adds nothing. Any other text is kept untrimmed.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Ref_Customer_CD column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Ref_Customer_CD_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This passes the trailing True.
            m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Ref_Customer_CD column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Ref_Customer_CD_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Ref_Customer_CD column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Ref_Customer_CD_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Ref_Customer_CD column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Ref_Customer_CD_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This is the Equals call with the trailing True added.
            m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Ref_Customer_CD column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    ''' <param name="QueryOption">Use the following values to specify the non-default query comparision operator: C --> Contains, 
    ''' E --> Exact match, SW --> Starts With, EW --> Ends With, ENC --> Exact match No Case </param>
    Public Sub SetWhere_Ref_Customer_CD(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' An unknown option code is silently ignored.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Ref_Customer_CD column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_Ref_Customer_CD_IN_List(ByVal values As List(Of String))
        ' values must be a list. An empty one adds nothing.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Ref_Customer_CD"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the Ref_Customer_CD column
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_CD_IsNull()
        ' This always adds the condition.
        m_DataQuery.AddCriteria("Ref_Customer_CD", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the Ref_Customer_CD column
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Customer_CD", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where FullName"
    ''' <summary>
    '''  Add a query parameter against the FullName column
    ''' </summary>
    Public Sub SetWhere_FullName_Equals(ByVal value As String)
        ' Whitespace-only text adds nothing. A name with surrounding spaces is matched with those
        ' spaces.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the FullName column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_FullName_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This passes the trailing True.
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the FullName column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_FullName_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the FullName column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_FullName_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the FullName column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_FullName_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This differs from Equals only by the trailing True.
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the FullName column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    ''' <param name="QueryOption">Use the following values to specify the non-default query comparision operator: C --> Contains, 
    ''' E --> Exact match, SW --> Starts With, EW --> Ends With, ENC --> Exact match No Case </param>
    Public Sub SetWhere_FullName(ByVal value As String, ByVal QueryOption As String)
        ' The blank check comes before the option, so a blank name adds nothing.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the FullName column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_FullName_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count. An empty list adds nothing.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "FullName"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the FullName column
    ''' </summary>
    Public Sub SetWhere_FullName_IsNull()
        ' This always adds the condition.
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the FullName column
    ''' </summary>
    Public Sub SetWhere_FullName_IsNotNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where Activ_YN"
    ''' <summary>
    '''  Add a query parameter against the Activ_YN column
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Blank text adds nothing. The value is passed untrimmed.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Activ_YN column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This passes the trailing True, like the other partial matches.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Activ_YN column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Activ_YN column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Activ_YN column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This is the same call as Equals plus the trailing True.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Activ_YN column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    ''' <param name="QueryOption">Use the following values to specify the non-default query comparision operator: C --> Contains, 
    ''' E --> Exact match, SW --> Starts With, EW --> Ends With, ENC --> Exact match No Case </param>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing under any option.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Activ_YN column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no condition.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Activ_YN"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the Activ_YN column
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        ' This always adds the condition.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the Activ_YN column
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region "       Where Check_TX"
    ''' <summary>
    '''  Add a query parameter against the Check_TX column
    ''' </summary>
    Public Sub SetWhere_Check_TX_Equals(ByVal value As String)
        ' Whitespace-only text adds nothing. Other text keeps its surrounding spaces.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Check_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Check_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This passes the trailing True.
            m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Check_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Check_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Check_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Check_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Check_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    Public Sub SetWhere_Check_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This differs from Equals only by the trailing True.
            m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Check_TX column
    ''' </summary>
    ''' <param name="value">A String that represents the value of the corresponding database field to match against</param>
    ''' <param name="QueryOption">Use the following values to specify the non-default query comparision operator: C --> Contains, 
    ''' E --> Exact match, SW --> Starts With, EW --> Ends With, ENC --> Exact match No Case </param>
    Public Sub SetWhere_Check_TX(ByVal value As String, ByVal QueryOption As String)
        ' The blank check runs first, so a blank value adds nothing whatever the option.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Option codes must match whole. Anything else adds nothing and raises no error.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add a query parameter against the Check_TX column
    ''' </summary>
    ''' <param name="values">A list of String objects that represents the values of the corresponding database field to match against</param>
    Public Sub SetWhere_Check_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count. An empty list adds nothing.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Check_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Add a Is NULL query parameter against the Check_TX column
    ''' </summary>
    Public Sub SetWhere_Check_TX_IsNull()
        ' This always adds the condition.
        m_DataQuery.AddCriteria("Check_TX", String.Empty, "String", DataqueryOps.IsNULL)
    End Sub
    ''' <summary>
    ''' Add an Is Not NULL query paramter against the Check_TX column
    ''' </summary>
    Public Sub SetWhere_Check_TX_IsNotNull()
        m_DataQuery.AddCriteria("Check_TX", String.Empty, "String", DataqueryOps.IsNotNULL)
    End Sub
#End Region
End Class
