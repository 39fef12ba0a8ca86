''' <summary>
''' Adds filter criteria on the columns Report_Category_CD, Report_Category_Name_TX, Creat_DT,
''' Creat_BY, Mod_DT, Mod_BY, Activ_YN and ShowOnMenu_YN to the query object held by the base class.
''' Each public setter writes at most one criterion into that shared query, so a caller makes
''' several setter calls to combine filters on the same query. String setters skip null or blank
''' input, which lets callers pass empty search fields without checking them first. Date setters
''' parse text with IsDate and CDate and drop text that will not parse. IN-list and date-range
''' setters fill a criterion object from NewQueryCriteria field by field, while the other setters go
''' through AddCriteria.
''' </summary>
Public Class ReportCategoryQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region " Setting Where clause field values "
#Region " Report_Category_CD field "
    ''' <summary>
    ''' Adds a plain equality criterion typed "String". A null, empty or all-whitespace value adds
    ''' nothing. The Trim is used only for this check: "  A1 " is passed on with its spaces kept,
    ''' while "   " is skipped.
    ''' </summary>
    Public Sub SetWhere_Report_Category_CD_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Report_Category_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same blank-input guard as the equality setter. The operator becomes Contains, and
    ''' the trailing True argument is passed to AddCriteria, the same flag that the StartsWith,
    ''' EndsWith and EqualsNoCase variants send.
    ''' </summary>
    Public Sub SetWhere_Report_Category_CD_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Report_Category_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Report_Category_CD_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Report_Category_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Report_Category_CD_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Report_Category_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Report_Category_CD_Equals only by the trailing True passed to
    ''' AddCriteria. Any difference in results between the two comes from how the query object
    ''' handles that flag.
    ''' </summary>
    Public Sub SetWhere_Report_Category_CD_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Report_Category_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the operator from a short code: "C" gives Contains, "E" or empty gives plain equality,
    ''' "SW" gives StartsWith, "EW" gives EndsWith and "ENC" gives equality with the True flag. Any
    ''' other code, such as "X", adds nothing and raises no error. Blank values are skipped before
    ''' the code is looked at.
    ''' </summary>
    Public Sub SetWhere_Report_Category_CD(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Report_Category_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Report_Category_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Report_Category_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Report_Category_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Report_Category_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Turns a list of strings into one InQuery criterion. values must not be Nothing, because
    ''' Count is read before anything else. An empty list adds no criterion at all, so it does not
    ''' filter the query down to zero rows.
    ''' </summary>
    Public Sub SetWhere_Report_Category_CD_IN_List(ByVal values As List(Of String))
        'Define criteria to be assigned to the object  
        If values.Count > 0 Then
            ' The criterion object comes from NewQueryCriteria on the base class's DataQuery
            ' property, not from the m_DataQuery field used by the other setters. Its column,
            ' operator and value list are then set on that returned object directly.
            Dim crit5 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit5.colname = "Report_Category_CD"
            crit5.op = GalriVik.DataqueryOps.InQuery
            ' The caller's list reference is stored as it is. Anything added to or removed from
            ' that list afterwards is seen through the criterion.
            crit5.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Has no parameter and no guard, so every call adds an IsNull criterion. String.Empty only
    ''' fills the value argument that AddCriteria takes.
    ''' </summary>
    Public Sub SetWhere_Report_Category_CD_IsNull()
        m_DataQuery.AddCriteria("Report_Category_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the IsNotNull criterion on every call, just as the IsNull setter above does.
    ''' </summary>
    Public Sub SetWhere_Report_Category_CD_IsNotNull()
        m_DataQuery.AddCriteria("Report_Category_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Report_Category_Name_TX field "
    ''' <summary>
    ''' Same blank-input rule as the code column. Plain equality here passes no trailing flag to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Report_Category_Name_TX_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Report_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Report_Category_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Report_Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Report_Category_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Report_Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Report_Category_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Report_Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Report_Category_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Report_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same code table as SetWhere_Report_Category_CD: "C", "E" or empty, "SW", "EW",
    ''' "ENC". Unknown codes are ignored without error.
    ''' </summary>
    Public Sub SetWhere_Report_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Report_Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Report_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Report_Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Report_Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Report_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds an InQuery criterion from the list. A Nothing list throws when Count is read, and an
    ''' empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Report_Category_Name_TX_IN_List(ByVal values As List(Of String))
        'Define criteria to be assigned to the object  
        If values.Count > 0 Then
            Dim crit5 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit5.colname = "Report_Category_Name_TX"
            crit5.op = GalriVik.DataqueryOps.InQuery
            crit5.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Report_Category_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Report_Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Report_Category_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Report_Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Creat_DT field "
    ''' <summary>
    ''' Adds equality only when the text is non-blank and IsDate accepts it. CDate then converts
    ''' using the current culture, so the same text can give different dates on differently
    ''' configured machines. Text that will not parse, such as "abc", is dropped and raises no
    ''' error.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    ''' <summary>
    ''' Two-argument form that forwards to the three-argument overload with TruncDateField set to
    ''' True. Callers that leave out the flag therefore always get TruncDate switched on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' The result depends on what parses. Two valid dates give one Between criterion from start to
    ''' end. A valid start with an end of "abc", blank or Nothing gives equality on the start date
    ''' alone. A blank or unparseable start adds nothing even when the end is valid.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then

            ' The two dates are not compared. A start later than the end goes into Between as
            ' given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim crit5 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                crit5.colname = "Creat_DT"
                crit5.value = CDate(StartValue)
                crit5.Endvalue = CDate(EndValue)
                crit5.op = GalriVik.DataqueryOps.Between
                crit5.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim crit5 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                crit5.colname = "Creat_DT"
                crit5.value = CDate(StartValue)
                crit5.op = GalriVik.DataqueryOps._Equals
                crit5.TruncDate = TruncDateField
                crit5.DataType = "DateTime"

            End If
        End If
    End Sub
    ''' <summary>
    ''' Works like SetWhere_Creat_DT_Equals but always sets TruncDate to True. It builds the
    ''' criterion through NewQueryCriteria and sets DataType "DateTime" explicitly.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            Dim crit6 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit6.colname = "Creat_DT"
            crit6.value = CDate(value)
            crit6.op = GalriVik.DataqueryOps._Equals
            crit6.TruncDate = True
            crit6.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime directly, so there is no parsing and no guard, and every call adds a
    ''' criterion. MinValue is passed on like any other value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' The column is typed "DateTime" here even though the value argument is String.Empty.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Creat_BY field "
    ''' <summary>
    ''' Equality on Creat_BY, following the blank-skipping rule used by every string column in this
    ''' class.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other string columns. An empty or Nothing QueryOption gives plain
    ''' equality, and a code outside the table adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Creat_BY. The list must be non-null, and an empty list leaves the query
    ''' untouched.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        'Define criteria to be assigned to the object  
        If values.Count > 0 Then
            Dim crit5 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit5.colname = "Creat_BY"
            crit5.op = GalriVik.DataqueryOps.InQuery
            crit5.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Mod_DT field "
    ''' <summary>
    ''' Date equality on Mod_DT. Input must be non-blank and accepted by IsDate, otherwise nothing
    ''' is added.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField set to True, matching the Creat_DT two-argument range setter.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Both dates valid gives Between. Only the start valid gives equality on the start. A start
    ''' that is blank or not a date adds nothing, whatever the end holds.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then

            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim crit5 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                crit5.colname = "Mod_DT"
                crit5.value = CDate(StartValue)
                crit5.Endvalue = CDate(EndValue)
                crit5.op = GalriVik.DataqueryOps.Between
                crit5.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim crit5 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                crit5.colname = "Mod_DT"
                crit5.value = CDate(StartValue)
                crit5.op = GalriVik.DataqueryOps._Equals
                crit5.TruncDate = TruncDateField
                crit5.DataType = "DateTime"

            End If
        End If
    End Sub
    ''' <summary>
    ''' Always sets TruncDate to True on a Mod_DT equality built through NewQueryCriteria. Invalid
    ''' or blank text is skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            Dim crit6 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit6.colname = "Mod_DT"
            crit6.value = CDate(value)
            crit6.op = GalriVik.DataqueryOps._Equals
            crit6.TruncDate = True
            crit6.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' No validation. The DateTime is handed to AddCriteria with the GreaterThan operator on every
    ''' call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Mirrors the GreaterThan setter with the LessThan operator. Calling both setters gives two
    ''' separate criteria rather than one Between criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Mod_DT, typed "DateTime" with an empty value argument.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Mod_BY field "
    ''' <summary>
    ''' Equality on Mod_BY. Whitespace-only input is treated as no filter.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the same codes as the other string columns. For example, ("smith", "SW") adds
    ''' a StartsWith criterion with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Mod_BY, filled on the object returned by NewQueryCriteria. An empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        'Define criteria to be assigned to the object  
        If values.Count > 0 Then
            Dim crit5 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit5.colname = "Mod_BY"
            crit5.op = GalriVik.DataqueryOps.InQuery
            crit5.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Activ_YN field "
    ''' <summary>
    ''' Equality on Activ_YN. The value is not checked against any fixed set, so any non-blank text
    ''' is accepted.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains is offered on Activ_YN as well, using the same guard and the same True flag as the
    ''' other text columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven setter for Activ_YN. A blank value skips the code check entirely, so ("", "C")
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Activ_YN. It requires a non-null list, and an empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        'Define criteria to be assigned to the object  
        If values.Count > 0 Then
            Dim crit5 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit5.colname = "Activ_YN"
            crit5.op = GalriVik.DataqueryOps.InQuery
            crit5.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds IsNull on Activ_YN on every call, with no input needed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " ShowOnMenu_YN field "
    ''' <summary>
    ''' Equality on ShowOnMenu_YN. A null or whitespace value adds nothing, and the untrimmed text
    ''' is what gets stored.
    ''' </summary>
    Public Sub SetWhere_ShowOnMenu_YN_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShowOnMenu_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_ShowOnMenu_YN_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShowOnMenu_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_ShowOnMenu_YN_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShowOnMenu_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_ShowOnMenu_YN_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShowOnMenu_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_ShowOnMenu_YN_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShowOnMenu_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator table as the other string setters. Only "ENC" reaches the last branch, because
    ''' an empty code is matched earlier by "E".
    ''' </summary>
    Public Sub SetWhere_ShowOnMenu_YN(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ShowOnMenu_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("ShowOnMenu_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ShowOnMenu_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ShowOnMenu_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("ShowOnMenu_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on ShowOnMenu_YN. The caller's list is stored by reference on the criterion.
    ''' </summary>
    Public Sub SetWhere_ShowOnMenu_YN_IN_List(ByVal values As List(Of String))
        'Define criteria to be assigned to the object  
        If values.Count > 0 Then
            Dim crit5 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit5.colname = "ShowOnMenu_YN"
            crit5.op = GalriVik.DataqueryOps.InQuery
            crit5.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on ShowOnMenu_YN. Pair it with the IsNotNull setter below only if both
    ''' criteria are meant to apply at once.
    ''' </summary>
    Public Sub SetWhere_ShowOnMenu_YN_IsNull()
        m_DataQuery.AddCriteria("ShowOnMenu_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_ShowOnMenu_YN_IsNotNull()
        m_DataQuery.AddCriteria("ShowOnMenu_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region

End Class
