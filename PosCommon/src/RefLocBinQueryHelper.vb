' Turns caller-supplied filter values into query criteria for a record set whose columns include
' Loc_Bin_ID, Name_TX, Creat_DT, Creat_BY, Mod_DT, Mod_BY, Activ_YN and Ref_Bin_Type_CD. Each
' SetWhere method checks its input and, if the input passes, records one criterion on m_DataQuery.
' It does this either through AddCriteria (column name, value, type tag, operator, and for some
' operators a trailing True) or by filling the object returned by NewQueryCriteria. Input that is
' Nothing, blank, non-numeric or not a date is dropped without an error, so a caller can pass raw
' form fields and get no filter for the empty ones. The class keeps no state of its own, and the
' shown methods need no particular call order.
Imports GalriVik
''' <summary>
''' m_DataQuery is not declared in this class; every method below writes to that one object, so
''' criteria from successive calls all go to the same place.
''' </summary>
Public Class RefLocBinQueryHelper
    Inherits BaseQueryHelper

#Region "Loc_Bin_ID"

#Region "Loc_Bin_ID EQUALS"

    ''' <summary>
    ''' Adds an equality criterion on Loc_Bin_ID only for a non-blank numeric value whose number is
    ''' not zero; anything else leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Loc_Bin_ID_Equals(ByVal value As String)
        ' Trim is used only to reject all-space input; the untrimmed value is what gets tested and
        ' converted below. The same guard opens most methods in this class.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' The Double is used only for the zero test: "0" or "0.00" gives 0 and adds
                ' nothing, while "42" passes and is stored as the Decimal 42 by CDec.
                Dim lValue As Double = CDbl(value)
                If lValue <> 0 Then
                    m_DataQuery.AddCriteria("Loc_Bin_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

#End Region

#Region "Loc_Bin_ID GREATER THAN"
    ''' <summary>
    ''' Unlike the Equals form, a zero value is accepted here, so "0" adds Loc_Bin_ID greater than
    ''' 0.
    ''' </summary>
    Public Sub SetWhere_Loc_Bin_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' The value goes to AddCriteria as the original text, not converted to a number,
                ' with only the "Decimal" tag naming its type.
                m_DataQuery.AddCriteria("Loc_Bin_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
#End Region

#Region "Loc_Bin_ID ISNULL"
    ''' <summary>
    ''' Adds a test that Loc_Bin_ID is null; it takes no input, so every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Loc_Bin_ID_IsNull()
        Dim SqlNull As String = String.Empty

        ' An empty string fills the value slot of AddCriteria; the column, type tag and ISNULL
        ' operator describe the test.
        m_DataQuery.AddCriteria("Loc_Bin_ID", SqlNull, "Decimal", DataqueryOps.ISNULL)
    End Sub
#End Region

#End Region

#Region "Name_TX"

#Region "Name_TX EQUALS"
    ''' <summary>
    ''' Exact match on Name_TX; this call passes no trailing flag, which is the only thing that
    ''' separates it from SetWhere_Name_TX_EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region

#Region "Name_TX Contains"
    ''' <summary>
    ''' Among the string methods, Contains, StartsWith, EndsWith and EqualsNoCase all pass a
    ''' trailing True to AddCriteria; only the plain Equals methods omit it.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region

#Region "Name_TX StartsWith"
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
#End Region

#Region "Name_TX EndsWith"
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
#End Region

#Region "Name_TX EqualsNoCase"
    ''' <summary>
    ''' Same operator as SetWhere_Name_TX_Equals; the True passed below is what the doc comments
    ''' describe as ignoring case.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region

#Region "Name_TX  - Character String"
    ''' <summary>
    ''' Name_TX Character String Field 
    ''' </summary>
    ''' <param name="value">Name_TX String value of field.
    ''' </param>
    ''' <param name="QueryOption">E = Equals (Default) | 
    ''' C = Contains | SW = Starts with | EW = Ends with | 
    ''' ENC = Equals, ignoring case </param>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever QueryOption says.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Codes other than the five listed fall through every Case, so a code such as "X" adds
            ' nothing.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                ' An empty QueryOption, or Nothing (which VB compares equal to an empty string),
                ' stops here and gives a plain Equals criterion.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ' Select Case runs only the first matching Case, so an empty QueryOption never
                ' reaches this branch; only "ENC" does.
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
#End Region

#Region "Name_TX IsNULL"
    Public Sub SetWhere_Name_TX_IsNull()
        Dim SqlNull As String = String.Empty
        m_DataQuery.AddCriteria("Name_TX", SqlNull, "String", DataqueryOps.ISNULL)
    End Sub
#End Region

#End Region

#Region "Creat_DT"

#Region "Creat_DT EQUALS"
    ''' <summary>
    ''' CDate converts the accepted text to a DateTime first, so the criterion carries a date value
    ''' rather than the text, and no truncation flag is set.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
#End Region

#Region "Creat_DT Range"
    ''' <summary>
    ''' The two-argument form forwards TruncDateField = True to the overload below.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Builds one criterion on the object from NewQueryCriteria and chooses BETWEEN or equality
    ''' according to which bounds are valid dates.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A blank StartValue adds nothing even if EndValue is a valid date; the end bound alone is
        ' never used.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both bounds must parse. IsDate returns False for Nothing, so a missing EndValue
            ' drops to the single-date branch. The order of the two dates is not checked here.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    ' CDate cannot fail here because IsDate has just accepted the same text.
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField
                End With
            Else
                ' When the start parses but the end does not, the range narrows to equality on the
                ' start date and keeps the same TruncDate choice.
                If IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .value = CDate(StartValue)
                        .op = DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
#End Region

#Region "Creat_DT TRUNC"
    ''' <summary>
    ''' Sets equality on Creat_DT with TruncDate forced to True, the same criterion that
    ''' SetWhere_Creat_DT_Range builds in its single-date branch when truncation is on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then

                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If

    End Sub
#End Region

#Region "Creat_DT  GREATER THAN"
    ''' <summary>
    ''' Takes a typed DateTime, so there is no parsing or blank check and every call adds a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
#End Region

#Region "Creat_DT IsNULL"
    ''' <summary>
    ''' Null test on Creat_DT; the empty string only fills the value argument.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Dim SqlNull As String = String.Empty

        m_DataQuery.AddCriteria("Creat_DT", SqlNull, "DateTime", DataqueryOps.ISNULL)
    End Sub
#End Region

#End Region

#Region "Creat_BY"

#Region "Creat_BY  EQUALS"
    ''' <summary>
    ''' The Creat_BY methods repeat the Name_TX set with the column name changed: plain Equals has
    ''' no flag, and the other matches pass a trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region

#Region "Creat_BY  Contains"
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region

#Region "Creat_BY StartsWith"
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
#End Region

#Region "Creat_BY EndsWith"
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
#End Region

#Region " Creat_BY EqualsNoCase"
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region

#Region "Creat_BY  - Character String"
    ''' <summary>
    ''' Creat_BY Character String Field 
    ''' </summary>
    ''' <param name="value">Creat_BY String value of field.
    ''' </param>
    ''' <param name="QueryOption">E = Equals (Default) | 
    ''' C = Contains | SW = Starts with | EW = Ends with | 
    ''' ENC = Equals, ignoring case </param>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' Same dispatch as SetWhere_Name_TX: a blank value or an unlisted code adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing QueryOption is caught by this Case, so the String.Empty
                ' listed with "ENC" below is never reached.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
#End Region

#Region "Creat_BY IsNULL"
    Public Sub SetWhere_Creat_BY_IsNull()
        Dim SqlNull As String = String.Empty
        m_DataQuery.AddCriteria("Creat_BY", SqlNull, "String", DataqueryOps.ISNULL)
    End Sub
#End Region

#End Region

#Region "Mod_DT"

#Region "Mod_DT EQUALS"
    ''' <summary>
    ''' Mod_DT gets the same date handling as Creat_DT: text is parsed with IsDate and CDate, and
    ''' text that does not parse adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
#End Region

#Region "Mod_DT Range"
    ''' <summary>
    ''' Forwards TruncDateField = True, as the Creat_DT range does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Same rules as the Creat_DT range: the start is required, two valid dates give BETWEEN,
        ' only a valid start gives equality, and an invalid start adds nothing even with a valid
        ' end.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField
                End With
            Else
                If IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .value = CDate(StartValue)
                        .op = DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
#End Region

#Region "Mod_DT TRUNC"
    ''' <summary>
    ''' Forces TruncDate on, so it builds the same criterion as SetWhere_Mod_DT_Range(value, x,
    ''' True) whenever x is not a date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then

                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If

    End Sub
#End Region

#Region "Mod_DT  GREATER THAN"
    ''' <summary>
    ''' No validation is done: the DateTime is passed straight through, time part included.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
#End Region

#Region "Mod_DT IsNULL"
    Public Sub SetWhere_Mod_DT_IsNull()
        Dim SqlNull As String = String.Empty

        m_DataQuery.AddCriteria("Mod_DT", SqlNull, "DateTime", DataqueryOps.ISNULL)
    End Sub
#End Region

#End Region

#Region "Mod_BY"

#Region "Mod_BY  EQUALS"
    ''' <summary>
    ''' The Mod_BY methods follow the Name_TX pattern; the value, including any leading or trailing
    ''' spaces, is passed unchanged.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region

#Region "Mod_BY  Contains"
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region

#Region "Mod_BY StartsWith"
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
#End Region

#Region "Mod_BY EndsWith"
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
#End Region

#Region " Mod_BY EqualsNoCase"
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region

#Region "Mod_BY  - Character String"
    ''' <summary>
    ''' Mod_BY Character String Field 
    ''' </summary>
    ''' <param name="value">Mod_BY String value of field.
    ''' </param>
    ''' <param name="QueryOption">E = Equals (Default) | 
    ''' C = Contains | SW = Starts with | EW = Ends with | 
    ''' ENC = Equals, ignoring case </param>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing QueryOption lands here, giving a plain Equals on Mod_BY.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
#End Region

#Region "Mod_BY IsNULL"
    Public Sub SetWhere_Mod_BY_IsNull()
        Dim SqlNull As String = String.Empty
        m_DataQuery.AddCriteria("Mod_BY", SqlNull, "String", DataqueryOps.ISNULL)
    End Sub
#End Region

#End Region

#Region "Activ_YN"

#Region "Activ_YN  EQUALS"
    ''' <summary>
    ''' Activ_YN is handled as a free-text column, so Contains and the other partial matches are
    ''' offered for it as for Name_TX; no check limits the value to particular letters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region

#Region "Activ_YN  Contains"
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region

#Region "Activ_YN StartsWith"
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
#End Region

#Region "Activ_YN EndsWith"
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
#End Region

#Region " Activ_YN EqualsNoCase"
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region

#Region "Activ_YN  - Character String"
    ''' <summary>
    ''' Activ_YN Character String Field 
    ''' </summary>
    ''' <param name="value">Activ_YN String value of field.
    ''' </param>
    ''' <param name="QueryOption">E = Equals (Default) | 
    ''' C = Contains | SW = Starts with | EW = Ends with | 
    ''' ENC = Equals, ignoring case </param>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' QueryOption "C" with value "Y" adds a Contains criterion on Activ_YN with the trailing
        ' True, while "E" or "" adds a plain Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
#End Region

#Region "Activ_YN IsNULL"
    ''' <summary>
    ''' Null test on Activ_YN with the "String" type tag; it always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Dim SqlNull As String = String.Empty
        m_DataQuery.AddCriteria("Activ_YN", SqlNull, "String", DataqueryOps.ISNULL)
    End Sub
#End Region

#End Region

#Region "Ref_Bin_Type_CD"

#Region "Ref_Bin_Type_CD  EQUALS"
    ''' <summary>
    ''' Ref_Bin_Type_CD uses the same string matching as the other text columns; nothing checks the
    ''' value against a list of codes.
    ''' </summary>
    Public Sub SetWhere_Ref_Bin_Type_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region

#Region "Ref_Bin_Type_CD  Contains"
    Public Sub SetWhere_Ref_Bin_Type_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region

#Region "Ref_Bin_Type_CD StartsWith"
    Public Sub SetWhere_Ref_Bin_Type_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
#End Region

#Region "Ref_Bin_Type_CD EndsWith"
    Public Sub SetWhere_Ref_Bin_Type_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
#End Region

#Region " Ref_Bin_Type_CD EqualsNoCase"
    Public Sub SetWhere_Ref_Bin_Type_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region

#Region "Ref_Bin_Type_CD  - Character String"
    ''' <summary>
    ''' Ref_Bin_Type_CD Character String Field 
    ''' </summary>
    ''' <param name="value">Ref_Bin_Type_CD String value of field.
    ''' </param>
    ''' <param name="QueryOption">E = Equals (Default) | 
    ''' C = Contains | SW = Starts with | EW = Ends with | 
    ''' ENC = Equals, ignoring case </param>
    Public Sub SetWhere_Ref_Bin_Type_CD(ByVal value As String, ByVal QueryOption As String)
        ' Example: ("AB", "SW") adds StartsWith "AB" with the trailing True, while ("  ", "SW")
        ' adds nothing because the value is blank.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", DataqueryOps.EndsWith, True)
                ' Unreachable for an empty QueryOption, which the "E" Case above already takes;
                ' only "ENC" gets here.
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Ref_Bin_Type_CD", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
#End Region

#Region "Ref_Bin_Type_CD IsNULL"
    ''' <summary>
    ''' Null test on Ref_Bin_Type_CD; like the other IsNull methods, it needs no input and always
    ''' adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Bin_Type_CD_IsNull()
        Dim SqlNull As String = String.Empty
        m_DataQuery.AddCriteria("Ref_Bin_Type_CD", SqlNull, "String", DataqueryOps.ISNULL)
    End Sub
#End Region

#End Region

End Class
