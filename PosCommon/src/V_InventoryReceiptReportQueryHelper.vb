' Collects filter conditions for a report over inventory receipt rows. Each public SetWhere_
' method checks its input and, if the input passes, hands one condition on one named column to the
' query object reached through m_DataQuery (or Me.DataQuery). This class does not declare that
' object itself. The calls are independent and may be made in any order or combination. Each
' accepted call contributes another condition, and a call whose input fails its check contributes
' nothing. Numeric columns are tagged "Decimal", text columns "String" and the receipt date
' "DateTime". Most methods go through AddCriteria, while the list, range and truncated-date
' methods fill in the object returned by NewQueryCriteria directly.
Imports GalriVik
''' <summary>
''' No method here reads rows or runs the query. Every member only adds conditions to the inherited
''' query, so the class keeps no state of its own beyond what that query holds.
''' </summary>
Public Class V_InventoryReceiptReportQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "Inventory_Receive_ID Handlers"
    ''' <summary>
    ''' Adds an equality test on Inventory_Receive_ID from text input. "42" becomes Decimal 42,
    ''' while "0", "0.00" and "abc" add nothing. A value of zero is therefore never filtered through
    ''' this method. A negative value such as "-3" is nonzero and is accepted.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_Equals(ByVal value As String)
        ' The checks are ordered so each protects the next. The Nothing test runs before Trim,
        ' which would throw on Nothing. IsNumeric runs before CDbl, so non-numeric text is
        ' rejected instead of raising a conversion error. Whitespace-only input is treated the
        ' same as empty.
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            ' CDec converts the text before it is stored. A digit string long enough to pass
            ' IsNumeric and CDbl but exceed the Decimal range still makes CDec throw here.
            m_DataQuery.AddCriteria("Inventory_Receive_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the equality method, this one does not exclude zero, so "0" yields a
    ''' greater-than-zero condition. The original string, including any surrounding spaces, is
    ''' passed as the value instead of a converted Decimal. Only the "Decimal" tag signals the type.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Inventory_Receive_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at values.Count, and an empty list adds nothing. The entries stay
    ''' strings even though the column is numeric, and no DataType is set on this criterion.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            ' The criterion is obtained from Me.DataQuery rather than m_DataQuery and is then
            ' configured in place. No AddCriteria call follows the assignments below.
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Inventory_Receive_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' String.Empty fills the value slot because a null test has no operand. There is no guard, so
    ''' every call passes one more null condition.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Inventory_Receive_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Inventory_Receive_DT Handlers"
    ''' <summary>
    ''' Both a Nothing check and IsDate gate the CDate call, so unparseable text adds nothing.
    ''' Unlike the range and DateTrunc methods, this path leaves TruncDate untouched and sends the
    ''' full parsed date and time.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("Inventory_Receive_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Convenience overload that always requests truncation by passing True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call SetWhere_Inventory_Receive_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Builds one condition from a start/end pair using this decision table. A blank or Nothing
    ''' start adds nothing. Both values parsing gives Between. Only the start parsing gives an
    ''' equality on the start. A start that fails IsDate adds nothing, even when the end is valid.
    ''' For example, a valid start with end "abc" produces an equality on the start date alone.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        'If no start value do nothing
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
        Else
            ' IsDate returns False for Nothing, so a Nothing EndValue drops into the start-only
            ' branch instead of failing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Inventory_Receive_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    ' The Between branch sets value, Endvalue, op and TruncDate but no DataType.
                    ' The start-only branch below does set "DateTime".
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField

                End With
            Else
                'If only the start value is valid, just use the equals condition
                If IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Inventory_Receive_DT"
                        .value = CDate(StartValue)
                        .op = DataqueryOps._Equals
                        ' TruncDateField is carried into the fallback equality too, so the
                        ' two-argument overload also truncates when only the start date is usable.
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Behaves like the range method called with an unusable end value and truncation on. It
    ''' produces a single equality on the parsed date with TruncDate forced to True, whatever the
    ''' caller prefers.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_DateTrunc(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value)) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Inventory_Receive_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes an already typed Date, so there is no parsing or validation. A default Date value is
    ''' passed through like any other. The comparison is strict, so a row equal to the value is not
    ''' matched.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Inventory_Receive_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Pairing this with the GreaterThan method gives an open interval that excludes both ends.
    ''' This differs from the single Between criterion built by the range method.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Inventory_Receive_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Like the other null tests, this needs no input and adds a condition on every call.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_IsNull()
        m_DataQuery.AddCriteria("Inventory_Receive_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Inventory_Receive_DT_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Receive_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "PO_No_TX Handlers"
    ''' <summary>
    ''' Only the trimmed copy is tested for emptiness. The untrimmed value is what goes to
    ''' AddCriteria, so " PO1 " is compared with its spaces intact.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The only difference between this and the Equals-style calls is the operator plus the
    ''' trailing True argument. StartsWith, EndsWith and EqualsNoCase pass the same True.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_PO_No_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_PO_No_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator as SetWhere_PO_No_TX_Equals. The trailing True argument is the only thing that
    ''' separates the two.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the operator from a short code. "C" gives Contains, "E" or "" gives plain Equals,
    ''' "SW" gives StartsWith, "EW" gives EndsWith and "ENC" gives Equals with True. In VB, a
    ''' Nothing string compares equal to "", so a Nothing QueryOption also takes the plain Equals
    ''' path. Any other code, such as "X", adds no condition.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                ' Because the earlier "E" branch already matches "", only the exact code "ENC"
                ' reaches this line.
                m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Matches PO_No_TX against a fixed set of strings. Passing Nothing fails at Count, and an
    ''' empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "PO_No_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_PO_No_TX_IsNull()
        m_DataQuery.AddCriteria("PO_No_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_PO_No_TX_IsNotNull()
        m_DataQuery.AddCriteria("PO_No_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Receive_Status Handlers"
    ''' <summary>
    ''' Exact match on Receive_Status using the caller's text as given. A blank or whitespace-only
    ''' status adds nothing, so this cannot be used to look for empty statuses. The null-test
    ''' methods cover missing values.
    ''' </summary>
    Public Sub SetWhere_Receive_Status_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Receive_Status", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes the trailing True that every partial-match and EqualsNoCase call here uses. Only
    ''' plain Equals omits it.
    ''' </summary>
    Public Sub SetWhere_Receive_Status_Contains(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Receive_Status", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Receive_Status_StartsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Receive_Status", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Receive_Status_EndsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Receive_Status", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EqualsNoCase and Equals send the same operator. The added True argument is what
    ''' distinguishes them in the query.
    ''' </summary>
    Public Sub SetWhere_Receive_Status_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Receive_Status", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other dispatch methods. The value check runs first, so a blank value
    ''' adds nothing whatever the code. A valid value with an unrecognised code also adds nothing.
    ''' </summary>
    Public Sub SetWhere_Receive_Status(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Receive_Status", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Receive_Status", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Receive_Status", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Receive_Status", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Receive_Status", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds an InQuery criterion for Receive_Status from the given strings. The method neither
    ''' trims the entries nor removes duplicates.
    ''' </summary>
    Public Sub SetWhere_Receive_Status_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Receive_Status"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Receive_Status with an empty placeholder value. Its IsNotNull partner below
    ''' mirrors it exactly.
    ''' </summary>
    Public Sub SetWhere_Receive_Status_IsNull()
        m_DataQuery.AddCriteria("Receive_Status", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Receive_Status_IsNotNull()
        m_DataQuery.AddCriteria("Receive_Status", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Vendor_ID Handlers"
    ''' <summary>
    ''' Zero is treated as "no filter", so "0" on Vendor_ID adds nothing. A fractional value such as
    ''' "2.5" passes the checks and is stored as Decimal 2.5.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any numeric text, zero included, and forwards the string without converting it.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The Vendor_ID entries are placed in StaticInValues as strings. Numeric interpretation is
    ''' left to the query object.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Vendor_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Vendor_Name_TX Handlers"
    ''' <summary>
    ''' Non-blank Vendor_Name_TX text is forwarded untrimmed as an exact match. Leading or trailing
    ''' spaces become part of the comparison.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring search on Vendor_Name_TX with the extra True argument. A whitespace-only term is
    ''' refused by the Trim check before it reaches the query.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on QueryOption for Vendor_Name_TX. For example, ("Acme", "SW") adds a StartsWith
    ''' condition, and ("Acme", Nothing) adds a plain equality.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The Vendor_Name_TX list is assigned as given. A list with one entry still produces an
    ''' InQuery criterion rather than an equality.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Vendor_Name_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Color_Name_TX Handlers"
    ''' <summary>
    ''' Exact Color_Name_TX match without the trailing True. Use SetWhere_Color_Name_TX_EqualsNoCase
    ''' to send the variant that includes it.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Color_Name_TX dispatch. An empty QueryOption and a Nothing QueryOption both end in the plain
    ''' Equals branch, never the "ENC" branch.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list raises an exception here, since Count is read before any other check.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Color_Name_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Color_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Color_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Cost_NR Handlers"
    ''' <summary>
    ''' A zero cost cannot be selected through this method, because "0" is dropped by the nonzero
    ''' test. An IN_List containing "0" still reaches zero-cost rows. GreaterThan with "0" selects
    ''' strictly positive costs.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Cost threshold forwarded as raw text. For example, "-1" is numeric and yields a
    ''' greater-than-minus-one condition.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The cost values stay strings, so text such as "abc" is not screened out here the way
    ''' IsNumeric screens the single-value methods.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Cost_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Inventory_Receive_Dtl_ID Handlers"
    ''' <summary>
    ''' Same zero-skipping equality rule as the other numeric columns, applied to
    ''' Inventory_Receive_Dtl_ID.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the equality method, this has no nonzero test. "0" here yields a
    ''' strictly-greater-than-zero condition on Inventory_Receive_Dtl_ID.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Inventory_Receive_Dtl_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Inventory_Receive_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Inventory_Receive_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Receive_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "ItemNum Handlers"
    ''' <summary>
    ''' ItemNum is handled as text, so "007" is sent as "007" and is not converted to a number.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' ItemNum dispatch. ("12", "EW") adds an EndsWith condition, ("12", "ENC") adds Equals with
    ''' True, and ("", "C") adds nothing because the value check comes first.
    ''' </summary>
    Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The ItemNum list is neither validated nor trimmed. Each entry is passed as supplied.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "ItemNum"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_ItemNum_IsNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_ItemNum_IsNotNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Item_ID Handlers"
    ''' <summary>
    ''' Item_ID equality. A text such as "1,000" is passed to IsNumeric and CDec, and whether it is
    ''' accepted depends on the current culture's number rules.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Item_ID with the unconverted string, after only an IsNumeric check.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Item_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Location_ID Handlers"
    ''' <summary>
    ''' Zero is skipped for Location_ID, as for every numeric equality method here, so no condition
    ''' is added for "0".
    ''' </summary>
    Public Sub SetWhere_Location_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Location_ID_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The Location_ID list creates its criterion only when it has at least one entry.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Location_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Name_TX Handlers"
    ''' <summary>
    ''' Exact Name_TX match. The Trim is used only for the emptiness test and is not applied to the
    ''' value that is sent.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The dispatch for Name_TX checks codes in this order: C, E/empty, SW, EW, ENC. The first
    ''' match wins, and an unlisted code falls through without adding anything.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An InQuery on Name_TX that keeps the list entries exactly as given.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Name_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Size_TX Handlers"
    ''' <summary>
    ''' Size_TX is compared as text, so "10" and "10.0" are different values for this match.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Size_TX dispatch. ("M", "E") and ("M", "") produce the same plain equality.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A null list throws at the Count check, and an empty one adds no Size_TX condition.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Size_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Style_TX Handlers"
    ''' <summary>
    ''' Exact Style_TX match, skipped when the input is Nothing, empty or only spaces.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Style_TX dispatch. A value of only spaces is rejected before the code is looked at.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The Style_TX strings are handed over without any DataType being set on this criterion.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Style_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "VendorPartNo Handlers"
    ''' <summary>
    ''' VendorPartNo is matched as text with its original spacing preserved.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' VendorPartNo dispatch with the shared code table. A lowercase code such as "c" does not
    ''' equal "C" under binary string comparison and would add nothing.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A list of VendorPartNo strings becomes one InQuery criterion, regardless of how many entries
    ''' the list holds.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "VendorPartNo"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_IsNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_VendorPartNo_IsNotNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Mfg_Name_Tx Handlers"
    ''' <summary>
    ''' Exact match on Mfg_Name_Tx. Note the lowercase "x" in this column name, which differs from
    ''' the other *_TX columns and is passed exactly as written.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_Tx_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mfg_Name_Tx_Contains(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mfg_Name_Tx_StartsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mfg_Name_Tx_EndsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mfg_Name_Tx_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Mfg_Name_Tx dispatch. An "ENC" code adds Equals with True, while "E" adds Equals without it.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_Tx(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The Mfg_Name_Tx entries are placed in StaticInValues unmodified.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_Tx_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Mfg_Name_Tx"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mfg_Name_Tx_IsNull()
        m_DataQuery.AddCriteria("Mfg_Name_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_Name_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Name_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Location_Name_TX Handlers"
    ''' <summary>
    ''' Exact Location_Name_TX match. This is a text column, separate from the numeric Location_ID
    ''' filters.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Location_Name_TX dispatch. An unrecognised code leaves the query unchanged, with no error or
    ''' fallback.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An InQuery on Location_Name_TX. It adds nothing if the list is empty.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Location_Name_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Location_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Warehouse_Name_TX Handlers"
    ''' <summary>
    ''' Exact Warehouse_Name_TX match, applied only to non-blank input.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Warehouse_Name_TX dispatch. A Nothing value returns immediately, before QueryOption is
    ''' compared.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim))) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The Warehouse_Name_TX list is used only when it has entries, and it throws if it is Nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Warehouse_Name_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Qty_NR Handlers"
    ''' <summary>
    ''' A quantity of zero cannot be matched here, because "0" is skipped. A negative quantity such
    ''' as "-2" passes and becomes Decimal -2.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Qty_NR with no nonzero test. "0" yields a greater-than-zero condition on the
    ''' unconverted string.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing) AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Qty_NR list values are strings with no numeric check, in contrast to the IsNumeric gate on
    ''' the single-value methods.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        'Add the values to the query
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = Me.DataQuery.NewQueryCriteria
            crit.colname = "Qty_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Selects rows whose Qty_NR is null, using String.Empty as the unused value.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The counterpart of the null test. It adds a not-null condition on Qty_NR on every call.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

End Class
