''' <summary>
''' Builds filter criteria for a query over a POS setting reference table, one group of methods per
''' column, on top of the m_DataQuery object inherited from GalriVik.BaseQueryHelper. Every
''' SetWhere_ method either adds one criterion to m_DataQuery or does nothing, so calling several of
''' them stacks their filters on the same query. Blank or whitespace-only text input, and date text
''' that IsDate rejects, is dropped silently instead of raising an error. The string columns share
''' one set of match modes, while the two date columns parse text into Date values and can ask for a
''' date-truncated comparison.
''' </summary>
Public Class RefPOSAdminSettingQueryHelper
    Inherits GalriVik.BaseQueryHelper
    ''' <summary>
    ''' Sets the default sort column. It is assigned after MyBase.New, so it replaces whatever the
    ''' base constructor left in OrderBy.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.OrderBy = "Name_TX"
    End Sub
#Region "Ref_POS_Setting_CD"
    Public Sub SetWhere_Ref_POS_Setting_CD_Equals(ByVal value As String)
        ' The Trim is used only for this emptiness test: "   " is skipped, but "  ab " is passed
        ' on untrimmed, spaces included.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_POS_Setting_CD", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Ref_POS_Setting_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        ' Contains, StartsWith and EndsWith all pass a fifth argument of True to AddCriteria,
        ' while the plain Equals call omits it.
        m_DataQuery.AddCriteria("Ref_POS_Setting_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Ref_POS_Setting_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_POS_Setting_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Ref_POS_Setting_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_POS_Setting_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Ref_POS_Setting_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        ' This differs from SetWhere_Ref_POS_Setting_CD_Equals only in the trailing True argument
        ' given to AddCriteria.
        m_DataQuery.AddCriteria("Ref_POS_Setting_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Picks the match mode from a short code: "C", "E", "SW", "EW" or "ENC". Any other code adds
    ''' no criterion at all.
    ''' </summary>
    Public Sub SetWhere_Ref_POS_Setting_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_POS_Setting_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_POS_Setting_CD", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_POS_Setting_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_POS_Setting_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_POS_Setting_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Takes no input, so unlike the text filters it adds its criterion on every call. String.Empty
    ''' fills the value slot of AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_POS_Setting_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_POS_Setting_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Name_TX"
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Follows the same code table as the other column dispatchers. For example, ("abc", "SW") adds
    ''' a StartsWith criterion, and ("abc", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Name_TX each time it is called, whatever other Name_TX filters are
    ''' already present.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Creat_DT"
    ''' <summary>
    ''' Takes the date as text. The blank check runs first, so value.Trim is never called on Nothing
    ''' before IsDate sees it.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Text that IsDate cannot read is ignored rather than raising an error. Both IsDate and
        ' CDate follow the current culture's date formats.
        If Not IsDate(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' This overload always asks for date truncation by passing True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Only StartValue is required. The result depends on EndValue: a valid date gives a Between
    ''' criterion, while blank or unparsable text falls back to a single-date equals.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        End If

        ' IsDate returns False for Nothing, so a missing EndValue drops into the ElseIf branch
        ' instead of throwing.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' The criterion is filled field by field on the object returned by NewQueryCriteria,
            ' not through AddCriteria. This lets it carry an end value and the TruncDate flag.
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qc.colname = "Creat_DT"
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = GalriVik.DataqueryOps.Between
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qc.colname = "Creat_DT"
            qc.value = CDate(StartValue)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Same as the equals branch of the range method, but truncation is always on and the caller
    ''' cannot turn it off.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If IsDate(value) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qc.colname = "Creat_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so there is no blank or IsDate check, and a criterion is
    ''' always added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' A null test on the creation date column. The "DateTime" type name is passed even though the
    ''' value slot holds String.Empty.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Creat_BY"
    ''' <summary>
    ''' A text filter over Creat_BY, using the same blank-input guard and AddCriteria call pattern
    ''' as the other string columns.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Code-driven match on Creat_BY. Its branch order matches the other dispatchers, so an empty
    ''' or Nothing option means a plain equals match.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Mod_DT"
    ''' <summary>
    ''' The modification-date counterpart of SetWhere_Creat_DT_Equals. Blank text and text that is
    ''' not a date are both skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If Not IsDate(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Calls the three-argument overload with truncation switched on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' With two valid dates this builds Between on Mod_DT. With only a valid start it builds a
    ''' truncated-or-not equals test, depending on TruncDateField. A blank or non-date start adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        End If

        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qc.colname = "Mod_DT"
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = GalriVik.DataqueryOps.Between
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qc.colname = "Mod_DT"
            qc.value = CDate(StartValue)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Always truncates. To compare the full timestamp, call SetWhere_Mod_DT_Equals or the range
    ''' overload with False instead.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If IsDate(value) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qc.colname = "Mod_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a typed Date with no validation and adds a strict GreaterThan comparison against
    ''' Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds a Mod_DT null test on every call, since there is no input to reject.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Mod_BY"
    ''' <summary>
    ''' Text equality on Mod_BY. As in the other columns, input is trimmed only for the blank test
    ''' and passed through as given.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' A QueryOption outside "C", "E", "SW", "EW", "ENC" or empty leaves the query unchanged
    ''' without any signal to the caller.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Activ_YN"
    ''' <summary>
    ''' Activ_YN is handled as a plain string column, so no check restricts the value to any
    ''' particular set of letters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' For example, ("Y", "E") adds an equals criterion on "Y". A whitespace value such as " "
    ''' returns before QueryOption is read.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds an Activ_YN null test on every call, independent of any equals or contains filter
    ''' already added for that column.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
#End Region
End Class
