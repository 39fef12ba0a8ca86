' Builds the filter conditions for a query over the columns Ref_Ship_CD, Name_TX, Creat_DT,
' Creat_BY, Mod_DT, Mod_BY, Activ_YN, Tracking_Url_TX and Web_Ship_CD, writing each one into the
' m_DataQuery object inherited from BaseQueryHelper. A caller creates the helper, which sets the
' sort column, and then calls any number of SetWhere methods. Each string-taking method first
' rejects null, empty or all-space input, so a blank search field adds no condition at all. Text
' columns get equals, contains, starts-with, ends-with, no-case equals, an option-code dispatcher
' and an is-null test. Date columns get parsed equality, a range, day-truncated equality, strict
' greater and less bounds and an is-null test.
Imports GalriVik

''' <summary>
''' The class declares no fields of its own, so all state lives in the inherited m_DataQuery and
''' OrderBy.
''' </summary>
Public Class RefShipTypeQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Sets the inherited OrderBy to Name_TX when the helper is constructed. A fresh helper
    ''' therefore sorts on that column unless the caller assigns OrderBy afterwards.
    ''' </summary>
    Public Sub New()
        MyBase.OrderBy = "Name_TX"
    End Sub

    ''' <summary>
    ''' Trim is used only to test for blank input, and the value itself is passed on untrimmed. So "
    ''' AB " is sent with its spaces, while "   " adds nothing. This call omits the trailing True
    ''' argument, which is the only difference from SetWhere_Ref_Ship_CD_EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the fifth AddCriteria argument. This is
    ''' the same flag that the EqualsNoCase variant adds to a plain equality.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Makes the same call as SetWhere_Ref_Ship_CD_Equals plus the True argument. The operator
    ''' alone does not distinguish the two criteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps an option code to an operator: "C" gives contains, "E" gives equals, "SW" gives starts
    ''' with, "EW" gives ends with and "ENC" gives no-case equals. VB string = is exact here, so "c"
    ''' or "sw" match no branch and nothing is added. A Nothing code compares equal to String.Empty
    ''' under VB string rules.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes no argument and has no guard, so the criterion is added on every call. The value
    ''' handed over is String.Empty, and the IsNull operator selects the test.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Ship_CD", CObj(String.Empty), "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Name_TX is also the column set as OrderBy in the constructor. Filters here therefore act on
    ''' the same column the results are sorted by.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code table as SetWhere_Ref_Ship_CD. A blank value returns before the code is
    ''' looked at, so neither a valid nor an unknown code adds anything when the search text is
    ''' empty.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", CObj(String.Empty), "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a condition only when IsDate accepts the text. CType then parses it using the current
    ''' culture, so the same string can give different dates under different regional settings.
    ''' Unparsable text is skipped rather than raising an error. No TruncDate setting is made here,
    ''' unlike SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CObj(CType(value, System.DateTime)), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' This two-argument overload forwards to the three-argument one with TruncDateField set to
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Fills a DataQueryCriteria object taken from m_DataQuery.NewQueryCriteria instead of calling
    ''' AddCriteria. This lets it set Endvalue and TruncDate, which the AddCriteria calls in this
    ''' class never pass.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank StartValue ends the method even when EndValue is a valid date, so a range with
        ' only an upper bound cannot be built here. SetWhere_Creat_DT_LessThan gives an upper
        ' bound on its own.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate returns False for Nothing or unparsable text. So a valid start with an end of
            ' "" or "abc" falls through to the single-date equality branch below instead of
            ' building a range.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim datacriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                datacriteria.colname = "Creat_DT"
                datacriteria.value = CType(StartValue, System.DateTime)
                datacriteria.Endvalue = CType(EndValue, System.DateTime)
                ' Between uses value as the lower bound and Endvalue as the upper bound. Nothing
                ' here reorders them, so a start later than the end is passed on exactly as given.
                datacriteria.op = DataqueryOps.Between
                datacriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim datacriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                datacriteria.colname = "Creat_DT"
                datacriteria.value = CType(StartValue, System.DateTime)
                datacriteria.op = DataqueryOps._Equals
                ' The caller's TruncDateField flag is copied in this fallback branch too. The same
                ' flag therefore governs both the range and the single-date outcome.
                datacriteria.TruncDate = TruncDateField
                datacriteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same criterion as the equality branch of SetWhere_Creat_DT_Range, but with
    ''' TruncDate fixed to True whatever the caller might prefer.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim datacriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            datacriteria.colname = "Creat_DT"
            datacriteria.value = CType(value, System.DateTime)
            datacriteria.op = DataqueryOps._Equals
            datacriteria.TruncDate = True
            datacriteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime rather than a string, so there is no IsDate or blank check and the caller
    ''' does the parsing. DateTime is a value type, so even a default value adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As System.DateTime)
        m_DataQuery.AddCriteria("Creat_DT", CObj(value), "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds a strict LessThan with no truncation setting. Pairing it with
    ''' SetWhere_Creat_DT_GreaterThan gives an exclusive window, whereas the range method builds a
    ''' Between criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As System.DateTime)
        m_DataQuery.AddCriteria("Creat_DT", CObj(value), "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Passes String.Empty as the value with the DateTime type tag. Apart from that tag it matches
    ''' the string IsNull methods.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", CObj(String.Empty), "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Whitespace-only input is dropped, so an empty filter never turns into a search for blank
    ''' Creat_BY values. Matching nulls needs SetWhere_Creat_BY_IsNull.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' For example, ("adm", "SW") adds a starts-with criterion with the True flag. ("adm", "X")
    ''' passes the blank check but matches no code, so it adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", CObj(String.Empty), "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirrors SetWhere_Creat_DT_Equals for Mod_DT. The text is parsed with CType after IsDate
    ''' accepts it, passed with the DateTime type tag, and no truncation is set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CObj(CType(value, System.DateTime)), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Branches the same way as the Creat_DT range. Two valid dates give Between, only a valid
    ''' start gives equality, and a blank or unparsable start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim datacriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                datacriteria.colname = "Mod_DT"
                datacriteria.value = CType(StartValue, System.DateTime)
                datacriteria.Endvalue = CType(EndValue, System.DateTime)
                ' TruncDate is set on the Between criterion as well, so the default overload asks
                ' for truncation on both bounds.
                datacriteria.op = DataqueryOps.Between
                datacriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim datacriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                datacriteria.colname = "Mod_DT"
                datacriteria.value = CType(StartValue, System.DateTime)
                datacriteria.op = DataqueryOps._Equals
                datacriteria.TruncDate = TruncDateField
                datacriteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' DataType is set to DateTime explicitly here, as in the equality branch of the range method.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim datacriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            datacriteria.colname = "Mod_DT"
            datacriteria.value = CType(value, System.DateTime)
            datacriteria.op = DataqueryOps._Equals
            datacriteria.TruncDate = True
            datacriteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' CObj boxes the DateTime for the value argument. This method performs no validation because
    ''' the parameter is already typed.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As System.DateTime)
        m_DataQuery.AddCriteria("Mod_DT", CObj(value), "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As System.DateTime)
        m_DataQuery.AddCriteria("Mod_DT", CObj(value), "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Like every IsNull method in this class, it runs without any input guard and adds its
    ''' criterion on each call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", CObj(String.Empty), "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mod_BY uses the same guard and argument pattern as Creat_BY, so the two audit columns are
    ''' filtered identically.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Codes are compared case-sensitively in the order C, E, SW, EW, ENC. The first match wins and
    ''' at most one criterion is added per call.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", CObj(String.Empty), "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is filtered as text with the String type tag. No check here limits the value to any
    ''' particular set of characters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Gives the same dispatch as the other columns. For example, ("y", "E") adds the plain
    ''' equality, and ("y", "ENC") adds the same equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tests only for null. A row holding an empty string is not selected by this criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", CObj(String.Empty), "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This class applies no escaping or trimming to the value, so any characters it holds reach
    ''' AddCriteria unchanged.
    ''' </summary>
    Public Sub SetWhere_Tracking_Url_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tracking_Url_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Tracking_Url_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tracking_Url_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Tracking_Url_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tracking_Url_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Tracking_Url_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tracking_Url_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Tracking_Url_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tracking_Url_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code table as the other dispatchers. An empty code yields case-sensitive
    ''' equality, and an unrecognised code yields no criterion.
    ''' </summary>
    Public Sub SetWhere_Tracking_Url_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tracking_Url_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Tracking_Url_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tracking_Url_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tracking_Url_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Tracking_Url_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the null test without an argument, whatever other Tracking_Url_TX criteria have already
    ''' been set on this helper.
    ''' </summary>
    Public Sub SetWhere_Tracking_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Tracking_Url_TX", CObj(String.Empty), "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Web_Ship_CD follows the same six-method pattern as Ref_Ship_CD. Equals is the only string
    ''' method that leaves off the True flag.
    ''' </summary>
    Public Sub SetWhere_Web_Ship_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Web_Ship_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Ship_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Ship_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Ship_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A blank value returns at once. Otherwise exactly one or zero criteria are added, depending
    ''' on whether the code is one of C, E, SW, EW, ENC or empty.
    ''' </summary>
    Public Sub SetWhere_Web_Ship_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This final null test, like the others, passes the String type tag with String.Empty as its
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Web_Ship_CD_IsNull()
        m_DataQuery.AddCriteria("Web_Ship_CD", CObj(String.Empty), "String", DataqueryOps.IsNull)
    End Sub

End Class
