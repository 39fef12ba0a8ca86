' Builds filter criteria for a tax table's columns by adding entries to the query object inherited
' from BaseQueryHelper, grouped by column: the ID, code, name, rate, creation and modification
' stamps, active flag, accounting item and minimum taxable amount. Callers invoke any number of
' SetWhere methods in any order before the query runs, and each call that passes its checks adds
' one more criterion to the same shared m_DataQuery. Criteria are added in one of two ways:
' through AddCriteria, given the column name, value, an optional type name ("Decimal" or
' "DateTime"), an operator and an optional trailing flag; or through NewQueryCriteria, whose
' returned object is then filled in field by field. The text-taking methods skip Nothing or blank
' input, so an empty search box adds no filter. Numeric methods also require IsNumeric, and date
' methods require IsDate.
Imports GalriVik
''' <summary>
''' Holds no fields of its own; every method works on m_DataQuery or the DataQuery property from the
''' base class.
''' </summary>
Public Class HQTaxQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "HQTax.Tax_ID"
    ''' <summary>
    ''' Adds an exact match only for non-blank, numeric, non-zero text. For example, "12.5" becomes
    ''' CDec 12.5 with the "Decimal" type name, while "abc" fails IsNumeric and "0" fails the zero
    ''' test; in both cases no criterion is added.
    ''' </summary>
    Public Sub SetWhere_Tax_ID_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                ' The string is compared with a number here, so VB converts it numerically first;
                ' "0", "0.0" and "-0" all count as zero and add nothing.
                If value <> 0 Then
                    m_DataQuery.AddCriteria("Tax_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, this method has no zero test, so "0" adds Tax_ID &gt; 0. The text goes to
    ''' AddCriteria as typed, untrimmed and unconverted, tagged with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Tax_ID_GreaterThan(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Tax_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list must not be Nothing, because Count on Nothing throws NullReferenceException. An
    ''' empty list adds nothing, and the items are passed on without any blank or numeric checks.
    ''' </summary>
    Public Sub SetWhere_Tax_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' Unlike the AddCriteria methods, this one reaches the query through the DataQuery
            ' property, then sets the column, the InQuery operator and the static value list on
            ' the returned criterion.
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Tax_ID"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This criterion needs no operand, so it passes String.Empty with the same "Decimal" type name
    ''' the other Tax_ID criteria use.
    ''' </summary>
    Public Sub SetWhere_Tax_ID_IsNull()
        m_DataQuery.AddCriteria("Tax_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "HQTax.Tax_CD"
    ''' <summary>
    ''' Trim is used only for the blank test; the original value is passed, so " A1 " is matched
    ''' with its spaces. No type name is given, unlike the numeric columns.
    ''' </summary>
    Public Sub SetWhere_Tax_CD_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Tax_CD", value, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The trailing True is passed for the Contains, StartsWith and EndsWith operators. The only
    ''' difference between the EqualsNoCase method and the plain Equals method is this same flag.
    ''' </summary>
    Public Sub SetWhere_Tax_CD_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Tax_CD", value, GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Tax_CD_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Tax_CD", value, GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Tax_CD_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Tax_CD", value, GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Tax_CD_Equals, plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Tax_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Tax_CD", value, DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from a short code: "C" gives Contains, "E" or empty gives Equals, "SW"
    ''' gives StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with the flag. Any other code,
    ''' such as "X", adds nothing; a blank value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Tax_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_CD", value, GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_CD", value, DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_CD", value, GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_CD", value, GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_CD", value, DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the Tax_ID list filter: a Nothing list throws on Count, and an empty list
    ''' adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Tax_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Tax_CD"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The text columns use the AddCriteria overload without a type name, even for the null tests.
    ''' </summary>
    Public Sub SetWhere_Tax_CD_IsNull()
        m_DataQuery.AddCriteria("Tax_CD", String.Empty, GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax_CD_IsNotNull()
        m_DataQuery.AddCriteria("Tax_CD", String.Empty, GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "HQTax.Name_TX"
    ''' <summary>
    ''' The Name_TX filters repeat the Tax_CD set for another text column, with the same blank guard
    ''' and untrimmed values.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Name_TX", value, DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Name_TX", value, GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Name_TX", value, GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Name_TX", value, GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Name_TX", value, DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code table as SetWhere_Tax_CD. For example, ("Main", "SW") adds StartsWith
    ''' "Main" with the True flag, and ("Main", "sw") matches no branch unless string comparison is
    ''' case-insensitive for this project.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the caller's list as the InQuery values for Name_TX; a Nothing list throws before
    ''' anything is created.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Name_TX"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The null tests take no value check, so each call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "HQTax.Tax_Rate_NR"
    ''' <summary>
    ''' Same rules as the Tax_ID exact match. For example, "7.25" becomes CDec 7.25, and "0" or
    ''' "0.00" adds nothing, so a zero rate cannot be selected through this method.
    ''' </summary>
    Public Sub SetWhere_Tax_Rate_NR_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                If value <> 0 Then
                    m_DataQuery.AddCriteria("Tax_Rate_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' With no zero test here, "0" gives Tax_Rate_NR &gt; 0. Text such as "1e2" can pass IsNumeric
    ''' and is passed on as typed.
    ''' </summary>
    Public Sub SetWhere_Tax_Rate_NR_GreaterThan(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Tax_Rate_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list holds strings even though the other rate criteria are tagged "Decimal"; no type
    ''' name is set on this criterion.
    ''' </summary>
    Public Sub SetWhere_Tax_Rate_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Tax_Rate_NR"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Passes the "Decimal" type name together with the null operator, as the other numeric columns
    ''' do.
    ''' </summary>
    Public Sub SetWhere_Tax_Rate_NR_IsNull()
        m_DataQuery.AddCriteria("Tax_Rate_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax_Rate_NR_IsNotNull()
        m_DataQuery.AddCriteria("Tax_Rate_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "HQTax.Creat_DT"
    ''' <summary>
    ''' Converts with CDate, which reads the text using the current culture's date format. No
    ''' TruncDate is set, unlike the DateTrunc and Range methods.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shorthand for the three-argument Range with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue decides whether anything happens: a blank or Nothing start adds no criterion even
    ''' when EndValue is a valid date. If both values parse as dates, one Between criterion is
    ''' added; if only the start parses, one Equals criterion is added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing = False AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Creat_DT"
                c.value = CDate(StartValue)
                ' The Between branch sets no DataType, while the single-date branch below sets
                ' "DateTime".
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Creat_DT"
                c.value = CDate(StartValue)
                c.op = DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same Equals criterion as the single-date branch of Range, but always sets
    ''' TruncDate to True, and uses IsNot rather than Is Nothing = False for the same guard.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsDate(value) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Creat_DT"
                c.value = CDate(value)
                c.op = DataqueryOps._Equals
                c.TruncDate = True
                c.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Date is a value type, so there is no Nothing or blank guard and each call adds a criterion.
    ''' Passing Nothing from VB gives Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Like GreaterThan, this takes a Date directly, so callers must parse text themselves first.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' String.Empty is passed with the "DateTime" type name; the null operator uses no value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "HQTax.Creat_BY"
    ''' <summary>
    ''' The Creat_BY filters repeat the Tax_CD pattern for another text column.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The code table matches SetWhere_Tax_CD; for example, ("adm", "C") adds Contains "adm" with
    ''' the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Creat_BY"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "HQTax.Mod_DT"
    ''' <summary>
    ''' Mirrors SetWhere_Creat_DT_Equals for Mod_DT: CDate uses the current culture, and TruncDate
    ''' is not set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, as the Creat_DT Range overload does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same rules as the Creat_DT range: the start value is required, both dates give Between, and
    ''' a start date alone gives Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing = False AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Mod_DT"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Mod_DT"
                c.value = CDate(StartValue)
                c.op = DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always truncates, whatever the Range default is, and adds one Equals criterion on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsDate(value) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Mod_DT"
                c.value = CDate(value)
                c.op = DataqueryOps._Equals
                c.TruncDate = True
                c.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Has no guard because a Date cannot be Nothing; each call adds Mod_DT &gt; value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' The null tests for the date columns carry the "DateTime" type name.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "HQTax.Mod_BY"
    ''' <summary>
    ''' The Mod_BY filters repeat the text-column pattern, with the same blank guard and no trimming
    ''' of the value passed on.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' With a code that matches no branch, such as "X", the value is dropped silently and the query
    ''' is left unchanged.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same InQuery pattern; a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Mod_BY"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "HQTax.Activ_YN"
    ''' <summary>
    ''' Activ_YN is treated as a plain text column, so each operator form is available on it, and
    ''' the value is passed as typed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The code table matches the other text columns; a Nothing or empty code gives a plain exact
    ''' match.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, so "no items selected" filters nothing rather than matching no
    ''' rows.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Activ_YN"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "HQTax.Accounting_Item_ID"
    ''' <summary>
    ''' Same rules as the other numeric exact matches: a non-numeric value or a value equal to zero
    ''' adds no criterion, and "15" becomes CDec 15 tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                If value <> 0 Then
                    m_DataQuery.AddCriteria("Accounting_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Has no zero test, so "0" adds Accounting_Item_ID &gt; 0 using the raw text.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_GreaterThan(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Accounting_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Strings go in unchecked; a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Accounting_Item_ID"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Accounting_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Accounting_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "HQTax.Min_Taxable_NR"
    ''' <summary>
    ''' For example, "100.00" becomes CDec 100 with an Equals criterion, and "0" adds nothing, so a
    ''' zero minimum cannot be matched here.
    ''' </summary>
    Public Sub SetWhere_Min_Taxable_NR_Equals(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                If value <> 0 Then
                    m_DataQuery.AddCriteria("Min_Taxable_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Has no zero test, so "0" adds Min_Taxable_NR &gt; 0; the text is passed untrimmed with the
    ''' "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Min_Taxable_NR_GreaterThan(ByVal value As String)
        If value Is Nothing = False AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Min_Taxable_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same InQuery pattern as the other columns; a Nothing list throws, and an empty one is
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Min_Taxable_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            c.colname = "Min_Taxable_NR"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Min_Taxable_NR_IsNull()
        m_DataQuery.AddCriteria("Min_Taxable_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Like each null test in this class, this adds a criterion on every call, so calling it twice
    ''' adds two identical criteria.
    ''' </summary>
    Public Sub SetWhere_Min_Taxable_NR_IsNotNull()
        m_DataQuery.AddCriteria("Min_Taxable_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

End Class
