Imports GalriVik

''' <summary>
''' Each method adds at most one filter on one column of the sale-detail reference table to
''' m_DataQuery. Text, date and numeric inputs that fail their guard add nothing and raise no error,
''' so a bad value widens the result instead of failing the call.
''' </summary>
Public Class RefSaleDtlQueryHelper
    Inherits BaseQueryHelper

#Region "Query Helper Methods"
#Region "Query Where Methods"
    '''<summary>
    '''SetWhere_Ref_Sale_Dtl_CD_Not_IN_List() - String:Not_IN which will look for column with  values
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Not_IN_List(ByVal values As List(Of String))
        ' A Nothing or empty list adds no exclusion, so the query is not restricted by code at
        ' all.
        If values IsNot Nothing AndAlso values.Count > 0 Then                   ''''''  IN List
            Dim where_crit_In As DataQueryCriteria = DataQuery.NewQueryCriteria
            where_crit_In.colname = "Ref_Sale_Dtl_CD"
            where_crit_In.op = DataqueryOps.NotInQuery
            ' The list is assigned by reference. Later changes the caller makes to the same List
            ' object are visible through StaticInValues.
            where_crit_In.StaticInValues = values
        End If

    End Sub
    '''<summary>
    '''SetWhere_Ref_Sale_Dtl_CD_Equals() - String: will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(ByVal value As String)
        ' The value is trimmed only to test for blank input. A whitespace-only value adds nothing,
        ' and a non-blank value is passed untrimmed, so leading or trailing spaces become part of
        ' the match.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''<summary>
    '''SetWhere_Ref_Sale_Dtl_CD_Contains() - String:Contains which will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains, StartsWith, EndsWith and the no-case equality all pass True as the last
            ' argument. The plain Equals methods omit it.
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Ref_Sale_Dtl_CD_StartsWith() - String:StartsWith which will look for column with  value
    ''' Example:
    ''' SELECT *
    ''' FROM LOG_SEV
    ''' WHERE SEV_CD LIKE '001%'
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Ref_Sale_Dtl_CD_EndsWith() - String:EndsWith which will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''<summary>
    '''SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase() - String: will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from SetWhere_Ref_Sale_Dtl_CD_Equals only by the trailing True
            ' argument. The operator is still Equals_op.
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Ref_Sale_Dtl_CD() - String: Option is empty will look for column with value
    ''' @param QueryOption=E will look for column with  value
    ''' @param QueryOption=C will look for column with  values
    ''' @param QueryOption=SW will look for rows with a StartsWith value
    ''' @param QueryOption=EW will look for rows with a EnsWith value
    ''' @param QueryOption=ENC will look for rows with a EqualsNoCase value
    '''Consult Database Admin for Individual values
    ''' 
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD(ByVal value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Option codes are matched exactly as written, and a code not listed below adds no
            ' filter. In VB string comparison Nothing equals String.Empty, so a Nothing
            ' QueryOption takes the exact-match branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Both "E" and an empty option end up here. The empty option never reaches the
                ' "ENC" branch because this branch is tested first.
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    '''<summary>
    '''SetWhere_Ref_Sale_Dtl_CD_IsNull() - String:IS_NULL"
    '''Will search for the column with have a null value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
        ' There is no input, so every call adds this criterion. Calling it twice adds it twice.
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '''<summary>
    '''SetWhere_Name_TX_Equals() - String: will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' The blank test trims, but the stored value keeps any surrounding spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''<summary>
    '''SetWhere_Name_TX_Contains() - String:Contains which will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Name_TX_StartsWith() - String:StartsWith which will look for column with  value
    ''' Example:
    ''' SELECT *
    ''' FROM LOG_SEV
    ''' WHERE SEV_CD LIKE '001%'
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Name_TX_EndsWith() - String:EndsWith which will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''<summary>
    '''SetWhere_Name_TX_EqualsNoCase() - String: will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only the trailing True separates this from SetWhere_Name_TX_Equals.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Name_TX() - String: Option is empty will look for column with value
    ''' @param QueryOption=E will look for column with  value
    ''' @param QueryOption=C will look for column with  values
    ''' @param QueryOption=SW will look for rows with a StartsWith value
    ''' @param QueryOption=EW will look for rows with a EnsWith value
    ''' @param QueryOption=ENC will look for rows with a EqualsNoCase value
    '''Consult Database Admin for Individual values
    ''' 
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX(ByVal value As String, QueryOption As String)
        ' Same dispatch as SetWhere_Ref_Sale_Dtl_CD. An empty or Nothing option gives an exact
        ' match, and an unknown code adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
            End If
        End If
    End Sub
    '''<summary>
    '''SetWhere_Name_TX_IsNull() - String:IS_NULL"
    '''Will search for the column with have a null value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX_IsNull()
        ' There is no input and no guard, so each call adds the criterion.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '''<summary>
    '''SetWhere_Creat_DT_Equals() - DateTime: will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' IsDate and CDate parse with the current culture's date format. A string that does not
        ' parse is ignored rather than rejected.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' The string is converted with CDate before it is added, so the criterion carries a
            ' DateTime and not the original text.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub


    '''<summary>
    '''SetWhere_Creat_DT_Range() - DateTime:Range which will look for column with  values
    '''If the StartValue and the EndValue are not Dates then ignore it
    '''If  one value is a Date and the other value is not a date, then look for column with  
    '''This method will ignore only time values. If the Time values are 
    '''specified, change the call to SetWhere_Creat_DT_Range( date,date,false)
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload always passes True for TruncDateField. Callers that need time-of-day
        ' bounds must call the three-argument overload with False.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    '''<summary>
    '''Sets the where dt range.
    '''</summary>
    '''<param name="StartValue">The start value.</param>
    '''<param name="EndValue">The end value.</param>
    '''<param name="TruncDateField">if set to <c>true</c> [trunc date field].</param>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
        ' StartValue is required. A blank or Nothing start adds nothing, even when EndValue holds
        ' a valid date, so an open-ended "up to" range cannot be built here.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A range is built only when both ends parse as dates. IsDate returns False for
            ' Nothing, so a missing EndValue also falls through to the branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dt_criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dt_criteria.colname = "Creat_DT"
                dt_criteria.value = CDate(StartValue)
                dt_criteria.Endvalue = CDate(EndValue)
                dt_criteria.op = DataqueryOps.Between
                ' TruncDateField is passed through as given. The two-argument overload always
                ' passes True.
                dt_criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then

                ' With a valid start and an unusable end, the filter becomes an equality on
                ' StartValue alone. For example, a start of a given day and an end of "abc"
                ' matches only that day, not everything from that day on.
                Dim dt_criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dt_criteria.colname = "Creat_DT"
                dt_criteria.value = CDate(StartValue)
                dt_criteria.op = DataqueryOps._Equals
                dt_criteria.TruncDate = TruncDateField
                dt_criteria.DataType = "DateTime"

            End If
        End If
    End Sub

    '''<summary>
    '''SetWhere_Creat_DT_DateTrunc() - DateTrunc:Equals which will look for column with  value
    '''If StartValue is a Date then look for column with  
    '''This method will truncate TIME values in the query criteria.
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' The value must parse as a date under the current culture, or nothing is added.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim dt_criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            dt_criteria.colname = "Creat_DT"
            dt_criteria.value = CDate(value)
            dt_criteria.op = DataqueryOps._Equals
            ' TruncDate is fixed to True here and no caller setting can change it. That is the
            ' only difference from SetWhere_Creat_DT_Equals, which does not set TruncDate.
            dt_criteria.TruncDate = True
            dt_criteria.DataType = "DateTime"
        End If
    End Sub


    '''<summary>
    '''SetWhere_Creat_DT_GreaterThan() - DateTime:greater_than which will look for column with  
    '''look for rows with a date value greater than the value provided
    '''Consult Database Admin for Individual values
    '''
    ''' </summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        ' There is no guard. A default DateTime (DateTime.MinValue) is added as a real filter like
        ' any other value.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    '''<summary>
    '''SetWhere_Creat_DT_IsNull() - DateTime:IS_NULL
    '''Will search for the column with have a null value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' This is added unconditionally, with String.Empty passed in the value argument.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''SetWhere_Creat_BY_Equals() - String: will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A blank or whitespace-only creator value adds no filter instead of matching rows
            ' with an empty creator. Use SetWhere_Creat_BY_IsNull for missing values.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''<summary>
    '''SetWhere_Creat_BY_Contains() - String:Contains which will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Creat_BY_StartsWith() - String:StartsWith which will look for column with  value
    ''' Example:
    ''' SELECT *
    ''' FROM LOG_SEV
    ''' WHERE SEV_CD LIKE '001%'
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Creat_BY_EndsWith() - String:EndsWith which will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''<summary>
    '''SetWhere_Creat_BY_EqualsNoCase() - String: will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only the trailing True separates this from SetWhere_Creat_BY_Equals.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Creat_BY() - String: Option is empty will look for column with value
    ''' @param QueryOption=E will look for column with  value
    ''' @param QueryOption=C will look for column with  values
    ''' @param QueryOption=SW will look for rows with a StartsWith value
    ''' @param QueryOption=EW will look for rows with a EnsWith value
    ''' @param QueryOption=ENC will look for rows with a EqualsNoCase value
    '''Consult Database Admin for Individual values
    ''' 
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY(ByVal value As String, QueryOption As String)
        ' Same dispatch as SetWhere_Ref_Sale_Dtl_CD. An empty or Nothing option gives an exact
        ' match, and an unknown code adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
            End If
        End If
    End Sub
    '''<summary>
    '''SetWhere_Creat_BY_IsNull() - String:IS_NULL"
    '''Will search for the column with have a null value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY_IsNull()
        ' There is no input and no guard, so each call adds the criterion.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '''<summary>
    '''SetWhere_Mod_DT_Equals() - DateTime: will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' IsDate and CDate parse with the current culture. A value that is not a date adds
        ' nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub


    '''<summary>
    '''SetWhere_Mod_DT_Range() - DateTime:Range which will look for column with  values
    '''If the StartValue and the EndValue are not Dates then ignore it
    '''If  one value is a Date and the other value is not a date, then look for column with  
    '''This method will ignore only time values. If the Time values are 
    '''specified, change the call to SetWhere_Mod_DT_Range( date,date,false)
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload always passes True for TruncDateField. Use the three-argument overload
        ' with False to keep time values.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    '''<summary>
    '''Sets the where dt range.
    '''</summary>
    '''<param name="StartValue">The start value.</param>
    '''<param name="EndValue">The end value.</param>
    '''<param name="TruncDateField">if set to <c>true</c> [trunc date field].</param>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
        ' Same rules as the Creat_DT range: the start is required, both ends must be dates for a
        ' range, and otherwise the filter falls back to equality on the start.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dt_criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dt_criteria.colname = "Mod_DT"
                dt_criteria.value = CDate(StartValue)
                dt_criteria.Endvalue = CDate(EndValue)
                dt_criteria.op = DataqueryOps.Between
                dt_criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then

                ' If EndValue is missing or not a date, only rows equal to StartValue are matched.
                Dim dt_criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dt_criteria.colname = "Mod_DT"
                dt_criteria.value = CDate(StartValue)
                dt_criteria.op = DataqueryOps._Equals
                dt_criteria.TruncDate = TruncDateField
                dt_criteria.DataType = "DateTime"

            End If
        End If
    End Sub

    '''<summary>
    '''SetWhere_Mod_DT_DateTrunc() - DateTrunc:Equals which will look for column with  value
    '''If StartValue is a Date then look for column with  
    '''This method will truncate TIME values in the query criteria.
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' The value must parse as a date under the current culture, or nothing is added.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim dt_criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            dt_criteria.colname = "Mod_DT"
            dt_criteria.value = CDate(value)
            dt_criteria.op = DataqueryOps._Equals
            ' TruncDate is fixed to True here, unlike SetWhere_Mod_DT_Equals.
            dt_criteria.TruncDate = True
            dt_criteria.DataType = "DateTime"
        End If
    End Sub


    '''<summary>
    '''SetWhere_Mod_DT_GreaterThan() - DateTime:greater_than which will look for column with  
    '''look for rows with a date value greater than the value provided
    '''Consult Database Admin for Individual values
    '''
    ''' </summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        ' There is no guard. Every call adds a criterion, including one for DateTime.MinValue.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    '''<summary>
    '''SetWhere_Mod_DT_IsNull() - DateTime:IS_NULL
    '''Will search for the column with have a null value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_DT_IsNull()
        ' This is added unconditionally, with String.Empty passed in the value argument and
        ' "DateTime" as the type.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''SetWhere_Mod_BY_Equals() - String: will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A blank or whitespace-only editor value adds no filter. Use SetWhere_Mod_BY_IsNull
            ' to find rows with no editor.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''<summary>
    '''SetWhere_Mod_BY_Contains() - String:Contains which will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Mod_BY_StartsWith() - String:StartsWith which will look for column with  value
    ''' Example:
    ''' SELECT *
    ''' FROM LOG_SEV
    ''' WHERE SEV_CD LIKE '001%'
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Mod_BY_EndsWith() - String:EndsWith which will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''<summary>
    '''SetWhere_Mod_BY_EqualsNoCase() - String: will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only the trailing True separates this from SetWhere_Mod_BY_Equals.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Mod_BY() - String: Option is empty will look for column with value
    ''' @param QueryOption=E will look for column with  value
    ''' @param QueryOption=C will look for column with  values
    ''' @param QueryOption=SW will look for rows with a StartsWith value
    ''' @param QueryOption=EW will look for rows with a EnsWith value
    ''' @param QueryOption=ENC will look for rows with a EqualsNoCase value
    '''Consult Database Admin for Individual values
    ''' 
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY(ByVal value As String, QueryOption As String)
        ' Same dispatch as SetWhere_Ref_Sale_Dtl_CD. An empty or Nothing option gives an exact
        ' match, and an unknown code adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
            End If
        End If
    End Sub
    '''<summary>
    '''SetWhere_Mod_BY_IsNull() - String:IS_NULL"
    '''Will search for the column with have a null value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY_IsNull()
        ' There is no input and no guard, so each call adds the criterion.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '''<summary>
    '''SetWhere_Activ_YN_Equals() - String: will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Activ_YN is compared as text. Whatever the caller passes is matched exactly as
            ' given, with no mapping to a flag.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''<summary>
    '''SetWhere_Activ_YN_Contains() - String:Contains which will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The same blank-value rule applies as for the other text columns. A single space adds
            ' nothing.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Activ_YN_StartsWith() - String:StartsWith which will look for column with  value
    ''' Example:
    ''' SELECT *
    ''' FROM LOG_SEV
    ''' WHERE SEV_CD LIKE '001%'
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Activ_YN_EndsWith() - String:EndsWith which will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''<summary>
    '''SetWhere_Activ_YN_EqualsNoCase() - String: will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only the trailing True separates this from SetWhere_Activ_YN_Equals.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Activ_YN() - String: Option is empty will look for column with value
    ''' @param QueryOption=E will look for column with  value
    ''' @param QueryOption=C will look for column with  values
    ''' @param QueryOption=SW will look for rows with a StartsWith value
    ''' @param QueryOption=EW will look for rows with a EnsWith value
    ''' @param QueryOption=ENC will look for rows with a EqualsNoCase value
    '''Consult Database Admin for Individual values
    ''' 
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN(ByVal value As String, QueryOption As String)
        ' Same dispatch as SetWhere_Ref_Sale_Dtl_CD. An empty or Nothing option gives an exact
        ' match, and an unknown code adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
            End If
        End If
    End Sub
    '''<summary>
    '''SetWhere_Activ_YN_IsNull() - String:IS_NULL"
    '''Will search for the column with have a null value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN_IsNull()
        ' There is no input and no guard, so each call adds the criterion.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    '''<summary>
    '''SetWhere_Accounting_Item_ID_Equals() - Decimal: will look for column with  value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Accounting_Item_ID_Equals(ByVal value As String)
        ' Zero counts as "no filter". "0", "0.00" or "-0" add nothing, so this method cannot
        ' select rows whose ID is zero. Use the GreaterThan or IsNull variants for those cases.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec runs only after IsNumeric succeeds. For example, "12.50" is added as the
            ' Decimal 12.5.
            m_DataQuery.AddCriteria("Accounting_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    '''<summary>
    '''SetWhere_Accounting_Item_ID_GreaterThan() - Decimal:greater_than which will look for column with  
    '''look for rows with a decimal value greater than the value provided
    '''Consult Database Admin for Individual values
    '''
    ''' </summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Accounting_Item_ID_GreaterThan(ByVal value As String)
        ' Unlike the Equals variant, zero passes this guard, so "0" adds a greater-than-zero
        ' filter.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then
            ' The checked string is passed as the value, with "Decimal" naming the data type. It
            ' is not converted here the way the Equals variant converts with CDec.
            m_DataQuery.AddCriteria("Accounting_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    '''<summary>
    '''SetWhere_Accounting_Item_ID_IsNull() - Decimal:IS_NULL
    '''Will search for the column with have a null value
    '''Consult Database Admin for Individual values
    '''
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Accounting_Item_ID_IsNull()
        ' This is added unconditionally, with String.Empty passed in the value argument and
        ' "Decimal" as the type.
        m_DataQuery.AddCriteria("Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


#End Region '---  Query Where Methods ----------------------------------

#End Region '--- Query Helper Methods -----------------------------------------------------------------

End Class
