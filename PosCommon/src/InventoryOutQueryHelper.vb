' Builds filter criteria on the m_DataQuery object inherited from BaseQueryHelper, one column per
' method family, from loosely typed input that usually arrives as strings. Each SetWhere method
' checks its input (not null, not blank, numeric or date where needed), converts it to the type
' named beside the column (Decimal, DateTime or String) and adds one criterion with a comparison
' operator. Input that fails a check is dropped silently, so that filter is simply not applied and
' no error reaches the caller. Calls add up: every accepted call adds another criterion and
' nothing here removes one, so the result depends on which methods were called on the same
' instance. Date ranges and truncated-date matches fill in an object from NewQueryCriteria instead
' of calling AddCriteria, because they need an end value or the TruncDate flag.
Imports GalriVik
''' <summary>
''' Keeps no state of its own; every method writes into the inherited m_DataQuery, and the column
''' names are passed on as the literal strings written here.
''' </summary>
Public Class InventoryOutQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' The three nested checks run in this order so that Trim never sees Nothing and CDbl never
    ''' sees non-numeric text; input that fails any of them adds nothing.
    ''' </summary>
    Public Sub SetWhere_Inventory_Out_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    ' Zero counts as "no filter": "0" or "0.00" passes IsNumeric, but CDbl gives 0
                    ' and nothing is added, so this method can never search for an ID of zero.
                    If CDbl(value) <> 0 Then
                        ' CDec makes the criterion carry a Decimal, so " 42 " is stored as 42;
                        ' IsNumeric and CDec both accept the surrounding spaces.
                        Me.m_DataQuery.AddCriteria("Inventory_Out_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals form, zero passes and the text goes on unconverted, labelled Decimal; "0"
    ''' therefore adds Inventory_Out_ID greater than zero, and " 5" keeps its space.
    ''' </summary>
    Public Sub SetWhere_Inventory_Out_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Inventory_Out_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Needs no input: String.Empty fills the value slot for the IsNull operator, and calling it
    ''' twice adds two identical criteria.
    ''' </summary>
    Public Sub SetWhere_Inventory_Out_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Inventory_Out_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same gate chain as the Inventory_Out_ID version, applied to Inventory_In_ID: null, blank,
    ''' non-numeric and zero input are all ignored.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Inventory_In_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes the raw numeric text for Inventory_In_ID, with neither the zero check nor the CDec
    ''' conversion that the Equals form applies.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Inventory_In_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a separate is-null criterion even if an Equals or GreaterThan filter on Inventory_In_ID
    ''' was added earlier.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Inventory_In_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Exact match on Qty_NR; because zero is skipped, asking for a quantity of exactly 0 leaves
    ''' this column unfiltered.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    ' Only an exact zero after CDbl is rejected, so "-3" still adds Qty_NR equal
                    ' to -3.
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts "0" here, which gives Qty_NR greater than zero; the text is passed untrimmed and
    ''' unconverted.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an is-null test on Qty_NR with an empty placeholder value, regardless of any other
    ''' Qty_NR filter already added.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Filters Sale_Dtl_ID through the same null, blank, numeric and non-zero gates; "12.0" becomes
    ''' 12 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Sale_Dtl_ID keeps the caller's text as given once IsNumeric accepts it.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Is-null test on Sale_Dtl_ID, with String.Empty as the value.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Exact DateTime match on Inventory_Out_DT; IsDate gates CDate so that unparsable text is
    ''' dropped instead of throwing, and unlike DateTrunc this path leaves TruncDate unset.
    ''' </summary>
    Public Sub SetWhere_Inventory_Out_DT_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsDate(value) Then
                    Me.m_DataQuery.AddCriteria("Inventory_Out_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The two-argument overload fixes TruncDateField to True, so it behaves exactly like passing
    ''' True to the three-argument form.
    ''' </summary>
    Public Sub SetWhere_Inventory_Out_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Inventory_Out_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Picks a Between criterion or a single-date Equals criterion depending on which strings parse
    ''' as dates; StartValue is required, so a valid EndValue with a blank StartValue adds nothing.
    ''' </summary>
    Public Sub SetWhere_Inventory_Out_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If Not StartValue Is Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim()) Then
                ' IsDate(Nothing) is False, so a null EndValue falls through to the single-date
                ' branch instead of failing.
                If Microsoft.VisualBasic.IsDate(StartValue) AndAlso Microsoft.VisualBasic.IsDate(EndValue) Then

                    ' Fills in the object returned by NewQueryCriteria field by field: Value takes
                    ' the start and Endvalue the end, in the order given, without swapping.
                    With Me.m_DataQuery.NewQueryCriteria
                        .colname = "Inventory_Out_DT"
                        .Value = CDate(StartValue)
                        .Endvalue = CDate(EndValue)
                        .Op = GalriVik.DataqueryOps.Between
                        .TruncDate = TruncDateField
                    End With
                    ' Returning here stops the fallback below from also adding an Equals criterion
                    ' for the same start date.
                    Return
                End If
                ' Reached only when EndValue is missing or does not parse: a valid start with the
                ' end "abc" gives Inventory_Out_DT equal to the start date, using the caller's
                ' TruncDate choice.
                If Microsoft.VisualBasic.IsDate(StartValue) Then
                    With Me.m_DataQuery.NewQueryCriteria
                        .colname = "Inventory_Out_DT"
                        .Value = CDate(StartValue)
                        .Op = GalriVik.DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same criterion as the range method's fallback branch, but TruncDate is always True whatever
    ''' the caller wants.
    ''' </summary>
    Public Sub SetWhere_Inventory_Out_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsDate(value) Then
                    With Me.m_DataQuery.NewQueryCriteria
                        .colname = "Inventory_Out_DT"
                        .Value = CDate(value)
                        .Op = GalriVik.DataqueryOps._Equals
                        .TruncDate = True
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes an already typed Date, so no parsing or blank check happens; any Date, including the
    ''' default value, is added as given.
    ''' </summary>
    Public Sub SetWhere_Inventory_Out_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Inventory_Out_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Is-null test on Inventory_Out_DT; the DateTime type name goes along with the empty
    ''' placeholder.
    ''' </summary>
    Public Sub SetWhere_Inventory_Out_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Inventory_Out_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Creat_DT counterpart of the Inventory_Out_DT exact match; text that does not parse adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsDate(value) Then
                    Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets truncation to True for Creat_DT ranges when the caller gives no choice.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Branches the same way as the Inventory_Out_DT range: both dates valid gives Between, only
    ''' the start valid gives Equals, a blank or null start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If Not StartValue Is Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim()) Then
                If Microsoft.VisualBasic.IsDate(StartValue) AndAlso Microsoft.VisualBasic.IsDate(EndValue) Then

                    With Me.m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .Value = CDate(StartValue)
                        .Endvalue = CDate(EndValue)
                        .Op = GalriVik.DataqueryOps.Between
                        .TruncDate = TruncDateField
                    End With
                    Return
                End If
                ' Fallback for an end date that is absent or does not parse; the start alone
                ' becomes an equality test.
                If Microsoft.VisualBasic.IsDate(StartValue) Then
                    With Me.m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .Value = CDate(StartValue)
                        .Op = GalriVik.DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always sets TruncDate to True on a Creat_DT equality, unlike SetWhere_Creat_DT_Equals, which
    ''' goes through AddCriteria without the flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsDate(value) Then
                    With Me.m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .Value = CDate(value)
                        .Op = GalriVik.DataqueryOps._Equals
                        .TruncDate = True
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' No validation, because the parameter is already a Date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' String equality on Creat_BY; the blank test uses a trimmed copy, but the untrimmed text is
    ''' what gets matched, so " ab" keeps its leading space.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase on Creat_BY all pass True as the fifth
    ''' AddCriteria argument, which the plain Equals call leaves out.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Creat_BY_Equals only by that trailing True; the operator is the same
    ''' _Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on a short option code: "C" contains, "E" or empty plain equals, "SW"
    ''' starts-with, "EW" ends-with, "ENC" equals with the trailing True; any other code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Codes are compared whole with =, so a padded code such as " C" matches no
                ' branch.
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Is-null test on Creat_BY, with the String type name and an empty value.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Exact Mod_DT match through AddCriteria; text that is not a date is ignored.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsDate(value) Then
                    Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Two-argument Mod_DT range, truncation on by default.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Mod_DT range with the same three outcomes as the other date ranges: Between, single-date
    ''' Equals, or nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If Not StartValue Is Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim()) Then
                If Microsoft.VisualBasic.IsDate(StartValue) AndAlso Microsoft.VisualBasic.IsDate(EndValue) Then

                    With Me.m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .Value = CDate(StartValue)
                        .Endvalue = CDate(EndValue)
                        .Op = GalriVik.DataqueryOps.Between
                        .TruncDate = TruncDateField
                    End With
                    ' Without this Return the single-date branch would add a second criterion for
                    ' the same start.
                    Return
                End If
                ' Only an unparsable or missing end date gets here.
                If Microsoft.VisualBasic.IsDate(StartValue) Then
                    With Me.m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .Value = CDate(StartValue)
                        .Op = GalriVik.DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mod_DT equality with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsDate(value) Then
                    With Me.m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .Value = CDate(value)
                        .Op = GalriVik.DataqueryOps._Equals
                        .TruncDate = True
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds Mod_DT greater than the given Date with no checks.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Is-null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Case as given: no trailing True, unlike the EqualsNoCase and partial-match variants below.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Partial match on Mod_BY, with the trailing True as for Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same _Equals operator as SetWhere_Mod_BY_Equals, plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_Creat_BY, applied to Mod_BY; unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Is-null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Activ_YN is handled as free text: nothing limits input to particular letters, so "yes" is
    ''' matched as given.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Partial matching on Activ_YN works as for the user columns, with the same trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Option-code dispatcher for Activ_YN, with the same codes and fallthrough as the Creat_BY and
    ''' Mod_BY versions.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Is-null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Transfer_Dtl_ID equality; zero, blank and non-numeric input add nothing, other numbers go
    ''' through CDec.
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Transfer_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Transfer_Dtl_ID, with text passed as given and zero allowed.
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Transfer_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Is-null test on Transfer_Dtl_ID.
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Transfer_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Inventory_Adjust_Dtl_ID equality with the usual numeric and non-zero gates.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_Dtl_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Inventory_Adjust_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Raw text for Inventory_Adjust_Dtl_ID, so "0" adds a greater-than-zero criterion.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_Dtl_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Inventory_Adjust_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Is-null test on Inventory_Adjust_Dtl_ID.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Inventory_Adjust_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Inventory_Count_Dtl_ID equality; "0" is skipped, "7" becomes 7 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_Dtl_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Inventory_Count_Dtl_ID, unconverted text.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_Dtl_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Is-null test on Inventory_Count_Dtl_ID.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mfg_Order_Dtl_ID equality behind the null, blank, numeric and zero checks.
    ''' </summary>
    Public Sub SetWhere_Mfg_Order_Dtl_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Mfg_Order_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Mfg_Order_Dtl_ID, text passed as given.
    ''' </summary>
    Public Sub SetWhere_Mfg_Order_Dtl_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Mfg_Order_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Is-null test on Mfg_Order_Dtl_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_Order_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Mfg_Order_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Inventory_Receive_Dtl_ID equality; only non-zero numeric text adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Inventory_Receive_Dtl_ID, zero allowed.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Is-null test on Inventory_Receive_Dtl_ID.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Lot_Dtl_ID equality, following the same gate chain as every other ID column here.
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Lot_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Lot_Dtl_ID, with the raw numeric string as the value.
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If Microsoft.VisualBasic.IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Lot_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Is-null test on Lot_Dtl_ID, added alongside any earlier Lot_Dtl_ID criterion.
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Lot_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
End Class
