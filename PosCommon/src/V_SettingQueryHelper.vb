Imports GalriVik

''' <summary>
''' Helper class that allows you to add Where clauses to your query on the view. 
''' </summary>
Public Class V_SettingQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' returns all entities regardless of whether they are tied to the store or user
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsOrIsNull(ByVal value As String)
        Dim DQC1, DQC2 As DataQueryCriteria
        ' The two criteria make one grouped test: Store_ID equals value, or Store_ID is null. The
        ' parenthesis opens on the first criterion and closes on the second. The Or sits on the
        ' first criterion, so it joins the pair. Keeping StartParen, the Or and EndParen together
        ' stops the Or from mixing with the other criteria on the query.
        DQC1 = DataQuery.NewQueryCriteria
        With DQC1
            .colname = "Store_ID"
            .op = DataqueryOps._Equals
            ' value is used as given. Unlike SetWhere_Store_ID_Equals, it is not checked for
            ' Nothing, trimmed, tested as numeric or skipped when zero.
            .value = value
            .StartParen = True
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        End With
        DQC2 = DataQuery.NewQueryCriteria
        With DQC2
            .colname = "Store_ID"
            ' The null half carries no value, so rows tied to no store match whatever value was
            ' passed.
            .op = DataqueryOps.IsNull
            .EndParen = True
        End With
    End Sub
    ''' <summary>
    ''' returns all entities regardless of whether they are tied to the store or user
    ''' </summary>
    Public Sub SetWhere_User_ID_IsOrIsNull(ByVal value As String)
        Dim DQC1, DQC2 As DataQueryCriteria
        ' This is the same grouped pair as SetWhere_Store_ID_IsOrIsNull: User_ID equals value, or
        ' User_ID is null. The Or belongs on the first criterion, the opening parenthesis on the
        ' first and the closing one on the second.
        DQC1 = DataQuery.NewQueryCriteria
        With DQC1
            .colname = "User_ID"
            .op = DataqueryOps._Equals
            ' value is used as given, with none of the checks that SetWhere_User_ID_Equals
            ' applies.
            .value = value
            .StartParen = True
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        End With
        DQC2 = DataQuery.NewQueryCriteria
        With DQC2
            .colname = "User_ID"
            .op = DataqueryOps.IsNull
            .EndParen = True
        End With
    End Sub
    ''' <summary>
    ''' returns all entities configured for the legacy scale settings
    ''' </summary>
    Public Sub SetWhere_LegacyScale_Settings()
        Dim DQC As DataQueryCriteria
        DQC = DataQuery.NewQueryCriteria
        With DQC
            .colname = "Ref_Setting_CD"
            ' The preset is a fixed list of setting codes. Adding or removing a code here changes
            ' what every caller of this preset reads. The criterion carries no parentheses or Or,
            ' so it combines with other criteria like any single test.
            .op = DataqueryOps.InQuery
            .StaticInValues = New Generic.List(Of String)({"EXPORTSCALEFILEPATH", "EXPORTSCALELOGFILEPATH",
                                                            "PLUMSTOREFILEPATH", "PLUMSTORESWITCHES",
                                                            "EXPORTSCALEPROCESSEDFILEPATH", "INGREDIENTSLABELLENGTH",
                                                            "USELEGACYSCALETRANSMIT"})
        End With
    End Sub
    ''' <summary>
    ''' Gets the unique id that is created when a new record is entered into the table.
    ''' Sets Where clause for Setting_ID field.
    ''' </summary>
    Public Sub SetWhere_Setting_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A blank, non-numeric or zero id adds no criterion. A caller passing "0" therefore
            ' gets rows for every id, not for none. IsNumeric and CDbl accept a value too large
            ' for Decimal, such as 1e30, but CDec then throws OverflowException, because Decimal
            ' tops out near 7.9e28.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Setting_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gets the unique id that is created when a new record is entered into the table.
    ''' Sets Where clause for Setting_ID field.
    ''' </summary>
    Public Sub SetWhere_Setting_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' Unlike Equals, the string goes in unconverted with the "Decimal" type name, and
                ' zero is not skipped. "0" adds a Setting_ID greater-than-0 test.
                m_DataQuery.AddCriteria("Setting_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gets the unique id that is created when a new record is entered into the table.
    ''' Sets Where Clause using StaticIn Operator for Setting_ID field.
    ''' </summary>
    Public Sub SetWhere_Setting_ID_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws NullReferenceException at Count. An empty list adds no criterion,
        ' so the query is not narrowed at all and does not return zero rows. The entries are not
        ' checked as numbers here.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Setting_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Gets the unique id that is created when a new record is entered into the table.
    ''' Sets Where clause to find rows that are null for Setting_ID field.
    ''' </summary>
    Public Sub SetWhere_Setting_ID_IsNull()
        m_DataQuery.AddCriteria("Setting_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Gets the unique id that is created when a new record is entered into the table.
    ''' Sets Where clause to find rows that are not null for Setting_ID field.
    ''' </summary>
    Public Sub SetWhere_Setting_ID_IsNotNull()
        m_DataQuery.AddCriteria("Setting_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause for Ref_Setting_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Setting_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Trim is used only to reject blank input. The value itself goes in untrimmed, so "
            ' ABC" is compared with its leading space. Whitespace-only input adds no criterion.
            m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Ref_Setting_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Setting_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True is the one argument the pattern and NoCase calls add to the plain
            ' Equals call.
            m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Ref_Setting_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Setting_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Ref_Setting_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Setting_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Ref_Setting_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Setting_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This call matches SetWhere_Ref_Setting_CD_Equals except for the trailing True.
            m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Ref_Setting_CD field.
    ''' </summary>
    ''' <param name="QueryOption">Equals="E", Contains="C", StartsWith="SW", EndsWith="EW", EqualsNoCase="ENC"</param>
    Public Sub SetWhere_Ref_Setting_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' QueryOption is matched against the literal codes "C", "E", "SW", "EW" and "ENC". A
            ' blank or whitespace-only value adds nothing, whatever the option.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps.Contains, True)
                ' An empty QueryOption runs this case-sensitive Equals branch, because Select Case
                ' takes only the first Case that matches. In Visual Basic a QueryOption of Nothing
                ' compares equal to String.Empty, so it lands here too. A code not listed here,
                ' such as "X", adds no criterion and raises no error.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Sets Where Clause using StaticIn Operator for Ref_Setting_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Setting_CD_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds no criterion, so the
        ' query is not narrowed by code.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Ref_Setting_CD"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are null for Ref_Setting_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Setting_CD_IsNull()
        ' This needs no input and, unlike the Equals variants, is never skipped.
        m_DataQuery.AddCriteria("Ref_Setting_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are not null for Ref_Setting_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Setting_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Setting_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause for Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Value_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value goes in untrimmed. Only Nothing, empty or whitespace-only input is
            ' skipped.
            m_DataQuery.AddCriteria("Value_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Value_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Value_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Value_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Value_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Value_TX field.
    ''' </summary>
    ''' <param name="QueryOption">Equals="E", Contains="C", StartsWith="SW", EndsWith="EW", EqualsNoCase="ENC"</param>
    Public Sub SetWhere_Value_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Value_TX", value, "String", DataqueryOps.Contains, True)
                ' As with SetWhere_Ref_Setting_CD, an empty or Nothing QueryOption takes this
                ' first matching branch, and an unlisted code adds no criterion.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Value_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Value_TX", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Value_TX", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Value_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Sets Where Clause using StaticIn Operator for Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Value_TX_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds no criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Value_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are null for Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Value_TX_IsNull()
        m_DataQuery.AddCriteria("Value_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are not null for Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Value_TX_IsNotNull()
        m_DataQuery.AddCriteria("Value_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Gets the unique id that is created when a new record is entered into the table.
    ''' Sets Where clause for Store_ID field.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A blank, non-numeric or zero store id adds no criterion, so "0" leaves the store
            ' unfiltered. A number beyond the Decimal range passes IsNumeric but makes CDec throw
            ' OverflowException.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gets the unique id that is created when a new record is entered into the table.
    ''' Sets Where clause for Store_ID field.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' The string goes in unconverted and zero is accepted here, unlike in
                ' SetWhere_Store_ID_Equals.
                m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gets the unique id that is created when a new record is entered into the table.
    ''' Sets Where Clause using StaticIn Operator for Store_ID field.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list leaves the query unfiltered
        ' by store.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Store_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Gets the unique id that is created when a new record is entered into the table.
    ''' Sets Where clause to find rows that are null for Store_ID field.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Gets the unique id that is created when a new record is entered into the table.
    ''' Sets Where clause to find rows that are not null for Store_ID field.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Gets the unique id that is created when a new record is entered into the table.
    ''' Sets Where clause for User_ID field.
    ''' </summary>
    Public Sub SetWhere_User_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A blank, non-numeric or zero user id adds no criterion, so "0" leaves the user
            ' unfiltered. A number beyond the Decimal range passes IsNumeric but makes CDec throw
            ' OverflowException.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gets the unique id that is created when a new record is entered into the table.
    ''' Sets Where clause for User_ID field.
    ''' </summary>
    Public Sub SetWhere_User_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' The string goes in unconverted and zero is accepted here, unlike in
                ' SetWhere_User_ID_Equals.
                m_DataQuery.AddCriteria("User_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gets the unique id that is created when a new record is entered into the table.
    ''' Sets Where Clause using StaticIn Operator for User_ID field.
    ''' </summary>
    Public Sub SetWhere_User_ID_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list leaves the query unfiltered
        ' by user.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "User_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Gets the unique id that is created when a new record is entered into the table.
    ''' Sets Where clause to find rows that are null for User_ID field.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Gets the unique id that is created when a new record is entered into the table.
    ''' Sets Where clause to find rows that are not null for User_ID field.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNotNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Date when the data object was created. Sets Where clause for Creat_DT field.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A string that IsDate rejects adds no criterion. An accepted one is parsed by CDate
            ' with the current culture.
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Date when the data object was created. Sets a range Where clause for Creat_DT field with StartValue being less than EndValue.
    ''' </summary>
    ''' <param name="StartValue">Start of range</param>
    ''' <param name="EndValue">End of range</param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always passes True, so the time part of Creat_DT is truncated.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Date when the data object was created. Sets a range Where clause for Creat_DT field with StartValue being less than EndValue.
    ''' </summary>
    ''' <param name="StartValue">Start of range</param>
    ''' <param name="EndValue">End of range</param>
    ''' <param name="TruncDateField">Trunc Date Field.</param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank StartValue adds nothing, even when EndValue holds a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' The order of StartValue and EndValue is not checked here. CDate parses both with the
            ' current culture, so the same day-and-month string can give different dates on
            ' machines with different regional settings.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Date when the data object was created. Sets a Where clause for Creat_DT field comparing only the Date (does not look at the time part).
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' TruncDate True makes this differ from SetWhere_Creat_DT_Equals, which compares
                ' the full value.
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
    ''' <summary>
    ''' Date when the data object was created. Sets Where clause for Creat_DT field.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' A Date cannot be Nothing, so there is no skip here. A Date left at its default,
        ' Date.MinValue, is still added, and GreaterThan then keeps nearly every row with a value.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Date when the data object was created. Sets Where clause for Creat_DT field.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' A default Date.MinValue is added as given, and LessThan then matches almost nothing.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Sets Where clause to query Null Creat_DT field.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause to query Not Null Creat_DT field.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause for creat_by field.
    ''' </summary>
    Public Sub SetWhere_creat_by_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for creat_by field.
    ''' </summary>
    Public Sub SetWhere_creat_by_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for creat_by field.
    ''' </summary>
    Public Sub SetWhere_creat_by_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for creat_by field.
    ''' </summary>
    Public Sub SetWhere_creat_by_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for creat_by field.
    ''' </summary>
    Public Sub SetWhere_creat_by_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for creat_by field.
    ''' </summary>
    ''' <param name="QueryOption">Equals="E", Contains="C", StartsWith="SW", EndsWith="EW", EqualsNoCase="ENC"</param>
    Public Sub SetWhere_creat_by(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.Contains, True)
                ' As with SetWhere_Ref_Setting_CD, an empty or Nothing QueryOption takes this
                ' first matching branch, and an unlisted code adds no criterion.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Sets Where Clause using StaticIn Operator for creat_by field.
    ''' </summary>
    Public Sub SetWhere_creat_by_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds no criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "creat_by"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are null for creat_by field.
    ''' </summary>
    Public Sub SetWhere_creat_by_IsNull()
        m_DataQuery.AddCriteria("creat_by", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are not null for creat_by field.
    ''' </summary>
    Public Sub SetWhere_creat_by_IsNotNull()
        m_DataQuery.AddCriteria("creat_by", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Date when the property value was last updated
    '''  Sets Where clause for MOD_DT field.
    ''' </summary>
    Public Sub SetWhere_MOD_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A string that IsDate rejects adds no criterion. An accepted one is parsed by CDate
            ' with the current culture.
            If IsDate(value) Then
                m_DataQuery.AddCriteria("MOD_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Date when the property value was last updated
    ''' Sets a range Where clause for MOD_DT field with StartValue being less than EndValue.
    ''' </summary>
    ''' <param name="StartValue">Start of range</param>
    ''' <param name="EndValue">End of range</param>
    Public Sub SetWhere_MOD_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always passes True, so the time part of MOD_DT is truncated.
        SetWhere_MOD_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Date when the property value was last updated
    ''' Sets a range Where clause for MOD_DT field with StartValue being less than EndValue.
    ''' </summary>
    ''' <param name="StartValue">Start of range</param>
    ''' <param name="EndValue">End of range</param>
    ''' <param name="TruncDateField">Trunc Date Field.</param>
    Public Sub SetWhere_MOD_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank StartValue adds nothing, even when EndValue holds a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' The order of StartValue and EndValue is not checked here, and both are parsed with
            ' the current culture.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "MOD_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "MOD_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Date when the property value was last updated
    ''' Sets a Where clause for MOD_DT field comparing only the Date (does not look at the time part).
    ''' </summary>
    Public Sub SetWhere_MOD_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' TruncDate True makes this differ from SetWhere_MOD_DT_Equals, which compares the
                ' full value.
                With m_DataQuery.NewQueryCriteria
                    .colname = "MOD_DT"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Date when the property value was last updated
    ''' Sets Where clause for MOD_DT field.
    ''' </summary>
    Public Sub SetWhere_MOD_DT_GreaterThan(ByVal value As Date)
        ' A Date left at its default, Date.MinValue, is still added as a criterion.
        m_DataQuery.AddCriteria("MOD_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Date when the property value was last updated
    ''' Sets Where clause for MOD_DT field.
    ''' </summary>
    Public Sub SetWhere_MOD_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("MOD_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Sets Where clause to query Null MOD_DT field.
    ''' </summary>
    Public Sub SetWhere_MOD_DT_IsNull()
        m_DataQuery.AddCriteria("MOD_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause to query Not Null MOD_DT field.
    ''' </summary>
    Public Sub SetWhere_MOD_DT_IsNotNull()
        m_DataQuery.AddCriteria("MOD_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause for mod_by field.
    ''' </summary>
    Public Sub SetWhere_mod_by_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for mod_by field.
    ''' </summary>
    Public Sub SetWhere_mod_by_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for mod_by field.
    ''' </summary>
    Public Sub SetWhere_mod_by_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for mod_by field.
    ''' </summary>
    Public Sub SetWhere_mod_by_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for mod_by field.
    ''' </summary>
    Public Sub SetWhere_mod_by_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for mod_by field.
    ''' </summary>
    ''' <param name="QueryOption">Equals="E", Contains="C", StartsWith="SW", EndsWith="EW", EqualsNoCase="ENC"</param>
    Public Sub SetWhere_mod_by(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.Contains, True)
                ' As with SetWhere_Ref_Setting_CD, an empty or Nothing QueryOption takes this
                ' first matching branch, and an unlisted code adds no criterion.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Sets Where Clause using StaticIn Operator for mod_by field.
    ''' </summary>
    Public Sub SetWhere_mod_by_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds no criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "mod_by"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are null for mod_by field.
    ''' </summary>
    Public Sub SetWhere_mod_by_IsNull()
        m_DataQuery.AddCriteria("mod_by", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are not null for mod_by field.
    ''' </summary>
    Public Sub SetWhere_mod_by_IsNotNull()
        m_DataQuery.AddCriteria("mod_by", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause for Activ_YN field.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value is passed as given. Nothing here limits it to particular flag letters or
            ' their case.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Activ_YN field.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Activ_YN field.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Activ_YN field.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Activ_YN field.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Activ_YN field.
    ''' </summary>
    ''' <param name="QueryOption">Equals="E", Contains="C", StartsWith="SW", EndsWith="EW", EqualsNoCase="ENC"</param>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                ' As with SetWhere_Ref_Setting_CD, an empty or Nothing QueryOption takes this
                ' first matching branch, and an unlisted code adds no criterion.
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
    ''' <summary>
    ''' Sets Where Clause using StaticIn Operator for Activ_YN field.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds no criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Activ_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are null for Activ_YN field.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are not null for Activ_YN field.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause for Encrypt_YN field.
    ''' </summary>
    Public Sub SetWhere_Encrypt_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value is passed as given. Nothing here limits it to particular flag letters or
            ' their case.
            m_DataQuery.AddCriteria("Encrypt_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Encrypt_YN field.
    ''' </summary>
    Public Sub SetWhere_Encrypt_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Encrypt_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Encrypt_YN field.
    ''' </summary>
    Public Sub SetWhere_Encrypt_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Encrypt_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Encrypt_YN field.
    ''' </summary>
    Public Sub SetWhere_Encrypt_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Encrypt_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Encrypt_YN field.
    ''' </summary>
    Public Sub SetWhere_Encrypt_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Encrypt_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Encrypt_YN field.
    ''' </summary>
    ''' <param name="QueryOption">Equals="E", Contains="C", StartsWith="SW", EndsWith="EW", EqualsNoCase="ENC"</param>
    Public Sub SetWhere_Encrypt_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Encrypt_YN", value, "String", DataqueryOps.Contains, True)
                ' As with SetWhere_Ref_Setting_CD, an empty or Nothing QueryOption takes this
                ' first matching branch, and an unlisted code adds no criterion.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Encrypt_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Encrypt_YN", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Encrypt_YN", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Encrypt_YN", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Sets Where Clause using StaticIn Operator for Encrypt_YN field.
    ''' </summary>
    Public Sub SetWhere_Encrypt_YN_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds no criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Encrypt_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are null for Encrypt_YN field.
    ''' </summary>
    Public Sub SetWhere_Encrypt_YN_IsNull()
        m_DataQuery.AddCriteria("Encrypt_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are not null for Encrypt_YN field.
    ''' </summary>
    Public Sub SetWhere_Encrypt_YN_IsNotNull()
        m_DataQuery.AddCriteria("Encrypt_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause for Value_BL field.
    ''' </summary>
    Public Sub SetWhere_Value_BL_Equals(ByVal value As String)

    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are null for Value_BL field.
    ''' </summary>
    Public Sub SetWhere_Value_BL_IsNull()
        ' Value_BL can be tested here only for null or not null, with the type name "Byte()".
        m_DataQuery.AddCriteria("Value_BL", String.Empty, "Byte()", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are not null for Value_BL field.
    ''' </summary>
    Public Sub SetWhere_Value_BL_IsNotNull()
        m_DataQuery.AddCriteria("Value_BL", String.Empty, "Byte()", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause for Setting_Group_CD field.
    ''' </summary>
    Public Sub SetWhere_Setting_Group_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Setting_Group_CD field.
    ''' </summary>
    Public Sub SetWhere_Setting_Group_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Setting_Group_CD field.
    ''' </summary>
    Public Sub SetWhere_Setting_Group_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Setting_Group_CD field.
    ''' </summary>
    Public Sub SetWhere_Setting_Group_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Setting_Group_CD field.
    ''' </summary>
    Public Sub SetWhere_Setting_Group_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Setting_Group_CD field.
    ''' </summary>
    ''' <param name="QueryOption">Equals="E", Contains="C", StartsWith="SW", EndsWith="EW", EqualsNoCase="ENC"</param>
    Public Sub SetWhere_Setting_Group_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", DataqueryOps.Contains, True)
                ' As with SetWhere_Ref_Setting_CD, an empty or Nothing QueryOption takes this
                ' first matching branch, and an unlisted code adds no criterion.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Setting_Group_CD", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Sets Where Clause using StaticIn Operator for Setting_Group_CD field.
    ''' </summary>
    Public Sub SetWhere_Setting_Group_CD_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds no criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Setting_Group_CD"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are null for Setting_Group_CD field.
    ''' </summary>
    Public Sub SetWhere_Setting_Group_CD_IsNull()
        m_DataQuery.AddCriteria("Setting_Group_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are not null for Setting_Group_CD field.
    ''' </summary>
    Public Sub SetWhere_Setting_Group_CD_IsNotNull()
        m_DataQuery.AddCriteria("Setting_Group_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause for Ref_Settings_Type_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Ref_Settings_Type_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Ref_Settings_Type_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Ref_Settings_Type_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Ref_Settings_Type_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Ref_Settings_Type_CD field.
    ''' </summary>
    ''' <param name="QueryOption">Equals="E", Contains="C", StartsWith="SW", EndsWith="EW", EqualsNoCase="ENC"</param>
    Public Sub SetWhere_Ref_Settings_Type_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", DataqueryOps.Contains, True)
                ' As with SetWhere_Ref_Setting_CD, an empty or Nothing QueryOption takes this
                ' first matching branch, and an unlisted code adds no criterion.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Ref_Settings_Type_CD", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Sets Where Clause using StaticIn Operator for Ref_Settings_Type_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds no criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Ref_Settings_Type_CD"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are null for Ref_Settings_Type_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Settings_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are not null for Ref_Settings_Type_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Settings_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Settings_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause for Default_Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Default_Value_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Default_Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Default_Value_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Default_Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Default_Value_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Default_Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Default_Value_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Default_Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Default_Value_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Default_Value_TX field.
    ''' </summary>
    ''' <param name="QueryOption">Equals="E", Contains="C", StartsWith="SW", EndsWith="EW", EqualsNoCase="ENC"</param>
    Public Sub SetWhere_Default_Value_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps.Contains, True)
                ' As with SetWhere_Ref_Setting_CD, an empty or Nothing QueryOption takes this
                ' first matching branch, and an unlisted code adds no criterion.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Sets Where Clause using StaticIn Operator for Default_Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Default_Value_TX_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds no criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Default_Value_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are null for Default_Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Default_Value_TX_IsNull()
        m_DataQuery.AddCriteria("Default_Value_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are not null for Default_Value_TX field.
    ''' </summary>
    Public Sub SetWhere_Default_Value_TX_IsNotNull()
        m_DataQuery.AddCriteria("Default_Value_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause for Acceptable_Values_TX field.
    ''' </summary>
    Public Sub SetWhere_Acceptable_Values_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Acceptable_Values_TX field.
    ''' </summary>
    Public Sub SetWhere_Acceptable_Values_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Acceptable_Values_TX field.
    ''' </summary>
    Public Sub SetWhere_Acceptable_Values_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Acceptable_Values_TX field.
    ''' </summary>
    Public Sub SetWhere_Acceptable_Values_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Acceptable_Values_TX field.
    ''' </summary>
    Public Sub SetWhere_Acceptable_Values_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Acceptable_Values_TX field.
    ''' </summary>
    ''' <param name="QueryOption">Equals="E", Contains="C", StartsWith="SW", EndsWith="EW", EqualsNoCase="ENC"</param>
    Public Sub SetWhere_Acceptable_Values_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps.Contains, True)
                ' As with SetWhere_Ref_Setting_CD, an empty or Nothing QueryOption takes this
                ' first matching branch, and an unlisted code adds no criterion.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Sets Where Clause using StaticIn Operator for Acceptable_Values_TX field.
    ''' </summary>
    Public Sub SetWhere_Acceptable_Values_TX_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds no criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Acceptable_Values_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are null for Acceptable_Values_TX field.
    ''' </summary>
    Public Sub SetWhere_Acceptable_Values_TX_IsNull()
        m_DataQuery.AddCriteria("Acceptable_Values_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are not null for Acceptable_Values_TX field.
    ''' </summary>
    Public Sub SetWhere_Acceptable_Values_TX_IsNotNull()
        m_DataQuery.AddCriteria("Acceptable_Values_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause for Explanation_TX field.
    ''' </summary>
    Public Sub SetWhere_Explanation_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Explanation_TX field.
    ''' </summary>
    Public Sub SetWhere_Explanation_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Explanation_TX field.
    ''' </summary>
    Public Sub SetWhere_Explanation_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Explanation_TX field.
    ''' </summary>
    Public Sub SetWhere_Explanation_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Explanation_TX field.
    ''' </summary>
    Public Sub SetWhere_Explanation_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause for Explanation_TX field.
    ''' </summary>
    ''' <param name="QueryOption">Equals="E", Contains="C", StartsWith="SW", EndsWith="EW", EqualsNoCase="ENC"</param>
    Public Sub SetWhere_Explanation_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps.Contains, True)
                ' As with SetWhere_Ref_Setting_CD, an empty or Nothing QueryOption takes this
                ' first matching branch, and an unlisted code adds no criterion.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Sets Where Clause using StaticIn Operator for Explanation_TX field.
    ''' </summary>
    Public Sub SetWhere_Explanation_TX_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds no criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Explanation_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are null for Explanation_TX field.
    ''' </summary>
    Public Sub SetWhere_Explanation_TX_IsNull()
        m_DataQuery.AddCriteria("Explanation_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Sets Where clause to find rows that are not null for Explanation_TX field.
    ''' </summary>
    Public Sub SetWhere_Explanation_TX_IsNotNull()
        m_DataQuery.AddCriteria("Explanation_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
End Class
