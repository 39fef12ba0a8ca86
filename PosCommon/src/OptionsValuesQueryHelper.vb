Imports GalriVik
Imports System
Imports System.Linq

''' <summary>
''' Options_Values Business Object Class
''' </summary>
''' <remarks>
''' Created By PosDataObjectClassBuilder
''' </remarks>
Public Class OptionsValuesQueryHelper
    Inherits BaseQueryHelper


#Region "Where Criteria"
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Options_Value_ID
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' Primary Key,Exclude From Where Clause When Null
    ''' </remarks>
    Public Sub SetWhere_Options_Value_ID_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' Only numeric text reaches CDec below, so this line keeps the conversion from throwing.
        If Not IsNumeric(value) Then Exit Sub
        ' With Option Strict off, this compare converts the text to a number, so "0", "0.00" or
        ' "-0" add no filter. The IsNumeric check above must run first, or text such as "abc"
        ' makes the conversion throw.
        If value = 0 Then exit sub
        ' CDec turns the text into a Decimal to match the Decimal type tag, e.g. "12.0" becomes
        ' 12.
        m_DataQuery.AddCriteria("Options_Value_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Options_Value_ID
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' Primary Key
    ''' </remarks>
    Public Sub SetWhere_Options_Value_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        ' Unlike the Equals filter, there is no zero check here, so "0" adds a filter for
        ' identifiers above zero. The text goes on unconverted, tagged as Decimal.
        m_DataQuery.AddCriteria("Options_Value_ID", value, "Decimal", DataqueryOps.GreaterThan )
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Options_Value_ID
    ''' </summary>
    ''' <remarks>
    ''' Primary Key,Exclude From Where Clause When Null
    ''' </remarks>
    Public Sub SetWhere_Options_Value_ID_IsNull()
        ' Takes no input and checks nothing, so each call passes another IS NULL criterion on.
        ' String.Empty only fills the value slot.
        m_DataQuery.AddCriteria("Options_Value_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Name_TX
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        ' Whitespace-only text adds no filter. The value is passed untrimmed, so leading or
        ' trailing spaces stay part of the search text.
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Name_TX
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' The True flag is the only difference between Equals and EqualsNoCase, so this
        ' containment match also ignores case.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Name_TX
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' Also passes True, so the prefix match ignores case as well.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Name_TX
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Name_TX
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' Same operator as the plain Equals, with True added so case is ignored.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Name_TX
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <param name="QueryOption">Option:<br/>
    '''   E or '' = Equals,SW = Starts With,EW = Ends With,C = Contains,ENC Equals, No Case.
    ''' </param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' A code other than C, E, SW, EW or ENC, or an empty one, falls through every branch. An
        ' unknown code quietly adds no filter.
        If QueryOption = "C" Then 
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)       
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        Else
        End If    
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Name_TX
    ''' </summary>
    ''' <remarks>
    ''' Exclude From Where Clause When Null
    ''' </remarks>
    Public Sub SetWhere_Name_TX_IsNull()
        ' Unconditional. String.Empty is a placeholder value for the IsNull operator.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Options_Category_ID
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Options_Category_ID_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        ' As with the key, zero in any numeric spelling means no category filter. This line relies
        ' on the IsNumeric guard before it to avoid an invalid cast.
        If value = 0 Then exit sub
        m_DataQuery.AddCriteria("Options_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Options_Category_ID
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Options_Category_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        ' No zero check here, unlike the Equals form, so "0" still adds a filter for categories
        ' above zero.
        m_DataQuery.AddCriteria("Options_Category_ID", value, "Decimal", DataqueryOps.GreaterThan )
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Options_Category_ID
    ''' </summary>
    ''' <remarks>
    ''' Exclude From Where Clause When Null
    ''' </remarks>
    Public Sub SetWhere_Options_Category_ID_IsNull()
        ' Each call adds the IS NULL test. There is no guard against adding it twice.
        m_DataQuery.AddCriteria("Options_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Creat_DT
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' IsDate and CDate read the text with the current culture. "7/5/2011" can mean July 5 or 5
        ' July depending on machine settings.
        If Not IsDate(value) Then Exit Sub
        ' No TruncDate is set, so the time part of the value takes part in the match. For a
        ' whole-day match use SetWhere_Creat_DT_DateTrunc.
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    '''<summary>
    '''Set Query Criteria for OptionsValuesRecord.Creat_DT
    '''</summary>
    '''<param name="value">Value Searched for.</param>
    '''Defaults to TruncDateField = True,
    '''so Truncates 5th(start) date to day and 2nd(end) date to 1 millisecond before day.<br/>
    '''i.e. 8/1/2011 to 8/2/2011 becomes 8/1/2011 00:00:00 to 8/01/1011 23:59:59.999<br/>
    '''<see cref="SetWhere_Creat_DT_Range(String, String, Boolean)">.<br/><br/>
    '''To capture data from 5th '00:00:00'<br/>
    '''up to 6th '00:00:00'<br/>
    '''Set EndValue to 2nd Date plus one: '7/7/2011'.<br/>
    '''This captures all 5th data and excludes anything that happens on the 6th
    '''(including time after '0000' on the 6th).
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always truncates. Call the three-argument overload with False to
        ' compare full timestamps.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    '''<summary>
    '''Set Query Criteria for OptionsValuesRecord.Creat_DT
    '''</summary>
    '''<param name="StartValue">Start of Date search range Searched for.</param>
    '''<param name="EndValue">End of Date search range Searched for.</param>
    '''<param name="TruncDateField">TruncDateField Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField as Boolean)
        ' Only StartValue gates the filter. A missing or blank start adds nothing, even when
        ' EndValue is a valid date.
        If StartValue Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(StartValue.Trim()) Then
            Exit Sub
        End If
        ' IsDate returns False for Nothing, so a missing or unparseable EndValue does not fail. It
        ' drops to the single-date branch below.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                ' Both endpoints are included. TruncDate decides whether the times on the two
                ' dates take part.
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        Else
            ' With only a usable start, this becomes an Equals on the start date. With
            ' TruncDateField True, as in the DateTrunc filter, that covers the whole day.
            If IsDate(StartValue) Then
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    '''<summary>
    '''Set Query Criteria for OptionsValuesRecord.Creat_DT
    '''</summary>
    '''<param name="value">Value Searched for.</param>
    '''Truncates the value's date to day and
    '''uses the entire day as the endpoint.<br/>
    '''i.e. "7/5/2011 9:00:00" becomes "7/5/2011 00:00:00" to "7/5/2011 23:59:59.999".<br/>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        With Me.m_DataQuery.NewQueryCriteria
            .colname = "Creat_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            ' Truncation is forced on, so "7/5/2011 9:00:00" matches every time on 7/5/2011.
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Creat_DT
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' Date is a value type, so this always adds a filter. A caller passing Nothing gets
        ' Date.MinValue, 1/1/0001 00:00:00, which excludes almost nothing.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Creat_DT
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' Nothing arrives as Date.MinValue, and a LessThan on that bound leaves almost no rows.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Creat_DT
    ''' </summary>
    ''' <remarks>
    ''' Exclude From Where Clause When Null
    ''' </remarks>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' The empty string only fills the value argument. The IsNull operator needs no search
        ' value.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Creat_BY
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' Blank text is skipped, but surrounding spaces in non-blank text are kept in the
        ' comparison.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Creat_BY
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Creat_BY
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Creat_BY
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Creat_BY
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Creat_BY
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <param name="QueryOption">Option:<br/>
    '''   E or '' = Equals,SW = Starts With,EW = Ends With,C = Contains,ENC Equals, No Case.
    ''' </param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' Unrecognised option codes match no branch and add nothing, with no error raised.
        If QueryOption = "C" Then 
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)       
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        Else
        End If    
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Creat_BY
    ''' </summary>
    ''' <remarks>
    ''' Exclude From Where Clause When Null
    ''' </remarks>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Mod_DT
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' Date text is parsed with the current culture, so day and month order follows the machine
        ' settings.
        If Not IsDate(value) Then Exit Sub
        ' The time is not truncated here. "7/5/2011" means midnight exactly, not the whole day.
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    '''<summary>
    '''Set Query Criteria for OptionsValuesRecord.Mod_DT
    '''</summary>
    '''<param name="value">Value Searched for.</param>
    '''Defaults to TruncDateField = True,
    '''so Truncates 5th(start) date to day and 2nd(end) date to 1 millisecond before day.<br/>
    '''i.e. 8/1/2011 to 8/2/2011 becomes 8/1/2011 00:00:00 to 8/01/1011 23:59:59.999<br/>
    '''<see cref="SetWhere_Mod_DT_Range(String, String, Boolean)">.<br/><br/>
    '''To capture data from 5th '00:00:00'<br/>
    '''up to 6th '00:00:00'<br/>
    '''Set EndValue to 2nd Date plus one: '7/7/2011'.<br/>
    '''This captures all 5th data and excludes anything that happens on the 6th
    '''(including time after '0000' on the 6th).
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Truncation is always on through this overload. Pass False to the other overload to keep
        ' the times.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    '''<summary>
    '''Set Query Criteria for OptionsValuesRecord.Mod_DT
    '''</summary>
    '''<param name="StartValue">Start of Date search range Searched for.</param>
    '''<param name="EndValue">End of Date search range Searched for.</param>
    '''<param name="TruncDateField">TruncDateField Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField as Boolean)
        ' A missing or blank StartValue adds no filter, whatever EndValue holds.
        If StartValue Is Nothing Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(StartValue.Trim()) Then
            Exit Sub
        End If
        ' IsDate is False for Nothing, so an absent or bad EndValue falls through to the
        ' single-date Equals below.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                ' Inclusive at both ends. TruncDateField passes through unchanged to control time
                ' truncation.
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        Else
            ' Only the start date is usable here. It is matched with Equals, and TruncDateField
            ' decides whether the time part counts.
            If IsDate(StartValue) Then
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    '''<summary>
    '''Set Query Criteria for OptionsValuesRecord.Mod_DT
    '''</summary>
    '''<param name="value">Value Searched for.</param>
    '''Truncates the value's date to day and
    '''uses the entire day as the endpoint.<br/>
    '''i.e. "7/5/2011 9:00:00" becomes "7/5/2011 00:00:00" to "7/5/2011 23:59:59.999".<br/>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        With Me.m_DataQuery.NewQueryCriteria
            .colname = "Mod_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            ' Always truncated, regardless of the time in the value. Use Mod_DT_Equals to keep the
            ' time.
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Mod_DT
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' No input check is possible on a Date, so every call adds a filter. Nothing becomes
        ' 1/1/0001.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Mod_DT
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        ' A Nothing argument becomes Date.MinValue, so this filter then matches almost nothing.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Mod_DT
    ''' </summary>
    ''' <remarks>
    ''' Exclude From Where Clause When Null
    ''' </remarks>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Mod_BY
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' Trim is used only for the blank test. The untrimmed value is what gets matched.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Mod_BY
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Mod_BY
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Mod_BY
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Mod_BY
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Mod_BY
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <param name="QueryOption">Option:<br/>
    '''   E or '' = Equals,SW = Starts With,EW = Ends With,C = Contains,ENC Equals, No Case.
    ''' </param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' Any option outside the listed codes leaves the query unchanged.
        If QueryOption = "C" Then 
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)       
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        Else
        End If    
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Mod_BY
    ''' </summary>
    ''' <remarks>
    ''' Exclude From Where Clause When Null
    ''' </remarks>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Activ_YN
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' Activ_YN is matched as text, not as a Boolean, so callers pass the stored flag text
        ' itself.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Activ_YN
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' Containment on a flag column is case-insensitive through the True argument.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Activ_YN
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Activ_YN
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Activ_YN
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Activ_YN
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <param name="QueryOption">Option:<br/>
    '''   E or '' = Equals,SW = Starts With,EW = Ends With,C = Contains,ENC Equals, No Case.
    ''' </param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        ' An unlisted option code adds no criterion.
        If QueryOption = "C" Then 
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)       
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        Else
        End If    
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Activ_YN
    ''' </summary>
    ''' <remarks>
    ''' Exclude From Where Clause When Null
    ''' </remarks>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Store_ID
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        ' Zero, however it is written, adds no store filter. Moving this above the IsNumeric test
        ' would make non-numeric input throw instead of being skipped.
        If value = 0 Then exit sub
        m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Store_ID
    ''' </summary>
    ''' <param name="value">Value Searched for.</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim()) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        ' "0" is accepted and adds a filter for stores above zero. Only blank and non-numeric text
        ' are dropped.
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan )
    End Sub
    ''' <summary>
    ''' Set Query Criteria for OptionsValuesRecord.Store_ID
    ''' </summary>
    ''' <remarks>
    ''' Exclude From Where Clause When Null
    ''' </remarks>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region 'Where Criteria
End Class
