#Region "Imports statements"
Imports GalriVik

#End Region

''' <summary>
''' Helper Object for building queries 
''' for the Notifcations.
'''</summary>   
Public Class NotificationQueryHelper
    Inherits BaseQueryHelper

#Region "SetWhere decl"
#Region "Notification_ID Column"
    ''' <summary>
    ''' Query Filter definition for the Notification ID column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Notification_ID_Equals(ByVal value As String)
        ' Each check guards the next. AndAlso stops at Nothing before Trim can run, and blank or
        ' whitespace-only text is turned away before IsNumeric. The string is then compared with 0
        ' as a number, so "0", "0.0" or " 0 " add no criterion. For "12" the criterion is
        ' Notification_ID equal to the Decimal 12. Text that is not numeric is ignored without any
        ' error.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not value = 0 Then
            ' CDec converts the text before it is stored, so this criterion carries a Decimal and
            ' not the caller's string.
            m_DataQuery.AddCriteria("Notification_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Notification ID column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Notification_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Zero passes here, unlike in the Equals overload, so "0" adds Notification_ID greater
            ' than 0. The text itself goes to AddCriteria, with "Decimal" as the declared type.
            m_DataQuery.AddCriteria("Notification_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Notification ID column
    ''' </summary>
    ''' <param name="values"></param>
    Public Sub SetWhere_Notification_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read without a check. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Notification_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Notification ID column
    ''' </summary>
    Public Sub SetWhere_Notification_ID_IsNull()
        ' This takes no input and adds a criterion on every call.
        m_DataQuery.AddCriteria("Notification_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Notification ID column
    ''' </summary>
    Public Sub SetWhere_Notification_ID_IsNotNull()
        m_DataQuery.AddCriteria("Notification_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "Message_TX Column"

    ''' <summary>
    ''' Query Filter definition for the Message TX column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Message_TX_Equals(ByVal value As String)
        ' The check trims, but the value is stored untrimmed, so surrounding spaces remain in the
        ' compared text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            ' This uses the two-argument AddCriteria. EqualsNoCase on the same column passes
            ' "String", DataqueryOps._Equals and True instead.
            m_DataQuery.AddCriteria("Message_TX", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Message TX column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Message_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            ' Contains, StartsWith and EndsWith all pass True as the last argument, the same as
            ' EqualsNoCase.
            m_DataQuery.AddCriteria("Message_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Message TX column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Message_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Message_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Message TX column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Message_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Message_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Message TX column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Message_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            ' This differs from SetWhere_Message_TX_Equals only in passing the type, the Equal
            ' operator and True to AddCriteria.
            m_DataQuery.AddCriteria("Message_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Message TX column
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption"></param>
    Public Sub SetWhere_Message_TX(ByVal value As String, ByVal QueryOption As String)
        ' The check uses the trimmed text, but the untrimmed value is what gets stored, so leading
        ' and trailing spaces stay part of the search text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Message_TX", value, "String", DataqueryOps.Contains, True)
                ' In a Select Case, a QueryOption of Nothing compares equal to String.Empty, so
                ' both Nothing and "" take this branch and add the plain two-argument criterion.
                ' Any option other than C, E, SW, EW or ENC adds nothing.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Message_TX", value, DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Message_TX", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Message_TX", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Message_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Message TX column
    ''' </summary>
    ''' <param name="values"></param>
    Public Sub SetWhere_Message_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read without a check. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Message_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Message TX column
    ''' </summary>
    Public Sub SetWhere_Message_TX_IsNull()
        m_DataQuery.AddCriteria("Message_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Message TX column
    ''' </summary>
    Public Sub SetWhere_Message_TX_IsNotNull()
        m_DataQuery.AddCriteria("Message_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Read_YN Column"

    ''' <summary>
    ''' Query Filter definition for the Read YN column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Read_YN_Equals(ByVal value As String)
        ' Whitespace-only input adds nothing, and other input is stored untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Read_YN", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Read YN column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Read_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Read_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Read YN column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Read_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Read_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Read YN column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Read_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Read_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Read YN column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Read_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Read_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Read YN column
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption"></param>
    Public Sub SetWhere_Read_YN(ByVal value As String, ByVal QueryOption As String)
        ' The trimmed text is only checked; the stored value keeps its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Read_YN", value, "String", DataqueryOps.Contains, True)
                ' Nothing and "" both reach this branch. Options other than C, E, SW, EW or ENC
                ' add nothing.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Read_YN", value, DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Read_YN", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Read_YN", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Read_YN", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Read YN column
    ''' </summary>
    ''' <param name="values"></param>
    Public Sub SetWhere_Read_YN_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read without a check. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Read_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Read YN column
    ''' </summary>
    Public Sub SetWhere_Read_YN_IsNull()
        m_DataQuery.AddCriteria("Read_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Read YN column
    ''' </summary>
    Public Sub SetWhere_Read_YN_IsNotNull()
        m_DataQuery.AddCriteria("Read_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Activ_YN Column"

    ''' <summary>
    ''' Query Filter definition for the Activ YN column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Whitespace-only input adds nothing, and other input is stored untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Activ_YN", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Activ YN column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Activ YN column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Activ YN column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Activ YN column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Activ YN column
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption"></param>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' The trimmed text is only checked; the stored value keeps its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                ' Nothing and "" both reach this branch. Options other than C, E, SW, EW or ENC
                ' add nothing.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Activ_YN", value, DataqueryOps._Equals)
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
    ''' Query Filter definition for the Activ YN column
    ''' </summary>
    ''' <param name="values"></param>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read without a check. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Activ_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Activ YN column
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Activ YN column
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Mod_DT Column"

    ''' <summary>
    ''' Query Filter definition for the Mod DT column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Text that IsDate rejects adds no criterion. No TruncDate flag is set here, unlike in
        ' SetWhere_Mod_DT_DateTrunc.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Mod DT Column
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' TruncDateField defaults to True, so callers of this overload always get TruncDate set on
        ' the criterion.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Mod DT Column
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <param name="TruncDateField"></param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue decides whether anything is added. Nothing, empty or whitespace-only
        ' text adds no criterion. A StartValue that IsDate rejects also adds none, even when
        ' EndValue is a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate returns False for Nothing, so a missing EndValue falls through to the
            ' single-date branch and does not raise. IsDate and CDate parse with the current
            ' culture, so the same text can be read as different dates under other regional
            ' settings.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    ' The bounds are used in the order given. An EndValue earlier than StartValue
                    ' is passed through as it is.
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then
                ' must Add the Criteria because ATLEAST the Start value is a Date
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    ' When EndValue is missing or not a date, the range narrows to equality on
                    ' StartValue alone, with the same TruncDate setting as a full range.
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Mod DT Column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' This differs from SetWhere_Mod_DT_Equals only in setting TruncDate to True and building
        ' the criterion through NewQueryCriteria.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Query Filter definition for the Mod DT column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal [value] As DateTime)
        ' The argument is not checked, so every call adds a criterion. Passing Nothing gives
        ' DateTime.MinValue for this parameter type, and that value is used too.
        m_DataQuery.AddCriteria("Mod_DT", [value], "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Mod DT column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal [value] As DateTime)
        ' Every call adds a criterion. Nothing arrives as DateTime.MinValue, just as in
        ' SetWhere_Mod_DT_GreaterThan.
        m_DataQuery.AddCriteria("Mod_DT", [value], "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Mod DT column
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        ' This takes no input and adds a criterion on every call.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Mod DT column
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Creat_DT Column"

    ''' <summary>
    ''' Query Filter definition for the Creat DT column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Text that IsDate rejects adds no criterion, and no TruncDate flag is set.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Creat DT Column
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' TruncDateField defaults to True for callers of this overload.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Creat DT Column
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <param name="TruncDateField"></param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue decides whether anything is added. Nothing, blank or non-date text adds
        ' no criterion, whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A missing or non-date EndValue falls through to the single-date branch. Both values
            ' parse with the current culture.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then
                ' must Add the Criteria because ATLEAST the Start value is a Date
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    ' Without a usable EndValue, the range narrows to equality on StartValue, with
                    ' the TruncDate setting kept.
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Creat DT Column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' This differs from SetWhere_Creat_DT_Equals only in always setting TruncDate to True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Query Filter definition for the Creat DT column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal [value] As DateTime)
        ' The argument is not checked, and Nothing arrives as DateTime.MinValue, which is used as
        ' well.
        m_DataQuery.AddCriteria("Creat_DT", [value], "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Creat DT column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal [value] As DateTime)
        ' The argument is not checked, and Nothing arrives as DateTime.MinValue, which is used as
        ' well.
        m_DataQuery.AddCriteria("Creat_DT", [value], "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Creat DT column
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Creat DT column
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Creat_BY Column"

    ''' <summary>
    ''' Query Filter definition for the Creat BY column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Whitespace-only input adds nothing, and other input is stored untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Creat BY column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Creat BY column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Creat BY column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Creat BY column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Creat BY column
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption"></param>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' The trimmed text is only checked; the stored value keeps its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                ' Nothing and "" both reach this branch. Options other than C, E, SW, EW or ENC
                ' add nothing.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Creat BY column
    ''' </summary>
    ''' <param name="values"></param>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read without a check. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Creat_BY"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Creat BY column
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Creat BY column
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Mod_BY Column"

    ''' <summary>
    ''' Query Filter definition for the Mod BY column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Whitespace-only input adds nothing, and other input is stored untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Mod BY column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Mod BY column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Mod BY column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Mod BY column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Mod BY column
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption"></param>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' The trimmed text is only checked; the stored value keeps its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                ' Nothing and "" both reach this branch. Options other than C, E, SW, EW or ENC
                ' add nothing.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Mod BY column
    ''' </summary>
    ''' <param name="values"></param>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read without a check. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Mod_BY"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Mod BY column
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Mod BY column
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Priority_TX Column"

    ''' <summary>
    ''' Query Filter definition for the Priority TX column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Priority_TX_Equals(ByVal value As String)
        ' Whitespace-only input adds nothing, and other input is stored untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Priority_TX", value, DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Priority TX column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Priority_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Priority_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Priority TX column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Priority_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Priority_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Priority TX column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Priority_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Priority_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Priority TX column
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Priority_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            m_DataQuery.AddCriteria("Priority_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Priority TX column
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption"></param>
    Public Sub SetWhere_Priority_TX(ByVal value As String, ByVal QueryOption As String)
        ' The trimmed text is only checked; the stored value keeps its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then  ' is it valid data?
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Priority_TX", value, "String", DataqueryOps.Contains, True)
                ' Nothing and "" both reach this branch. Options other than C, E, SW, EW or ENC
                ' add nothing.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Priority_TX", value, DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Priority_TX", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Priority_TX", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Priority_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Priority TX column
    ''' </summary>
    ''' <param name="values"></param>
    Public Sub SetWhere_Priority_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read without a check. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Priority_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Priority TX column
    ''' </summary>
    Public Sub SetWhere_Priority_TX_IsNull()
        m_DataQuery.AddCriteria("Priority_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Query Filter definition for the Priority TX column
    ''' </summary>
    Public Sub SetWhere_Priority_TX_IsNotNull()
        m_DataQuery.AddCriteria("Priority_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#End Region
End Class
