' Collects filter criteria for sale, register, user, store, audit-type, timestamp and total
' columns into the m_DataQuery object inherited from GalriVik.BaseQueryHelper. Callers make as
' many SetWhere_ calls as they need on one instance, and most of those calls hand a criterion to
' that one shared query, so the filters from all accepted calls sit together in it. Where a method
' takes text, it screens the text first: Nothing, blank, non-numeric or unparseable input makes
' the call do nothing rather than throw, so callers can pass empty fields through without checking
' them. Numeric columns are tagged "Decimal", text columns "String" and the two timestamps
' "DateTime".
Imports GalriVik

''' <summary>
''' Declares no fields of its own; every method reads or writes the inherited m_DataQuery, so the
''' order of SetWhere_ calls only decides the order in which criteria are handed over.
''' </summary>
Public Class V_AuditVoidedSalesReportQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' The SetWhere_ methods use m_DataQuery with no null check, so they depend on the base
    ''' construction leaving it ready to accept criteria.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' AndAlso stops at the first failed test, and the order matters: the Nothing test must come
    ''' before Trim, and IsNumeric before CDbl, or the call would throw. The last test drops zero.
    ''' Example: "42" becomes the decimal 42 and filters Sale_ID = 42, while "0", "0.0", "   " and
    ''' "abc" each add nothing. An Equals filter can therefore never be set for zero.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
            m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same blank and numeric screening as the Equals form but has no zero test, so "0"
    ''' yields Sale_ID &gt; 0. The raw string, not a converted decimal, is passed to AddCriteria
    ''' with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The list must not be Nothing, because Count is read without a guard and would raise a
    ''' NullReferenceException. An empty list makes the call do nothing. Otherwise a criterion from
    ''' DataQuery.NewQueryCriteria receives the column name, the InQuery operator and the caller's
    ''' list as StaticInValues, with the strings left unvalidated.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Sale_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input, so the criterion is added on every call. String.Empty only fills the value
    ''' argument, and the "Decimal" tag matches the rest of the Sale_ID group.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The Reg_Num_NR group mirrors Sale_ID: Equals skips zero and blanks, GreaterThan keeps zero
    ''' and passes the raw string, IN_List needs a non-Nothing list, and the null tests run
    ''' unconditionally.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
            m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Reg_Num_NR_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Reg_Num_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The POS_Sale_NR group follows the same rules as Sale_ID. For example, "7.0" passes
    ''' IsNumeric, CDbl gives 7, and CDec hands over 7.0D with the _Equals operator.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
            m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_POS_Sale_NR_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "POS_Sale_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' CDate runs only after IsDate accepts the text, so a value that is not a date is ignored
    ''' instead of throwing. The full parsed value goes in with no TruncDate setting, unlike
    ''' SetWhere_Trans_DT_DateTrunc, which sets TruncDate to True.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Overload that defaults TruncDateField to True, so both range bounds, or the single fallback
    ''' date, are marked for truncation.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue alone decides whether anything is added: if it is Nothing, blank or not a date,
    ''' nothing is added, even when EndValue is a valid date. If both values parse, one Between
    ''' criterion spans StartValue to EndValue. If only StartValue parses, the method falls back to
    ''' equality on that date. EndValue may be Nothing here, because IsDate returns False for
    ''' Nothing instead of throwing.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' The Nothing test must come before Trim, or a missing start value would throw instead of
        ' being ignored.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both bounds are used exactly as given. An EndValue earlier than StartValue is
            ' neither checked nor swapped.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Trans_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' This is the fallback when EndValue is blank, Nothing or not a date. It sets the
                ' same fields as SetWhere_Trans_DT_DateTrunc, so with the two-argument overload it
                ' matches that method applied to StartValue.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Trans_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the criterion directly through NewQueryCriteria rather than AddCriteria, because that
    ''' is the only way this class sets TruncDate. The validation matches SetWhere_Trans_DT_Equals.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Trans_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes an already typed DateTime, so there is no parsing and no blank check. By VB conversion
    ''' rules, a caller passing Nothing gets DateTime.MinValue, and the criterion is still added.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Like GreaterThan, this performs no validation and passes the exact value, time of day
    ''' included, with no truncation flag.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' There is no input to screen, so the criterion is added on every call, with String.Empty only
    ''' filling the value argument.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Trans_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The UserNum Equals filter accepts negatives: "-3" passes IsNumeric, CDbl gives -3, which is
    ''' non-zero, and -3D is filtered. Only zero and non-numeric text are dropped.
    ''' </summary>
    Public Sub SetWhere_UserNum_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
            m_DataQuery.AddCriteria("UserNum", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_UserNum_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("UserNum", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_UserNum_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "UserNum"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_UserNum_IsNull()
        m_DataQuery.AddCriteria("UserNum", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_UserNum_IsNotNull()
        m_DataQuery.AddCriteria("UserNum", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Users_UserID is screened with IsNumeric, so only numeric text ever reaches the query.
    ''' Non-numeric text such as "abc" adds nothing, on the same rules as the other Decimal columns.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
            m_DataQuery.AddCriteria("Users_UserID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Users_UserID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Users_UserID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Users_UserID_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Users_UserID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Users_UserID_IsNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Users_UserID_IsNotNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The Store_ID group repeats the numeric rules. GreaterThan, for example, accepts "0" and
    ''' passes the string "0" as the bound.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Store_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Text filters reject only Nothing and whitespace-only input. The value itself is passed
    ''' untrimmed, so "  abc " is compared with its spaces.
    ''' </summary>
    Public Sub SetWhere_Store_Name_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The trailing True argument is passed by Contains, StartsWith, EndsWith and EqualsNoCase, and
    ''' left off only by the plain Equals form. That flag is the only thing that separates Equals
    ''' from EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Store_Name_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Store_Name_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Store_Name_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' This is identical to SetWhere_Store_Name_Equals apart from the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Store_Name_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps short codes to the single-purpose methods above: "C" Contains, "E" Equals, "SW"
    ''' StartsWith, "EW" EndsWith and "ENC" Equals with the True flag. An empty QueryOption reaches
    ''' the "E" branch first and gets plain Equals. So does Nothing, because VB's = treats a Nothing
    ''' string as empty. Any other code adds nothing. The value check comes first, so a valid code
    ''' with a blank value also adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_Name(ByVal value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The strings are passed as IN values without trimming or blank checks. The list must not be
    ''' Nothing, because Count is read unguarded.
    ''' </summary>
    Public Sub SetWhere_Store_Name_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Store_Name"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The "String" tag keeps this null test consistent with the other Store_Name filters. It runs
    ''' unconditionally.
    ''' </summary>
    Public Sub SetWhere_Store_Name_IsNull()
        m_DataQuery.AddCriteria("Store_Name", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_Name_IsNotNull()
        m_DataQuery.AddCriteria("Store_Name", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The UserFullName group follows the Store_Name rules exactly: blanks are ignored, and the
    ''' value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_UserFullName_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_UserFullName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_UserFullName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_UserFullName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_UserFullName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: for value "ab", QueryOption "SW" adds StartsWith with the True flag, "" adds plain
    ''' Equals without it, and "X" adds nothing.
    ''' </summary>
    Public Sub SetWhere_UserFullName(ByVal value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list does nothing. A Nothing list throws at Count before any criterion is created.
    ''' </summary>
    Public Sub SetWhere_UserFullName_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "UserFullName"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_UserFullName_IsNull()
        m_DataQuery.AddCriteria("UserFullName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_UserFullName_IsNotNull()
        m_DataQuery.AddCriteria("UserFullName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The UserName group repeats the text rules. The Equals form is the only one that omits the
    ''' trailing True argument.
    ''' </summary>
    Public Sub SetWhere_UserName_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_UserName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_UserName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_UserName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_UserName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The branches are tested in order, so the "E" branch handles an empty or Nothing QueryOption
    ''' before the "ENC" branch is reached.
    ''' </summary>
    Public Sub SetWhere_UserName(ByVal value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_UserName_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "UserName"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_UserName_IsNull()
        m_DataQuery.AddCriteria("UserName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_UserName_IsNotNull()
        m_DataQuery.AddCriteria("UserName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The AuditType group uses the same text screening: whitespace-only input is rejected, and any
    ''' other value is passed exactly as given.
    ''' </summary>
    Public Sub SetWhere_AuditType_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("AuditType", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_AuditType_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("AuditType", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_AuditType_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("AuditType", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_AuditType_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("AuditType", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_AuditType_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("AuditType", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The value check runs before the code is read, so "C" with a blank value adds nothing. An
    ''' unrecognised code with a valid value also adds nothing.
    ''' </summary>
    Public Sub SetWhere_AuditType(ByVal value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("AuditType", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("AuditType", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("AuditType", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("AuditType", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("AuditType", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_AuditType_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "AuditType"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_AuditType_IsNull()
        m_DataQuery.AddCriteria("AuditType", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_AuditType_IsNotNull()
        m_DataQuery.AddCriteria("AuditType", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Trans_Complete_DT uses the Trans_DT date rules: IsDate must accept the text before CDate
    ''' runs, and no truncation flag is set.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Trans_Complete_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' This also defaults TruncDateField to True, matching the Trans_DT overload.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Trans_Complete_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' The decision order matches SetWhere_Trans_DT_Range: a valid EndValue on its own adds
    ''' nothing, a valid pair adds Between, and a lone valid start adds equality.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Trans_Complete_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Trans_Complete_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' This is the only path other than the Range overloads that sets TruncDate for this column,
    ''' and it always sets it to True.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Trans_Complete_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' There is no validation: any DateTime, including MinValue from a Nothing argument, is added
    ''' as the strict lower bound.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Trans_Complete_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Trans_Complete_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Trans_Complete_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' The null test takes no input, so it is added on every call with the "DateTime" tag.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Trans_Complete_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Because zero is dropped, asking for a total equal to "0" leaves Total_NR unfiltered. A
    ''' fraction such as "12.50" passes every test and is filtered as the decimal 12.5.
    ''' </summary>
    Public Sub SetWhere_Total_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
            m_DataQuery.AddCriteria("Total_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero and negative bounds are accepted here. For example, "-1" passes IsNumeric and is handed
    ''' over as the string "-1".
    ''' </summary>
    Public Sub SetWhere_Total_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Total_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The values are not checked as numbers, so the strings reach StaticInValues exactly as the
    ''' caller supplied them.
    ''' </summary>
    Public Sub SetWhere_Total_NR_IN_List(values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Total_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' This adds the null test on Total_NR on every call, with String.Empty filling the value
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Total_NR_IsNull()
        m_DataQuery.AddCriteria("Total_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Total_NR_IsNotNull()
        m_DataQuery.AddCriteria("Total_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
End Class
