Imports GalriVik

''' <summary>
''' Adds filter criteria for the punches list report to the inherited m_DataQuery. Each setter that
''' takes text adds nothing when the text is Nothing or only whitespace, so callers can pass raw
''' form fields and only the filled ones become conditions.
''' </summary>
Public Class V_PunchesListReportQueryHelper
    Inherits BaseQueryHelper
    Public Sub New()

    End Sub
    '''<summary>Set the "Punch_DT = to" data query where to check all records where [Punch_DT] equals a specific value.</summary>
    Public Sub SetWhere_Punch_DT_Equals(ByVal value As String)

        ' Whitespace-only text is skipped. IsDate and CDate read the text under the current
        ' culture, so the same string can parse to a different date, or be skipped, under another
        ' culture setting.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Punch_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>Set the "Punch_DT = to" Range data query where to check all records where [Punch_DT] equals a specific Value.                                   This form of the function provides selection of value1 and value2 in addition to input.  Values must be valid date text.</summary>
    Public Sub SetWhere_Punch_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        ' The two-argument form always passes True for truncation. Call the three-argument form
        ' with False to compare the full date and time.
        SetWhere_Punch_DT_Range(StartValue, EndValue, True)

    End Sub
    ''' <summary>Set the "Punch_DT = to" Range data query (with date truncated flag) where to check all records where [Punch_DT] equals a specific value.</summary>
    Public Sub SetWhere_Punch_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A blank or Nothing start adds no criterion, even when EndValue holds a valid date. An
        ' end value alone never forms a bound.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both ends must pass IsDate to form a range. CDate converts them under the current
            ' culture and does not reorder them, so a start later than the end is passed on as
            ' given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The object returned by NewQueryCriteria is filled in place, and this branch
                ' makes no AddCriteria call.
                Dim wc1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                wc1.colname = "Punch_DT"
                wc1.value = CDate(StartValue)
                wc1.Endvalue = CDate(EndValue)
                wc1.op = DataqueryOps.Between
                wc1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim wc1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                wc1.colname = "Punch_DT"
                wc1.value = CDate(StartValue)
                wc1.op = DataqueryOps._Equals
                wc1.TruncDate = TruncDateField
                wc1.DataType = "DateTime"
            End If
        End If

    End Sub
    ''' <summary>Set the "Punch_DT datetrunc = to" data query where to check all records where [Punch_DT] equals a specific value.                                   This function uses the supplied value leaving off the time element of a datetime.   Datetrunc of a datetime with have the following effect.                                   Datetrunc of '2016-12-31 23:59:59:997' will change the value to '2016-12-31'.</summary>
    Public Sub SetWhere_Punch_DT_DateTrunc(ByVal value As String)

        ' This uses the same input checks as SetWhere_Punch_DT_Equals. It builds the same
        ' criterion as the one-date fallback of SetWhere_Punch_DT_Range with TruncDateField True.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim wc1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            wc1.colname = "Punch_DT"
            wc1.value = CDate(value)
            wc1.op = DataqueryOps._Equals
            wc1.TruncDate = True
            wc1.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>Set the "Punch_DT greater than" data query where to check all records where [Punch_DT] is greater than a specific value.</summary>
    Public Sub SetWhere_Punch_DT_GreaterThan(ByVal value As DateTime)
        ' DateTime is a value type, so there is no null guard. Passing Nothing gives
        ' DateTime.MinValue, and that becomes the bound. CDate on a DateTime returns it unchanged.
        m_DataQuery.AddCriteria("Punch_DT", CDate(value), "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>Sets the "Punch_DT less than" data query parameters to check for records where the Punch_DT is less than a specified value.</summary>
    Public Sub SetWhere_Punch_DT_LessThan(ByVal value As DateTime)
        ' There is no input check. A Nothing argument arrives as DateTime.MinValue and is used as
        ' the bound.
        m_DataQuery.AddCriteria("Punch_DT", CDate(value), "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>Sets the "Punch_DT is null" data query selection parameters to check for null data.</summary>
    Public Sub SetWhere_Punch_DT_IsNull()
        ' This is added on every call with no input check, and no comparison value is taken from
        ' the caller.
        m_DataQuery.AddCriteria("Punch_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>Sets the "Punch_DT is not null" data query selection parameters to check for not null data.</summary>
    Public Sub SetWhere_Punch_DT_IsNotNull()
        m_DataQuery.AddCriteria("Punch_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>Set the userid = data query where to check all records where userid equals a specific value.</summary>
    Public Sub SetWhere_userid_Equals(ByVal value As String)

        ' AndAlso stops at the first failed test, so CDbl only runs on text that IsNumeric
        ' accepts. Zero is rejected in any spelling: "0", "0.0" and "000" all add no criterion.
        ' Accepted text is stored as a Decimal through CDec.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("userid", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>Sets the userid > data query parameters to check for records where the userid is greater than a specified value.</summary>
    Public Sub SetWhere_userid_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' Unlike the Equals form, zero and negative numbers pass here. The original string is
            ' handed on rather than a converted Decimal.
            m_DataQuery.AddCriteria("userid", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>Sets the userid in data query parameters to check for records that contain values within list.</summary>
    Public Sub SetWhere_userid_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read first and would throw a
        ' NullReferenceException. An empty list adds no criterion.
        If values.Count > 0 Then
            Dim wc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            wc.colname = "userid"
            wc.op = DataqueryOps.InQuery
            ' Items are not checked for being numeric or non-blank before they are used.
            wc.StaticInValues = values
        End If
    End Sub
    ''' <summary>Sets the "userid is null" data query selection parameters to check for null data.</summary>
    Public Sub SetWhere_userid_IsNull()
        ' This is added on every call with no input check, and no comparison value is taken from
        ' the caller.
        m_DataQuery.AddCriteria("userid", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>Sets the "userid is not null" data query selection parameters to check for not null data.</summary>
    Public Sub SetWhere_userid_IsNotNull()
        m_DataQuery.AddCriteria("userid", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>Set the UserNum = data query where to check all records where [UserNum] equals a specific value.</summary>
    Public Sub SetWhere_UserNum_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Trim is used only for the blank test. Leading and trailing spaces stay in the value
            ' passed on, so " 12 " is compared with its spaces.
            m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>Sets the UserNum contains data query parameters to check for records that contain a specific value.</summary>                                    I've left this logic with the user as to how to properly use it.</summary>
    Public Sub SetWhere_UserNum_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase all pass the trailing True. The
            ' plain Equals form does not.
            m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>Sets the UserNum Starts With data query parameters to check for records where the UserNum begins with a specific value.</summary>                         I've left this logic with the user as to how to properly use it.</summary>
    Public Sub SetWhere_UserNum_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>Sets the UserNum ends with data query parameters to check for records where the UserNum ends with a specific value.</summary>
    Public Sub SetWhere_UserNum_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>Sets the UserNum equals no case data query parameters to check for records where the UserNum equals a value considering the case (upper and/or lower) of the value parameter.</summary>
    Public Sub SetWhere_UserNum_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This differs from SetWhere_UserNum_Equals only by the trailing True argument.
            m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on a short option code. "C" means contains, "E" or an empty code means exact,
    ''' "SW" means starts with, "EW" means ends with, and "ENC" means equals with the trailing True.
    ''' Any other code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_UserNum(ByVal value As String, ByVal QueryOption As String)

        ' The value is tested before the option, so a blank value adds nothing whatever code is
        ' given.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    ''' <summary>Sets the UserNum in data query parameters to check for records that contain values within list.</summary>
    Public Sub SetWhere_UserNum_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read first. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            Dim wc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            wc.colname = "UserNum"
            wc.op = DataqueryOps.InQuery
            wc.StaticInValues = values
        End If
    End Sub
    ''' <summary>Sets the "UserNum is null" data query selection parameters to check for null data.</summary>
    Public Sub SetWhere_UserNum_IsNull()
        ' This is added on every call with no input check, and no comparison value is taken from
        ' the caller.
        m_DataQuery.AddCriteria("UserNum", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>Sets the "UserNum is not null" data query selection parameters to check for not null data.</summary>
    Public Sub SetWhere_UserNum_IsNotNull()
        m_DataQuery.AddCriteria("UserNum", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>Set the UserName = data query where to check all records where [UserName] equals a specific value.</summary>
    Public Sub SetWhere_UserName_Equals(ByVal value As String)

        ' Only the blank test uses Trim, and the value is passed on untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>Sets the UserName contains data query parameters to check for records that contain a specific value.</summary>                                    I've left this logic with the user as to how to properly use it.</summary>
    Public Sub SetWhere_UserName_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>Sets the UserName Starts With data query parameters to check for records where the UserName begins with a specific value.</summary>                         I've left this logic with the user as to how to properly use it.</summary>
    Public Sub SetWhere_UserName_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>Sets the UserName ends with data query parameters to check for records where the UserName ends with a specific value.</summary>
    Public Sub SetWhere_UserName_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>Sets the UserName equals no case data query parameters to check for records where the UserName equals a value considering the case (upper and/or lower) of the value parameter.</summary>
    Public Sub SetWhere_UserName_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_UserNum. The value is checked first, and an unknown
    ''' code adds nothing.
    ''' </summary>
    Public Sub SetWhere_UserName(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    ''' <summary>Sets the UserName in data query parameters to check for records that contain values within list.</summary>
    Public Sub SetWhere_UserName_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read first. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            Dim wc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            wc.colname = "UserName"
            wc.op = DataqueryOps.InQuery
            wc.StaticInValues = values
        End If
    End Sub
    ''' <summary>Sets the "UserName is null" data query selection parameters to check for null data.</summary>
    Public Sub SetWhere_UserName_IsNull()
        m_DataQuery.AddCriteria("UserName", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>Sets the "UserName is not null" data query selection parameters to check for not null data.</summary>
    Public Sub SetWhere_UserName_IsNotNull()
        m_DataQuery.AddCriteria("UserName", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>Set the Name = data query where to check all records where [Name] equals a specific value.</summary>
    Public Sub SetWhere_Name_Equals(ByVal value As String)

        ' Only the blank test uses Trim, and the value is passed on untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>Sets the Name contains data query parameters to check for records that contain a specific value.</summary>                                    I've left this logic with the user as to how to properly use it.</summary>
    Public Sub SetWhere_Name_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>Sets the Name Starts With data query parameters to check for records where the Name begins with a specific value.</summary>                         I've left this logic with the user as to how to properly use it.</summary>
    Public Sub SetWhere_Name_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>Sets the Name ends with data query parameters to check for records where the Name ends with a specific value.</summary>
    Public Sub SetWhere_Name_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>Sets the Name equals no case data query parameters to check for records where the Name equals a value considering the case (upper and/or lower) of the value parameter.</summary>
    Public Sub SetWhere_Name_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_UserNum. The value is checked first, and an unknown
    ''' code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    ''' <summary>Sets the Name in data query parameters to check for records that contain values within list.</summary>
    Public Sub SetWhere_Name_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read first. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            Dim wc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            wc.colname = "Name"
            wc.op = DataqueryOps.InQuery
            wc.StaticInValues = values
        End If
    End Sub
    ''' <summary>Sets the "Name is null" data query selection parameters to check for null data.</summary>
    Public Sub SetWhere_Name_IsNull()
        m_DataQuery.AddCriteria("Name", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>Sets the "Name is not null" data query selection parameters to check for not null data.</summary>
    Public Sub SetWhere_Name_IsNotNull()
        m_DataQuery.AddCriteria("Name", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>Set the Ref_Punch_CD = data query where to check all records where [Ref_Punch_CD] equals a specific value.</summary>
    Public Sub SetWhere_Ref_Punch_CD_Equals(ByVal value As String)

        ' Only the blank test uses Trim, and the value is passed on untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>Sets the Ref_Punch_CD contains data query parameters to check for records that contain a specific value.</summary>                                    I've left this logic with the user as to how to properly use it.</summary>
    Public Sub SetWhere_Ref_Punch_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>Sets the Ref_Punch_CD Starts With data query parameters to check for records where the Ref_Punch_CD begins with a specific value.</summary>                         I've left this logic with the user as to how to properly use it.</summary>
    Public Sub SetWhere_Ref_Punch_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>Sets the Ref_Punch_CD ends with data query parameters to check for records where the Ref_Punch_CD ends with a specific value.</summary>
    Public Sub SetWhere_Ref_Punch_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>Sets the Ref_Punch_CD equals no case data query parameters to check for records where the Ref_Punch_CD equals a value considering the case (upper and/or lower) of the value parameter.</summary>
    Public Sub SetWhere_Ref_Punch_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_UserNum. The value is checked first, and an unknown
    ''' code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_CD(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Punch_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    ''' <summary>Sets the Ref_Punch_CD in data query parameters to check for records that contain values within list.</summary>
    Public Sub SetWhere_Ref_Punch_CD_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read first. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            Dim wc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            wc.colname = "Ref_Punch_CD"
            wc.op = DataqueryOps.InQuery
            wc.StaticInValues = values
        End If
    End Sub
    ''' <summary>Sets the "Ref_Punch_CD is null" data query selection parameters to check for null data.</summary>
    Public Sub SetWhere_Ref_Punch_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Punch_CD", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>Sets the "Ref_Punch_CD is not null" data query selection parameters to check for not null data.</summary>
    Public Sub SetWhere_Ref_Punch_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Punch_CD", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>Set the Ref_Punch_Type_CD = data query where to check all records where [Ref_Punch_Type_CD] equals a specific value.</summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_Equals(ByVal value As String)

        ' Only the blank test uses Trim, and the value is passed on untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>Sets the Ref_Punch_Type_CD contains data query parameters to check for records that contain a specific value.</summary>                                    I've left this logic with the user as to how to properly use it.</summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>Sets the Ref_Punch_Type_CD Starts With data query parameters to check for records where the Ref_Punch_Type_CD begins with a specific value.</summary>                         I've left this logic with the user as to how to properly use it.</summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>Sets the Ref_Punch_Type_CD ends with data query parameters to check for records where the Ref_Punch_Type_CD ends with a specific value.</summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>Sets the Ref_Punch_Type_CD equals no case data query parameters to check for records where the Ref_Punch_Type_CD equals a value considering the case (upper and/or lower) of the value parameter.</summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_UserNum. The value is checked first, and an unknown
    ''' code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_CD(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Punch_Type_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    ''' <summary>Sets the Ref_Punch_Type_CD in data query parameters to check for records that contain values within list.</summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read first. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            Dim wc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            wc.colname = "Ref_Punch_Type_CD"
            wc.op = DataqueryOps.InQuery
            wc.StaticInValues = values
        End If
    End Sub
    ''' <summary>Sets the "Ref_Punch_Type_CD is null" data query selection parameters to check for null data.</summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Punch_Type_CD", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>Sets the "Ref_Punch_Type_CD is not null" data query selection parameters to check for not null data.</summary>
    Public Sub SetWhere_Ref_Punch_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Punch_Type_CD", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>Set the Ref_Punch_Type_Name_TX = data query where to check all records where [Ref_Punch_Type_Name_TX] equals a specific value.</summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_Equals(ByVal value As String)

        ' Only the blank test uses Trim, and the value is passed on untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>Sets the Ref_Punch_Type_Name_TX contains data query parameters to check for records that contain a specific value.</summary>                                    I've left this logic with the user as to how to properly use it.</summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>Sets the Ref_Punch_Type_Name_TX Starts With data query parameters to check for records where the Ref_Punch_Type_Name_TX begins with a specific value.</summary>                         I've left this logic with the user as to how to properly use it.</summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>Sets the Ref_Punch_Type_Name_TX ends with data query parameters to check for records where the Ref_Punch_Type_Name_TX ends with a specific value.</summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>Sets the Ref_Punch_Type_Name_TX equals no case data query parameters to check for records where the Ref_Punch_Type_Name_TX equals a value considering the case (upper and/or lower) of the value parameter.</summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_UserNum. The value is checked first, and an unknown
    ''' code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    ''' <summary>Sets the Ref_Punch_Type_Name_TX in data query parameters to check for records that contain values within list.</summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read first. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            Dim wc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            wc.colname = "Ref_Punch_Type_Name_TX"
            wc.op = DataqueryOps.InQuery
            wc.StaticInValues = values
        End If
    End Sub
    ''' <summary>Sets the "Ref_Punch_Type_Name_TX is null" data query selection parameters to check for null data.</summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>Sets the "Ref_Punch_Type_Name_TX is not null" data query selection parameters to check for not null data.</summary>
    Public Sub SetWhere_Ref_Punch_Type_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Punch_Type_Name_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>Set the Punch_ID = data query where to check all records where [Punch_ID] equals a specific value.</summary>
    Public Sub SetWhere_Punch_ID_Equals(ByVal value As String)

        ' This follows the same rules as SetWhere_userid_Equals. A zero value in any spelling adds
        ' nothing, and accepted text is stored as a Decimal through CDec.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Punch_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>Sets the Punch_ID > data query parameters to check for records where the Punch_ID is greater than a specified value.</summary>
    Public Sub SetWhere_Punch_ID_GreaterThan(ByVal value As String)
        ' Zero and negative numbers are accepted here. The original string is passed on, not a
        ' converted Decimal.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Punch_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>Sets the Punch_ID in data query parameters to check for records that contain values within list.</summary>
    Public Sub SetWhere_Punch_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read first. An empty list adds no
        ' criterion, and items are not checked for being numeric.
        If values.Count > 0 Then
            Dim wc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            wc.colname = "Punch_ID"
            wc.op = DataqueryOps.InQuery
            wc.StaticInValues = values
        End If
    End Sub
    ''' <summary>Sets the "Punch_ID is null" data query selection parameters to check for null data.</summary>
    Public Sub SetWhere_Punch_ID_IsNull()
        ' This is added on every call with no input check, and no comparison value is taken from
        ' the caller.
        m_DataQuery.AddCriteria("Punch_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>Sets the "Punch_ID is not null" data query selection parameters to check for not null data.</summary>
    Public Sub SetWhere_Punch_ID_IsNotNull()
        m_DataQuery.AddCriteria("Punch_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>Set the Mod_DT = data query where to check all records where [Mod_DT] equals a specific value.</summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        ' Whitespace-only text is skipped. IsDate and CDate parse under the current culture, as
        ' the Punch_DT setters do.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>Set the Mod_DT = to" Range data query where to check all records where [Mod_DT] equals a specific value. This form of the function provides selection of value1 and value2 in addition to input values to the function.  The value parameters must be valid date or datetime text values.</summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always passes True for truncation. Call the three-argument form
        ' with False to compare full date and time.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>Set the Mod_DT = to" Range data query where to check all records where [Mod_DT] equals a specific value. This form of the function provides selection of value1 and value2 in addition to input values to the function.  The value parameters must be valid date or datetime text values.</summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A blank or Nothing start adds no criterion, even when EndValue holds a valid date.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both ends must pass IsDate to form a range, and they are not reordered, so a start
            ' later than the end is passed on as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The object returned by NewQueryCriteria is filled in place, and this branch
                ' makes no AddCriteria call.
                Dim wc1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                wc1.colname = "Mod_DT"
                wc1.value = CDate(StartValue)
                wc1.Endvalue = CDate(EndValue)
                wc1.op = DataqueryOps.Between
                wc1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim wc1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                wc1.colname = "Mod_DT"
                wc1.value = CDate(StartValue)
                wc1.op = DataqueryOps._Equals
                wc1.TruncDate = TruncDateField
                wc1.DataType = "DateTime"
            End If
        End If

    End Sub
    ''' <summary>Set the Mod_DT datetrunc = to data query where to check all records where [Mod_DT] equals a specific value.                                   This function uses the supplied value leaving off the time element of a datetime.   Datetrunc of a datetime with have the following effect.                                   Datetrunc of '2016-12-31 23:59:59:997' will change the value to '2016-12-31'.</summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        ' This builds the same criterion as the one-date fallback of SetWhere_Mod_DT_Range with
        ' TruncDateField True.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim wc1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            wc1.colname = "Mod_DT"
            wc1.value = CDate(value)
            wc1.op = DataqueryOps._Equals
            wc1.TruncDate = True
            wc1.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>Set the Mod_DT greater than data query where to check all records where [Mod_DT] is greater than a specific value.</summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        ' There is no null guard on a value type. A Nothing argument becomes DateTime.MinValue and
        ' is used as the bound.
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>Sets the Mod_DT less than data query parameters to check for records where the Mod_DT is less than a specified value.</summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        ' There is no input check. A Nothing argument arrives as DateTime.MinValue and is used as
        ' the bound.
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>Sets the "Mod_DT is null" data query selection parameters to check for null data.</summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        ' This is added on every call with no input check, and no comparison value is taken from
        ' the caller.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>Sets the "Mod_DT is not null" data query selection parameters to check for not null data.</summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
    End Sub

End Class
