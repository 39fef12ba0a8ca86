Imports GalriVik
Imports System.ServiceModel

Partial Public Class V_Price_ChangeQueryHelper
    Inherits BaseQueryHelper

#Region "Activ_YN Column QueryHelpers"

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Activ_YN column of type varchar using different operators.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <parameter name="QueryOption">Operator mode for query. Can be one of the following: C = Contains, E = equals, SW = starts with, EW = ends with, ENC = equals no case, an empty string = equals</parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>

    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        ' Null, empty or whitespace-only values add no criterion. A non-blank value is passed on
        ' untrimmed, so " ab " is matched with its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A VB string comparison treats Nothing as equal to String.Empty, so a Nothing
            ' QueryOption takes the E branch. A code other than C, E, SW, EW, ENC or empty matches
            ' no branch and adds nothing.
            If QueryOption = "C" Then
                ' Contains, StartsWith and EndsWith all pass True as the last argument, the same
                ' flag the ENC branch uses.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Plain equality leaves out the trailing flag. That flag is the only difference
                ' between this branch and ENC.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' This is the same call SetWhere_Activ_YN_EqualsNoCase would make for this column.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Activ_YN column of type varchar that are in the List of values passed.
    ''' </summary>
    ''' <parameter name="values">A list of values with varchar data types</parameter>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim dct As DataQueryCriteria = DataQuery.NewQueryCriteria
            dct.colname = "Activ_YN"
            dct.op = DataqueryOps.InQuery
            dct.StaticInValues = values
        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Activ_YN column of type varchar that contain a null value.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()

        ' There is no input to check, so this criterion is added on every call.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    'QueryHelperName
    ''' <summary>
    '''  Sets the part of the where clause to return all Activ_YN column of type varchar that do not contain a null value.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()

        ' There is no input to check, so this criterion is added on every call.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "UPC_TX Column QueryHelpers"

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all UPC_TX column of type varchar that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)

        ' Whitespace-only input adds nothing. Otherwise the untrimmed value is matched as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all UPC_TX column of type varchar that Contains the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)

        ' Blank input adds nothing. The match uses the same True flag as the no-case helpers.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all UPC_TX column of type varchar that Starts with the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)

        ' Blank input adds nothing. Leading spaces in the value become part of the prefix that is
        ' matched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all UPC_TX column of type varchar that Ends with the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)

        ' Blank input adds nothing. Trailing spaces in the value become part of the suffix that is
        ' matched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all UPC_TX column of type varchar, using a case insensitive search, that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)

        ' Blank input adds nothing. The only difference from SetWhere_UPC_TX_Equals is the
        ' trailing True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)

        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all UPC_TX column of type varchar using different operators.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <parameter name="QueryOption">Operator mode for query. Can be one of the following: C = Contains, E = equals, SW = starts with, EW = ends with, ENC = equals no case, an empty string = equals</parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>

    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)

        ' Null, empty or whitespace-only values add no criterion, whatever QueryOption is.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A Nothing QueryOption compares equal to String.Empty in VB and is handled as E. An
            ' unknown code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Exact equality, without the trailing flag that ENC passes.
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Gives the same criterion as SetWhere_UPC_TX_EqualsNoCase.
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all UPC_TX column of type varchar that are in the List of values passed.
    ''' </summary>
    ''' <parameter name="values">A list of values with varchar data types</parameter>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim dct As DataQueryCriteria = DataQuery.NewQueryCriteria
            dct.colname = "UPC_TX"
            dct.op = DataqueryOps.InQuery
            dct.StaticInValues = values
        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all UPC_TX column of type varchar that contain a null value.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()

        ' There is no input to check, so this criterion is added on every call.
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    'QueryHelperName
    ''' <summary>
    '''  Sets the part of the where clause to return all UPC_TX column of type varchar that do not contain a null value.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNotNull()

        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "Amnt_NR Column QueryHelpers"

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Amnt_NR column of type decimal that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type decimal. The parameter is passed as a string and the function will attempt to convert it from string to decimal </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)

        ' Blank input adds nothing, before any numeric check is made.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' IsNumeric runs first so that CDbl never sees text it cannot convert. A value equal
            ' to zero, such as "0" or "0.00", adds no criterion, so this helper cannot filter for
            ' a zero amount.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' The string is converted to Decimal before it is stored, so "12.50" is added as
                ' 12.5D.
                m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Amnt_NR column of type decimal that is greater than the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type decimal. The parameter is passed as a string and the function will attempt to convert it from string to decimal </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)

        ' Blank or non-numeric input adds nothing. Zero is accepted here, unlike in
        ' SetWhere_Amnt_NR_Equals, so "0" filters for amounts above zero.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Unlike the Equals helper, the value is passed on as the original string, tagged
            ' "Decimal", and is not converted first.
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub


    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Amnt_NR column of type decimal that are in the List of values passed.
    ''' </summary>
    ''' <parameter name="values">A list of values with decimal data types</parameter>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim dct As DataQueryCriteria = DataQuery.NewQueryCriteria
            dct.colname = "Amnt_NR"
            dct.op = DataqueryOps.InQuery
            dct.StaticInValues = values
        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Amnt_NR column of type decimal that contain a null value.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()

        ' There is no input to check, so this criterion is added on every call.
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    'QueryHelperName
    ''' <summary>
    '''  Sets the part of the where clause to return all Amnt_NR column of type decimal that do not contain a null value.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNotNull()

        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "Ref_Price_CD Column QueryHelpers"

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Ref_Price_CD column of type varchar that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Ref_Price_CD_Equals(ByVal value As String)

        ' Whitespace-only input adds nothing. Otherwise the untrimmed value is matched as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Ref_Price_CD column of type varchar that Contains the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Ref_Price_CD_Contains(ByVal value As String)

        ' Blank input adds nothing. The match uses the same True flag as the no-case helpers.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Contains, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Ref_Price_CD column of type varchar that Starts with the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Ref_Price_CD_StartsWith(ByVal value As String)

        ' Blank input adds nothing. Leading spaces in the value become part of the prefix that is
        ' matched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.StartsWith, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Ref_Price_CD column of type varchar that Ends with the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Ref_Price_CD_EndsWith(ByVal value As String)

        ' Blank input adds nothing. Trailing spaces in the value become part of the suffix that is
        ' matched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Ref_Price_CD column of type varchar, using a case insensitive search, that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Ref_Price_CD_EqualsNoCase(ByVal value As String)

        ' Blank input adds nothing. The only difference from SetWhere_Ref_Price_CD_Equals is the
        ' trailing True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)

        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Ref_Price_CD column of type varchar using different operators.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <parameter name="QueryOption">Operator mode for query. Can be one of the following: C = Contains, E = equals, SW = starts with, EW = ends with, ENC = equals no case, an empty string = equals</parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>

    Public Sub SetWhere_Ref_Price_CD(ByVal value As String, ByVal QueryOption As String)

        ' Null, empty or whitespace-only values add no criterion, whatever QueryOption is.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A Nothing QueryOption compares equal to String.Empty in VB and is handled as E. An
            ' unknown code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Exact equality, without the trailing flag that ENC passes.
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Gives the same criterion as SetWhere_Ref_Price_CD_EqualsNoCase.
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Ref_Price_CD column of type varchar that are in the List of values passed.
    ''' </summary>
    ''' <parameter name="values">A list of values with varchar data types</parameter>
    Public Sub SetWhere_Ref_Price_CD_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim dct As DataQueryCriteria = DataQuery.NewQueryCriteria
            dct.colname = "Ref_Price_CD"
            dct.op = DataqueryOps.InQuery
            dct.StaticInValues = values
        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Ref_Price_CD column of type varchar that contain a null value.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_IsNull()

        ' There is no input to check, so this criterion is added on every call.
        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    'QueryHelperName
    ''' <summary>
    '''  Sets the part of the where clause to return all Ref_Price_CD column of type varchar that do not contain a null value.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_IsNotNull()

        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "Color Column QueryHelpers"

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Color column of type varchar that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Color_Equals(ByVal value As String)

        ' Whitespace-only input adds nothing. Otherwise the untrimmed value is matched as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Color column of type varchar that Contains the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Color_Contains(ByVal value As String)

        ' Blank input adds nothing. The match uses the same True flag as the no-case helpers.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Color column of type varchar that Starts with the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Color_StartsWith(ByVal value As String)

        ' Blank input adds nothing. Leading spaces in the value become part of the prefix that is
        ' matched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.StartsWith, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Color column of type varchar that Ends with the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Color_EndsWith(ByVal value As String)

        ' Blank input adds nothing. Trailing spaces in the value become part of the suffix that is
        ' matched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Color column of type varchar, using a case insensitive search, that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Color_EqualsNoCase(ByVal value As String)

        ' Blank input adds nothing. The only difference from SetWhere_Color_Equals is the trailing
        ' True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)

        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Color column of type varchar using different operators.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <parameter name="QueryOption">Operator mode for query. Can be one of the following: C = Contains, E = equals, SW = starts with, EW = ends with, ENC = equals no case, an empty string = equals</parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>

    Public Sub SetWhere_Color(ByVal value As String, ByVal QueryOption As String)

        ' Null, empty or whitespace-only values add no criterion, whatever QueryOption is.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A Nothing QueryOption compares equal to String.Empty in VB and is handled as E. An
            ' unknown code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Exact equality, without the trailing flag that ENC passes.
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Gives the same criterion as SetWhere_Color_EqualsNoCase.
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Color column of type varchar that are in the List of values passed.
    ''' </summary>
    ''' <parameter name="values">A list of values with varchar data types</parameter>
    Public Sub SetWhere_Color_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim dct As DataQueryCriteria = DataQuery.NewQueryCriteria
            dct.colname = "Color"
            dct.op = DataqueryOps.InQuery
            dct.StaticInValues = values
        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Color column of type varchar that contain a null value.
    ''' </summary>
    Public Sub SetWhere_Color_IsNull()

        ' There is no input to check, so this criterion is added on every call.
        m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    'QueryHelperName
    ''' <summary>
    '''  Sets the part of the where clause to return all Color column of type varchar that do not contain a null value.
    ''' </summary>
    Public Sub SetWhere_Color_IsNotNull()

        m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "ItemType Column QueryHelpers"

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all ItemType column of type varchar that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_ItemType_Equals(ByVal value As String)

        ' Whitespace-only input adds nothing. Otherwise the untrimmed value is matched as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all ItemType column of type varchar that Contains the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_ItemType_Contains(ByVal value As String)

        ' Blank input adds nothing. The match uses the same True flag as the no-case helpers.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all ItemType column of type varchar that Starts with the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_ItemType_StartsWith(ByVal value As String)

        ' Blank input adds nothing. Leading spaces in the value become part of the prefix that is
        ' matched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.StartsWith, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all ItemType column of type varchar that Ends with the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_ItemType_EndsWith(ByVal value As String)

        ' Blank input adds nothing. Trailing spaces in the value become part of the suffix that is
        ' matched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all ItemType column of type varchar, using a case insensitive search, that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_ItemType_EqualsNoCase(ByVal value As String)

        ' Blank input adds nothing. The only difference from SetWhere_ItemType_Equals is the
        ' trailing True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)

        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all ItemType column of type varchar using different operators.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <parameter name="QueryOption">Operator mode for query. Can be one of the following: C = Contains, E = equals, SW = starts with, EW = ends with, ENC = equals no case, an empty string = equals</parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>

    Public Sub SetWhere_ItemType(ByVal value As String, ByVal QueryOption As String)

        ' Null, empty or whitespace-only values add no criterion, whatever QueryOption is.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A Nothing QueryOption compares equal to String.Empty in VB and is handled as E. An
            ' unknown code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Exact equality, without the trailing flag that ENC passes.
                m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Gives the same criterion as SetWhere_ItemType_EqualsNoCase.
                m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all ItemType column of type varchar that are in the List of values passed.
    ''' </summary>
    ''' <parameter name="values">A list of values with varchar data types</parameter>
    Public Sub SetWhere_ItemType_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim dct As DataQueryCriteria = DataQuery.NewQueryCriteria
            dct.colname = "ItemType"
            dct.op = DataqueryOps.InQuery
            dct.StaticInValues = values
        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all ItemType column of type varchar that contain a null value.
    ''' </summary>
    Public Sub SetWhere_ItemType_IsNull()

        ' There is no input to check, so this criterion is added on every call.
        m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    'QueryHelperName
    ''' <summary>
    '''  Sets the part of the where clause to return all ItemType column of type varchar that do not contain a null value.
    ''' </summary>
    Public Sub SetWhere_ItemType_IsNotNull()

        m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "Dept Column QueryHelpers"

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Dept column of type varchar that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Dept_Equals(ByVal value As String)

        ' Whitespace-only input adds nothing. Otherwise the untrimmed value is matched as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Dept column of type varchar that Contains the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Dept_Contains(ByVal value As String)

        ' Blank input adds nothing. The match uses the same True flag as the no-case helpers.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Dept column of type varchar that Starts with the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)

        ' Blank input adds nothing. Leading spaces in the value become part of the prefix that is
        ' matched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Dept column of type varchar that Ends with the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)

        ' Blank input adds nothing. Trailing spaces in the value become part of the suffix that is
        ' matched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Dept column of type varchar, using a case insensitive search, that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)

        ' Blank input adds nothing. The only difference from SetWhere_Dept_Equals is the trailing
        ' True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)

        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Dept column of type varchar using different operators.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <parameter name="QueryOption">Operator mode for query. Can be one of the following: C = Contains, E = equals, SW = starts with, EW = ends with, ENC = equals no case, an empty string = equals</parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>

    Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)

        ' Null, empty or whitespace-only values add no criterion, whatever QueryOption is.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A Nothing QueryOption compares equal to String.Empty in VB and is handled as E. An
            ' unknown code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Exact equality, without the trailing flag that ENC passes.
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Gives the same criterion as SetWhere_Dept_EqualsNoCase.
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Dept column of type varchar that are in the List of values passed.
    ''' </summary>
    ''' <parameter name="values">A list of values with varchar data types</parameter>
    Public Sub SetWhere_Dept_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim dct As DataQueryCriteria = DataQuery.NewQueryCriteria
            dct.colname = "Dept"
            dct.op = DataqueryOps.InQuery
            dct.StaticInValues = values
        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Dept column of type varchar that contain a null value.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNull()

        ' There is no input to check, so this criterion is added on every call.
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    'QueryHelperName
    ''' <summary>
    '''  Sets the part of the where clause to return all Dept column of type varchar that do not contain a null value.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNotNull()

        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "Category Column QueryHelpers"

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Category column of type varchar that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Category_Equals(ByVal value As String)

        ' Whitespace-only input adds nothing. Otherwise the untrimmed value is matched as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Category column of type varchar that Contains the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Category_Contains(ByVal value As String)

        ' Blank input adds nothing. The match uses the same True flag as the no-case helpers.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Category column of type varchar that Starts with the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Category_StartsWith(ByVal value As String)

        ' Blank input adds nothing. Leading spaces in the value become part of the prefix that is
        ' matched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Category column of type varchar that Ends with the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Category_EndsWith(ByVal value As String)

        ' Blank input adds nothing. Trailing spaces in the value become part of the suffix that is
        ' matched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Category column of type varchar, using a case insensitive search, that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)

        ' Blank input adds nothing. The only difference from SetWhere_Category_Equals is the
        ' trailing True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)

        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Category column of type varchar using different operators.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <parameter name="QueryOption">Operator mode for query. Can be one of the following: C = Contains, E = equals, SW = starts with, EW = ends with, ENC = equals no case, an empty string = equals</parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>

    Public Sub SetWhere_Category(ByVal value As String, ByVal QueryOption As String)

        ' Null, empty or whitespace-only values add no criterion, whatever QueryOption is.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A Nothing QueryOption compares equal to String.Empty in VB and is handled as E. An
            ' unknown code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Exact equality, without the trailing flag that ENC passes.
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Gives the same criterion as SetWhere_Category_EqualsNoCase.
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Category column of type varchar that are in the List of values passed.
    ''' </summary>
    ''' <parameter name="values">A list of values with varchar data types</parameter>
    Public Sub SetWhere_Category_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim dct As DataQueryCriteria = DataQuery.NewQueryCriteria
            dct.colname = "Category"
            dct.op = DataqueryOps.InQuery
            dct.StaticInValues = values
        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Category column of type varchar that contain a null value.
    ''' </summary>
    Public Sub SetWhere_Category_IsNull()

        ' There is no input to check, so this criterion is added on every call.
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    'QueryHelperName
    ''' <summary>
    '''  Sets the part of the where clause to return all Category column of type varchar that do not contain a null value.
    ''' </summary>
    Public Sub SetWhere_Category_IsNotNull()

        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "Sub_Category Column QueryHelpers"

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Sub_Category column of type varchar that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Sub_Category_Equals(ByVal value As String)

        ' Whitespace-only input adds nothing. Otherwise the untrimmed value is matched as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Sub_Category column of type varchar that Contains the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Sub_Category_Contains(ByVal value As String)

        ' Blank input adds nothing. The match uses the same True flag as the no-case helpers.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.Contains, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Sub_Category column of type varchar that Starts with the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Sub_Category_StartsWith(ByVal value As String)

        ' Blank input adds nothing. Leading spaces in the value become part of the prefix that is
        ' matched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.StartsWith, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Sub_Category column of type varchar that Ends with the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Sub_Category_EndsWith(ByVal value As String)

        ' Blank input adds nothing. Trailing spaces in the value become part of the suffix that is
        ' matched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.EndsWith, True)

        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Sub_Category column of type varchar, using a case insensitive search, that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Sub_Category_EqualsNoCase(ByVal value As String)

        ' Blank input adds nothing. The only difference from SetWhere_Sub_Category_Equals is the
        ' trailing True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals, True)

        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Sub_Category column of type varchar using different operators.
    ''' </summary>
    ''' <parameter name="value">A single value of type varchar. The parameter is passed as a string and the function will attempt to convert it from string to varchar </parameter>
    ''' <parameter name="QueryOption">Operator mode for query. Can be one of the following: C = Contains, E = equals, SW = starts with, EW = ends with, ENC = equals no case, an empty string = equals</parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>

    Public Sub SetWhere_Sub_Category(ByVal value As String, ByVal QueryOption As String)

        ' Null, empty or whitespace-only values add no criterion, whatever QueryOption is.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A Nothing QueryOption compares equal to String.Empty in VB and is handled as E. An
            ' unknown code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Exact equality, without the trailing flag that ENC passes.
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Gives the same criterion as SetWhere_Sub_Category_EqualsNoCase.
                m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Sub_Category column of type varchar that are in the List of values passed.
    ''' </summary>
    ''' <parameter name="values">A list of values with varchar data types</parameter>
    Public Sub SetWhere_Sub_Category_IN_List(ByVal values As List(Of String))

        If (values.Count > 0) Then
            Dim dct As DataQueryCriteria = DataQuery.NewQueryCriteria
            dct.colname = "Sub_Category"
            dct.op = DataqueryOps.InQuery
            dct.StaticInValues = values
        End If

    End Sub

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Sub_Category column of type varchar that contain a null value.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_IsNull()

        ' There is no input to check, so this criterion is added on every call.
        m_DataQuery.AddCriteria("Sub_Category", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    'QueryHelperName
    ''' <summary>
    '''  Sets the part of the where clause to return all Sub_Category column of type varchar that do not contain a null value.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_IsNotNull()

        m_DataQuery.AddCriteria("Sub_Category", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "Start_Time_DT Column QueryHelpers"

    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Start_Time_DT column of type datetime that is Equal to the value passed.
    ''' </summary>
    ''' <parameter name="value">A single value of type datetime. The parameter is passed as a string and the function will attempt to convert it from string to datetime </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Start_Time_DT_Equals(ByVal value As String)

        ' Blank input adds nothing, before any date check is made.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' IsDate runs first so that CDate never sees text it cannot parse. An unparseable
            ' string adds no criterion and raises no error.
            If IsDate(value) Then
                ' CDate parses using the current culture, so the same text can give a different
                ' date on a machine with different regional settings.
                m_DataQuery.AddCriteria("Start_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If

    End Sub
    'QueryHelperName
    ''' <summary>
    ''' Sets the part of the where clause to return all Start_Time_DT column of type datetime between (inclusive) values passed.
    ''' </summary>
    ''' <parameter name="StartValue">The start of the data range.</parameter>
    ''' <parameter name="EndValue">The end of the data range </parameter>
    ''' <remarks> Inputs of edge case data types will be set to the nearest allowable data type. Will not accept base64 Binary data types. </remarks>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Both bounds are passed on as the raw strings given. This overload does no blank or date
        ' check of its own, unlike the Equals helper above.
        SetWhere_Start_Time_DT_Range(StartValue, EndValue, True)
    End Sub


#End Region


End Class
