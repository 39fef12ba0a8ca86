' Builds up search filters on the inherited m_DataQuery object, one region per column of discount
' level data. Each public method checks its string input and, if the input passes, appends a
' single criterion naming the column, a data type label and an operator. Blank, null or
' unconvertible input adds nothing and raises no error, so callers can pass raw form fields and
' only filled-in ones become filters. Calls accumulate on the same query, so a caller sets every
' filter it needs before that query is run. The date columns use NewQueryCriteria rather than
' AddCriteria so they can also set an end value and a date-truncation flag.
Imports GalriVik

Public Class RefDiscountLevelQueryHelper : Inherits BaseQueryHelper

#Region "Ref_Discount_Level_ID"
    ''' <summary>
    ''' Adds an equality filter only for a numeric, non-zero value, converted to Decimal first. For
    ''' example, "5" filters on 5, while "0", "0.00" and "abc" add nothing, so this method cannot
    ''' select rows whose ID is zero.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_ID_Equals(ByVal value As String)
        ' The null test must come before value.Trim(), because AndAlso short-circuits; without it
        ' a Nothing argument would throw. A string of only spaces fails the trimmed-empty test.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso _
         IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ref_Discount_Level_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals method, this one has no zero check, so "0" does add a "greater than 0"
    ''' filter.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso _
         IsNumeric(value) Then
            ' The value goes on as the original string rather than a converted Decimal; only the
            ' "Decimal" type label tells the query what kind of value it is.
            m_DataQuery.AddCriteria("Ref_Discount_Level_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and always adds the criterion, since there is nothing to validate.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Discount_Level_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Name_TX"
    ''' <summary>
    ''' Text filters only reject null or whitespace-only input; the untrimmed value is passed on, so
    ''' " abc" keeps its leading space in the criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' The trailing True argument is the only difference from the plain Equals overload,
            ' and the Contains, StartsWith and EndsWith filters all pass it.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Name_TX_Equals and differs only by the trailing
    ''' True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the operator from a short code: "C", "E", "SW", "EW" or "ENC". Any other code adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' VB string equality treats Nothing as equal to String.Empty, so a Nothing QueryOption
            ' also falls through to the "E" branch below.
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
    ''' Adds the null test for the text column with no input check.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Discount_Amnt_NR"
    ''' <summary>
    ''' Follows the same rule as the ID Equals method: "12.5" filters on Decimal 12.5, while a zero
    ''' amount is ignored.
    ''' </summary>
    Public Sub SetWhere_Discount_Amnt_NR_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso _
         IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Discount_Amnt_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts zero, so "0" adds a "greater than 0" filter, and like the ID version it passes the
    ''' raw string with a "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Discount_Amnt_NR_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso _
         IsNumeric(value) Then
            m_DataQuery.AddCriteria("Discount_Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Always adds the null test, whatever else has been set.
    ''' </summary>
    Public Sub SetWhere_Discount_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Discount_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Ref_Discount_Type_CD"
    ''' <summary>
    ''' This code column is filtered as text, so no numeric check is made.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Type_CD_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ref_Discount_Type_CD_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Discount_Type_CD_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Discount_Type_CD_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Discount_Type_CD_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps the option codes to operators the same way as SetWhere_Name_TX. An empty or Nothing
    ''' code gives plain equality, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Type_CD(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Ref_Discount_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Discount_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Creat_DT"
    ''' <summary>
    ''' IsDate guards the CType conversion, so text that cannot be parsed as a date is skipped
    ''' instead of throwing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso _
         IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults to date truncation, so a caller gets whole-day matching unless the three-argument
    ''' overload says otherwise.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds the criterion field by field through NewQueryCriteria, because AddCriteria as used
    ''' here takes no end value or truncation flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for null; a Nothing EndValue is safe because IsDate(Nothing)
        ' returns False.
        If (Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' With both dates valid, this adds a Between criterion. For example, "2020-01-01" and
            ' "2020-01-31" use those as the value and Endvalue.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CType(StartValue, Date)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gives the same criterion as the range method called with only a start date and truncation
    ''' on: an equality test with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso _
         IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CType(value, Date)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a typed Date, so there is no parsing or validation step, and every call adds a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Always adds the null test on the creation date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Creat_BY"
    ''' <summary>
    ''' The creator column uses the same text pattern as Name_TX, passing the value untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option-code dispatch as the other text columns. Only "C", "E", "SW", "EW",
    ''' "ENC" and empty or Nothing codes add a filter.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Mod_DT"
    ''' <summary>
    ''' Skips unparseable input silently, as the creation-date version does, so a bad date leaves
    ''' the query unfiltered on this column.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso _
         IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Calls the three-argument overload with truncation switched on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Has the same branching as the Creat_DT range: both dates give Between, a valid start alone
    ''' gives equality, and a missing or invalid start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CType(StartValue, Date)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forces TruncDate to True whatever the caller needs, and sets DataType explicitly because
    ''' NewQueryCriteria is filled field by field.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso _
         IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CType(value, Date)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date directly, so the caller is responsible for the value being meaningful.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Mod_BY"
    ''' <summary>
    ''' The modifier column follows the text pattern; whitespace-only input is rejected, but
    ''' surrounding spaces in real input are kept.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch as the other text columns: empty or Nothing codes give plain equality, and
    ''' unknown codes are ignored.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Activ_YN"
    ''' <summary>
    ''' This flag column is filtered as free text, so any non-blank string is accepted, not only a
    ''' fixed set of values.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same dispatch, so a code such as "X" adds no criterion and raises no error.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC", since empty codes stop at the "E" branch.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on this flag column with no input to check.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
End Class
