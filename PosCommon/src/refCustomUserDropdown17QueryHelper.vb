' Adds filter criteria for one record type's columns to the query object m_DataQuery, which is
' inherited from BaseQueryHelper. There is one public method per column and match kind. Text
' columns get equality, contains, starts-with, ends-with, a NoCase equality, a code-driven
' dispatcher and a null test. Date columns get equality, range, truncated equality, greater-than,
' less-than and null tests. Every string-taking method checks its input first and adds nothing
' when the input is null, empty, whitespace-only or, for dates, rejected by IsDate. Each
' successful call adds one criterion, and nothing here removes or replaces earlier ones.
Imports GalriVik
''' <summary>
''' Column names appear as repeated string literals in every method, including inside the dispatcher
''' chains. Renaming a column means changing every occurrence of its literal in this class.
''' </summary>
Public Class refCustomUserDropdown17QueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Exact match on the code column with no fifth argument. The NoCase variant below differs from
    ''' this only by passing True as that fifth argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_User_Dropdown_17_CD_Equals(ByVal value As String)
        ' The guard checks the trimmed value, but the untrimmed value is what gets passed on. " A1
        ' " passes the check and is added with its spaces, while "   " trims to "" and adds
        ' nothing. The Is Nothing test has to come first: AndAlso short-circuits, and calling Trim
        ' on Nothing would throw.
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_17_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the fifth argument, the same flag the
    ''' NoCase equality uses. The plain Equals methods are the only text matches here without it.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_User_Dropdown_17_CD_Contains(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_17_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Custom_User_Dropdown_17_CD_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_17_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Custom_User_Dropdown_17_CD_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_17_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as the Equals method above; the trailing True is the only
    ''' difference between the two.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_User_Dropdown_17_CD_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_17_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher keyed by a short code: "C" is contains, "E" or an empty string is exact equality,
    ''' "SW" is starts-with, "EW" is ends-with, and "ENC" is equality with the True flag. In VB a
    ''' Nothing string compares equal to String.Empty, so a Nothing code also selects exact
    ''' equality. An unrecognised code such as "X" adds no criterion and raises no error.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_User_Dropdown_17_CD(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            ' Branches are tested top to bottom and the first match wins. An empty QueryOption is
            ' therefore caught by the "E" branch and takes the exact-equality path without the
            ' True flag.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_17_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf (((QueryOption = "E") _
                        Or (QueryOption = String.Empty))) Then
                m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_17_CD", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_17_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_17_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (((QueryOption = "ENC") _
                        Or (QueryOption = String.Empty))) Then
                m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_17_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Takes no argument and has no guard, so each call adds one more null test on the column;
    ''' calling it twice adds it twice.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_User_Dropdown_17_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Custom_User_Dropdown_17_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The Name_TX methods follow the same pattern as the code column above: null or blank input is
    ''' ignored, and trimming is used only for the check.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Example: SetWhere_Name_TX("ab", "SW") adds a StartsWith criterion for "ab".
    ''' SetWhere_Name_TX("ab", "") and SetWhere_Name_TX("ab", "E") both add a plain equality.
    ''' SetWhere_Name_TX("", "C") adds nothing, because the value check runs before the code is
    ''' looked at.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (((QueryOption = "E") _
                        Or (QueryOption = String.Empty))) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (((QueryOption = "ENC") _
                        Or (QueryOption = String.Empty))) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IsDate guards CDate, which throws on a string it cannot convert. "not a date" passes the
    ''' blank check but fails IsDate, so nothing is added. Both IsDate and CDate parse using the
    ''' current culture settings, so the same text can be read as a different date under another
    ''' culture.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            If (IsDate(value)) Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-argument overload that always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Only StartValue gets the blank check. When both strings parse, a single Between criterion
    ''' spans StartValue to EndValue. When only StartValue parses (EndValue empty, Nothing or
    ''' invalid), the method falls back to an equality on the start date. When StartValue fails
    ''' IsDate, nothing happens.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If ((Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim()))) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                ' Builds the criterion field by field on the object NewQueryCriteria returns
                ' rather than through AddCriteria. This is how TruncDate gets set, since none of
                ' the AddCriteria calls in this class pass it.
                Dim QC As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                QC.colname = "Creat_DT"
                QC.value = CDate(StartValue)
                QC.Endvalue = CDate(EndValue)
                QC.op = DataqueryOps.Between
                QC.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim QC As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                QC.colname = "Creat_DT"
                QC.value = CDate(StartValue)
                QC.op = DataqueryOps._Equals
                QC.TruncDate = TruncDateField
                QC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the single-date fallback of the range method, except TruncDate is always True and
    ''' there is no caller flag to turn it off.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            If (IsDate(value)) Then
                Dim QC As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                QC.colname = "Creat_DT"
                QC.value = CDate(value)
                QC.op = DataqueryOps._Equals
                QC.TruncDate = True
                QC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than a string, so there is no parsing and no blank check; the value is
    ''' added as given. A Date parameter cannot hold Nothing in VB, so a caller passing Nothing gets
    ''' the Date default value, which is still added as a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Same as GreaterThan but with the LessThan operator; each call adds its own separate
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds the null test with DataType "DateTime"; like the other IsNull methods it takes no input
    ''' and has no guard.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Creat_BY is a text column with the full set of text matchers. It behaves the same as Name_TX
    ''' apart from the column literal.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as the other dispatchers, but each column has its own copy of the If chain.
    ''' Adding a code means editing every dispatcher to keep them in step.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf (((QueryOption = "E") _
                        Or (QueryOption = String.Empty))) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (((QueryOption = "ENC") _
                        Or (QueryOption = String.Empty))) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mod_DT mirrors Creat_DT method for method, differing only in the column literal. A change to
    ''' how one handles dates has to be repeated on the other to keep them consistent.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            If (IsDate(value)) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like the Creat_DT version, this overload fixes TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Example: with StartValue and EndValue both valid and TruncDateField False, the result is one
    ''' Between criterion whose TruncDate is False. Passing Nothing as StartValue makes the method
    ''' return without touching m_DataQuery, even if EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If ((Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim()))) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim QC As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                QC.colname = "Mod_DT"
                QC.value = CDate(StartValue)
                QC.Endvalue = CDate(EndValue)
                QC.op = DataqueryOps.Between
                QC.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim QC As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                QC.colname = "Mod_DT"
                QC.value = CDate(StartValue)
                QC.op = DataqueryOps._Equals
                QC.TruncDate = TruncDateField
                QC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forces TruncDate to True, unlike the range method's fallback, which takes it from the
    ''' caller.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            If (IsDate(value)) Then
                Dim QC As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                QC.colname = "Mod_DT"
                QC.value = CDate(value)
                QC.op = DataqueryOps._Equals
                QC.TruncDate = True
                QC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' No validation; the Date is added directly with the GreaterThan operator.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unconditional: every call adds a null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The Mod_BY methods repeat the Creat_BY pattern exactly, so whitespace in an accepted value
    ''' is passed through untrimmed here as well.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty or Nothing code again lands on the "E" branch; unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf (((QueryOption = "E") _
                        Or (QueryOption = String.Empty))) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (((QueryOption = "ENC") _
                        Or (QueryOption = String.Empty))) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is handled as free text: any non-blank string is accepted, and nothing restricts it
    ''' to particular values.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Example: SetWhere_Activ_YN("x", "ENC") adds an _Equals criterion with the True flag, while
    ''' SetWhere_Activ_YN("x", "E") adds one without it.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim()))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (((QueryOption = "E") _
                        Or (QueryOption = String.Empty))) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (((QueryOption = "ENC") _
                        Or (QueryOption = String.Empty))) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds a null test on Activ_YN on every call, with no input and no guard.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

End Class
