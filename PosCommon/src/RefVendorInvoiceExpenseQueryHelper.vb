' Builds filter criteria on the inherited m_DataQuery object for a fixed set of columns, turning
' caller input into one criterion per call. A caller narrows a query by making several SetWhere
' calls, each adding its own criterion, and the class keeps no state beyond what BaseQueryHelper
' supplies. Text inputs that are Nothing, empty or only whitespace are skipped without error, so a
' search form can pass every box straight through and blank boxes add nothing. Date and numeric
' inputs arrive as strings and pass IsDate or IsNumeric before conversion, so unparseable text is
' also skipped rather than raising a conversion error.
Imports GalriVik
''' <summary>
''' Every member writes to m_DataQuery, which comes from BaseQueryHelper, so this helper only does
''' its job once the base class has set that object up.
''' </summary>
Public Class RefVendorInvoiceExpenseQueryHelper
    Inherits BaseQueryHelper
#Region "BEGIN Ref_Vendor_Invoice_Expense_CD"
    ''' <summary>
    ''' Adds an exact-match criterion with no trailing flag. Trim is used only for the blank test,
    ''' and the untrimmed value is what gets compared, so " A1 " is matched with its spaces.
    ''' </summary>
    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", Global.GalriVik.DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the fifth argument to AddCriteria, the
    ''' same flag that EqualsNoCase adds to a plain equality.
    ''' </summary>
    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", Global.GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' Identical to the Equals method above except for the trailing True argument, which is the
    ''' only thing that separates the two criteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", Global.GalriVik.DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Chooses the operator from a short code: "C" contains, "E" or empty equals, "SW" starts with,
    ''' "EW" ends with, "ENC" equals with the True flag. A code that matches none of these, such as
    ''' "X", adds no criterion and raises no error.
    ''' </summary>
    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            Else
                ' VB's string = treats Nothing as an empty string, so a QueryOption of Nothing
                ' also lands here and produces a plain equality.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", Global.GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            ' An empty code was already taken by the "E" branch above, so only
                            ' "ENC" reaches this call.
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Takes no input and has no guard, so each call adds an IS NULL test; calling it twice adds
    ''' two identical criteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD_IsNull()

        m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNull)

    End Sub
#End Region
#Region "BEGIN Name_TX"
    ''' <summary>
    ''' The Name_TX methods follow the same pattern as the code column above, with the same
    ''' blank-input skip and the untrimmed value passed on.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)

        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Same option codes as the code-column dispatcher. For example, ("Smith", "SW") adds a
    ''' starts-with test, while ("Smith", "sw") matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Name_TX", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Name_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Adds an IS NULL test on Name_TX with no input check.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNull)

    End Sub
#End Region
#Region "BEGIN Creat_DT"
    ''' <summary>
    ''' IsDate is tested before CDate so text such as "abc" is skipped instead of making CDate
    ''' throw. The value keeps its time part here; SetWhere_Creat_DT_DateTrunc is the variant that
    ''' sets TruncDate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", Global.GalriVik.DataqueryOps._Equals)

        End If
    End Sub


    ''' <summary>
    ''' Two-argument overload that forwards with TruncDateField set to True, so callers who omit the
    ''' flag get truncated date comparisons.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Just default to Truncating the time values.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds either a Between or an equality criterion from two date strings. Only StartValue is
    ''' required; what happens to EndValue decides which criterion is built.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A blank StartValue adds nothing, even when EndValue holds a valid date, so an open-ended
        ' "up to" range cannot be expressed through this method.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then


            ' IsDate returns False for Nothing and for blank text, so an end box left empty sends
            ' control to the equality fallback below instead of failing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The criterion is filled in through the object NewQueryCriteria returns rather
                ' than through AddCriteria, which is what lets the end value and TruncDate be set
                ' alongside the start value.
                With m_DataQuery.NewQueryCriteria

                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = Global.GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' Fallback when EndValue is missing or unparseable: a valid start with an empty
                ' end becomes an equality test on the start date, still honouring TruncDateField.
                ' A start that is not a date adds nothing at all.
                If IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria

                        .colname = "Creat_DT"
                        .value = CDate(StartValue)
                        .op = Global.GalriVik.DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the Equals method above but always sets TruncDate to True, for matching on the day
    ''' regardless of the stored time.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = Global.GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than a string, so there is nothing to parse and no guard; every call
    ''' adds a greater-than test.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", Global.GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds an IS NULL test with the "DateTime" type and no input check.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", Global.GalriVik.DataqueryOps.IsNull)

    End Sub
#End Region
#Region "BEGIN Creat_BY"
    ''' <summary>
    ''' Creat_BY uses the same string operators and blank-input skip as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", Global.GalriVik.DataqueryOps._Equals)

        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", Global.GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", Global.GalriVik.DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Same code dispatch as the other text columns; an unknown code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", Global.GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Creat_BY", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Creat_BY", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Creat_BY", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Adds an IS NULL test on Creat_BY with no input check.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNull)

    End Sub
#End Region
#Region "BEGIN Mod_DT"
    ''' <summary>
    ''' Mirrors the Creat_DT equality method for Mod_DT: text that fails IsDate adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", Global.GalriVik.DataqueryOps._Equals)

        End If
    End Sub


    ''' <summary>
    ''' Defaults TruncDateField to True, as the Creat_DT overload does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Just default to Truncating the time values.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same range rules as the Creat_DT range method: a blank start adds nothing, two valid dates
    ''' give Between, and a missing or unparseable end falls back to equality on the start.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then


            ' Both strings must pass IsDate; if only the start does, the fallback branch builds an
            ' equality test.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria

                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = Global.GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' Reached when EndValue is blank, Nothing or not a date; a start that also fails
                ' IsDate leaves the query unchanged.
                If IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria

                        .colname = "Mod_DT"
                        .value = CDate(StartValue)
                        .op = Global.GalriVik.DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Mod_DT with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = Global.GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' No guard, since the parameter is already a Date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", Global.GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds an IS NULL test on Mod_DT with no input check.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", Global.GalriVik.DataqueryOps.IsNull)

    End Sub
#End Region
#Region "BEGIN Mod_BY"
    ''' <summary>
    ''' Mod_BY follows the same text-column pattern as Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", Global.GalriVik.DataqueryOps._Equals)

        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", Global.GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", Global.GalriVik.DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Same option codes; Nothing or empty for QueryOption gives a plain equality.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", Global.GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Mod_BY", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Mod_BY", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Mod_BY", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Adds an IS NULL test on Mod_BY with no input check.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNull)

    End Sub
#End Region
#Region "BEGIN Activ_YN"
    ''' <summary>
    ''' Activ_YN is handled as a free text column, so the full set of string operators is available
    ''' even though the name suggests a short flag value.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)

        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True)

        End If
    End Sub
    ''' <summary>
    ''' Same dispatch as the other text columns; for example ("Y", "C") adds a contains test with
    ''' the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            Else
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)
                Else
                    If QueryOption = "SW" Then
                        m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
                    Else
                        If QueryOption = "EW" Then
                            m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
                        Else
                            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                                m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
                            End If
                        End If
                    End If
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Adds an IS NULL test on Activ_YN with no input check.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNull)

    End Sub
#End Region
#Region "BEGIN Accounting_Account_ID"
    ''' <summary>
    ''' Only numeric text reaches the database, converted with CDec so the criterion carries a
    ''' Decimal value.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' IsNumeric guards both conversions below, so text such as "12a" is skipped instead of
            ' raising a conversion error.
            If IsNumeric(value) Then
                ' Zero is treated as "no selection": "0" or "0.00" passes IsNumeric but CDbl gives
                ' 0, so no criterion is added.
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Accounting_Account_ID", CDec(value), "Decimal", Global.GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unlike the Equals method, this has no zero filter and passes the original string with the
    ''' "Decimal" type, so "0" adds a greater-than-zero test.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Accounting_Account_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IS NULL test with the "Decimal" type, with no input check.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_ID_IsNull()

        m_DataQuery.AddCriteria("Accounting_Account_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.IsNull)

    End Sub
#End Region
End Class
