' Turns caller-supplied filter values into criteria on the inherited m_DataQuery, one method per
' column and comparison, for the Ref_Button_Sizes_CD, Name_TX, Width_NR, Height_NR, Activ_YN,
' Creat_DT, Creat_BY, Mod_DT and Mod_BY columns. Each method works alone and the calls can come in
' any order: it checks the input, then either calls AddCriteria with a column name, value, type
' name and operator, or fills in the fields of the object that NewQueryCriteria returns. String
' input that is blank, non-numeric or not a date adds nothing, so a search form can pass every
' field through and only the filled ones filter.
Imports GalriVik
Imports System.Collections.Generic

''' <summary>
''' Column and type names are literal strings here, so a renamed database column must be changed in
''' every method that names it.
''' </summary>
Public Class Ref_Button_SizesQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' The Nothing test comes before AndAlso so that Trim never runs on Nothing. Only the trim is
    ''' checked, and the value is passed untrimmed: "   " adds nothing, while " A1 " is added with
    ''' its spaces.
    ''' </summary>
    Public Sub SetWhere_Ref_Button_Sizes_CD_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Ref_Button_Sizes_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The Contains, StartsWith and EndsWith forms use the same blank guard and pass True as the
    ''' fifth AddCriteria argument, which plain Equals leaves out.
    ''' </summary>
    Public Sub SetWhere_Ref_Button_Sizes_CD_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Ref_Button_Sizes_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Button_Sizes_CD_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Ref_Button_Sizes_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Button_Sizes_CD_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Ref_Button_Sizes_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Ref_Button_Sizes_CD_Equals only by the trailing True passed to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Button_Sizes_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Ref_Button_Sizes_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a short code: "C" gives contains, "E" or empty gives equals, "SW"
    ''' gives starts with, "EW" gives ends with, and "ENC" gives equals with the trailing True.
    ''' Codes are compared case-sensitively, so "c" or any other unknown code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Button_Sizes_CD(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Button_Sizes_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Button_Sizes_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Button_Sizes_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Button_Sizes_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Button_Sizes_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds an IN criterion from the list. An empty list adds nothing, and a Nothing list raises
    ''' NullReferenceException at values.Count, because nothing guards against it.
    ''' </summary>
    Public Sub SetWhere_Ref_Button_Sizes_CD_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            ' The criterion comes from NewQueryCriteria and its fields are set after it is
            ' returned; unlike the scalar setters, AddCriteria is not called here.
            Dim tmpCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCrit.colname = "Ref_Button_Sizes_CD"
            tmpCrit.op = DataqueryOps.InQuery
            tmpCrit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' The String.Empty value only fills the argument slot; the IsNull operator carries the test,
    ''' and no input is checked.
    ''' </summary>
    Public Sub SetWhere_Ref_Button_Sizes_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Button_Sizes_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Button_Sizes_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Button_Sizes_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Name_TX uses the same blank guard as the code column: whitespace-only input is skipped and
    ''' other input is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as SetWhere_Ref_Button_Sizes_CD: "C", "E" or empty, "SW", "EW", "ENC". Any
    ''' other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The list values go in as strings with no check. An empty list adds nothing, and a Nothing
    ''' list fails at Count.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim tmpCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCrit.colname = "Name_TX"
            tmpCrit.op = DataqueryOps.InQuery
            tmpCrit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Value-less null tests on Name_TX, typed "String".
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is treated as "no filter": "0" or "0.00" passes IsNumeric, but CDbl gives 0, so no
    ''' criterion is added, while "12.5" adds Width_NR = 12.5. IsNumeric runs before CDbl so that
    ''' text such as "abc" is skipped instead of throwing.
    ''' </summary>
    Public Sub SetWhere_Width_NR_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value is converted with CDec before it is passed. A number that passes IsNumeric
            ' and CDbl but lies outside the Decimal range, such as "1E30", raises
            ' OverflowException here.
            Me.m_DataQuery.AddCriteria("Width_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, zero is accepted here, so "0" adds Width_NR &gt; 0. The raw string is passed
    ''' with the type name "Decimal" instead of a CDec result.
    ''' </summary>
    Public Sub SetWhere_Width_NR_GreaterThan(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Width_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The IN values stay strings and are not checked with IsNumeric, although the column is
    ''' numeric elsewhere.
    ''' </summary>
    Public Sub SetWhere_Width_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim tmpCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCrit.colname = "Width_NR"
            tmpCrit.op = DataqueryOps.InQuery
            tmpCrit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' The null tests pass String.Empty in the value slot under the "Decimal" type name used by the
    ''' other Width_NR setters.
    ''' </summary>
    Public Sub SetWhere_Width_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Width_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Width_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Width_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same rules as Width_NR: blank, non-numeric or zero input adds nothing, and non-zero input is
    ''' converted with CDec, so an out-of-range value throws OverflowException.
    ''' </summary>
    Public Sub SetWhere_Height_NR_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Height_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and passes the unconverted string, like SetWhere_Width_NR_GreaterThan.
    ''' </summary>
    Public Sub SetWhere_Height_NR_GreaterThan(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Height_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Height IN list: an empty list adds nothing, and the strings go in as given.
    ''' </summary>
    Public Sub SetWhere_Height_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim tmpCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCrit.colname = "Height_NR"
            tmpCrit.op = DataqueryOps.InQuery
            tmpCrit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Value-less null tests on Height_NR.
    ''' </summary>
    Public Sub SetWhere_Height_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Height_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Height_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Height_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is treated as free text: any non-blank string is accepted, not only particular flag
    ''' values.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase on Activ_YN all share the blank guard and
    ''' pass the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatcher for Activ_YN; an empty option means plain equals, and an unknown code is
    ''' ignored.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds an IN criterion from the given strings; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim tmpCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCrit.colname = "Activ_YN"
            tmpCrit.op = DataqueryOps.InQuery
            tmpCrit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null tests on Activ_YN with no input check.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate and CDate both parse under the current culture, so text that does not parse is
    ''' skipped instead of throwing. The full date and time is compared, with no truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument overload always truncates, because it passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' With a valid start and a valid end, a Between criterion is built from both. With a valid
    ''' start but a blank or unparsable end, it drops to an equality on the start alone. A blank or
    ''' invalid start adds nothing, whatever the end holds.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The end value gets no Nothing or Trim check. IsDate(Nothing) returns False, so a Nothing
        ' end leads to the equality branch instead of an error.
        If StartValue Is Nothing = False AndAlso String.IsNullOrEmpty(StartValue.Trim) = False AndAlso IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim tmpCrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            tmpCrit.colname = "Creat_DT"
            tmpCrit.value = CDate(StartValue)
            tmpCrit.Endvalue = CDate(EndValue)
            tmpCrit.op = DataqueryOps.Between
            tmpCrit.TruncDate = TruncDateField
        ElseIf StartValue Is Nothing = False AndAlso String.IsNullOrEmpty(StartValue.Trim) = False AndAlso IsDate(StartValue) Then
            Dim tmpCrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            tmpCrit.colname = "Creat_DT"
            tmpCrit.value = CDate(StartValue)
            tmpCrit.op = DataqueryOps._Equals
            tmpCrit.TruncDate = TruncDateField
            tmpCrit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Same as the single-date fallback of SetWhere_Creat_DT_Range, except that TruncDate is always
    ''' True whatever the caller wants.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            Dim tmpCrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            tmpCrit.colname = "Creat_DT"
            tmpCrit.value = CDate(value)
            tmpCrit.op = DataqueryOps._Equals
            tmpCrit.TruncDate = True
            tmpCrit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a typed Date, so there is no parse check and a criterion is always added, even for
    ''' Date's default value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Like GreaterThan, this adds a criterion on every call with the Date as given.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null tests on Creat_DT pass String.Empty under the "DateTime" type name.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Creat_BY is matched as free text with the same untrimmed, blank-skipping rule as the other
    ''' string columns.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains and the other partial matches on Creat_BY pass the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatcher for Creat_BY; the branch order is the same as the other dispatchers, so an
    ''' empty option gives plain equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' IN list on Creat_BY; an empty list adds nothing, and the list is not checked for Nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim tmpCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCrit.colname = "Creat_BY"
            tmpCrit.op = DataqueryOps.InQuery
            tmpCrit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null tests on Creat_BY with no input.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_DT follows the Creat_DT rules: current-culture parsing, no truncation, and unparsable
    ''' text skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, as the Creat_DT overload does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A valid start and end give Between; a valid start alone gives an equality with DataType
    ''' "DateTime"; a blank or invalid start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing = False AndAlso String.IsNullOrEmpty(StartValue.Trim) = False AndAlso IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim tmpCrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            tmpCrit.colname = "Mod_DT"
            tmpCrit.value = CDate(StartValue)
            tmpCrit.Endvalue = CDate(EndValue)
            tmpCrit.op = DataqueryOps.Between
            tmpCrit.TruncDate = TruncDateField
        ElseIf StartValue Is Nothing = False AndAlso String.IsNullOrEmpty(StartValue.Trim) = False AndAlso IsDate(StartValue) Then
            Dim tmpCrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            tmpCrit.colname = "Mod_DT"
            tmpCrit.value = CDate(StartValue)
            tmpCrit.op = DataqueryOps._Equals
            tmpCrit.TruncDate = TruncDateField
            tmpCrit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Always truncates, unlike the range overload, which lets the caller choose.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            Dim tmpCrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            tmpCrit.colname = "Mod_DT"
            tmpCrit.value = CDate(value)
            tmpCrit.op = DataqueryOps._Equals
            tmpCrit.TruncDate = True
            tmpCrit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Unvalidated Date comparisons, added on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null tests on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_BY uses the same blank-skipping, untrimmed matching as Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Partial matches on Mod_BY pass the trailing True to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as the other dispatchers: "C", "E" or empty, "SW", "EW", "ENC". Unknown
    ''' codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' IN list on Mod_BY; an empty list adds nothing, and a Nothing list fails at Count.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim tmpCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCrit.colname = "Mod_BY"
            tmpCrit.op = DataqueryOps.InQuery
            tmpCrit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Value-less null tests on Mod_BY, typed "String".
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

End Class
