' Builds filter criteria on the query held in the inherited m_DataQuery, for a view with the
' columns Store_ID, Trans_DT, Name_TX, Sales_NR and Ref_Reg_Bal_Sts_CD. Each method takes caller
' input, checks that it is present and, for numeric or date columns, that it parses. It then adds
' one criterion made of a column name, a value, a data-type label and a DataqueryOps operator.
' Input that fails the checks is dropped silently rather than raising an error. String columns
' offer exact, contains, starts-with, ends-with and no-case variants plus a code-driven selector,
' while Decimal and DateTime columns offer comparisons, and every column has null tests.
Imports GalriVik

Public Class V_OpenRegisterBalancingReportQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds an exact-match filter only for a non-blank numeric value that is not zero, so zero acts
    ''' as "no store filter". For example, "0012" passes IsNumeric, CDbl gives 12, and the criterion
    ''' gets the Decimal 12; "0" or "0.00" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(value As String)

        ' The Nothing check must come before Trim, and AndAlso short-circuits, so a Nothing value
        ' never reaches Trim and never throws.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Unlike the Equals form, this has no zero test, so "0" still adds "greater than 0", and the
    ''' value is passed on as the original string rather than as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub
    ''' <summary>
    ''' An empty list adds nothing; the list must not be Nothing, because Count is read without a
    ''' check.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Store_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The empty-string value is only a placeholder, since IsNull and IsNotNull compare against no
    ''' value; the same holds for every null-test method below.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Input that IsDate rejects, such as "31/31/2020", is ignored; accepted text is converted with
    ''' CDate, so how it is read depends on the current culture.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, so callers of this overload get date truncation.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Picks the operator from which inputs parse as dates. If both parse, it uses Between(Start,
    ''' End); if only the start parses, it uses an exact Equals on the start; if the start is blank
    ''' or not a date, it adds nothing.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate returns False for Nothing or blank text, so a missing end value moves to the
            ' single-date branch instead of failing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' For example, Start "2020-01-05" with End "" gives Trans_DT Equals 2020-01-05,
                ' with truncation set by TruncDateField.
                If IsDate(StartValue) Then

                    With m_DataQuery.NewQueryCriteria
                        .colname = "Trans_DT"
                        .value = CDate(StartValue)
                        .op = DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Same as the single-date branch of the range method, but with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_DateTrunc(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Trans_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If

    End Sub
    ''' <summary>
    ''' Takes a DateTime directly, so no parsing or blank check happens here and every call adds a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_GreaterThan(value As System.DateTime)

        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Trans_DT_LessThan(value As System.DateTime)

        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    Public Sub SetWhere_Trans_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Trans_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Blank or whitespace-only text is skipped, but a value that passes is stored untrimmed, so
    ''' surrounding spaces remain part of the comparison value.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' The trailing True argument is passed with the contains, starts-with, ends-with and no-case
    ''' forms, but not with the plain Equals form.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Maps a short option code to one of the single-operator forms above. "C" means contains, "E"
    ''' means exact, "SW" means starts-with, "EW" means ends-with, and "ENC" means equals with the
    ''' True flag. Any other code adds no filter.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the Store_ID list filter: an empty list adds nothing, and the list must not
    ''' be Nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Name_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Same validation as the Store_ID exact match: input must be non-blank and numeric, and a
    ''' value that evaluates to zero adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Sales_NR_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Sales_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If

        End If

    End Sub

    ''' <summary>
    ''' No zero test here, and the raw string is passed as the value with a Decimal type label.
    ''' </summary>
    Public Sub SetWhere_Sales_NR_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sales_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub
    ''' <summary>
    ''' An empty list adds nothing; the list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Sales_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Sales_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Sales_NR_IsNull()
        m_DataQuery.AddCriteria("Sales_NR", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Sales_NR_IsNotNull()
        m_DataQuery.AddCriteria("Sales_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Exact match without the True flag; the no-case variant below passes it.
    ''' </summary>
    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD_Contains(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD_StartsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD_EndsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD_EqualsNoCase(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same code mapping as the Name_TX selector: "C", "E" or empty, "SW", "EW" and "ENC";
    ''' unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD(value As String, QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing; the list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Ref_Reg_Bal_Sts_CD"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null tests add a criterion on every call, with no input to validate.
    ''' </summary>
    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Ref_Reg_Bal_Sts_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Reg_Bal_Sts_CD", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
End Class
