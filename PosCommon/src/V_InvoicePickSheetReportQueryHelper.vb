' Builds WHERE filters for a report over invoice detail lines by turning loosely typed caller
' input into criteria on the inherited m_DataQuery. Each public method targets one column and one
' comparison. Most methods guard their input, so Nothing, blank or unparseable input adds no
' criterion, and neither does zero for numeric equality; a search form can therefore pass every
' field straight through. Numeric and date text is converted with CDec and CDate before
' AddCriteria, while text columns pass the caller's string unchanged. Range, DateTrunc and IN_List
' methods instead set fields on a criterion from NewQueryCriteria. No method here removes or
' resets criteria.
Imports GalriVik

''' <summary>
''' Holds no state of its own. Every method writes through the inherited m_DataQuery, so filters
''' must be set on the same instance whose query is later run. Column names are string literals that
''' must match the view exactly, because nothing in this class checks them against a schema.
''' </summary>
Public Class V_InvoicePickSheetReportQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds Invoice_Dtl_ID equality only for non-blank, numeric, non-zero text. For example "1507"
    ''' becomes Decimal 1507, while "", "   ", "abc", "0" and "0.00" all leave the query untouched.
    ''' A detail id of zero therefore cannot be searched for through this method.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_Equals(ByVal value As String)

        ' Nothing is tested first because AndAlso short-circuits, which keeps Trim from being
        ' called on a null reference. Whitespace-only input counts as blank here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' IsNumeric screens the text before any conversion can throw. CDbl is used only for
            ' the zero test; the value actually sent comes from a separate CDec of the same
            ' string.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' This is the only line that touches the query. When a guard fails the method
                ' returns silently, without telling the caller that nothing was added.
                m_DataQuery.AddCriteria("Invoice_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Looser than the equality filter: zero is accepted, so "0" yields Invoice_Dtl_ID greater than
    ''' zero, and no CDec conversion is done before the call.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' The caller's string goes through untouched alongside the "Decimal" tag, so any
                ' spacing or formatting it carries is what AddCriteria receives.
                m_DataQuery.AddCriteria("Invoice_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds an IN criterion on Invoice_Dtl_ID from a list the caller has already assembled.
    ''' Unlike the single-value methods, there is no blank or numeric guard on the elements.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_IN_List(ByVal values As List(Of String))

        ' Count is read with no null check, so passing Nothing raises NullReferenceException here.
        ' An empty list skips the block and adds nothing.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            ' The criterion is obtained through the DataQuery name rather than m_DataQuery, and no
            ' AddCriteria call follows. Column, operator and values are set directly on the
            ' returned object.
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Invoice_Dtl_ID"
            criteria.op = DataqueryOps.InQuery
            ' The elements stay strings and none is parsed with IsNumeric or CDec, so an entry
            ' such as "abc" reaches the criterion exactly as given.
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Has no parameter and no guard, so every call issues its own AddCriteria with the IsNull
    ''' operator.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_IsNull()

        m_DataQuery.AddCriteria("Invoice_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Uses the same "Decimal" tag as the other Invoice_Dtl_ID filters, so the column is described
    ''' consistently whichever operator is chosen.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_IsNotNull()

        m_DataQuery.AddCriteria("Invoice_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Trace: "3" passes every check and becomes 3D. "-4" is also accepted, because only a value
    ''' equal to zero is rejected, and it is sent as -4D.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Negative text passes IsNumeric too, so "-1" produces a filter of Invoice_ID greater than
    ''' "-1". The input is never compared with any floor, so any numeric text is accepted.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same IN pattern as the detail-id list. Strings such as "12" and "012" are placed on the
    ''' criterion as distinct entries, because nothing here normalises them.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Invoice_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Unconditional IsNull filter on Invoice_ID. Nothing checks whether an equality or IN filter
    ''' is already set on the same column, so contradictory filters can be combined.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNull()

        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Invoice_ID_IsNotNull()

        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Trace with padding: "  88 " passes the Trim test and IsNumeric accepts the padded text. CDbl
    ''' gives 88 for the zero test and CDec sends 88D, so the spaces never reach the query.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' In contrast with the equality method above, the same "  88 " would be passed here with its
    ''' spaces, because this method hands over the original string.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each entry is used as it stands. The equality method applies numeric and zero checks to a
    ''' single Item_ID; this list path skips them.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Item_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Item_ID_IsNull()

        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()

        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Because zero is rejected, lines whose Qty_NR is exactly 0 cannot be selected through this
    ''' method; "0" simply produces no criterion. The IsNull filter uses a different operator and
    ''' does not target zero either.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Fractional quantities survive: "2.5" passes IsNumeric, CDbl gives 2.5, which is
            ' non-zero, and CDec sends 2.5D.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Zero is allowed in this guard even though the equality method refuses it, so "0" here builds
    ''' Qty_NR greater than "0".
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Quantities in the list are strings, so "2" and "2.0" stay separate entries on the criterion.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Qty_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Qty_NR_IsNull()

        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Qty_NR_IsNotNull()

        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' A Location_ID written as "7.0" passes. CDbl gives 7 for the zero test, and CDec produces
    ''' 7.0D, which equals 7 as a decimal.
    ''' </summary>
    Public Sub SetWhere_Location_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Location_ID greater-than: the text is checked with IsNumeric but is still sent as the
    ''' original string.
    ''' </summary>
    Public Sub SetWhere_Location_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    ''' <summary>
    ''' No limit is placed on the list size here. However many strings the caller supplies are
    ''' assigned to StaticInValues in one step.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Location_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Location_ID_IsNull()

        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Adds the IsNotNull test on Location_ID with the "Decimal" tag and no input to check.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IsNotNull()

        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' IsDate and CDate parse with the current culture's date rules, so the same text can parse
    ''' differently under other regional settings. Text that IsDate rejects adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' This path sets no TruncDate flag, unlike the DateTrunc and Range methods, so
                ' nothing here asks for the time of day to be dropped before comparing.
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-argument overload that forwards with TruncDateField set to True, so callers who omit the
    ''' flag get TruncDate True on the criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Creat_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' Chooses between two shapes of criterion. If both start and end parse, it sets Between on
    ''' value and Endvalue. If the start parses but the end is blank, Nothing or not a date, it
    ''' falls back to equality on the start. A blank or unparseable start adds nothing even when the
    ''' end is valid.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Only StartValue is tested for blank here; EndValue is judged solely by IsDate below.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate(Nothing) returns False, so an EndValue of Nothing lands in the ElseIf branch
            ' rather than throwing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria
                ' Both branches take their criterion from Me.m_DataQuery.NewQueryCriteria and set
                ' its fields directly; no AddCriteria call is made.
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                ' Start and end are not compared, so an end earlier than the start is stored as
                ' given.
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Reached with a parseable start and an end that is blank, Nothing or not a date.
                ' The range collapses to equality on the start alone, and the caller's truncation
                ' flag still applies.
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                ' Only this single-date branch assigns DataType. The Between branch above leaves
                ' whatever value NewQueryCriteria supplied.
                criteria.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Equivalent to the single-date fallback of the range method, with TruncDate fixed at True. An
    ''' unparseable or blank value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Creat_DT"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = True
                criteria.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Takes a typed Date, so there is no parsing or blank guard. Nothing passed for it arrives as
    ''' Date.MinValue and is sent as is.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Combining this with the GreaterThan method gives two separate criteria rather than one
    ''' Between criterion, and neither carries a TruncDate setting.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()

        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()

        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Trim is used only for the blank test; the original text, spaces included, is what gets
    ''' compared. So " abc" and "abc" produce different filters.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Passes a trailing True that the plain Equals method omits. The same flag appears on the
    ''' StartsWith, EndsWith and EqualsNoCase methods.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Differs from the Equals method only by the trailing True argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Chooses one of the five Creat_BY operator variants from QueryOption. "C" gives contains, "E"
    ''' or empty gives plain equality, "SW" starts-with, "EW" ends-with, and "ENC" equality with the
    ''' True flag. Any other code, such as "X", adds nothing, and a blank value adds nothing
    ''' whatever the code.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The VB = operator on strings treats Nothing as equal to String.Empty, so a
            ' QueryOption of Nothing also takes the plain equality branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' An empty option is already matched by the "E" test above, so in practice only
                ' "ENC" reaches this branch.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Entries are used as given, with no trimming and no removal of blank entries, so a
    ''' whitespace-only name stays in the list.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Creat_BY"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Uses the same parse-then-compare path as the Creat_DT equality filter, aimed at Mod_DT. Text
    ''' that is not a date, or only whitespace, is dropped without any error.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Default overload that passes True for TruncDateField. Call the three-argument form with
    ''' False to leave TruncDate False on the criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Mod_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' Trace: with a parseable start and an end of "soon", IsDate rejects the end, so Equals is set
    ''' on the start instead of a range. With both parseable, Between is set on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Each end is parsed separately by CDate below; no swap or ordering check is done
            ' between them.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Mod_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Mod_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Always sets TruncDate True and DataType "DateTime", matching what the range method's
    ''' single-date branch does when its flag is True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Mod_DT"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = True
                criteria.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Strict GreaterThan with the exact Date value. Unlike the string-based Mod_DT methods, this
    ''' overload cannot receive unparseable input.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' The Date is forwarded directly with the "DateTime" tag. A caller wanting TruncDate needs the
    ''' Range or DateTrunc method, since this call sets no such flag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()

        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()

        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Plain equality without the trailing True flag. Once the input is known to hold a non-space
    ''' character, it is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' A single space is rejected by the blank test, but "a b" goes through with its inner space
    ''' intact.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Trace: ("abc", "SW") skips the "C" and "E" tests, matches "SW" and adds StartsWith with the
    ''' True flag. ("abc", "Z") matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Options are compared as whole strings, so "C " with a trailing space matches no
            ' branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Whatever the caller put in values is assigned straight to StaticInValues after the Count
    ''' check.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Mod_BY"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Any non-blank text is accepted; nothing restricts Activ_YN to particular letters, so "Yes"
    ''' is passed just as "Y" would be.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains on Activ_YN, carrying the same True flag as the other pattern filters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' With option "E" and value "Y", this adds plain equality; with "ENC", the same value gets the
    ''' True flag instead.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' A list holding "Y" and "N", for instance, is assigned as is; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Activ_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Unguarded IsNull on Activ_YN with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' A value of "   " is treated as no filter at all, not as a search for spaces.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    ''' <summary>
    ''' Prefix filter on Style_TX; this method does no escaping of the text before handing it on.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Each call adds at most one criterion because the branches are exclusive. Getting both the
    ''' "E" and the "ENC" behaviour needs two calls.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Style_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Style_TX_IsNull()

        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Style_TX_IsNotNull()

        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Sizes are matched as text, so "10" and "10.0" are different values for this filter even
    ''' though they are numerically equal.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' For a Size_TX value of Nothing, the first guard fails before QueryOption is examined, so
    ''' even a valid code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sizes in the list are passed as the caller wrote them, with no trimming.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Size_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Size_TX_IsNull()

        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Size_TX_IsNotNull()

        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Equality on Mfg_ID. CDec is applied only after the zero test, so "0.0001" passes and is sent
    ''' as 0.0001D.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mfg_ID greater-than with the raw text; "0" is allowed here.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Mfg_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Mfg_ID_IsNull()

        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Mfg_ID_IsNotNull()

        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Trace: "-0" passes IsNumeric, CDbl gives zero, and the method returns without a criterion,
    ''' the same as for "0".
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Color_ID greater-than: any numeric text, including negatives, is forwarded unconverted.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Color_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Color_ID_IsNull()

        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Color_ID_IsNotNull()

        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Leading or trailing spaces in the name are sent along, because only the blank test trims.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' A partial name such as "part" is passed with the True flag for a contains match on
    ''' Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' The empty-option test sits in the "E" branch. A form that leaves the option unset therefore
    ''' gets plain equality rather than a contains search on vendor names.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The list of vendor names is attached unchanged; an empty list skips the block.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Vendor_Name_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same five codes as the other text dispatchers in this class, with the same branch
    ''' order.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_Color_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Color_Name_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Color_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Color_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' ItemNum is handled as text, not through the numeric path. So "0" is a valid filter here,
    ''' unlike on the numeric id columns.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_ItemNum_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Trace: ("A12", "EW") falls through the "C", "E" and "SW" tests and adds EndsWith with the
    ''' True flag on ItemNum.
    ''' </summary>
    Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' ItemNum entries are strings, used exactly as given.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "ItemNum"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_ItemNum_IsNull()

        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_ItemNum_IsNotNull()

        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Filtered as a number: any non-numeric code text fails IsNumeric and adds nothing, while "5"
    ''' becomes 5D.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Ref_Unit_CD greater-than; the IsNumeric check runs, but the original text is what is sent.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    ''' <summary>
    ''' List entries skip the numeric check the single-value Ref_Unit_CD methods perform.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Ref_Unit_CD"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Ref_Unit_CD_IsNull()

        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()

        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Exact match on Name_TX with no True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' ("x", "C") adds a contains filter on Name_TX, while ("x", "E") adds plain equality.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Name_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' SourceLocation is a text column, separate from the numeric Location_ID filters above; this
    ''' method never parses the value.
    ''' </summary>
    Public Sub SetWhere_SourceLocation_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_SourceLocation_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_SourceLocation_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_SourceLocation_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_SourceLocation_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Same dispatch as the other text columns. An unknown code such as "B" silently leaves
    ''' SourceLocation unfiltered.
    ''' </summary>
    Public Sub SetWhere_SourceLocation(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_SourceLocation_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "SourceLocation"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_SourceLocation_IsNull()

        m_DataQuery.AddCriteria("SourceLocation", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_SourceLocation_IsNotNull()

        m_DataQuery.AddCriteria("SourceLocation", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' A numeric id that sits alongside the text Source_Warehouse column further down; this one
    ''' gets the CDec and non-zero checks.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Source_Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    Public Sub SetWhere_Source_Warehouse_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Source_Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    Public Sub SetWhere_Source_Warehouse_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Source_Warehouse_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Source_Warehouse_ID_IsNull()

        m_DataQuery.AddCriteria("Source_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Source_Warehouse_ID_IsNotNull()

        m_DataQuery.AddCriteria("Source_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' An order number of 0 cannot be matched here, while "1" is sent as 1D.
    ''' </summary>
    Public Sub SetWhere_Source_Location_Order_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Source_Location_Order_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Example: "3" gives Source_Location_Order_NR greater than "3", passed as text.
    ''' </summary>
    Public Sub SetWhere_Source_Location_Order_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Source_Location_Order_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    Public Sub SetWhere_Source_Location_Order_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Source_Location_Order_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Source_Location_Order_NR_IsNull()

        m_DataQuery.AddCriteria("Source_Location_Order_NR", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Source_Location_Order_NR_IsNotNull()

        m_DataQuery.AddCriteria("Source_Location_Order_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' A zero available quantity cannot be selected by equality. Negative availability such as "-2"
    ''' is accepted and sent as -2D.
    ''' </summary>
    Public Sub SetWhere_Qty_Available_Nr_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Qty_Available_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Passing "0" builds Qty_Available_Nr greater than "0". Besides the IN list, this is the only
    ''' method here that takes zero for this column.
    ''' </summary>
    Public Sub SetWhere_Qty_Available_Nr_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Qty_Available_Nr", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    Public Sub SetWhere_Qty_Available_Nr_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Qty_Available_Nr"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Qty_Available_Nr_IsNull()

        m_DataQuery.AddCriteria("Qty_Available_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Qty_Available_Nr_IsNotNull()

        m_DataQuery.AddCriteria("Qty_Available_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Equality on Category_Name_TX; untrimmed text is compared.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Category_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Category_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Category_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Category_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' The code is tested in the fixed order "C", "E", "SW", "EW", "ENC", and the first match wins.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_Category_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Category_Name_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Category_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Category_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Plain equality on Dept_Name_TX for any non-blank text.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' For Dept_Name_TX, an option of Nothing behaves like "E", because = treats Nothing as empty.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Dept_Name_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Dept_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Dept_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' "12.0" and "12" both become a Decimal equal to 12, so either form filters the same
    ''' Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Category_ID greater-than; text such as "abc" fails IsNumeric and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Category_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Category_ID_IsNull()

        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Category_ID_IsNotNull()

        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Dept_ID equality follows the same non-zero numeric rule as the other id columns.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Dept_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Dept_ID_IsNull()

        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Dept_ID_IsNotNull()

        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' The literal is spelled "SubCategory_Name_Tx" while the id column below is "Sub_Category_ID".
    ''' Each literal must match the view as written.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_SubCategory_Name_Tx_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_SubCategory_Name_Tx_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_SubCategory_Name_Tx_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_SubCategory_Name_Tx_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Same five option codes; a blank value returns before any code is checked.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    Public Sub SetWhere_SubCategory_Name_Tx_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "SubCategory_Name_Tx"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_SubCategory_Name_Tx_IsNull()

        m_DataQuery.AddCriteria("SubCategory_Name_Tx", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_SubCategory_Name_Tx_IsNotNull()

        m_DataQuery.AddCriteria("SubCategory_Name_Tx", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Trace: "9" becomes 9D, while "nine" fails IsNumeric and is ignored.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Sub_Category_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Sub_Category_ID_IsNull()

        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Sub_Category_ID_IsNotNull()

        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' A price such as "19.99" goes through CDec exactly as 19.99D, avoiding the binary rounding a
    ''' Double would carry. A zero price cannot be matched here.
    ''' </summary>
    Public Sub SetWhere_Sell_Price_Nr_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Sell_Price_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Example: "10" gives Sell_Price_Nr greater than "10"; the text is not rounded or reformatted.
    ''' </summary>
    Public Sub SetWhere_Sell_Price_Nr_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Sell_Price_Nr", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Price strings in the list are not converted, so "5" and "5.00" remain separate entries.
    ''' </summary>
    Public Sub SetWhere_Sell_Price_Nr_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Sell_Price_Nr"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Sell_Price_Nr_IsNull()

        m_DataQuery.AddCriteria("Sell_Price_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Sell_Price_Nr_IsNotNull()

        m_DataQuery.AddCriteria("Sell_Price_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Exact-date equality on Exp_DT, with no truncation flag set.
    ''' </summary>
    Public Sub SetWhere_Exp_DT_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Exp_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True for Exp_DT ranges.
    ''' </summary>
    Public Sub SetWhere_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Exp_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' Trace for Exp_DT: if both dates parse, Between is set with the caller's TruncDate. If the
    ''' start parses but the end is blank, Equals is set on the start with DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both IsDate calls run before either CDate, so the CDate calls below cannot fail on
            ' these inputs.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Exp_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Exp_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' A single-day match on Exp_DT with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Exp_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Exp_DT"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = True
                criteria.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' A typed Date goes straight to AddCriteria as a GreaterThan on Exp_DT.
    ''' </summary>
    Public Sub SetWhere_Exp_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Exp_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' LessThan on Exp_DT has no guard; every call adds one criterion.
    ''' </summary>
    Public Sub SetWhere_Exp_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Exp_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    Public Sub SetWhere_Exp_DT_IsNull()

        m_DataQuery.AddCriteria("Exp_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Exp_DT_IsNotNull()

        m_DataQuery.AddCriteria("Exp_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub

    Public Sub SetWhere_Discount_DT_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Discount_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Discount_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Discount_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' If StartValue is blank the method does nothing, even when EndValue parses. Searching
    ''' Discount_DT with only an end date therefore needs the LessThan method.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Discount_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Discount_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike the range method, this always sets TruncDate True, whatever the caller would have
    ''' chosen.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Discount_DT"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = True
                criteria.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Discount_DT greater-than, with no day truncation.
    ''' </summary>
    Public Sub SetWhere_Discount_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Discount_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    Public Sub SetWhere_Discount_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Discount_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    Public Sub SetWhere_Discount_DT_IsNull()

        m_DataQuery.AddCriteria("Discount_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Discount_DT_IsNotNull()

        m_DataQuery.AddCriteria("Discount_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Parses the text and adds exact equality on Last_Sellable_DT.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Last_Sellable_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Last_Sellable_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Last_Sellable_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' Same two-shape logic as the other date ranges, applied to Last_Sellable_DT.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both checks pass only when each string parses; one good date on its own never
            ' produces Between.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Last_Sellable_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Last_Sellable_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' One-day filter on Last_Sellable_DT, setting DataType only here and in the range's
    ''' single-date branch.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Last_Sellable_DT"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = True
                criteria.DataType = "DateTime"
            End If
        End If

    End Sub

    Public Sub SetWhere_Last_Sellable_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Last_Sellable_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Strict LessThan on Last_Sellable_DT using the caller's Date unchanged.
    ''' </summary>
    Public Sub SetWhere_Last_Sellable_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Last_Sellable_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    Public Sub SetWhere_Last_Sellable_DT_IsNull()

        m_DataQuery.AddCriteria("Last_Sellable_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Last_Sellable_DT_IsNotNull()

        m_DataQuery.AddCriteria("Last_Sellable_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Text equality on Source_Warehouse, separate from the numeric Source_Warehouse_ID filters.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Source_Warehouse_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Source_Warehouse_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Source_Warehouse_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Source_Warehouse_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Trace: ("north", "ENC") fails the first four tests and adds equality with the True flag on
    ''' Source_Warehouse.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Source_Warehouse", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Warehouse names in the list are attached without trimming.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Source_Warehouse"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Source_Warehouse_IsNull()

        m_DataQuery.AddCriteria("Source_Warehouse", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Source_Warehouse_IsNotNull()

        m_DataQuery.AddCriteria("Source_Warehouse", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Cost is compared as Decimal. "0.00" is rejected by the zero test, so rows with zero cost
    ''' cannot be found by equality here.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Cost_NR greater-than accepts zero and negative text.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The list of cost strings is attached without parsing.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Cost_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Cost_NR_IsNull()

        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Cost_NR_IsNotNull()

        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' The literal "order_qty_nr" is lower case while Ordered_NR and Qty_NR are mixed case; each is
    ''' sent exactly as spelled.
    ''' </summary>
    Public Sub SetWhere_order_qty_nr_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("order_qty_nr", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' order_qty_nr greater-than, passed as the caller's text.
    ''' </summary>
    Public Sub SetWhere_order_qty_nr_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("order_qty_nr", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    Public Sub SetWhere_order_qty_nr_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "order_qty_nr"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_order_qty_nr_IsNull()

        m_DataQuery.AddCriteria("order_qty_nr", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_order_qty_nr_IsNotNull()

        m_DataQuery.AddCriteria("order_qty_nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Special_Price_NR equality follows the non-zero Decimal rule; "0" is ignored.
    ''' </summary>
    Public Sub SetWhere_Special_Price_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Special_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Special_Price_NR greater-than; "0" is accepted here.
    ''' </summary>
    Public Sub SetWhere_Special_Price_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Special_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    Public Sub SetWhere_Special_Price_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Special_Price_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Special_Price_NR_IsNull()

        m_DataQuery.AddCriteria("Special_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Special_Price_NR_IsNotNull()

        m_DataQuery.AddCriteria("Special_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Ordered_NR equality: "4" becomes 4D, and blank or zero input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ordered_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Ordered_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Ordered_NR greater-than with the unconverted string.
    ''' </summary>
    Public Sub SetWhere_Ordered_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Ordered_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    Public Sub SetWhere_Ordered_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Ordered_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Ordered_NR_IsNull()

        m_DataQuery.AddCriteria("Ordered_NR", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Ordered_NR_IsNotNull()

        m_DataQuery.AddCriteria("Ordered_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Last_Received_DT equality, after IsDate has accepted the text.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Last_Received_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forwards with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        SetWhere_Last_Received_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' Builds Between when both dates parse and falls back to Equals on the start otherwise. A
    ''' blank start leaves Last_Received_DT unfiltered.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Last_Received_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Last_Received_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' One-day match on Last_Received_DT with TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Last_Received_DT"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = True
                criteria.DataType = "DateTime"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Typed Date GreaterThan on Last_Received_DT, with no parsing involved.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Last_Received_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Typed Date LessThan on Last_Received_DT; no TruncDate is set.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Last_Received_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    Public Sub SetWhere_Last_Received_DT_IsNull()

        m_DataQuery.AddCriteria("Last_Received_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Last_Received_DT_IsNotNull()

        m_DataQuery.AddCriteria("Last_Received_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Current_Min_Order_Qty_NR equality; "0" cannot be matched, "6" becomes 6D.
    ''' </summary>
    Public Sub SetWhere_Current_Min_Order_Qty_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Current_Min_Order_Qty_NR greater-than accepts any numeric text, including "0".
    ''' </summary>
    Public Sub SetWhere_Current_Min_Order_Qty_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The list of minimum quantities is attached without numeric checks.
    ''' </summary>
    Public Sub SetWhere_Current_Min_Order_Qty_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Current_Min_Order_Qty_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Current_Min_Order_Qty_NR_IsNull()

        m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Current_Min_Order_Qty_NR_IsNotNull()

        m_DataQuery.AddCriteria("Current_Min_Order_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Order_Multiple_NR equality: "12" becomes 12D, "abc" is ignored.
    ''' </summary>
    Public Sub SetWhere_Order_Multiple_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Order_Multiple_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Order_Multiple_NR greater-than, passed through as text.
    ''' </summary>
    Public Sub SetWhere_Order_Multiple_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Order_Multiple_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    Public Sub SetWhere_Order_Multiple_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Order_Multiple_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Order_Multiple_NR_IsNull()

        m_DataQuery.AddCriteria("Order_Multiple_NR", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Order_Multiple_NR_IsNotNull()

        m_DataQuery.AddCriteria("Order_Multiple_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Skid_NR equality; a zero skid number cannot be matched here.
    ''' </summary>
    Public Sub SetWhere_Skid_NR_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Skid_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Skid_NR greater-than accepts "0".
    ''' </summary>
    Public Sub SetWhere_Skid_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Skid_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Skid numbers in the list stay strings.
    ''' </summary>
    Public Sub SetWhere_Skid_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Skid_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Skid_NR_IsNull()

        m_DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Skid_NR_IsNotNull()

        m_DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Invoice numbers are matched as text, separate from the numeric Invoice_ID filters at the
    ''' top. So "00123" and "123" are different values for this filter.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains on InvoiceNo_TX, so part of an invoice number such as "123" is passed with the True
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_InvoiceNo_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_InvoiceNo_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_InvoiceNo_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Trace: ("123", "") matches the "E" branch and adds plain equality on InvoiceNo_TX; ("123",
    ''' "ENC") reaches the last branch.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Invoice numbers in the list keep any leading zeros, since no conversion is done.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria
            criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "InvoiceNo_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Unguarded IsNull on InvoiceNo_TX with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IsNull()

        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Unguarded IsNotNull on InvoiceNo_TX; each call adds its own criterion through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IsNotNull()

        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

End Class
