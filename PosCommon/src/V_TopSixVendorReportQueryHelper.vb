Imports GalriVik

''' <summary>
''' Each SetWhere method adds at most one condition to the query held by BaseQueryHelper. Blank,
''' Nothing or unparsable input is skipped without raising an error, so a form field left empty adds
''' no filter. Numeric and date fields arrive as text and are validated before they are used.
''' </summary>
Public Class V_TopSixVendorReportQueryHelper
      Inherits BaseQueryHelper

#Region "WHERE Numeric Section"

    ''' <summary>
    ''' Add Where clause for field: ExtPrice, data type: Decimal
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: ExtPrice</remarks>
    Public Sub SetWhere_ExtPrice_Equals(ByVal value As String)
        ' The string is compared with the number 0 after numeric conversion, so "0", "0.00" or " 0
        ' " add no condition. Zero means "no filter" here, and an exact match on zero cannot be
        ' requested through this method. Example: "12.50" adds ExtPrice = 12.5D.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("ExtPrice", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

        ''' <summary>
        ''' Add Where clause for field: ExtPrice, data type: Decimal
        ''' </summary>
        ''' <param name="value">Value to filter by.</param>
        ''' <remarks>This method is used to set the where clause for field: ExtPrice</remarks>
        Public Sub SetWhere_ExtPrice_GreaterThan(ByVal value As String)
            ' Unlike the equals form, zero is accepted here, so "0" adds ExtPrice > 0. The text is
            ' handed on as given, not converted to Decimal first.
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
                m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End Sub

        ''' <summary>
        ''' Add IN LIST Where clause for field: ExtPrice, data type: Decimal
        ''' </summary>
        ''' <param name="values">List of  Strings values to filter by.</param>
        ''' <remarks>This method is used to set the where clause for field: ExtPrice</remarks>
        Public Sub SetWhere_ExtPrice_IN_List(ByVal values As System.Collections.Generic.List(Of String))
            ' The values parameter must not be Nothing, because Count on Nothing throws a
            ' NullReferenceException. An empty list adds no condition. Entries are not checked for
            ' being numeric or blank.
            If values.Count > 0 Then
                ' Column, operator and list are set on the object that NewQueryCriteria returns;
                ' no AddCriteria call follows, unlike the single-value methods.
                Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                qc.colname = "ExtPrice"
                qc.op = DataqueryOps.InQuery
                qc.StaticInValues = values
            End If
        End Sub
    Public Sub SetWhere_ExtPrice_IsNull()
                ' No input is needed, so a condition is always added. String.Empty only fills the
                ' value slot, which a null test does not compare against.
                m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNull)

        End Sub

    Public Sub SetWhere_ExtPrice_IsNotNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub

    ''' <summary>
    ''' Add Where clause for field: vendorid, data type: Decimal
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: vendorid</remarks>
    Public Sub SetWhere_vendorid_Equals(ByVal value As String)
        ' Zero input such as "0" adds no condition, so vendorid = 0 cannot be requested here; any
        ' other numeric text is converted with CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("vendorid", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

        ''' <summary>
        ''' Add Where clause for field: vendorid, data type: Decimal
        ''' </summary>
        ''' <param name="value">Value to filter by.</param>
        ''' <remarks>This method is used to set the where clause for field: vendorid</remarks>
        Public Sub SetWhere_vendorid_GreaterThan(ByVal value As String)
            ' Zero is accepted here, unlike the equals form. The text is handed on unconverted.
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
                m_DataQuery.AddCriteria("vendorid", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End Sub

        ''' <summary>
        ''' Add IN LIST Where clause for field: vendorid, data type: Decimal
        ''' </summary>
        ''' <param name="values">List of  Strings values to filter by.</param>
        ''' <remarks>This method is used to set the where clause for field: vendorid</remarks>
        Public Sub SetWhere_vendorid_IN_List(ByVal values As System.Collections.Generic.List(Of String))
            If values.Count > 0 Then
                Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                qc.colname = "vendorid"
                qc.op = DataqueryOps.InQuery
                qc.StaticInValues = values
            End If
        End Sub
    Public Sub SetWhere_vendorid_IsNull()
                m_DataQuery.AddCriteria("vendorid", String.Empty, "Decimal", DataqueryOps.IsNull)

        End Sub

    Public Sub SetWhere_vendorid_IsNotNull()
        m_DataQuery.AddCriteria("vendorid", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub


#End Region

#Region "WHERE String Section"


    ''' <summary>
    ''' Add Where clause for field: vendorname, data type: String
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: vendorname</remarks>
    Public Sub SetWhere_vendorname_Equals(ByVal value As String)
        ' Whitespace-only input adds no condition. Any other value is passed untrimmed, so
        ' surrounding spaces take part in the match.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Add Where clause for field: vendorname, data type: String
    ''' </summary> 
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: vendorname</remarks>
    Public Sub SetWhere_vendorname_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Blank or whitespace-only text adds no condition. Otherwise the text is passed as
            ' given, with the trailing True argument.
            m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Add Where clause for field: vendorname, data type: String
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: vendorname</remarks>
    Public Sub SetWhere_vendorname_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Add Where clause for field: vendorname, data type: String
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: vendorname</remarks>
    Public Sub SetWhere_vendorname_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Add Where clause for field: vendorname, data type: String
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: vendorname</remarks>
    Public Sub SetWhere_vendorname_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from the plain equals method only by the trailing True argument.
            m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Add Where clause for field: vendorname, data type: String
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: vendorname</remarks>
    Public Sub SetWhere_vendorname(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' QueryOption must be exactly "C", "E", "SW", "EW", "ENC" or empty, matched
            ' case-sensitively; any other code, such as "c" or "sw", adds no condition and raises
            ' no error.
            If QueryOption = "C" Then 'Contains
                m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                    m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then 'StartsWith
                    m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then 'EndsWith
                    m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'EqualsNoCase
                    m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps._Equals, True)
                End If
        End If
    End Sub

        ''' <summary>
        ''' Add IN LIST Where clause for field: vendorname, data type: String
        ''' </summary>
        ''' <param name="values">List of  Strings values to filter by.</param>
        ''' <remarks>This method is used to set the where clause for field: vendorname</remarks>
        Public Sub SetWhere_vendorname_IN_List(ByVal values As System.Collections.Generic.List(Of String))
            ' The values parameter must not be Nothing, or Count throws. An empty list adds no
            ' condition, and the strings are passed on without trimming.
            If values.Count > 0 Then
                Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                qc.colname = "vendorname"
                qc.op = DataqueryOps.InQuery
                qc.StaticInValues = values
            End If
        End Sub
    Public Sub SetWhere_vendorname_IsNull()
                m_DataQuery.AddCriteria("vendorname", String.Empty, "String", DataqueryOps.IsNull)

        End Sub

    Public Sub SetWhere_vendorname_IsNotNull()
        m_DataQuery.AddCriteria("vendorname", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub


#End Region

#Region "WHERE Date Section"

    ''' <summary>
    ''' Add Where clause for field: Sale_DT, data type: DateTime
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: Sale_DT</remarks>
    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        ' IsDate and CDate parse using the current culture, so the same text can give a different
        ' date, or fail, on machines with other regional settings. This form sets no TruncDate
        ' flag, unlike the DateTrunc method below.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

        ''' <summary>
        ''' Add Where clause for field: Sale_DT, data type: DateTime
        ''' </summary>
        ''' <param name="StartValue">Start Value to filter by.</param>
        ''' <param name="EndValue">End Value to filter by.</param>
        ''' <remarks>This method is used to set the DateType where clause for field: Sale_DT</remarks>
        Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
            ' The two-argument form always truncates, so callers that need the time of day kept
            ' must use the three-argument overload with False.
            SetWhere_Sale_DT_Range(StartValue, EndValue, True)
        End Sub

        ''' <summary>
        ''' Add Where clause for field: Sale_DT, data type: DateTime
        ''' </summary>
        ''' <param name="StartValue">Start Value to filter by.</param>
        ''' <param name="EndValue">End Value to filter by.</param>
        ''' <remarks>This method is used to set the DateType where clause for field: Sale_DT</remarks>
        Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
            ' A blank or missing start adds no condition, even when EndValue is a valid date.
            ' There is no "up to end" form here.
            If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
                ' Both ends must pass IsDate to get a Between; IsDate returns False for Nothing or
                ' blank text. A start later than the end is passed through unchanged.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    qc.colname = "Sale_DT"
                    qc.value = CDate(StartValue)
                    qc.Endvalue = CDate(EndValue)
                    qc.op = DataqueryOps.Between
                    qc.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    qc.colname = "Sale_DT"
                    qc.value = CDate(StartValue)
                    qc.op = DataqueryOps._Equals
                    qc.TruncDate = TruncDateField
                    qc.DataType = "DateTime"
                End If
            End If
        End Sub

        ''' <summary>
        ''' Add Where clause for field: Sale_DT, data type: DateTime
        ''' </summary>
        ''' <param name="value">Value to filter by.</param>
        ''' <remarks>Add DateTrunc where clause.</remarks>
        Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
            ' Same input rules as the equals method above, but TruncDate is forced to True
            ' whatever the caller wants.
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qc.colname = "Sale_DT"
                qc.value = CDate(value)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = True
                qc.DataType = "DateTime"
            End If
        End Sub


        ''' <summary>
        ''' Add Where clause for field: Sale_DT, data type: DateTime
        ''' </summary>
        ''' <param name="value">Value to filter by.</param>
        ''' <remarks>This method is used to set the DateType where clause for field: Sale_DT</remarks>
        Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
            ' The parameter is a Date, which cannot be null; a caller passing Nothing sends
            ' Date.MinValue, and a condition is still added. No validation or truncation is
            ' applied.
            m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
        End Sub

        ''' <summary>
        ''' Add Where clause for field: Sale_DT, data type: DateTime
        ''' </summary>
        ''' <param name="value">Value to filter by.</param>
        ''' <remarks>This method is used to set the DateType where clause for field: Sale_DT</remarks>
        Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
            ' The parameter is a Date, so a caller passing Nothing sends Date.MinValue and still
            ' adds a condition.
            m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.LessThan)
        End Sub
    Public Sub SetWhere_Sale_DT_IsNull()
                m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

        End Sub

    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
        End Sub

#End Region

#Region "WHERE Numeric Section"

    ''' <summary>
    ''' Add Where clause for field: Store_ID, data type: Decimal
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: Store_ID</remarks>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' Zero input such as "0" adds no condition, so Store_ID = 0 cannot be requested here; any
        ' other numeric text is converted with CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

        ''' <summary>
        ''' Add Where clause for field: Store_ID, data type: Decimal
        ''' </summary>
        ''' <param name="value">Value to filter by.</param>
        ''' <remarks>This method is used to set the where clause for field: Store_ID</remarks>
        Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
            ' Zero is accepted here, unlike the equals form. The text is handed on unconverted.
            If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
                m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End Sub

        ''' <summary>
        ''' Add IN LIST Where clause for field: Store_ID, data type: Decimal
        ''' </summary>
        ''' <param name="values">List of  Strings values to filter by.</param>
        ''' <remarks>This method is used to set the where clause for field: Store_ID</remarks>
        Public Sub SetWhere_Store_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
            If values.Count > 0 Then
                Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                qc.colname = "Store_ID"
                qc.op = DataqueryOps.InQuery
                qc.StaticInValues = values
            End If
        End Sub
    Public Sub SetWhere_Store_ID_IsNull()
                m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

        End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
        End Sub


#End Region

#Region "WHERE String Section"


    ''' <summary>
    ''' Add Where clause for field: Default_Vendor_YN, data type: String
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: Default_Vendor_YN</remarks>
    Public Sub SetWhere_Default_Vendor_YN_Equals(ByVal value As String)
        ' Whitespace-only input adds no condition. Any other value is passed untrimmed, with no
        ' check that it is a single Y or N.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Add Where clause for field: Default_Vendor_YN, data type: String
    ''' </summary> 
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: Default_Vendor_YN</remarks>
    Public Sub SetWhere_Default_Vendor_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Add Where clause for field: Default_Vendor_YN, data type: String
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: Default_Vendor_YN</remarks>
    Public Sub SetWhere_Default_Vendor_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Add Where clause for field: Default_Vendor_YN, data type: String
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: Default_Vendor_YN</remarks>
    Public Sub SetWhere_Default_Vendor_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Add Where clause for field: Default_Vendor_YN, data type: String
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: Default_Vendor_YN</remarks>
    Public Sub SetWhere_Default_Vendor_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Add Where clause for field: Default_Vendor_YN, data type: String
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: Default_Vendor_YN</remarks>
    Public Sub SetWhere_Default_Vendor_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'Contains
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                    m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then 'StartsWith
                    m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then 'EndsWith
                    m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'EqualsNoCase
                    m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
                End If
        End If
    End Sub

        ''' <summary>
        ''' Add IN LIST Where clause for field: Default_Vendor_YN, data type: String
        ''' </summary>
        ''' <param name="values">List of  Strings values to filter by.</param>
        ''' <remarks>This method is used to set the where clause for field: Default_Vendor_YN</remarks>
        Public Sub SetWhere_Default_Vendor_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
            ' The values parameter must not be Nothing, or Count throws. An empty list adds no
            ' condition.
            If values.Count > 0 Then
                Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                qc.colname = "Default_Vendor_YN"
                qc.op = DataqueryOps.InQuery
                qc.StaticInValues = values
            End If
        End Sub
    Public Sub SetWhere_Default_Vendor_YN_IsNull()
                m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", DataqueryOps.IsNull)

        End Sub

    Public Sub SetWhere_Default_Vendor_YN_IsNotNull()
        m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub

    ''' <summary>
    ''' Add Where clause for field: exclude_from_report_yn, data type: String
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: exclude_from_report_yn</remarks>
    Public Sub SetWhere_exclude_from_report_yn_Equals(ByVal value As String)
        ' Whitespace-only input adds no condition. Any other value is passed untrimmed, with no
        ' check on its length or letters.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Add Where clause for field: exclude_from_report_yn, data type: String
    ''' </summary> 
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: exclude_from_report_yn</remarks>
    Public Sub SetWhere_exclude_from_report_yn_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Add Where clause for field: exclude_from_report_yn, data type: String
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: exclude_from_report_yn</remarks>
    Public Sub SetWhere_exclude_from_report_yn_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Add Where clause for field: exclude_from_report_yn, data type: String
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: exclude_from_report_yn</remarks>
    Public Sub SetWhere_exclude_from_report_yn_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Add Where clause for field: exclude_from_report_yn, data type: String
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: exclude_from_report_yn</remarks>
    Public Sub SetWhere_exclude_from_report_yn_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Add Where clause for field: exclude_from_report_yn, data type: String
    ''' </summary>
    ''' <param name="value">Value to filter by.</param>
    ''' <remarks>This method is used to set the where clause for field: exclude_from_report_yn</remarks>
    Public Sub SetWhere_exclude_from_report_yn(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'Contains
                m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                    m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then 'StartsWith
                    m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then 'EndsWith
                    m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'EqualsNoCase
                    m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps._Equals, True)
                End If
        End If
    End Sub

        ''' <summary>
        ''' Add IN LIST Where clause for field: exclude_from_report_yn, data type: String
        ''' </summary>
        ''' <param name="values">List of  Strings values to filter by.</param>
        ''' <remarks>This method is used to set the where clause for field: exclude_from_report_yn</remarks>
        Public Sub SetWhere_exclude_from_report_yn_IN_List(ByVal values As System.Collections.Generic.List(Of String))
            ' The values parameter must not be Nothing, or Count throws. An empty list adds no
            ' condition.
            If values.Count > 0 Then
                Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                qc.colname = "exclude_from_report_yn"
                qc.op = DataqueryOps.InQuery
                qc.StaticInValues = values
            End If
        End Sub
    Public Sub SetWhere_exclude_from_report_yn_IsNull()
                m_DataQuery.AddCriteria("exclude_from_report_yn", String.Empty, "String", DataqueryOps.IsNull)

        End Sub

    Public Sub SetWhere_exclude_from_report_yn_IsNotNull()
        m_DataQuery.AddCriteria("exclude_from_report_yn", String.Empty, "String", DataqueryOps.IsNotNull)
        End Sub


#End Region

End Class
