Imports GalriVik


''' <summary>
''' Filter helper for the tablet price records. Each public method adds at most one condition to
''' m_DataQuery, which comes from BaseQueryHelper. Input that is Nothing, blank or fails its type
''' check is skipped without error, so callers can pass raw form fields straight in.
''' </summary>
Public Class TabletPriceQueryHelper
    Inherits BaseQueryHelper

    Public Sub New()
        MyBase.New()
    End Sub

#Region "IDataQueryHelper Members"

#Region "Where Methods"


    ''' <summary>Set Where condition  "[Price_ID] =  @Price_ID"  </summary>
    Public Sub SetWhere_Price_ID_Equals(ByVal value As String)
        ' Whitespace-only text counts as blank, but text that passes is used untrimmed. Zero is
        ' treated as "no filter", so this method can never select rows whose Price_ID is 0. What
        ' counts as numeric follows the current culture.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) _
        OrElse CDbl(value) = 0 Then Return

        ' CDec keeps the value exact for the Decimal column. A numeric string beyond Decimal's
        ' range, such as "1E30", passes both checks above, and CDec then throws OverflowException
        ' instead of returning quietly.
        m_DataQuery.AddCriteria("Price_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Price_ID ] >   @Price_ID"  </summary>
    Public Sub SetWhere_Price_ID_GreaterThan(ByVal value As String)
        ' Unlike Equals, zero is accepted here, so GreaterThan("0") selects every positive
        ' Price_ID.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) Then Return

        ' The string is handed over unconverted. Equals turns its value into a Decimal first.
        m_DataQuery.AddCriteria("Price_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>Set Where condition  "[Price_ID] IS NULL"  </summary>
    Public Sub SetWhere_Price_ID_IsNull()
        m_DataQuery.AddCriteria("Price_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[Amnt_NR] =  @Amnt_NR"  </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        ' Same rules as Price_ID: blank, non-numeric and zero input add nothing, and values past
        ' Decimal's range throw in CDec.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) _
        OrElse CDbl(value) = 0 Then Return

        m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Amnt_NR ] >   @Amnt_NR"  </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        ' Zero is allowed here, as in every GreaterThan overload taking a string.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) Then Return

        m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>Set Where condition  "[Amnt_NR] IS NULL"  </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[Ref_Price_CD] =  @Ref_Price_CD"  </summary>
    Public Sub SetWhere_Ref_Price_CD_Equals(ByVal value As String)
        ' Blank or whitespace-only text adds nothing. Other text is matched as given, with any
        ' surrounding spaces kept.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Ref_Price_CD] Contains  @Ref_Price_CD"  </summary>
    Public Sub SetWhere_Ref_Price_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        ' Contains, StartsWith, EndsWith and EqualsNoCase all pass the trailing True. EqualsNoCase
        ' differs from Equals only by that argument.
        m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>Set Where condition  "[Ref_Price_CD] Starts with @Ref_Price_CD"  </summary>
    Public Sub SetWhere_Ref_Price_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>Set Where condition  "[Ref_Price_CD] Ends with  @Ref_Price_CD"  </summary>
    Public Sub SetWhere_Ref_Price_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>Set Where condition  "[Ref_Price_CD] =  @Ref_Price_CD"  Ignores the case of the string data.</summary>
    Public Sub SetWhere_Ref_Price_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>Set Ref_Price_CD ] where the string query option  is one of the following: 'ENC', 'SW', 'EW', 'C', 'E' or '' </summary>
    Public Sub SetWhere_Ref_Price_CD(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked before the option, so blank text adds nothing whatever QueryOption
        ' holds.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        ' Option codes are compared case-sensitively, so "c" or "sw" match no branch and the call
        ' adds nothing, as does any unlisted code. A QueryOption of Nothing compares equal to
        ' String.Empty in Visual Basic and takes the "E" branch.
        If QueryOption = "C" Then          'Contains
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then       'String equals
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then    'Starts with
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then    'End with
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then       'String equals, No Case
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>Set Where condition [Ref_Price_CD] IS NULL"  </summary>
    Public Sub SetWhere_Ref_Price_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[Start_Time_DT] =  @Start_Time_DT"  </summary>
    Public Sub SetWhere_Start_Time_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsDate(value) Then Return

        ' IsDate and CDate read the text with the current culture, so the same string can mean
        ' different days on tablets set to different regions. No TruncDate is set here, unlike the
        ' DateTrunc and Range methods.
        m_DataQuery.AddCriteria("Start_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Start_Time_DT] BETWEEN theStartValue And theEndValue"  </summary>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload always passes True for TruncDateField.
        SetWhere_Start_Time_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>Set Where condition  "[Start_Time_DT] BETWEEN theStartValue And theEndValue"  </summary>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank start adds nothing even when EndValue holds a valid date. This method has no
        ' open-ended "up to" form.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Return

        ' An unreadable start adds nothing, whatever the end holds. EndValue may be Nothing;
        ' IsDate returns False for it, and the ElseIf branch runs.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qcrit.colname = "Start_Time_DT"
            qcrit.value = CDate(StartValue)
            qcrit.Endvalue = CDate(EndValue)
            qcrit.op = DataqueryOps.Between
            qcrit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qcrit.colname = "Start_Time_DT"
            qcrit.value = CDate(StartValue)
            qcrit.op = DataqueryOps._Equals
            qcrit.TruncDate = TruncDateField
            qcrit.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>Set Where condition  "[Start_Time_DT] =  @Start_Time_DT" </summary>
    Public Sub SetWhere_Start_Time_DT_DateTrunc(ByVal value As String)
        ' Same input rules as Equals. TruncDate is always True here, regardless of any caller
        ' preference.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsDate(value) Then Return

        Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        qcrit.colname = "Start_Time_DT"
        qcrit.value = CDate(value)
        qcrit.op = DataqueryOps._Equals
        qcrit.TruncDate = True
        qcrit.DataType = "DateTime"
    End Sub

    ''' <summary>Set Where condition  "[Start_Time_DT ] >   @Start_Time_DT"  </summary>
    Public Sub SetWhere_Start_Time_DT_GreaterThan(ByVal value As Date)
        ' Date is a value type, so there is no blank check. Passing Nothing gives #1/1/0001#, and
        ' every later date satisfies the condition.
        m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>Set Where condition  "[Start_Time_DT] IS NULL"  </summary>
    Public Sub SetWhere_Start_Time_DT_IsNull()
        ' Every IsNull method adds its condition unconditionally, with no input to check.
        m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[End_Time_DT] =  @End_Time_DT"  </summary>
    Public Sub SetWhere_End_Time_DT_Equals(ByVal value As String)
        ' Same culture-dependent parsing as Start_Time_DT Equals, with no TruncDate set.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsDate(value) Then Return

        m_DataQuery.AddCriteria("End_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[End_Time_DT] BETWEEN theStartValue And theEndValue"  </summary>
    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True, as for Start_Time_DT.
        SetWhere_End_Time_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>Set Where condition  "[End_Time_DT] BETWEEN theStartValue And theEndValue"  </summary>
    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Same rules as the Start_Time_DT range: a blank or unreadable start adds nothing, and a
        ' bad end falls back to equality on the start.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Return

        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qcrit.colname = "End_Time_DT"
            qcrit.value = CDate(StartValue)
            qcrit.Endvalue = CDate(EndValue)
            qcrit.op = DataqueryOps.Between
            qcrit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qcrit.colname = "End_Time_DT"
            qcrit.value = CDate(StartValue)
            qcrit.op = DataqueryOps._Equals
            qcrit.TruncDate = TruncDateField
            qcrit.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>Set Where condition  "[End_Time_DT] =  @End_Time_DT" </summary>
    Public Sub SetWhere_End_Time_DT_DateTrunc(ByVal value As String)
        ' TruncDate is always True here.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsDate(value) Then Return

        Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        qcrit.colname = "End_Time_DT"
        qcrit.value = CDate(value)
        qcrit.op = DataqueryOps._Equals
        qcrit.TruncDate = True
        qcrit.DataType = "DateTime"
    End Sub

    ''' <summary>Set Where condition  "[End_Time_DT ] >   @End_Time_DT"  </summary>
    Public Sub SetWhere_End_Time_DT_GreaterThan(ByVal value As Date)
        ' Passing Nothing gives #1/1/0001#, which every later End_Time_DT exceeds.
        m_DataQuery.AddCriteria("End_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>Set Where condition  "[End_Time_DT] IS NULL"  </summary>
    Public Sub SetWhere_End_Time_DT_IsNull()
        m_DataQuery.AddCriteria("End_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[Item_ID] =  @Item_ID"  </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Zero and blank input add nothing, so Item_ID 0 cannot be selected through Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) _
        OrElse CDbl(value) = 0 Then Return

        m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Item_ID ] >   @Item_ID"  </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' Zero is accepted, so "0" selects every positive Item_ID.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) Then Return

        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>Set Where condition  "[Item_ID] IS NULL"  </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[Store_ID] =  @Store_ID"  </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' Zero and blank input add nothing, so Store_ID 0 cannot be selected through Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) _
        OrElse CDbl(value) = 0 Then Return

        m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Store_ID ] >   @Store_ID"  </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) Then Return

        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>Set Where condition  "[Store_ID] IS NULL"  </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[Mix_Match_ID] =  @Mix_Match_ID"  </summary>
    Public Sub SetWhere_Mix_Match_ID_Equals(ByVal value As String)
        ' Zero and blank input add nothing, so Mix_Match_ID 0 cannot be selected through Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) _
        OrElse CDbl(value) = 0 Then Return

        m_DataQuery.AddCriteria("Mix_Match_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Mix_Match_ID ] >   @Mix_Match_ID"  </summary>
    Public Sub SetWhere_Mix_Match_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) Then Return

        m_DataQuery.AddCriteria("Mix_Match_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>Set Where condition  "[Mix_Match_ID] IS NULL"  </summary>
    Public Sub SetWhere_Mix_Match_ID_IsNull()
        m_DataQuery.AddCriteria("Mix_Match_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[Promo_ID] =  @Promo_ID"  </summary>
    Public Sub SetWhere_Promo_ID_Equals(ByVal value As String)
        ' Zero and blank input add nothing, so Promo_ID 0 cannot be selected through Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) _
        OrElse CDbl(value) = 0 Then Return

        m_DataQuery.AddCriteria("Promo_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Promo_ID ] >   @Promo_ID"  </summary>
    Public Sub SetWhere_Promo_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) Then Return

        m_DataQuery.AddCriteria("Promo_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>Set Where condition  "[Promo_ID] IS NULL"  </summary>
    Public Sub SetWhere_Promo_ID_IsNull()
        m_DataQuery.AddCriteria("Promo_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[Creat_DT] =  @Creat_DT"  </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Creat_DT follows the same date rules as Start_Time_DT: culture-dependent parsing and no
        ' TruncDate on Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsDate(value) Then Return

        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Creat_DT] BETWEEN theStartValue And theEndValue"  </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>Set Where condition  "[Creat_DT] BETWEEN theStartValue And theEndValue"  </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank or unreadable start adds nothing, and a bad end gives equality on the start.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Return

        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qcrit.colname = "Creat_DT"
            qcrit.value = CDate(StartValue)
            qcrit.Endvalue = CDate(EndValue)
            qcrit.op = DataqueryOps.Between
            qcrit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qcrit.colname = "Creat_DT"
            qcrit.value = CDate(StartValue)
            qcrit.op = DataqueryOps._Equals
            qcrit.TruncDate = TruncDateField
            qcrit.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>Set Where condition  "[Creat_DT] =  @Creat_DT" </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsDate(value) Then Return

        Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        qcrit.colname = "Creat_DT"
        qcrit.value = CDate(value)
        qcrit.op = DataqueryOps._Equals
        qcrit.TruncDate = True
        qcrit.DataType = "DateTime"
    End Sub

    ''' <summary>Set Where condition  "[Creat_DT ] >   @Creat_DT"  </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' Passing Nothing gives #1/1/0001#, which every later Creat_DT exceeds.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>Set Where condition  "[Creat_DT] IS NULL"  </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[Creat_BY] =  @Creat_BY"  </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Creat_BY is matched as given. Surrounding spaces are kept, so " abc" and "abc" are
        ' different filters.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Creat_BY] Contains  @Creat_BY"  </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>Set Where condition  "[Creat_BY] Starts with @Creat_BY"  </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>Set Where condition  "[Creat_BY] Ends with  @Creat_BY"  </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>Set Where condition  "[Creat_BY] =  @Creat_BY"  Ignores the case of the string data.</summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>Set Creat_BY ] where the string query option  is one of the following: 'ENC', 'SW', 'EW', 'C', 'E' or '' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        ' Same dispatch as Ref_Price_CD. Option codes are case-sensitive, unknown codes add
        ' nothing, and an empty or Nothing option gives the plain "E" match.
        If QueryOption = "C" Then          'Contains
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then       'String equals
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then    'Starts with
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then    'End with
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then       'String equals, No Case
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>Set Where condition [Creat_BY] IS NULL"  </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[Mod_DT] =  @Mod_DT"  </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Mod_DT follows the same date rules as Start_Time_DT.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsDate(value) Then Return

        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Mod_DT] BETWEEN theStartValue And theEndValue"  </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>Set Where condition  "[Mod_DT] BETWEEN theStartValue And theEndValue"  </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank or unreadable start adds nothing, and a bad end gives equality on the start.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then Return

        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qcrit.colname = "Mod_DT"
            qcrit.value = CDate(StartValue)
            qcrit.Endvalue = CDate(EndValue)
            qcrit.op = DataqueryOps.Between
            qcrit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qcrit.colname = "Mod_DT"
            qcrit.value = CDate(StartValue)
            qcrit.op = DataqueryOps._Equals
            qcrit.TruncDate = TruncDateField
            qcrit.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>Set Where condition  "[Mod_DT] =  @Mod_DT" </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsDate(value) Then Return

        Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        qcrit.colname = "Mod_DT"
        qcrit.value = CDate(value)
        qcrit.op = DataqueryOps._Equals
        qcrit.TruncDate = True
        qcrit.DataType = "DateTime"
    End Sub

    ''' <summary>Set Where condition  "[Mod_DT ] >   @Mod_DT"  </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' Passing Nothing gives #1/1/0001#, which every later Mod_DT exceeds.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>Set Where condition  "[Mod_DT] IS NULL"  </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[Mod_BY] =  @Mod_BY"  </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Mod_BY] Contains  @Mod_BY"  </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>Set Where condition  "[Mod_BY] Starts with @Mod_BY"  </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>Set Where condition  "[Mod_BY] Ends with  @Mod_BY"  </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>Set Where condition  "[Mod_BY] =  @Mod_BY"  Ignores the case of the string data.</summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>Set Mod_BY ] where the string query option  is one of the following: 'ENC', 'SW', 'EW', 'C', 'E' or '' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        ' Same dispatch as Ref_Price_CD. Only the exact codes "C", "E", "SW", "EW" and "ENC" or an
        ' empty option add a condition.
        If QueryOption = "C" Then          'Contains
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then       'String equals
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then    'Starts with
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then    'End with
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then       'String equals, No Case
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>Set Where condition [Mod_BY] IS NULL"  </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[Activ_YN] =  @Activ_YN"  </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Any non-blank text is accepted. The flag's allowed values are not checked here.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Activ_YN] Contains  @Activ_YN"  </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>Set Where condition  "[Activ_YN] Starts with @Activ_YN"  </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>Set Where condition  "[Activ_YN] Ends with  @Activ_YN"  </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>Set Where condition  "[Activ_YN] =  @Activ_YN"  Ignores the case of the string data.</summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>Set Activ_YN ] where the string query option  is one of the following: 'ENC', 'SW', 'EW', 'C', 'E' or '' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        ' Same dispatch as Ref_Price_CD, so an empty option gives the match without the trailing
        ' True.
        If QueryOption = "C" Then          'Contains
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then       'String equals
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then    'Starts with
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then    'End with
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then       'String equals, No Case
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>Set Where condition [Activ_YN] IS NULL"  </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[Part_ID] =  @Part_ID"  </summary>
    Public Sub SetWhere_Part_ID_Equals(ByVal value As String)
        ' Zero and blank input add nothing, so Part_ID 0 cannot be selected through Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) _
        OrElse CDbl(value) = 0 Then Return

        m_DataQuery.AddCriteria("Part_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Part_ID ] >   @Part_ID"  </summary>
    Public Sub SetWhere_Part_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) Then Return

        m_DataQuery.AddCriteria("Part_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>Set Where condition  "[Part_ID] IS NULL"  </summary>
    Public Sub SetWhere_Part_ID_IsNull()
        m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[Ref_Discount_CD] =  @Ref_Discount_CD"  </summary>
    Public Sub SetWhere_Ref_Discount_CD_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Ref_Discount_CD] Contains  @Ref_Discount_CD"  </summary>
    Public Sub SetWhere_Ref_Discount_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>Set Where condition  "[Ref_Discount_CD] Starts with @Ref_Discount_CD"  </summary>
    Public Sub SetWhere_Ref_Discount_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>Set Where condition  "[Ref_Discount_CD] Ends with  @Ref_Discount_CD"  </summary>
    Public Sub SetWhere_Ref_Discount_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>Set Where condition  "[Ref_Discount_CD] =  @Ref_Discount_CD"  Ignores the case of the string data.</summary>
    Public Sub SetWhere_Ref_Discount_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>Set Ref_Discount_CD ] where the string query option  is one of the following: 'ENC', 'SW', 'EW', 'C', 'E' or '' </summary>
    Public Sub SetWhere_Ref_Discount_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        ' Same dispatch as Ref_Price_CD. Lower-case or unlisted codes add no condition and raise
        ' no error.
        If QueryOption = "C" Then          'Contains
            m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then       'String equals
            m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then    'Starts with
            m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then    'End with
            m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then       'String equals, No Case
            m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>Set Where condition [Ref_Discount_CD] IS NULL"  </summary>
    Public Sub SetWhere_Ref_Discount_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Discount_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>Set Where condition  "[Max_Discount_NR] =  @Max_Discount_NR"  </summary>
    Public Sub SetWhere_Max_Discount_NR_Equals(ByVal value As String)
        ' Zero and blank input add nothing. A Max_Discount_NR of 0 can only be reached through
        ' GreaterThan or other conditions, not through Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) _
        OrElse CDbl(value) = 0 Then Return

        m_DataQuery.AddCriteria("Max_Discount_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>Set Where condition  "[Max_Discount_NR ] >   @Max_Discount_NR"  </summary>
    Public Sub SetWhere_Max_Discount_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) _
        OrElse Not IsNumeric(value) Then Return

        ' Zero is accepted, so "0" selects every positive Max_Discount_NR. The string is passed
        ' unconverted.
        m_DataQuery.AddCriteria("Max_Discount_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>Set Where condition  "[Max_Discount_NR] IS NULL"  </summary>
    Public Sub SetWhere_Max_Discount_NR_IsNull()
        m_DataQuery.AddCriteria("Max_Discount_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


#End Region

#End Region

End Class
