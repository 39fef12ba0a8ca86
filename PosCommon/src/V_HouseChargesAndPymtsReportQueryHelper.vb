' Turns loosely typed filter values into criteria on the query object inherited from
' BaseQueryHelper, with one column and one comparison per method: Sale_DT, Amnt_NR, Trans_Type,
' Reg_Num_NR, POS_Sale_NR, Store_ID, Store_Name_TX, Cust_ID and Customer_Name_TX. Each SetWhere
' method checks its input, picks an operator from GalriVik.DataqueryOps, and then either calls
' m_DataQuery.AddCriteria or fills the object that NewQueryCriteria returns. Input that is blank,
' unparsable or an empty list adds nothing and raises no error, so a caller may pass all its
' values and only the usable ones take effect. Nothing here removes an earlier criterion, so two
' calls on the same column add two criteria.
Imports GalriVik

Public Class V_HouseChargesAndPymtsReportQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' A value that is Nothing, empty, whitespace only or rejected by IsDate is skipped. Otherwise
    ''' CDate parses it with the current culture's date rules and keeps any time part, because no
    ''' TruncDate is set on this path.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True. When only the start parses, this gives exactly the
        ' criterion that SetWhere_Sale_DT_DateTrunc builds.
        Me.SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Only StartValue gets the blank check. EndValue is tested by IsDate alone, which returns
    ''' False for Nothing or blank text, so a missing end falls through to the single-date branch. A
    ''' blank StartValue adds nothing, even when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing = False AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Both bounds parse, so a single Between criterion holds the start in value and
                ' the end in Endvalue, and TruncDate comes straight from the caller.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same checks as SetWhere_Sale_DT_Equals, but builds the criterion through
    ''' NewQueryCriteria so that TruncDate can be set to True, which the AddCriteria call in the
    ''' Equals form does not pass.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_DT"
                    .value = CDate(value)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a typed Date, so there is no parsing or blank check, and the value goes to AddCriteria
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Calling this together with the GreaterThan form adds two separate criteria rather than one
    ''' Between, and neither of them sets TruncDate.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Sale_DT_IsNull()
        ' Takes no input. The operator alone decides the test, and SetWhere_Sale_DT_IsNotNull
        ' below mirrors it with IsNotNull.
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        ' IsNumeric is checked before CDec, so CDec only sees text that parses. For example,
        ' "12.50" becomes the Decimal 12.50, while "abc" adds nothing.
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' An amount of zero is matched too.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals form, the text is passed unconverted with the "Decimal" type name, so
    ''' "12.50" goes into the criterion as the string "12.50".
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read before anything else, and an empty list
    ''' adds nothing. The items go in as StaticInValues with no numeric check and no DataType set.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Amnt_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNull()
        ' Takes no input and tests Amnt_NR for null. The IsNotNull form that follows is its
        ' mirror.
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Trans_Type_Equals(ByVal value As String)
        ' Trim only decides whether the value is blank. The untrimmed text is what gets compared,
        ' so " A " is matched with its spaces.
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Trans_Type", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Trans_Type_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' The trailing True is the only thing that separates the EqualsNoCase call from the
            ' plain Equals call. The Contains, StartsWith and EndsWith forms pass it as well.
            m_DataQuery.AddCriteria("Trans_Type", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Trans_Type_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Trans_Type", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Trans_Type_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Trans_Type", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Trans_Type_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Trans_Type", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' QueryOption picks the operator: "C" for Contains, "E" for plain equality, "SW" for
    ''' StartsWith, "EW" for EndsWith and "ENC" for equality with the True flag. An empty option
    ''' takes the "E" branch, and so does Nothing, because Visual Basic's = treats Nothing as an
    ''' empty string. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Trans_Type(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Trans_Type", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Trans_Type", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Trans_Type", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Trans_Type", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Trans_Type", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Behaves the same as SetWhere_Amnt_NR_IN_List: a Nothing list fails on Count, an empty list
    ''' adds nothing, and the strings are passed as they are.
    ''' </summary>
    Public Sub SetWhere_Trans_Type_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Trans_Type"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Trans_Type_IsNull()
        ' Needs no value; adds a null test on Trans_Type, mirrored by the IsNotNull form below.
        m_DataQuery.AddCriteria("Trans_Type", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Trans_Type_IsNotNull()
        m_DataQuery.AddCriteria("Trans_Type", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                ' If CDbl(value) converts the number to Boolean, which is False only for zero. So
                ' "0" or "0.00" adds no criterion, while "7" passes and CDec gives 7. Here zero is
                ' dropped, whereas SetWhere_Amnt_NR_Equals lets it through.
                If CDbl(value) Then
                    m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                ' The numeric text is passed as a string with the "Decimal" type name, as in
                ' SetWhere_Amnt_NR_GreaterThan. Zero is accepted here, because there is no CDbl
                ' test.
                m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing. The items are not checked for being numeric, so the zero
        ' rule of the Equals form does not apply to them.
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Reg_Num_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Reg_Num_NR_IsNull()
        ' Takes no input and tests Reg_Num_NR for null. The IsNotNull form below mirrors it.
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                ' The same Boolean test on CDbl applies here: a POS_Sale_NR of 0 is dropped, and
                ' any other numeric value, negative ones included, is added. For example, "-5"
                ' becomes -5 and is matched.
                If CDbl(value) Then
                    m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                ' The text is passed unconverted as in the other GreaterThan forms, so "0" is kept
                ' and gives a criterion above zero.
                m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))
        ' The list must not be Nothing; an empty list adds nothing, and each item is passed on as
        ' given.
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "POS_Sale_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_POS_Sale_NR_IsNull()
        ' Takes no input; tests POS_Sale_NR for null, with the IsNotNull form following as its
        ' mirror.
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                ' The zero rule applies again, so Store_ID 0 adds nothing through this method. A
                ' "0" passed in SetWhere_Store_ID_IN_List faces no such check.
                If CDbl(value) Then
                    m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                ' The text is passed unconverted, the same as the other GreaterThan forms.
                m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and the items are passed through without a numeric check.
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Store_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
        ' Takes no input; adds a null test on Store_ID, mirrored by the IsNotNull form below.
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Store_Name_TX_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' The same blank check as the Trans_Type forms applies: untrimmed text is compared
            ' exactly, with no True flag.
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Store_Name_TX_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Like every Contains, StartsWith and EndsWith form in this class, this passes True as
            ' its fifth argument.
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Store_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Store_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Store_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes and branch order as SetWhere_Trans_Type. An empty or Nothing
    ''' option becomes plain equality, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Store_Name_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and the names are compared as given, with no trimming.
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Store_Name_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Store_Name_TX_IsNull()
        ' Takes no input; tests Store_Name_TX for null, with the IsNotNull form as its mirror.
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                ' Customer 0 is skipped by the Boolean test on CDbl, as with Store_ID. A value
                ' such as "1.5" passes, and CDec gives 1.5 without rounding.
                If CDbl(value) Then
                    m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                ' Numeric text is passed as a string. A value that IsNumeric accepts, such as " 12
                ' ", keeps its spaces in the criterion.
                m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        ' The list must not be Nothing; an empty list adds nothing, and items are not checked for
        ' being numeric.
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Cust_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Cust_ID_IsNull()
        ' Takes no input; adds a null test on Cust_ID, with the IsNotNull form below as its
        ' mirror.
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Customer_Name_TX_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Exact comparison on the untrimmed text, without the True flag that
            ' SetWhere_Customer_Name_TX_EqualsNoCase passes.
            m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Customer_Name_TX_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Adds a Contains criterion with the True flag. A value of only spaces never gets
            ' here, because the blank check stops it.
            m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Customer_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Customer_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Customer_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Trans_Type: "C", "E", "SW", "EW" and "ENC". An empty
    ''' or Nothing option takes the "E" branch.
    ''' </summary>
    Public Sub SetWhere_Customer_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Customer_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Customer_Name_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing. The names go in as StaticInValues unchanged, so their
        ' spacing and case are kept.
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = "Customer_Name_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Customer_Name_TX_IsNull()
        ' Takes no input; tests Customer_Name_TX for null, and the IsNotNull form below mirrors
        ' it.
        m_DataQuery.AddCriteria("Customer_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Customer_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Customer_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


End Class
