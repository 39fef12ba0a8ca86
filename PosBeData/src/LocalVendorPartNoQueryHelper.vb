' Turns caller-supplied filter strings into criteria on the inherited m_DataQuery, with one group
' of SetWhere methods per column, named by the Column Name comments above each group. Text columns
' get exact, substring, prefix, suffix, flagged-exact, option-code and IsNull filters. Decimal
' columns get nonzero-exact, greater-than and IsNull filters, and datetime columns get exact,
' range, truncated-day, greater-than and IsNull filters. Apart from the IsNull and Date-typed
' GreaterThan methods, each method first drops Nothing, blank or whitespace-only input, and
' numeric and date methods also drop text that IsNumeric or IsDate rejects, so an unfilled form
' field contributes no criterion. The methods share only m_DataQuery and may be called in any
' order, each accepted call building onto the same query object.
Imports GalriVik

''' <summary>
''' Declares no fields, so the only state is m_DataQuery from BaseQueryHelper. Criteria from
''' separate calls pile up in that one object, and calling the same method twice passes its
''' criterion twice.
''' </summary>
Public Class LocalVendorPartNoQueryHelper

    Inherits BaseQueryHelper

    ' Column Name: Part_ID   Column Type: decimal
    Public Sub SetWhere_Part_ID_Equals(ByVal value As String)

        ' Four guards run in order: not Nothing, not blank after Trim, IsNumeric, and nonzero
        ' through CDbl. AndAlso short-circuits, so Trim never runs on Nothing and CDbl never runs
        ' on text IsNumeric refused. Zero counts as no filter, so "0" and "0.00" add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec converts the original untrimmed text, so " 42 " passes IsNumeric and becomes
            ' 42D. The criterion therefore carries a Decimal, matching the "Decimal" type name
            ' beside it.
            m_DataQuery.AddCriteria("Part_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Part_ID_GreaterThan(ByVal value As String)

        ' Unlike the Equals filter, there is no zero test here. An input of "0" passes and yields
        ' Part_ID greater than 0.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            ' The checked string itself goes to AddCriteria under the "Decimal" type name, with no
            ' CDec conversion in this method, which differs from the Equals filter above.
            m_DataQuery.AddCriteria("Part_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Part_ID_IsNull()
        ' Takes no input and has no guard, so every call passes an IsNull criterion for Part_ID,
        ' including repeated calls.
        m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ' Column Name: VendorPartNo   Column Type: nvarchar
    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)

        ' Whitespace-only input is refused, but the value handed on is not trimmed. " AB1 " is
        ' therefore matched with its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Passes no fifth argument. SetWhere_VendorPartNo_EqualsNoCase differs from this call
            ' only by adding True.
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True is passed by the Contains, StartsWith, EndsWith and EqualsNoCase
            ' filters of every text column in this class, but never by the plain Equals filters.
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same guard as Contains. Only the operator changes to StartsWith, and the flag stays
            ' True.
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The EndsWith form keeps the same value rule: a non-blank untrimmed string and the
            ' True flag.
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Uses the _Equals operator like SetWhere_VendorPartNo_Equals, but adds True as the
            ' fifth argument, which is the only difference between the two.
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps an option code to one filter: C to Contains, E or empty to plain Equals, SW to
    ''' StartsWith, EW to EndsWith and ENC to flagged Equals. Each branch returns right after its
    ''' call, so at most one criterion is added. A code outside this set, such as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value is checked before the code is read, so a blank value adds nothing whatever
            ' QueryOption holds.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            ' VB's = treats Nothing as equal to "", so a Nothing QueryOption also lands in this
            ' unflagged Equals branch.
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' An empty code has already been taken by the E test above, so this branch is reached
            ' only by "ENC".
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_VendorPartNo_IsNull()
        ' Unconditional. It ignores any value filters already set on VendorPartNo and simply
        ' passes one more criterion.
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' Column Name: Item_ID   Column Type: decimal
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)

        ' Negative numbers pass these guards. "-5" gives CDbl -5, which is nonzero, so Item_ID =
        ' -5 is added; only a value equal to zero is skipped.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The Decimal comes from CDec on the unchanged input string, after IsNumeric has
            ' already accepted it.
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)

        ' Only presence and IsNumeric are checked, so zero and negative bounds such as "-1" are
        ' accepted.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            ' Like the other GreaterThan filters on decimal columns, it hands on the string rather
            ' than a converted Decimal.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        ' Callable with no input at all. The Item_ID IsNull criterion is added every time.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ' Column Name: Vendor_ID   Column Type: decimal
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)

        ' Fractions are not refused. "7.5" passes IsNumeric and is nonzero, so it becomes 7.5D
        ' with no integer check.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The _Equals operator here takes a Decimal value, while the GreaterThan companion
            ' passes text.
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)

        ' A bound of "0" is kept here, though the Equals filter above would discard it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            ' The value goes on as the caller's string under the "Decimal" type name.
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Vendor_ID_IsNull()
        ' Adds the Vendor_ID IsNull criterion with no checks.
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ' Column Name: Min_Qty_NR   Column Type: nvarchar
    Public Sub SetWhere_Min_Qty_NR_Equals(ByVal value As String)

        ' The criterion is typed "String" and the value never passes through IsNumeric, so "abc"
        ' is accepted. "10" and "10.0" are also different filter values.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Min_Qty_NR", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Min_Qty_NR_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Substring form with the True flag. Its only input rule is a non-blank value.
            m_DataQuery.AddCriteria("Min_Qty_NR", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Min_Qty_NR_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith on Min_Qty_NR. The text is handed on untrimmed, so leading spaces count.
            m_DataQuery.AddCriteria("Min_Qty_NR", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Min_Qty_NR_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' EndsWith on Min_Qty_NR, gated by the same non-blank check.
            m_DataQuery.AddCriteria("Min_Qty_NR", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Min_Qty_NR_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Flagged exact match. It mirrors the Equals filter above except for the True
            ' argument.
            m_DataQuery.AddCriteria("Min_Qty_NR", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher with the same codes as the other text columns. For example, ("5", "SW") adds a
    ''' StartsWith filter and returns, while ("5", "sw2") matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A blank value stops here before any code is compared.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Min_Qty_NR", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            ' A QueryOption of Nothing or "" picks this unflagged Equals, the same path as "E".
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Min_Qty_NR", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Min_Qty_NR", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Min_Qty_NR", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Only "ENC" can arrive here, since "" was consumed by the earlier E test.
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Min_Qty_NR", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_Min_Qty_NR_IsNull()
        ' Applies the Min_Qty_NR IsNull criterion with no arguments or checks.
        m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' Column Name: Order_Qty_NR   Column Type: nvarchar
    Public Sub SetWhere_Order_Qty_NR_Equals(ByVal value As String)

        ' Order_Qty_NR is filtered as text under the "String" type, so "12" matches as a string
        ' and no numeric check is made.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Order_Qty_NR", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Order_Qty_NR_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains on Order_Qty_NR with the flag set. Whitespace-only input adds nothing.
            m_DataQuery.AddCriteria("Order_Qty_NR", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Order_Qty_NR_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' StartsWith with the True flag, after the same presence check.
            m_DataQuery.AddCriteria("Order_Qty_NR", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Order_Qty_NR_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' EndsWith with the True flag, after the same presence check.
            m_DataQuery.AddCriteria("Order_Qty_NR", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Order_Qty_NR_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact match with the flag. It is the only difference from
            ' SetWhere_Order_Qty_NR_Equals.
            m_DataQuery.AddCriteria("Order_Qty_NR", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks one Order_Qty_NR filter by code. A value of " " adds nothing under any code, because
    ''' the Trim check comes first.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' C means Contains. The early Return keeps later tests from adding a second criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Order_Qty_NR", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            ' E and an empty or Nothing option both give plain Equals with no flag.
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Order_Qty_NR", value, "String", DataqueryOps._Equals)
                Return
            End If
            ' SW for StartsWith, flagged.
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Order_Qty_NR", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            ' EW for EndsWith, flagged.
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Order_Qty_NR", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Reached only with "ENC", which gives the flagged Equals.
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Order_Qty_NR", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_Order_Qty_NR_IsNull()
        ' No guard; every call adds Order_Qty_NR IsNull.
        m_DataQuery.AddCriteria("Order_Qty_NR", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' Column Name: Creat_DT   Column Type: datetime
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        ' IsDate screens the text before CDate, so CDate, which throws on unparseable text, is
        ' only reached with a parseable string. Unparseable input adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsDate(value) Then
            ' The DateTime from CDate is passed with no truncation flag, in contrast to
            ' SetWhere_Creat_DT_DateTrunc, which sets TruncDate to True.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload fills in TruncDateField as True, so omitting it gives
        ' truncated comparison settings.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds one Creat_DT criterion by filling fields on the object NewQueryCriteria returns,
    ''' rather than calling AddCriteria. With both ends parseable it is Between; with only the start
    ''' parseable it is _Equals on the start date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Only StartValue is tested for blankness. EndValue may be Nothing or blank; IsDate then
        ' refuses it, which sends control to the single-date branch.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both ends parse, so one Between criterion spans them. No comparison of the two dates
            ' is made here, so a start later than the end is stored as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Fields are set one by one on the returned criterion object, which must have come
                ' from NewQueryCriteria on this same m_DataQuery.
                Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                q.colname = "Creat_DT"
                q.value = CDate(StartValue)
                q.Endvalue = CDate(EndValue)
                q.op = DataqueryOps.Between
                ' Carries the caller's TruncDateField, which is True when the two-argument
                ' overload was used.
                q.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                q.colname = "Creat_DT"
                q.value = CDate(StartValue)
                q.op = DataqueryOps._Equals
                q.TruncDate = TruncDateField
                ' This branch sets DataType to "DateTime" on the criterion object, and the Between
                ' branch above does not.
                q.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Equivalent to the single-date branch of the Range method with TruncDateField forced to True.
    ''' It also validates blankness and IsDate first.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            q.colname = "Creat_DT"
            q.value = CDate(value)
            q.op = DataqueryOps._Equals
            ' TruncDate is always True here, which is the one setting this method fixes for the
            ' caller.
            q.TruncDate = True
            q.DataType = "DateTime"
        End If

    End Sub


    ''' <summary>
    ''' Takes a Date rather than a string, so there is nothing to parse or blank-check. A criterion
    ''' is passed on every call, and a default Date argument yields the minimum DateTime value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        ' Adds Creat_DT IsNull unconditionally.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ' Column Name: Creat_BY   Column Type: nvarchar
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        ' Creat_BY filters follow the text-column pattern: a non-blank check, then the untrimmed
        ' value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Substring filter on Creat_BY with the True flag.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Prefix filter on Creat_BY with the True flag.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Suffix filter on Creat_BY with the True flag.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Flagged exact filter on Creat_BY.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven Creat_BY filter. ("ab", "C") adds Contains "ab"; ("ab", Nothing) adds unflagged
    ''' Equals because Nothing compares equal to "".
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' The "" test here is never the match, because the E branch already returned for it.
            ' Only "ENC" reaches this call.
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        ' Adds Creat_BY IsNull every time it is called.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' Column Name: Mod_DT   Column Type: datetime
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        ' Mod_DT exact filter. Text that IsDate refuses is silently dropped, so CDate never sees
        ' it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsDate(value) Then
            ' The parsed DateTime goes to AddCriteria without any truncation setting.
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True before delegating to the three-argument overload below.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Mirrors the Creat_DT range logic for Mod_DT. Between is used when both strings parse, and
    ''' _Equals on the start when only the start does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A blank or Nothing StartValue ends the method with no criterion, even if EndValue is a
        ' valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both strings must satisfy IsDate for the Between form, and CDate then runs on each.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                q.colname = "Mod_DT"
                q.value = CDate(StartValue)
                q.Endvalue = CDate(EndValue)
                q.op = DataqueryOps.Between
                q.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                q.colname = "Mod_DT"
                q.value = CDate(StartValue)
                q.op = DataqueryOps._Equals
                q.TruncDate = TruncDateField
                ' The DataType is set only in this single-date branch, matching the DateTrunc
                ' method.
                q.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Truncated-day equality on Mod_DT. It gives the same result as calling the Mod_DT Range
    ''' method with only a start value and TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim q As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            q.colname = "Mod_DT"
            q.value = CDate(value)
            q.op = DataqueryOps._Equals
            ' Truncation is fixed to True here, whereas the Equals filter passes no such setting.
            q.TruncDate = True
            q.DataType = "DateTime"
        End If

    End Sub


    ''' <summary>
    ''' No validation: any Date, including the type's default, produces a GreaterThan criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        ' Unconditional Mod_DT IsNull.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ' Column Name: Mod_BY   Column Type: nvarchar
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        ' Mod_BY plain equality. Whitespace-only input is refused, but surrounding spaces in real
        ' input are kept.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Mod_BY substring match with the flag.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Mod_BY prefix match with the flag.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Mod_BY suffix match with the flag.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Mod_BY exact match with the flag, its only difference from the Equals filter.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatcher for Mod_BY. At most one criterion is added, and an unrecognised code adds
    ''' none.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            ' An empty or Nothing code selects this unflagged Equals.
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Effectively the ENC branch only.
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        ' Adds Mod_BY IsNull with no checks.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' Column Name: Activ_YN   Column Type: nvarchar
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        ' Activ_YN is filtered as free text. The code enforces no Y/N domain, so any non-blank
        ' string is passed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Substring filter on Activ_YN with the flag.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Prefix filter on Activ_YN with the flag.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Suffix filter on Activ_YN with the flag.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Flagged exact filter on Activ_YN.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Activ_YN by option code. ("Y", "E") adds unflagged Equals; ("Y", "ENC") adds the flagged
    ''' form.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            ' Empty or Nothing codes are treated as E.
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        ' Adds Activ_YN IsNull unconditionally.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' Column Name: Order_YN   Column Type: nvarchar
    Public Sub SetWhere_Order_YN_Equals(ByVal value As String)

        ' Order_YN plain equality. Any non-blank text is accepted; nothing limits it to particular
        ' letters.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Order_YN_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Order_YN substring with the flag.
            m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Order_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Order_YN prefix with the flag.
            m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Order_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Order_YN suffix with the flag.
            m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Order_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Order_YN exact match with the flag.
            m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Order_YN dispatcher, with the same code table and early returns as every other text column
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Order_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Only "ENC" arrives here, because "" was handled by the E test.
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_Order_YN_IsNull()
        ' Adds Order_YN IsNull.
        m_DataQuery.AddCriteria("Order_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' Column Name: Vendor_Name_TX   Column Type: nvarchar
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Vendor_Name_TX exact filter. " Acme" keeps its leading space, since only the check,
            ' not the value, is trimmed.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Vendor name substring match, flagged.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Vendor name prefix match, flagged.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Vendor name suffix match, flagged.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Vendor name flagged exact match.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches a Vendor_Name_TX filter by code. Whitespace-only names add nothing regardless of
    ''' the code.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Reached only for "ENC".
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        ' Adds Vendor_Name_TX IsNull unconditionally.
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' Column Name: Cost_NR   Column Type: nvarchar
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Cost_NR is typed "String" here, with no IsNumeric gate. "9.50" and "9.5" are
            ' distinct filter strings.
            m_DataQuery.AddCriteria("Cost_NR", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Cost_NR_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Cost_NR substring with the flag.
            m_DataQuery.AddCriteria("Cost_NR", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Cost_NR_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Cost_NR prefix with the flag.
            m_DataQuery.AddCriteria("Cost_NR", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Cost_NR_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Cost_NR suffix with the flag.
            m_DataQuery.AddCriteria("Cost_NR", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Cost_NR_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Cost_NR exact with the flag.
            m_DataQuery.AddCriteria("Cost_NR", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Cost_NR filter chosen by code. A code such as "GT" is not in the table and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cost_NR(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cost_NR", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Cost_NR", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Cost_NR", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Cost_NR", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Only "ENC" reaches this flagged equality.
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Cost_NR", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_Cost_NR_IsNull()
        ' Adds Cost_NR IsNull with no arguments.
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ' Column Name: Order_Item_ID   Column Type: decimal
    Public Sub SetWhere_Order_Item_ID_Equals(ByVal value As String)

        ' Order_Item_ID equality needs a nonzero numeric string. "0" is taken as no filter, while
        ' "3" becomes 3D.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec runs only after IsNumeric and the zero test have both passed.
            m_DataQuery.AddCriteria("Order_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Order_Item_ID_GreaterThan(ByVal value As String)

        ' Any numeric string, zero included, becomes a lower bound.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            ' The text goes on unconverted under the "Decimal" type name.
            m_DataQuery.AddCriteria("Order_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Order_Item_ID_IsNull()
        ' Adds Order_Item_ID IsNull unconditionally.
        m_DataQuery.AddCriteria("Order_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ' Column Name: Extra_Cost_NR   Column Type: nvarchar
    Public Sub SetWhere_Extra_Cost_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Extra_Cost_NR is matched as a string, so non-numeric text is accepted here.
            m_DataQuery.AddCriteria("Extra_Cost_NR", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Extra_Cost_NR_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Extra cost substring, flagged.
            m_DataQuery.AddCriteria("Extra_Cost_NR", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Extra_Cost_NR_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Extra cost prefix, flagged.
            m_DataQuery.AddCriteria("Extra_Cost_NR", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Extra_Cost_NR_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Extra cost suffix, flagged.
            m_DataQuery.AddCriteria("Extra_Cost_NR", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Extra_Cost_NR_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Extra cost exact, flagged.
            m_DataQuery.AddCriteria("Extra_Cost_NR", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-based Extra_Cost_NR filter. The first matching code wins, and its Return stops any
    ''' later branch.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Extra_Cost_NR", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Extra_Cost_NR", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Extra_Cost_NR", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Extra_Cost_NR", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Only "ENC" gets this far.
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Extra_Cost_NR", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_Extra_Cost_NR_IsNull()
        ' Adds Extra_Cost_NR IsNull.
        m_DataQuery.AddCriteria("Extra_Cost_NR", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' Column Name: Freight_Cost_NR   Column Type: nvarchar
    Public Sub SetWhere_Freight_Cost_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Freight_Cost_NR exact match as text. A blank string or Nothing adds no criterion.
            m_DataQuery.AddCriteria("Freight_Cost_NR", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Freight_Cost_NR_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Freight cost substring, flagged.
            m_DataQuery.AddCriteria("Freight_Cost_NR", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Freight_Cost_NR_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Freight cost prefix, flagged.
            m_DataQuery.AddCriteria("Freight_Cost_NR", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Freight_Cost_NR_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Freight cost suffix, flagged.
            m_DataQuery.AddCriteria("Freight_Cost_NR", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Freight_Cost_NR_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Freight cost exact, flagged.
            m_DataQuery.AddCriteria("Freight_Cost_NR", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Freight_Cost_NR dispatcher. For example, ("2", "EW") adds a flagged EndsWith "2".
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Freight_Cost_NR", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Freight_Cost_NR", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Freight_Cost_NR", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Freight_Cost_NR", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Effectively reached by "ENC" alone.
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Freight_Cost_NR", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_Freight_Cost_NR_IsNull()
        ' Adds Freight_Cost_NR IsNull without checks.
        m_DataQuery.AddCriteria("Freight_Cost_NR", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' Column Name: Cost_Discount_NR   Column Type: nvarchar
    Public Sub SetWhere_Cost_Discount_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Cost_Discount_NR compared as text, with no numeric parsing.
            m_DataQuery.AddCriteria("Cost_Discount_NR", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Cost_Discount_NR_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Discount substring, flagged.
            m_DataQuery.AddCriteria("Cost_Discount_NR", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Cost_Discount_NR_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Discount prefix, flagged.
            m_DataQuery.AddCriteria("Cost_Discount_NR", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Cost_Discount_NR_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Discount suffix, flagged.
            m_DataQuery.AddCriteria("Cost_Discount_NR", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Cost_Discount_NR_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Discount exact, flagged.
            m_DataQuery.AddCriteria("Cost_Discount_NR", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses a Cost_Discount_NR filter by code. A Nothing code acts like "E".
    ''' </summary>
    Public Sub SetWhere_Cost_Discount_NR(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cost_Discount_NR", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Cost_Discount_NR", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Cost_Discount_NR", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Cost_Discount_NR", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Only "ENC" selects this.
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Cost_Discount_NR", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_Cost_Discount_NR_IsNull()
        ' Adds Cost_Discount_NR IsNull.
        m_DataQuery.AddCriteria("Cost_Discount_NR", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' Column Name: Sugg_Price_NR   Column Type: nvarchar
    Public Sub SetWhere_Sugg_Price_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Sugg_Price_NR exact, as text. The value is handed on exactly as supplied once it is
            ' non-blank.
            m_DataQuery.AddCriteria("Sugg_Price_NR", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Sugg_Price_NR_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Suggested price substring, flagged.
            m_DataQuery.AddCriteria("Sugg_Price_NR", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Sugg_Price_NR_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Suggested price prefix, flagged.
            m_DataQuery.AddCriteria("Sugg_Price_NR", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Sugg_Price_NR_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Suggested price suffix, flagged.
            m_DataQuery.AddCriteria("Sugg_Price_NR", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Sugg_Price_NR_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Suggested price exact, flagged.
            m_DataQuery.AddCriteria("Sugg_Price_NR", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sugg_Price_NR dispatcher. At most one criterion is added per call.
    ''' </summary>
    Public Sub SetWhere_Sugg_Price_NR(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Sugg_Price_NR", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Sugg_Price_NR", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Sugg_Price_NR", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Sugg_Price_NR", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Only "ENC" reaches here.
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Sugg_Price_NR", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_Sugg_Price_NR_IsNull()
        ' Adds Sugg_Price_NR IsNull.
        m_DataQuery.AddCriteria("Sugg_Price_NR", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' Column Name: Sugg_Margin_NR   Column Type: nvarchar
    Public Sub SetWhere_Sugg_Margin_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Sugg_Margin_NR exact, as text; "abc" passes the non-blank gate.
            m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Sugg_Margin_NR_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Margin substring, flagged.
            m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Sugg_Margin_NR_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Margin prefix, flagged.
            m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Sugg_Margin_NR_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Margin suffix, flagged.
            m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Sugg_Margin_NR_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Margin exact, flagged.
            m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sugg_Margin_NR by option code. A blank value returns without any criterion before the code
    ''' is read.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Reached only with "ENC".
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_Sugg_Margin_NR_IsNull()
        ' Adds Sugg_Margin_NR IsNull.
        m_DataQuery.AddCriteria("Sugg_Margin_NR", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' Column Name: Default_Vendor_YN   Column Type: nvarchar
    Public Sub SetWhere_Default_Vendor_YN_Equals(ByVal value As String)

        ' Default_Vendor_YN exact, as any non-blank text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Default_Vendor_YN_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Default-vendor substring, flagged.
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Default_Vendor_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Default-vendor prefix, flagged.
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Default_Vendor_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Default-vendor suffix, flagged.
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Default_Vendor_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Default-vendor exact, flagged.
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Default_Vendor_YN dispatcher with the shared code table. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' "ENC" is the only code that arrives here.
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_Default_Vendor_YN_IsNull()
        ' Adds Default_Vendor_YN IsNull.
        m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' Column Name: Case_Cost_NR   Column Type: nvarchar
    Public Sub SetWhere_Case_Cost_NR_Equals(ByVal value As String)

        ' Case_Cost_NR exact, as text. The untrimmed value is passed after the whitespace check.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Case_Cost_NR", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Case_Cost_NR_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Case cost substring, flagged.
            m_DataQuery.AddCriteria("Case_Cost_NR", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Case_Cost_NR_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Case cost prefix, flagged.
            m_DataQuery.AddCriteria("Case_Cost_NR", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Case_Cost_NR_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Case cost suffix, flagged.
            m_DataQuery.AddCriteria("Case_Cost_NR", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Case_Cost_NR_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Case cost exact, flagged.
            m_DataQuery.AddCriteria("Case_Cost_NR", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Case_Cost_NR filter picked by code. ("4", "") adds unflagged Equals, the same as "E".
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Case_Cost_NR", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Case_Cost_NR", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Case_Cost_NR", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Case_Cost_NR", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Only "ENC" selects this flagged equality.
            If QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Case_Cost_NR", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    Public Sub SetWhere_Case_Cost_NR_IsNull()
        ' Adds Case_Cost_NR IsNull unconditionally, like every IsNull method in this class.
        m_DataQuery.AddCriteria("Case_Cost_NR", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

End Class
