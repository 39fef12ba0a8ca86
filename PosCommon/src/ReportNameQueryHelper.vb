Imports GalriVik

Partial Public Class ReportNameQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Add a Equals condition to the query for Report_ID column.
    ''' </summary>  
    Public Sub SetWhere_Report_ID_Equals(ByVal value As String)

        ' VB treats Nothing and "" as equal in <>, so this rejects null and empty before Trim
        ' runs. Whitespace-only, non-numeric and zero values add no condition. For example, "0"
        ' and "0.00" are skipped, so zero cannot be used as an ID filter here.
        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The text is converted to Decimal before it is stored, so "12" and "12.0" give the
            ' same criterion value.
            m_DataQuery.AddCriteria("Report_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Add a Greater Than condition to the query for Report_ID column.
    ''' </summary>
    Public Sub SetWhere_Report_ID_GreaterThan(ByVal value As String)

        ' Unlike the Equals form, zero passes this guard. The raw string is stored rather than a
        ' converted number.
        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Report_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub
    ''' <summary>
    ''' Add a Is Null condition to the query for Report_ID column.
    ''' </summary>
    Public Sub SetWhere_Report_ID_IsNull()

        ' This takes no argument, so every call adds a condition.
        m_DataQuery.AddCriteria("Report_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Add a Equals condition to the query for Report_Name_TX column.
    ''' </summary>  
    Public Sub SetWhere_Report_Name_TX_Equals(ByVal value As String)

        ' This is the guard used by every text filter below. Nothing, "" and whitespace-only
        ' values add no condition, and the value is stored untrimmed, so " AB" stays " AB".
        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' No case flag is passed here, which is the only difference from the EqualsNoCase form
            ' below.
            m_DataQuery.AddCriteria("Report_Name_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Add a Contains condition to the query for Report_Name_TX column.
    ''' </summary>  
    Public Sub SetWhere_Report_Name_TX_Contains(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The trailing True is passed by Contains, StartsWith, EndsWith and EqualsNoCase, but
            ' not by plain Equals.
            m_DataQuery.AddCriteria("Report_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub


    ''' <summary>
    ''' Add a StartsWith condition to the query for Report_Name_TX column.
    ''' </summary>  
    Public Sub SetWhere_Report_Name_TX_StartsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EndsWith condition to the query for Report_Name_TX column.
    ''' </summary>  
    Public Sub SetWhere_Report_Name_TX_EndsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EqualsNoCase condition to the query for Report_Name_TX column.
    ''' </summary>  
    Public Sub SetWhere_Report_Name_TX_EqualsNoCase(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This is the same call as Equals except for the trailing True flag.
            m_DataQuery.AddCriteria("Report_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' QueryOption selects the match: "C" for contains, "E" or empty for exact, "SW" for starts
    ''' with, "EW" for ends with, and "ENC" for equals with the True flag. Any other code adds no
    ''' condition.
    ''' </summary>
    Public Sub SetWhere_Report_Name_TX(ByVal value As String, ByVal QueryOption As String)

        ' The value guard runs before QueryOption is looked at, so an empty value adds nothing
        ' whatever the option is.
        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Report_Name_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing QueryOption equals String.Empty in VB comparison, so it also lands
                ' here as an exact match.
                m_DataQuery.AddCriteria("Report_Name_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Report_Name_TX", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Report_Name_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' Empty options are already taken by the "E" branch, so only "ENC" reaches this
                ' call.
                m_DataQuery.AddCriteria("Report_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a Is Null condition to the query for Report_Name_TX column.
    ''' </summary>
    Public Sub SetWhere_Report_Name_TX_IsNull()

        ' This takes no argument and always adds a condition.
        m_DataQuery.AddCriteria("Report_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Add a Equals condition to the query for Report_Category_CD column.
    ''' </summary>  
    Public Sub SetWhere_Report_Category_CD_Equals(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_Category_CD", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Add a Contains condition to the query for Report_Category_CD column.
    ''' </summary>  
    Public Sub SetWhere_Report_Category_CD_Contains(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_Category_CD", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub


    ''' <summary>
    ''' Add a StartsWith condition to the query for Report_Category_CD column.
    ''' </summary>  
    Public Sub SetWhere_Report_Category_CD_StartsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_Category_CD", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EndsWith condition to the query for Report_Category_CD column.
    ''' </summary>  
    Public Sub SetWhere_Report_Category_CD_EndsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_Category_CD", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EqualsNoCase condition to the query for Report_Category_CD column.
    ''' </summary>  
    Public Sub SetWhere_Report_Category_CD_EqualsNoCase(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_Category_CD", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' The option codes and value guard are the same as SetWhere_Report_Name_TX: "C", "E" or empty,
    ''' "SW", "EW", "ENC". Unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Report_Category_CD(ByVal value As String, ByVal QueryOption As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Report_Category_CD", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Nothing or an empty QueryOption falls into this exact match.
                m_DataQuery.AddCriteria("Report_Category_CD", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Report_Category_CD", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Report_Category_CD", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' This is reached only for "ENC", because empty options stop at the "E" branch.
                m_DataQuery.AddCriteria("Report_Category_CD", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a Is Null condition to the query for Report_Category_CD column.
    ''' </summary>
    Public Sub SetWhere_Report_Category_CD_IsNull()

        m_DataQuery.AddCriteria("Report_Category_CD", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Add a Equals condition to the query for Creat_DT column.
    ''' </summary>  
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        ' IsDate and CDate both parse with the current culture, so the same text can give
        ' different dates on differently configured machines. Text that does not parse adds no
        ' condition.
        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub


    ''' <summary>
    ''' Add a Range condition to the query for Creat_DT column.
    ''' </summary>  
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload always sets TruncDate to True.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Add a Range condition to the query for Creat_DT column.
    ''' </summary>  
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' StartValue is required. An empty or null start adds nothing, even when EndValue is a
        ' valid date.
        If StartValue <> Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then

            ' IsDate returns False for Nothing, so a missing or unparsable EndValue falls to the
            ' single-date branch instead of raising an error.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim BetweenList As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                BetweenList.colname = "Creat_DT"
                BetweenList.value = CDate(StartValue)
                BetweenList.Endvalue = CDate(EndValue)
                ' Both ends come from CDate on the caller's strings. Their order is not checked,
                ' so a start later than the end is passed on as given.
                BetweenList.op = DataqueryOps.between
                BetweenList.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' With only a usable start, the range becomes an equals condition on that date,
                ' carrying the caller's TruncDate choice.
                Dim BetweenList As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                BetweenList.colname = "Creat_DT"
                BetweenList.value = CDate(StartValue)
                BetweenList.op = DataqueryOps._Equals
                BetweenList.TruncDate = TruncDateField
                BetweenList.DataType = "DateTime"
            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a Equals condition to the query for Creat_DT column.
    ''' </summary>  
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        ' This builds the same criterion as the range method's start-only branch with TruncDate
        ' forced to True.
        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim DateTrunc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            DateTrunc.colname = "Creat_DT"
            DateTrunc.value = CDate(value)
            DateTrunc.op = DataqueryOps._Equals
            DateTrunc.TruncDate = True
            DateTrunc.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Add a Greater Than condition to the query for Creat_DT column.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        ' The Date parameter is used as given, with no empty or validity check, so every call adds
        ' a condition.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Add a Less Than condition to the query for Creat_DT column.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)

        ' The Date parameter is used as given, with no check, so every call adds a condition.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub
    ''' <summary>
    ''' Add a Is Null condition to the query for Creat_DT column.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()

        ' This takes no argument and always adds a condition.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Add a Equals condition to the query for Creat_BY column.
    ''' </summary>  
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        ' Null, empty and whitespace-only values add no condition, and the value is kept
        ' untrimmed.
        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Add a Contains condition to the query for Creat_BY column.
    ''' </summary>  
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub


    ''' <summary>
    ''' Add a StartsWith condition to the query for Creat_BY column.
    ''' </summary>  
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EndsWith condition to the query for Creat_BY column.
    ''' </summary>  
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EqualsNoCase condition to the query for Creat_BY column.
    ''' </summary>  
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' The option codes match SetWhere_Report_Name_TX. An empty value adds nothing whatever
    ''' QueryOption is.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing or empty QueryOption is treated as an exact match.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' Only "ENC" gets here, because an empty option is taken by the "E" branch.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a Is Null condition to the query for Creat_BY column.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Add a Equals condition to the query for Mod_DT column.
    ''' </summary>  
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        ' Text that IsDate rejects under the current culture adds no condition.
        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub


    ''' <summary>
    ''' Add a Range condition to the query for Mod_DT column.
    ''' </summary>  
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload always sets TruncDate to True.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Add a Range condition to the query for Mod_DT column.
    ''' </summary>  
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' StartValue is required. A valid EndValue on its own adds nothing.
        If StartValue <> Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then

            ' An EndValue that is Nothing or not a date sends the call to the start-only branch
            ' below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim BetweenList As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                BetweenList.colname = "Mod_DT"
                BetweenList.value = CDate(StartValue)
                BetweenList.Endvalue = CDate(EndValue)
                BetweenList.op = DataqueryOps.between
                BetweenList.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' The start date alone becomes an equals condition, keeping the caller's TruncDate
                ' value.
                Dim BetweenList As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                BetweenList.colname = "Mod_DT"
                BetweenList.value = CDate(StartValue)
                BetweenList.op = DataqueryOps._Equals
                BetweenList.TruncDate = TruncDateField
                BetweenList.DataType = "DateTime"
            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a Equals condition to the query for Mod_DT column.
    ''' </summary>  
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        ' This is equivalent to the range method with no end date and TruncDate set to True.
        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim DateTrunc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            DateTrunc.colname = "Mod_DT"
            DateTrunc.value = CDate(value)
            DateTrunc.op = DataqueryOps._Equals
            DateTrunc.TruncDate = True
            DateTrunc.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Add a Greater Than condition to the query for Mod_DT column.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        ' The Date argument is not validated, so the condition is always added.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Add a Less Than condition to the query for Mod_DT column.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)

        ' The Date argument is not validated, so the condition is always added.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub
    ''' <summary>
    ''' Add a Is Null condition to the query for Mod_DT column.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()

        ' This takes no argument and always adds a condition.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Add a Equals condition to the query for Mod_BY column.
    ''' </summary>  
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Add a Contains condition to the query for Mod_BY column.
    ''' </summary>  
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub


    ''' <summary>
    ''' Add a StartsWith condition to the query for Mod_BY column.
    ''' </summary>  
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EndsWith condition to the query for Mod_BY column.
    ''' </summary>  
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EqualsNoCase condition to the query for Mod_BY column.
    ''' </summary>  
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' The option codes are the same as the other text columns. An unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Nothing or empty QueryOption is handled here as an exact match.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' This is reachable only with "ENC".
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a Is Null condition to the query for Mod_BY column.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Add a Equals condition to the query for Activ_YN column.
    ''' </summary>  
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        ' The flag column goes through the same string guard as the text columns. The code does
        ' not restrict the value to particular letters, so any non-blank text is stored.
        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Add a Contains condition to the query for Activ_YN column.
    ''' </summary>  
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Partial matching is offered on the flag column just as on the text columns, with the
            ' same trailing True flag.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub


    ''' <summary>
    ''' Add a StartsWith condition to the query for Activ_YN column.
    ''' </summary>  
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EndsWith condition to the query for Activ_YN column.
    ''' </summary>  
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EqualsNoCase condition to the query for Activ_YN column.
    ''' </summary>  
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' The option codes are the same as SetWhere_Report_Name_TX. A blank value adds nothing for any
    ''' option.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing or empty QueryOption gives this exact match.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' Only "ENC" reaches this call.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a Is Null condition to the query for Activ_YN column.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Add a Equals condition to the query for Default_YN column.
    ''' </summary>  
    Public Sub SetWhere_Default_YN_Equals(ByVal value As String)

        ' Any non-blank text is accepted as the flag value. Blank or null input adds no condition.
        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Add a Contains condition to the query for Default_YN column.
    ''' </summary>  
    Public Sub SetWhere_Default_YN_Contains(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub


    ''' <summary>
    ''' Add a StartsWith condition to the query for Default_YN column.
    ''' </summary>  
    Public Sub SetWhere_Default_YN_StartsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EndsWith condition to the query for Default_YN column.
    ''' </summary>  
    Public Sub SetWhere_Default_YN_EndsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EqualsNoCase condition to the query for Default_YN column.
    ''' </summary>  
    Public Sub SetWhere_Default_YN_EqualsNoCase(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' The option codes are the same as the other string columns. Unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Default_YN(ByVal value As String, ByVal QueryOption As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing or empty QueryOption gives this exact match.
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' Only "ENC" reaches this call.
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a Is Null condition to the query for Default_YN column.
    ''' </summary>
    Public Sub SetWhere_Default_YN_IsNull()

        m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Add a Equals condition to the query for Report_Type_CD column.
    ''' </summary>  
    Public Sub SetWhere_Report_Type_CD_Equals(ByVal value As String)

        ' Blank or null input adds no condition, and the stored value is not trimmed.
        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_Type_CD", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Add a Contains condition to the query for Report_Type_CD column.
    ''' </summary>  
    Public Sub SetWhere_Report_Type_CD_Contains(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_Type_CD", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub


    ''' <summary>
    ''' Add a StartsWith condition to the query for Report_Type_CD column.
    ''' </summary>  
    Public Sub SetWhere_Report_Type_CD_StartsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_Type_CD", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EndsWith condition to the query for Report_Type_CD column.
    ''' </summary>  
    Public Sub SetWhere_Report_Type_CD_EndsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EqualsNoCase condition to the query for Report_Type_CD column.
    ''' </summary>  
    Public Sub SetWhere_Report_Type_CD_EqualsNoCase(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' The option codes are the same as SetWhere_Report_Name_TX. An empty value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Report_Type_CD(ByVal value As String, ByVal QueryOption As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Report_Type_CD", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing or empty QueryOption gives this exact match.
                m_DataQuery.AddCriteria("Report_Type_CD", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Report_Type_CD", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Report_Type_CD", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' Only "ENC" reaches this call.
                m_DataQuery.AddCriteria("Report_Type_CD", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a Is Null condition to the query for Report_Type_CD column.
    ''' </summary>
    Public Sub SetWhere_Report_Type_CD_IsNull()

        m_DataQuery.AddCriteria("Report_Type_CD", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Add a Equals condition to the query for Report_FileName_TX column.
    ''' </summary>  
    Public Sub SetWhere_Report_FileName_TX_Equals(ByVal value As String)

        ' Blank or null input adds no condition. Surrounding spaces in a file name are kept in the
        ' stored value.
        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_FileName_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Add a Contains condition to the query for Report_FileName_TX column.
    ''' </summary>  
    Public Sub SetWhere_Report_FileName_TX_Contains(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_FileName_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub


    ''' <summary>
    ''' Add a StartsWith condition to the query for Report_FileName_TX column.
    ''' </summary>  
    Public Sub SetWhere_Report_FileName_TX_StartsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_FileName_TX", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EndsWith condition to the query for Report_FileName_TX column.
    ''' </summary>  
    Public Sub SetWhere_Report_FileName_TX_EndsWith(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_FileName_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Add a EqualsNoCase condition to the query for Report_FileName_TX column.
    ''' </summary>  
    Public Sub SetWhere_Report_FileName_TX_EqualsNoCase(ByVal value As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Report_FileName_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' The option codes are the same as SetWhere_Report_Name_TX. An unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Report_FileName_TX(ByVal value As String, ByVal QueryOption As String)

        If value <> Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Report_FileName_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing or empty QueryOption gives this exact match.
                m_DataQuery.AddCriteria("Report_FileName_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Report_FileName_TX", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Report_FileName_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' Only "ENC" reaches this call.
                m_DataQuery.AddCriteria("Report_FileName_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a Is Null condition to the query for Report_FileName_TX column.
    ''' </summary>
    Public Sub SetWhere_Report_FileName_TX_IsNull()

        ' This takes no argument and always adds a condition.
        m_DataQuery.AddCriteria("Report_FileName_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
End Class
