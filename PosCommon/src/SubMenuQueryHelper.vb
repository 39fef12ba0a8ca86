Imports GalriVik

''' <summary>
''' Builds filters over sub-menu button columns on the m_DataQuery inherited from
''' BaseQueryHelper. Each SetWhere call adds at most one criterion. Blank or unusable input is
''' skipped silently rather than raising an error, so a search form can pass every field and
''' only the filled ones filter. ID columns take text input and are sent with the "Decimal" type
''' name; the other non-date columns use "String".
''' </summary>
Public Class SubMenuQueryHelper
    Inherits BaseQueryHelper

#Region " SubMenu_ID "

    ''' <summary>
    ''' Adds an Equals criteria for SubMenu_ID to the query
    ''' </summary>
    ''' <param name="value">The value to use for SubMenu_ID Criteria</param>
    Public Sub SetWhere_SubMenu_ID_Equals(ByVal value As String)
        ' The Nothing test must come before value.Trim, which would throw
        ' NullReferenceException on Nothing. Null input adds no criterion.
        If Not value Is Nothing Then
            ' Empty or whitespace-only text adds no criterion.
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Zero is treated as "no filter", so "0" and "0.00" add nothing and this
                ' method can never select a row whose ID is 0. Non-numeric text also adds
                ' nothing.
                If IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
                    ' A numeric string outside the Decimal range, such as "1E30", passes
                    ' IsNumeric and the CDbl zero test, and then CDec throws
                    ' OverflowException. Fractions are kept: "12.5" filters on 12.5, not 12 or
                    ' 13.
                    m_DataQuery.AddCriteria("SubMenu_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Greater Than criteria for SubMenu_ID to the query
    ''' </summary>
    ''' <param name="value">The value to use for SubMenu_ID  Criteria</param>
    Public Sub SetWhere_SubMenu_ID_GreaterThan(ByVal value As String)
        ' Null and blank input add nothing, for the same reason as in Equals.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Unlike Equals there is no zero test, so "0" adds a Greater Than 0 criterion.
                If IsNumeric(value) Then
                    ' The caller's string is passed on as given, untrimmed and unconverted,
                    ' with "Decimal" as the type name.
                    m_DataQuery.AddCriteria("SubMenu_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an value in this list criteria for SubMenu_ID to the query
    ''' </summary>
    ''' <param name="values">a list of SubMenu_ID values</param>
    Public Sub SetWhere_SubMenu_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count on Nothing throws NullReferenceException.
        ' An empty list adds no criterion rather than an IN clause with no values.
        If values.Count > 0 Then
            ' This method fills in the object returned by NewQueryCriteria instead of calling
            ' AddCriteria. No AddCriteria call follows the field assignments.
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "SubMenu_ID"
            qc.op = DataqueryOps.InQuery
            ' Entries are not checked for blank, non-numeric or duplicate text and go through
            ' as given.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an Is Null Criteria for SubMenu_ID to the query
    ''' </summary>
    Public Sub SetWhere_SubMenu_ID_IsNull()
        ' A null test needs no operand, so String.Empty only fills the value argument. Each
        ' call adds another criterion.
        m_DataQuery.AddCriteria("SubMenu_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an Is Not Null Criteria for SubMenu_ID to the query
    ''' </summary>
    Public Sub SetWhere_SubMenu_ID_IsNotNull()
        ' Same form as IsNull. String.Empty fills the unused value argument.
        m_DataQuery.AddCriteria("SubMenu_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region ' SubMenu_ID


#Region " Store_ID "

    ''' <summary>
    ''' Adds an Equals criteria for Store_ID to the query
    ''' </summary>
    ''' <param name="value">The value to use for Store_ID Criteria</param>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Same rules as SubMenu_ID: Nothing, blank, non-numeric and zero input add
                ' nothing, and an out-of-range number makes CDec throw OverflowException.
                If IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
                    m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Greater Than criteria for Store_ID to the query
    ''' </summary>
    ''' <param name="value">The value to use for Store_ID  Criteria</param>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' No zero test here, so "0" gives Greater Than 0. The string is passed on
                ' unconverted.
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an value in this list criteria for Store_ID to the query
    ''' </summary>
    ''' <param name="values">a list of Store_ID values</param>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count. An empty list adds nothing. The entries are not
        ' validated.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Store_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an Is Null Criteria for Store_ID to the query
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        ' String.Empty only fills the value argument of the null test.
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an Is Not Null Criteria for Store_ID to the query
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region ' Store_ID


#Region " Menu_ID "

    ''' <summary>
    ''' Adds an Equals criteria for Menu_ID to the query
    ''' </summary>
    ''' <param name="value">The value to use for Menu_ID Criteria</param>
    Public Sub SetWhere_Menu_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Zero, blank, Nothing and non-numeric text add nothing. A number beyond the
                ' Decimal range throws in CDec.
                If IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
                    m_DataQuery.AddCriteria("Menu_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Greater Than criteria for Menu_ID to the query
    ''' </summary>
    ''' <param name="value">The value to use for Menu_ID  Criteria</param>
    Public Sub SetWhere_Menu_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Zero is accepted here, unlike Equals, and the raw string is passed on.
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Menu_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an value in this list criteria for Menu_ID to the query
    ''' </summary>
    ''' <param name="values">a list of Menu_ID values</param>
    Public Sub SetWhere_Menu_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criterion.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Menu_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an Is Null Criteria for Menu_ID to the query
    ''' </summary>
    Public Sub SetWhere_Menu_ID_IsNull()
        m_DataQuery.AddCriteria("Menu_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an Is Not Null Criteria for Menu_ID to the query
    ''' </summary>
    Public Sub SetWhere_Menu_ID_IsNotNull()
        m_DataQuery.AddCriteria("Menu_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region ' Menu_ID


#Region " MenuItem_ID "

    ''' <summary>
    ''' Adds an Equals criteria for MenuItem_ID to the query
    ''' </summary>
    ''' <param name="value">The value to use for MenuItem_ID Criteria</param>
    Public Sub SetWhere_MenuItem_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Zero is taken as "no filter", so MenuItem_ID 0 cannot be selected through
                ' this method.
                If IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
                    m_DataQuery.AddCriteria("MenuItem_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Greater Than criteria for MenuItem_ID to the query
    ''' </summary>
    ''' <param name="value">The value to use for MenuItem_ID  Criteria</param>
    Public Sub SetWhere_MenuItem_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Zero is accepted here and the string goes through untrimmed.
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("MenuItem_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an value in this list criteria for MenuItem_ID to the query
    ''' </summary>
    ''' <param name="values">a list of MenuItem_ID values</param>
    Public Sub SetWhere_MenuItem_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing, and the entries are passed
        ' as given.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "MenuItem_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an Is Null Criteria for MenuItem_ID to the query
    ''' </summary>
    Public Sub SetWhere_MenuItem_ID_IsNull()
        m_DataQuery.AddCriteria("MenuItem_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an Is Not Null Criteria for MenuItem_ID to the query
    ''' </summary>
    Public Sub SetWhere_MenuItem_ID_IsNotNull()
        m_DataQuery.AddCriteria("MenuItem_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region ' MenuItem_ID


#Region " Item_ID "

    ''' <summary>
    ''' Adds an Equals criteria for Item_ID to the query
    ''' </summary>
    ''' <param name="value">The value to use for Item_ID Criteria</param>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Zero, blank, Nothing and non-numeric text add nothing. A number beyond the
                ' Decimal range throws in CDec.
                If IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
                    m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Greater Than criteria for Item_ID to the query
    ''' </summary>
    ''' <param name="value">The value to use for Item_ID  Criteria</param>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Zero is accepted here and the raw string is passed on.
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an value in this list criteria for Item_ID to the query
    ''' </summary>
    ''' <param name="values">a list of Item_ID values</param>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Item_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an Is Null Criteria for Item_ID to the query
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an Is Not Null Criteria for Item_ID to the query
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region ' Item_ID


#Region " Name_TX "

    ''' <summary>
    ''' Adds an Equals criteria for Name_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use for Name_TX Criteria</param>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Null and whitespace-only text add no criterion. The Nothing test must precede Trim.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' The untrimmed value is sent, so " Drinks " is matched with its spaces. Trim
                ' is used only for the blank test.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains criteria for Name_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Contains, StartsWith, EndsWith and EqualsNoCase pass a trailing True to
                ' AddCriteria. Plain Equals does not.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Starts With criteria for Name_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Same form as Contains, with the StartsWith operator and the trailing True.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an Ends With criteria for Name_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Same form as Contains, with the EndsWith operator and the trailing True.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an Equals criteria for Name_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use for Name_TX Criteria</param>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' The only difference from SetWhere_Name_TX_Equals is the trailing True
                ' argument.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Name_TX criteria to the query
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Picks the operator from a code: "C" Contains, "E" Equals, "SW" StartsWith, "EW"
        ' EndsWith, "ENC" Equals with the True flag. Any other code adds no criterion.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an value in this list criteria for Name_TX to the query
    ''' </summary>
    ''' <param name="values">a list of Name_TX values</param>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count would throw. An empty list adds no
        ' criterion.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Name_TX"
            qc.op = DataqueryOps.InQuery
            ' The list goes through as given, including blank or duplicate entries.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an Is Null Criteria for Name_TX to the query
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        ' String.Empty only fills the value argument of the null test.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an Is Not Null Criteria for Name_TX to the query
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Name_TX


#Region " ImageUrl_TX "

    ''' <summary>
    ''' Adds an Equals criteria for ImageUrl_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use for ImageUrl_TX Criteria</param>
    Public Sub SetWhere_ImageUrl_TX_Equals(ByVal value As String)
        ' Same rules as Name_TX: Nothing or blank text adds nothing, and the value is sent
        ' untrimmed.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains criteria for ImageUrl_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_ImageUrl_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' The trailing True matches the other pattern matches and EqualsNoCase.
                m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Starts With criteria for ImageUrl_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_ImageUrl_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an Ends With criteria for ImageUrl_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_ImageUrl_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an Equals criteria for ImageUrl_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use for ImageUrl_TX Criteria</param>
    Public Sub SetWhere_ImageUrl_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' This differs from SetWhere_ImageUrl_TX_Equals only by the trailing True.
                m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a ImageUrl_TX criteria to the query
    ''' </summary>
    Public Sub SetWhere_ImageUrl_TX(ByVal value As String, ByVal QueryOption As String)
        ' Codes are "C", "E", "SW", "EW" and "ENC". An unknown code adds nothing, and a
        ' Nothing code selects Equals.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                    m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an value in this list criteria for ImageUrl_TX to the query
    ''' </summary>
    ''' <param name="values">a list of ImageUrl_TX values</param>
    Public Sub SetWhere_ImageUrl_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criterion.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "ImageUrl_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an Is Null Criteria for ImageUrl_TX to the query
    ''' </summary>
    Public Sub SetWhere_ImageUrl_TX_IsNull()
        m_DataQuery.AddCriteria("ImageUrl_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an Is Not Null Criteria for ImageUrl_TX to the query
    ''' </summary>
    Public Sub SetWhere_ImageUrl_TX_IsNotNull()
        m_DataQuery.AddCriteria("ImageUrl_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region ' ImageUrl_TX


#Region " Creat_DT "
    ''' <summary>
    ''' Adds an Equals criteria for Creat_DT to the query.
    ''' </summary>
    ''' <param name="value">The value to use for Creat_DT Criteria</param>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Null and blank text add nothing.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' IsDate and CDate parse using the current culture, so the same text can give
                ' a different date, or be rejected, under other regional settings. Text that
                ' is not a date adds nothing.
                If IsDate(value) Then
                    ' No TruncDate is set here. SetWhere_Creat_DT_DateTrunc is the variant
                    ' that sets it.
                    m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a date range of type BETWEEN to the query
    ''' </summary>
    ''' <param name="StartValue">The string start date value to use</param>
    ''' <param name="EndValue">The string end date value to use</param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always passes TruncDate as True.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Adds a date range of type BETWEEN to the query
    ''' </summary>
    ''' <param name="StartValue">The String start date value to use</param>
    ''' <param name="EndValue">The String end date value to use</param>
    ''' <param name="TruncDateField">Confirm whether to add a TruncDate option or not</param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is tested for Nothing. EndValue may be Nothing because
        ' IsDate(Nothing) returns False, which leads to the single-date branch.
        If Not StartValue Is Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim) Then
                ' When both ends parse, a Between criterion is built. Start and end are used
                ' in the order given and are not swapped when the start is later.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .value = CDate(StartValue)
                        .Endvalue = CDate(EndValue)
                        .op = DataqueryOps.Between
                        ' The caller's TruncDateField is applied to both ends of the range.
                        .TruncDate = TruncDateField
                    End With
                ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) = False Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .value = CDate(StartValue)
                        .op = DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        ' DataType is set explicitly because the object from NewQueryCriteria
                        ' does not pass through AddCriteria, which takes the type name as an
                        ' argument.
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an Equals criteria for Creat_DT to the query using the TruncDate option.
    ''' </summary>
    ''' <param name="value">The String value to use for Creat_DT  Criteria</param>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' Null, blank and non-date text add nothing. Parsing follows the current culture.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .value = CDate(value)
                        .op = DataqueryOps._Equals
                        ' TruncDate is always True here, whatever the caller wants. That is
                        ' the only difference from the Equals-by-date branch of Range with
                        ' TruncDateField False.
                        .TruncDate = True
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Greater Than criteria for Creat_DT to the query
    ''' </summary>
    ''' <param name="value">The value to use for Creat_DT  Criteria</param>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' The Date parameter cannot be blank-checked. A caller passing Nothing sends
        ' Date.MinValue, which adds a criterion after the earliest possible date.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds a Less Than criteria for Creat_DT to the query
    ''' </summary>
    ''' <param name="value">The value to use for Creat_DT  Criteria</param>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' A Nothing argument arrives as Date.MinValue and is used as the bound.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Adds an Is Null Criteria for Creat_DT to the query
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' String.Empty fills the value argument, even though the type name is "DateTime".
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an Is Not Null Criteria for Creat_DT to the query
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Creat_DT


#Region " Creat_BY "

    ''' <summary>
    ''' Adds an Equals criteria for Creat_BY to the query
    ''' </summary>
    ''' <param name="value">The value to use for Creat_BY Criteria</param>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Same rules as Name_TX: Nothing or whitespace-only text adds nothing, and the value
        ' is sent untrimmed.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains criteria for Creat_BY to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Starts With criteria for Creat_BY to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an Ends With criteria for Creat_BY to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an Equals criteria for Creat_BY to the query
    ''' </summary>
    ''' <param name="value">The value to use for Creat_BY Criteria</param>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' This differs from SetWhere_Creat_BY_Equals only by the trailing True.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Creat_BY criteria to the query
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' Codes are "C", "E", "SW", "EW" and "ENC". An unknown code adds nothing.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an value in this list criteria for Creat_BY to the query
    ''' </summary>
    ''' <param name="values">a list of Creat_BY values</param>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criterion.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Creat_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an Is Null Criteria for Creat_BY to the query
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an Is Not Null Criteria for Creat_BY to the query
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Creat_BY


#Region " Mod_DT "
    ''' <summary>
    ''' Adds an Equals criteria for Mod_DT to the query.
    ''' </summary>
    ''' <param name="value">The value to use for Mod_DT Criteria</param>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Null, blank and non-date text add nothing. Parsing follows the current culture. No
        ' TruncDate is set.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) Then
                    m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a date range of type BETWEEN to the query
    ''' </summary>
    ''' <param name="StartValue">The string start date value to use</param>
    ''' <param name="EndValue">The string end date value to use</param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always passes TruncDate as True.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Adds a date range of type BETWEEN to the query
    ''' </summary>
    ''' <param name="StartValue">The String start date value to use</param>
    ''' <param name="EndValue">The String end date value to use</param>
    ''' <param name="TruncDateField">Confirm whether to add a TruncDate option or not</param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is tested for Nothing. A missing or invalid EndValue turns the range
        ' into an Equals on the start date.
        If Not StartValue Is Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim) Then
                ' Start and end are used in the order given. A later start is not swapped with
                ' the end.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .value = CDate(StartValue)
                        .Endvalue = CDate(EndValue)
                        .op = DataqueryOps.Between
                        .TruncDate = TruncDateField
                    End With
                ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) = False Then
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

    ''' <summary>
    ''' Adds an Equals criteria for Mod_DT to the query using the TruncDate option.
    ''' </summary>
    ''' <param name="value">The String value to use for Mod_DT  Criteria</param>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .value = CDate(value)
                        .op = DataqueryOps._Equals
                        ' TruncDate is always True here, whatever the caller wants.
                        .TruncDate = True
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Greater Than criteria for Mod_DT to the query
    ''' </summary>
    ''' <param name="value">The value to use for Mod_DT  Criteria</param>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' A Nothing argument arrives as Date.MinValue. No blank check applies to a Date
        ' parameter.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds a Less Than criteria for Mod_DT to the query
    ''' </summary>
    ''' <param name="value">The value to use for Mod_DT  Criteria</param>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        ' A Nothing argument arrives as Date.MinValue and is used as the bound.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Adds an Is Null Criteria for Mod_DT to the query
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an Is Not Null Criteria for Mod_DT to the query
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Mod_DT


#Region " Mod_BY "

    ''' <summary>
    ''' Adds an Equals criteria for Mod_BY to the query
    ''' </summary>
    ''' <param name="value">The value to use for Mod_BY Criteria</param>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Same rules as Name_TX: Nothing or blank text adds nothing, and the value is sent
        ' untrimmed.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains criteria for Mod_BY to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Starts With criteria for Mod_BY to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an Ends With criteria for Mod_BY to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an Equals criteria for Mod_BY to the query
    ''' </summary>
    ''' <param name="value">The value to use for Mod_BY Criteria</param>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' This differs from SetWhere_Mod_BY_Equals only by the trailing True.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Mod_BY criteria to the query
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' Codes are "C", "E", "SW", "EW" and "ENC". An unknown code adds nothing, and a
        ' Nothing code selects Equals.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an value in this list criteria for Mod_BY to the query
    ''' </summary>
    ''' <param name="values">a list of Mod_BY values</param>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criterion.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Mod_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an Is Null Criteria for Mod_BY to the query
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an Is Not Null Criteria for Mod_BY to the query
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Mod_BY


#Region " Activ_YN "

    ''' <summary>
    ''' Adds an Equals criteria for Activ_YN to the query
    ''' </summary>
    ''' <param name="value">The value to use for Activ_YN Criteria</param>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' The flag is compared as text. Any non-blank value is accepted and sent untrimmed,
        ' and nothing restricts it to particular letters.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains criteria for Activ_YN to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' The pattern matches take the same trailing True as on the other text
                ' columns.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Starts With criteria for Activ_YN to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an Ends With criteria for Activ_YN to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an Equals criteria for Activ_YN to the query
    ''' </summary>
    ''' <param name="value">The value to use for Activ_YN Criteria</param>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' This differs from SetWhere_Activ_YN_Equals only by the trailing True.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Activ_YN criteria to the query
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' Codes are "C", "E", "SW", "EW" and "ENC". An unknown code adds nothing, and a
        ' Nothing code compares equal to String.Empty and selects Equals.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an value in this list criteria for Activ_YN to the query
    ''' </summary>
    ''' <param name="values">a list of Activ_YN values</param>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criterion.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Activ_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an Is Null Criteria for Activ_YN to the query
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        ' String.Empty only fills the value argument of the null test.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an Is Not Null Criteria for Activ_YN to the query
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Activ_YN


#Region " Color_TX "

    ''' <summary>
    ''' Adds an Equals criteria for Color_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use for Color_TX Criteria</param>
    Public Sub SetWhere_Color_TX_Equals(ByVal value As String)
        ' Same rules as Name_TX: Nothing or blank text adds nothing, and the value is sent
        ' untrimmed.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains criteria for Color_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Color_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Starts With criteria for Color_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Color_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an Ends With criteria for Color_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Color_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an Equals criteria for Color_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use for Color_TX Criteria</param>
    Public Sub SetWhere_Color_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' This differs from SetWhere_Color_TX_Equals only by the trailing True.
                m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Color_TX criteria to the query
    ''' </summary>
    Public Sub SetWhere_Color_TX(ByVal value As String, ByVal QueryOption As String)
        ' Codes are "C", "E", "SW", "EW" and "ENC". An unknown code adds nothing, and a
        ' Nothing code selects Equals.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                    m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an value in this list criteria for Color_TX to the query
    ''' </summary>
    ''' <param name="values">a list of Color_TX values</param>
    Public Sub SetWhere_Color_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criterion.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Color_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an Is Null Criteria for Color_TX to the query
    ''' </summary>
    Public Sub SetWhere_Color_TX_IsNull()
        m_DataQuery.AddCriteria("Color_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an Is Not Null Criteria for Color_TX to the query
    ''' </summary>
    Public Sub SetWhere_Color_TX_IsNotNull()
        m_DataQuery.AddCriteria("Color_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Color_TX


#Region " Control_Name_TX "

    ''' <summary>
    ''' Adds an Equals criteria for Control_Name_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use for Control_Name_TX Criteria</param>
    Public Sub SetWhere_Control_Name_TX_Equals(ByVal value As String)
        ' Same rules as Name_TX: Nothing or blank text adds nothing, and the value is sent
        ' untrimmed.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains criteria for Control_Name_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Control_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Starts With criteria for Control_Name_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Control_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an Ends With criteria for Control_Name_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use</param>
    Public Sub SetWhere_Control_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an Equals criteria for Control_Name_TX to the query
    ''' </summary>
    ''' <param name="value">The value to use for Control_Name_TX Criteria</param>
    Public Sub SetWhere_Control_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' This differs from SetWhere_Control_Name_TX_Equals only by the trailing True.
                m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Control_Name_TX criteria to the query
    ''' </summary>
    Public Sub SetWhere_Control_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Codes are "C", "E", "SW", "EW" and "ENC". An unknown code adds nothing, and a
        ' Nothing code selects Equals.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                    m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an value in this list criteria for Control_Name_TX to the query
    ''' </summary>
    ''' <param name="values">a list of Control_Name_TX values</param>
    Public Sub SetWhere_Control_Name_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criterion.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Control_Name_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an Is Null Criteria for Control_Name_TX to the query
    ''' </summary>
    Public Sub SetWhere_Control_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Control_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an Is Not Null Criteria for Control_Name_TX to the query
    ''' </summary>
    Public Sub SetWhere_Control_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Control_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Control_Name_TX


#Region " Sub_Menu_Header_ID "

    ''' <summary>
    ''' Adds an Equals criteria for Sub_Menu_Header_ID to the query
    ''' </summary>
    ''' <param name="value">The value to use for Sub_Menu_Header_ID Criteria</param>
    Public Sub SetWhere_Sub_Menu_Header_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Zero is treated as "no filter", so a header ID of 0 cannot be selected here.
                ' A number beyond the Decimal range makes CDec throw OverflowException.
                If IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
                    m_DataQuery.AddCriteria("Sub_Menu_Header_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Greater Than criteria for Sub_Menu_Header_ID to the query
    ''' </summary>
    ''' <param name="value">The value to use for Sub_Menu_Header_ID  Criteria</param>
    Public Sub SetWhere_Sub_Menu_Header_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Zero is accepted here, unlike Equals, and the raw string is passed on.
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Sub_Menu_Header_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an value in this list criteria for Sub_Menu_Header_ID to the query
    ''' </summary>
    ''' <param name="values">a list of Sub_Menu_Header_ID values</param>
    Public Sub SetWhere_Sub_Menu_Header_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing, and the entries are not
        ' validated.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            qc.colname = "Sub_Menu_Header_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an Is Null Criteria for Sub_Menu_Header_ID to the query
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_IsNull()
        ' String.Empty only fills the value argument of the null test.
        m_DataQuery.AddCriteria("Sub_Menu_Header_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an Is Not Null Criteria for Sub_Menu_Header_ID to the query
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Menu_Header_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Sub_Menu_Header_ID


End Class 'SubMenuQueryHelper
