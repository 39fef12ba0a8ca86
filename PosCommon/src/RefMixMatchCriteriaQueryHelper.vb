' Adds filter criteria to the inherited m_DataQuery object, with one group of methods per column:
' Ref_Mix_Match_Criteria_CD, Name_TX, Creat_DT, Creat_BY, Mod_DT, Mod_BY and Activ_YN. Each call
' adds at most one criterion and returns nothing, so a caller builds a filter by calling several
' setters in a row on the same helper. Setters that take a string value do nothing when it is
' Nothing, empty or only whitespace, so blank search fields leave the query unchanged. Date
' setters parse their strings with IsDate and CType and silently drop input that does not parse,
' while the IsNull setters and the GreaterThan setters have no guard at all.
Imports GalriVik

''' <summary>
''' m_DataQuery is declared in BaseQueryHelper. Every method here only writes criteria to it and
''' none reads any back, so how the criteria are combined and run is decided there.
''' </summary>
Public Class RefMixMatchCriteriaQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' The Trim is used only for the blank check. The untrimmed value is what gets passed on, so "
    ''' abc " is stored with its spaces, while "   " adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", GalriVik.DataqueryOps._EQUALS)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria, and
    ''' the plain Equals setter omits it. That flag is the only argument that differs between exact
    ''' and no-case equality.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This setter is identical to the Equals setter except for the trailing True, so both use the
    ''' _EQUALS operator on the same column.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", GalriVik.DataqueryOps._EQUALS, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps a short option code to an operator: "C" gives Contains, "E" or empty gives exact
    ''' equals, "SW" gives StartsWith, "EW" gives EndsWith and "ENC" gives equals with the True
    ''' flag. In Visual Basic, a Nothing string compares equal to String.Empty with =, so a Nothing
    ''' option also gives exact equals. Any other code, such as "X" or a lowercase "c", falls
    ''' through every branch and adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_Criteria_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps._EQUALS)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps._EQUALS, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' There is no input to check, so this always adds a criterion. String.Empty fills the value
    ''' slot because AddCriteria takes a value even for an IsNull test.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' The Name_TX methods repeat the same blank-check and operator pattern as
    ''' Ref_Mix_Match_Criteria_CD, differing only in the column name.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._EQUALS)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._EQUALS, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option-code dispatch as SetWhere_Ref_Mix_Match_Criteria_CD. An unknown code
    ''' adds nothing, and Nothing or empty means exact equals.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._EQUALS)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._EQUALS, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Two guards apply in turn: a blank string is skipped, and then a non-blank string that IsDate
    ''' rejects, such as "abc", is also skipped without an error. Both IsDate and CType parse using
    ''' the current culture, so the same text can be read as a different day on another locale.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._EQUALS)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Convenience overload that always passes TruncDateField = True to the three-argument version.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Nothing happens unless StartValue is non-blank. After that, the parse results of both
    ''' strings decide between a Between criterion and an equality criterion on the start value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate returns False for Nothing, an empty string or unparseable text. In those
            ' cases the end is ignored and control moves to the ElseIf.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The criterion is built by filling in the object returned by NewQueryCriteria
                ' rather than through AddCriteria. This is what lets Endvalue and TruncDate be
                ' set, which the AddCriteria calls in this class never pass.
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Creat_DT"
                c.value = CType(StartValue, Date)
                c.Endvalue = CType(EndValue, Date)
                c.op = GalriVik.DataqueryOps.Between
                c.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Creat_DT"
                c.value = CType(StartValue, Date)
                c.op = GalriVik.DataqueryOps._EQUALS
                c.TruncDate = TruncDateField
                'Not supporting Startvalue only Endvalue null.
                c.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Produces the same equality as SetWhere_Creat_DT_Equals, but through a criterion object so
    ''' that TruncDate can be forced to True. An unparseable value is dropped silently.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Creat_DT"
                c.value = CType(value, Date)
                c.op = GalriVik.DataqueryOps._EQUALS
                c.TruncDate = True
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date that has already been parsed, so there is no blank or IsDate check. Because
    ''' Date is a value type in Visual Basic, a criterion is always added, even for the default Date
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Marks the criterion as DateTime while still passing String.Empty in the value slot. The
    ''' value is only a filler for the IsNull operator.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' The Creat_BY methods follow the same string pattern: guard against blank input, then add one
    ''' criterion with the chosen operator.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._EQUALS)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._EQUALS, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option-code dispatch as the other string columns. "E", empty or Nothing gives exact
    ''' equals, and an unrecognised code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._EQUALS)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._EQUALS, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull criterion on Creat_BY without checking anything.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' The Mod_DT methods mirror the Creat_DT methods one for one on the Mod_DT column. They have
    ''' the same blank and IsDate guards and the same culture-dependent parsing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._EQUALS)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, as the Creat_DT overload does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Works like SetWhere_Creat_DT_Range. Both values must parse to get Between, and a start alone
    ''' that parses gives equality on the start.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Mod_DT"
                c.value = CType(StartValue, Date)
                c.Endvalue = CType(EndValue, Date)
                c.op = GalriVik.DataqueryOps.Between
                c.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Reached when EndValue is missing or does not parse. The range collapses to a
                ' single equality on the start value, with the caller's TruncDateField still
                ' applied.
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Mod_DT"
                c.value = CType(StartValue, Date)
                c.op = GalriVik.DataqueryOps._EQUALS
                c.TruncDate = TruncDateField
                'Not supporting Startvalue only Endvalue null.
                c.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds an equality on Mod_DT with TruncDate fixed to True. Blank or unparseable input adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Mod_DT"
                c.value = CType(value, Date)
                c.op = GalriVik.DataqueryOps._EQUALS
                c.TruncDate = True
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' No guard here, so the caller must supply a parsed Date. Every call adds a GreaterThan
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Passes String.Empty as the filler value for an IsNull test on a DateTime column.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' The Mod_BY methods follow the same blank-check pattern as Creat_BY, on the Mod_BY column.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._EQUALS)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._EQUALS, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes are compared case-sensitively with =, so "sw" matches no branch and adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._EQUALS)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._EQUALS, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull criterion on Mod_BY with no input check.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' The Activ_YN methods use the same string operators as the other text columns. Nothing here
    ''' limits the values a caller may pass.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._EQUALS)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._EQUALS, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same dispatch as the other string columns. Blank values are ignored before
    ''' QueryOption is looked at.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._EQUALS)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._EQUALS, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull criterion on Activ_YN unconditionally, with String.Empty as the filler value.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

End Class
