''' <summary>
''' Builds filter criteria for a report query over purchase-order receiving data, turning
''' caller-supplied text, dates and lists into criteria on the query object inherited from
''' GalriVik.BaseQueryHelper. Each column has its own region of setters. Text columns get equality,
''' contains, starts-with, ends-with, a no-case equality, a dispatcher driven by an option code, an
''' IN list and null tests. Numeric columns get equality, greater-than, an IN list and null tests,
''' and date columns get equality, ranges, a truncated-date equality, greater-than, less-than and
''' null tests. Each setter works only on the inherited query object and keeps no state of its own,
''' so this class imposes no order on the calls. The setters that take strings return without error
''' when their input is blank or fails a numeric or date check.
''' </summary>
Public Class V_POReceiveSheetReportQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "Vendor_Name_TX"
    ''' <summary>
    ''' Adds a plain equality test on Vendor_Name_TX using the four-argument AddCriteria form. The
    ''' Contains, StartsWith, EndsWith and EqualsNoCase setters below all pass an extra True
    ''' argument instead.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(value As String)
        ' Rejects Nothing and whitespace-only input, so "   " adds nothing. AndAlso stops before
        ' Trim when value is Nothing. Only the check is trimmed: " abc " is handed on with its
        ' spaces intact.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same blank guard as Equals, then adds a substring test with True as AddCriteria's
    ''' fifth argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a prefix test, with the same guard and the same trailing True as Contains.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a suffix test. It is built the same way as StartsWith; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Vendor_Name_TX_Equals only in the trailing True passed to AddCriteria.
    ''' The column, the value, the String tag and the _Equals operator are all the same.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps a short option code onto the operators above. C gives contains, E or empty gives plain
    ''' equality, SW gives starts-with, EW gives ends-with, and ENC gives equality with the True
    ''' argument. Any other code falls through every branch and adds nothing, even when value is
    ''' valid.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' VB's = treats a Nothing string as equal to String.Empty, so a Nothing QueryOption
            ' behaves like an empty one and reaches the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As Generic.List(Of String))
        ' values has to be a list instance, because Count is read with no Nothing check first. An
        ' empty list returns at once and creates no criterion.
        If Not values.Count <= 0 Then
            ' Works through the base DataQuery property rather than m_DataQuery, and fills in the
            ' object returned by NewQueryCriteria instead of calling AddCriteria. No DataType is
            ' assigned in this block.
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Vendor_Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                ' Entries are passed as given: they are not trimmed, blank-checked or
                ' de-duplicated here, so ["a", "a"] keeps both items.
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes no argument, so there is nothing to validate. String.Empty goes in the value slot with
    ''' the String tag used by the other setters for this column.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Has the same shape as IsNull but with the IsNotNull operator.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Vendor_Order_No_TX"
    ''' <summary>
    ''' Adds an exact match on Vendor_Order_No_TX. A Nothing or all-space number is ignored, but "
    ''' 123 " is sent with its padding.
    ''' </summary>
    Public Sub SetWhere_Vendor_Order_No_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring match. Like the other pattern setters in this region, it passes True as the
    ''' fifth AddCriteria argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Order_No_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a prefix match on the order number. For example, "12" would be handed over as the
    ''' prefix with True appended.
    ''' </summary>
    Public Sub SetWhere_Vendor_Order_No_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a suffix match, with the same guard and trailing True as StartsWith.
    ''' </summary>
    Public Sub SetWhere_Vendor_Order_No_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Is the same as SetWhere_Vendor_Order_No_TX_Equals except for the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Order_No_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on QueryOption using the same code table as the vendor-name dispatcher: C, E or
    ''' empty, SW, EW, ENC. A value with an unknown code is dropped without error.
    ''' </summary>
    Public Sub SetWhere_Vendor_Order_No_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Vendor_Order_No_TX_IN_List(ByVal values As Generic.List(Of String))
        ' Skips an empty list. Count is read on a Nothing list without a prior check.
        If Not values.Count <= 0 Then
            ' Fills the new criterion object's column, operator and values, with no data type,
            ' matching the other IN-list setters.
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Vendor_Order_No_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Tests Vendor_Order_No_TX for null. There is no input, so there is no guard.
    ''' </summary>
    Public Sub SetWhere_Vendor_Order_No_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Order_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Is the IsNotNull counterpart of the method above.
    ''' </summary>
    Public Sub SetWhere_Vendor_Order_No_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Order_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "PO_No_TX"
    ''' <summary>
    ''' Adds an exact match on PO_No_TX after the usual Nothing and whitespace check.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring match on PO_No_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a prefix match on PO_No_TX.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a suffix match on PO_No_TX.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds an equality on PO_No_TX that differs from the plain Equals only by the True argument.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the option code. With ("7", "SW") it adds a prefix criterion, and with ("7",
    ''' "X") it adds nothing.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_PO_No_TX_IN_List(ByVal values As Generic.List(Of String))
        ' An empty list adds nothing, and the list itself must not be Nothing.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "PO_No_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Tests PO_No_TX for null.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_IsNull()
        m_DataQuery.AddCriteria("PO_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Tests PO_No_TX for not null.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_IsNotNull()
        m_DataQuery.AddCriteria("PO_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "PO_DT"
    ''' <summary>
    ''' Adds an equality on PO_DT against the parsed date. IsDate is checked before CDate, so text
    ''' like "soon" is ignored instead of throwing. Both IsDate and CDate read the string by the
    ''' current culture, so an ambiguous day/month string can parse differently on machines with
    ''' other settings.
    ''' </summary>
    Public Sub SetWhere_PO_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("PO_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_PO_DT_Range(StartValue As String, EndValue As String)
        SetWhere_PO_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds either a Between or a single-date equality, depending on which ends parse as dates.
    ''' TruncDateField is copied onto the criterion in both cases.
    ''' </summary>
    Public Sub SetWhere_PO_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' A blank or Nothing start adds nothing, even when EndValue is a valid date, so an
        ' end-only range is not possible.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate(Nothing) is False in VB, so a missing EndValue falls to the ElseIf. For
            ' example, a valid start with a valid end gives Between, while a valid start with end
            ' "n/a" gives equality on the start alone.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Stores both ends on one criterion in the order given. Nothing here swaps them
                ' when the end comes before the start.
                With m_DataQuery.NewQueryCriteria
                    .colname = "PO_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "PO_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the same criterion as the single-date branch of the range setter, but with TruncDate
    ''' fixed at True. The input must be non-blank and must parse as a date.
    ''' </summary>
    Public Sub SetWhere_PO_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "PO_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date, not a string, so there is no parsing and no blank check. A default Date
    ''' argument sends Date.MinValue as the bound.
    ''' </summary>
    Public Sub SetWhere_PO_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("PO_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds the strict lower-than bound. Like GreaterThan, it takes the Date value unchecked.
    ''' </summary>
    Public Sub SetWhere_PO_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("PO_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Adds a null test on PO_DT, with String.Empty as the value and the DateTime tag.
    ''' </summary>
    Public Sub SetWhere_PO_DT_IsNull()
        m_DataQuery.AddCriteria("PO_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the not-null test on PO_DT.
    ''' </summary>
    Public Sub SetWhere_PO_DT_IsNotNull()
        m_DataQuery.AddCriteria("PO_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Ship_To_Name_TX"
    ''' <summary>
    ''' Adds an exact match on Ship_To_Name_TX. Whitespace-only input is skipped, and other input is
    ''' sent untrimmed.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a prefix match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a suffix match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds an equality with the trailing True. This is the only thing that sets it apart from
    ''' Equals.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the option code with the same table as the other text columns. Unknown codes
    ''' are ignored.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Ship_To_Name_TX_IN_List(ByVal values As Generic.List(Of String))
        ' An empty list creates no criterion, and a Nothing list is not guarded against.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Ship_To_Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Ship_To_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Ship_To_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Ship_To_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ship_To_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Qty_NR"
    ''' <summary>
    ''' Requires numeric text whose value is not zero. "5" and "2.50" add an equality on CDec of the
    ''' text, while "0", "0.0" and "abc" add nothing, so this setter cannot filter for a zero
    ''' quantity.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(value As String)
        ' AndAlso makes CDbl run only after IsNumeric has passed. IsNumeric, CDbl and CDec all
        ' follow the current culture's number format. A numeric string beyond Decimal's range,
        ' such as "1E30", passes both checks and then makes CDec throw OverflowException.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is allowed here, so "0" filters for Qty_NR above zero. The text is passed unconverted
    ''' with a Decimal tag, while Equals hands over a Decimal value.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As Generic.List(Of String))
        ' Entries stay strings and get no IsNumeric check here. An empty list is skipped.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Qty_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Qty_NR with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Case_Qty_NR"
    ''' <summary>
    ''' Adds an equality on Case_Qty_NR for non-zero numeric text only. For example, "12" adds CDec
    ''' 12, and "0" is ignored.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test with the raw string and the Decimal tag. "0" is accepted.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Case_Qty_NR_IN_List(ByVal values As Generic.List(Of String))
        ' Skips empty lists and passes the entries as strings.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Case_Qty_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Case_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Case_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Cost_NR"
    ''' <summary>
    ''' Adds an equality on Cost_NR. The zero check uses CDbl, so "0.00" and "-0" are treated as
    ''' zero and skipped, while "-1.5" is accepted and converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than bound on Cost_NR. The IsNumeric-checked string is passed unconverted
    ''' with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As Generic.List(Of String))
        ' An empty list adds nothing, and a Nothing list is not checked.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Cost_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Case_Cost_NR"
    ''' <summary>
    ''' Adds an equality on Case_Cost_NR. Numeric, non-zero text is converted with CDec, and zero or
    ''' text that is not numeric is dropped.
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Case_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test on Case_Cost_NR. It accepts zero and passes the text as it is.
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Case_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Case_Cost_NR_IN_List(ByVal values As Generic.List(Of String))
        ' Leaves IN-list entries unparsed. Empty lists are skipped.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Case_Cost_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Case_Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Case_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Case_Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Case_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Item_ID"
    ''' <summary>
    ''' Adds an equality on Item_ID through a Decimal. Because zero is rejected, an Item_ID of 0
    ''' cannot be matched with this setter.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test on Item_ID. For example, "100" is passed as the string "100" with
    ''' the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As Generic.List(Of String))
        ' Passes the ids as given, in string form, for the IN criterion.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Item_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Item_Desc_TX"
    ''' <summary>
    ''' Adds an exact match on Item_Desc_TX. Input that is blank after trimming is ignored.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring match with the trailing True. For example, "bolt" becomes a contains
    ''' criterion on the description.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a prefix match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a suffix match with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds an equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the option code. C, E or empty, SW, EW and ENC are recognised, and anything
    ''' else adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Item_Desc_TX_IN_List(ByVal values As Generic.List(Of String))
        ' Skips an empty list, and Count is read without a Nothing check.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Item_Desc_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Item_Desc_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Item_Desc_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "UPC_TX"
    ''' <summary>
    ''' Adds an exact match on UPC_TX as text. Leading zeros in a value such as "0123" are kept
    ''' because nothing converts it to a number.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring match on UPC_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a prefix match on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a suffix match on UPC_TX. For example, "789" targets codes ending in those digits.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds an equality on UPC_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the option code for UPC_TX. Unknown codes are dropped.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As Generic.List(Of String))
        ' Keeps UPC values as strings in the IN list. An empty list is skipped.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "UPC_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Sell_Price_NR"
    ''' <summary>
    ''' Adds an equality on Sell_Price_NR. The price must be numeric and non-zero, so "9.99" adds
    ''' CDec 9.99, and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sell_Price_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sell_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test on Sell_Price_NR. The checked string is passed as text, and zero is
    ''' permitted.
    ''' </summary>
    Public Sub SetWhere_Sell_Price_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sell_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Sell_Price_NR_IN_List(ByVal values As Generic.List(Of String))
        ' Adds an IN list of prices as strings. Empty lists are skipped.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Sell_Price_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Sell_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Sell_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Sell_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Sell_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Sell_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Sell_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Size_TX"
    ''' <summary>
    ''' Adds an exact match on Size_TX after the blank check.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring match on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a prefix match on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a suffix match on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds an equality on Size_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the option code for Size_TX, with the same mapping as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Size_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As Generic.List(Of String))
        ' Skips an empty list of sizes.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Size_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Unit_Name_TX"
    ''' <summary>
    ''' Adds an exact match on Unit_Name_TX. Whitespace-only input is ignored.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring match on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a prefix match on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a suffix match on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds an equality on Unit_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the option code for Unit_Name_TX. A code such as "X" leaves the query
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As Generic.List(Of String))
        ' Skips an empty list.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Unit_Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "PO_Detail_ID"
    ''' <summary>
    ''' Adds an equality on PO_Detail_ID for numeric, non-zero text. For example, "42" adds CDec 42.
    ''' </summary>
    Public Sub SetWhere_PO_Detail_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("PO_Detail_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test on PO_Detail_ID using the raw checked string.
    ''' </summary>
    Public Sub SetWhere_PO_Detail_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("PO_Detail_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_PO_Detail_ID_IN_List(ByVal values As Generic.List(Of String))
        ' Passes detail ids as strings. An empty list adds nothing.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "PO_Detail_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on PO_Detail_ID.
    ''' </summary>
    Public Sub SetWhere_PO_Detail_ID_IsNull()
        m_DataQuery.AddCriteria("PO_Detail_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on PO_Detail_ID.
    ''' </summary>
    Public Sub SetWhere_PO_Detail_ID_IsNotNull()
        m_DataQuery.AddCriteria("PO_Detail_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Activ_YN"
    ''' <summary>
    ''' Adds an exact match on Activ_YN. The value is not limited to any set of letters here, so any
    ''' non-blank text is passed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a prefix match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a suffix match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds an equality on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the option code for Activ_YN, with the same five recognised codes.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As Generic.List(Of String))
        ' Adds an IN list for Activ_YN. For example, ["Y", "N"] keeps both entries, and an empty
        ' list adds nothing.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Activ_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Creat_BY"
    ''' <summary>
    ''' Adds an exact match on Creat_BY after the blank check.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring match on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a prefix match on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a suffix match on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds an equality on Creat_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the option code for Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As Generic.List(Of String))
        ' Skips an empty list of creators.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Creat_BY"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Mod_BY"
    ''' <summary>
    ''' Adds an exact match on Mod_BY after the blank check.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a prefix match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a suffix match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds an equality on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the option code for Mod_BY. Unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As Generic.List(Of String))
        ' Skips an empty list.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Mod_BY"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Mod_DT"
    ''' <summary>
    ''' Adds an equality on Mod_DT with a culture-dependent parse, guarded by IsDate so text that is
    ''' not a date adds nothing. TruncDate is not set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds the same range logic as for PO_DT. Both ends valid gives Between, and only the start
    ''' valid gives a single-date equality.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' A blank start cancels the range entirely, whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A Nothing or unparseable EndValue fails IsDate and drops to the single-date branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Stores both dates on one Between criterion, in the order the caller supplied.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an equality on Mod_DT with TruncDate forced True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a strict greater-than on Mod_DT. The Date parameter needs no parsing or blank check.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds a strict less-than on Mod_DT. It is unvalidated, like GreaterThan.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Adds a null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Creat_DT"
    ''' <summary>
    ''' Adds an equality on Creat_DT after IsDate accepts the text.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument overload with truncation on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds a range on Creat_DT: Between when both ends parse, and equality on the start when
    ''' only it parses.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' No criterion is added when StartValue is Nothing or blank.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' For example, start "a valid date" with end "" fails on the end and goes to the
            ' ElseIf.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Keeps the start and end as given, with no reordering.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an equality on Creat_DT with truncation fixed on. It matches the ElseIf branch above
    ''' when called with True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than on Creat_DT. The Date is used directly.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds a less-than on Creat_DT. The Date is used directly.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Adds a null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "PO_ID"
    ''' <summary>
    ''' Adds an equality on PO_ID for numeric, non-zero text. "0" and blank text are ignored.
    ''' </summary>
    Public Sub SetWhere_PO_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("PO_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test on PO_ID with the unconverted text.
    ''' </summary>
    Public Sub SetWhere_PO_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("PO_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_PO_ID_IN_List(ByVal values As Generic.List(Of String))
        ' Passes PO ids as strings. An empty list adds nothing.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "PO_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on PO_ID.
    ''' </summary>
    Public Sub SetWhere_PO_ID_IsNull()
        m_DataQuery.AddCriteria("PO_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on PO_ID.
    ''' </summary>
    Public Sub SetWhere_PO_ID_IsNotNull()
        m_DataQuery.AddCriteria("PO_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Phone_TX"
    ''' <summary>
    ''' Adds an exact match on Phone_TX as typed, so punctuation and spaces inside the number are
    ''' kept.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Phone_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring match on Phone_TX. For example, "555" matches anywhere in the stored text,
    ''' depending on how the operator is applied.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Phone_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a prefix match on Phone_TX.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Phone_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a suffix match on Phone_TX.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Phone_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds an equality on Phone_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Phone_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the option code for Phone_TX.
    ''' </summary>
    Public Sub SetWhere_Phone_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Phone_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Phone_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Phone_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Phone_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Phone_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Phone_TX_IN_List(ByVal values As Generic.List(Of String))
        ' Skips an empty list.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Phone_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Phone_TX.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_IsNull()
        m_DataQuery.AddCriteria("Phone_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Phone_TX.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_IsNotNull()
        m_DataQuery.AddCriteria("Phone_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Fax_TX"
    ''' <summary>
    ''' Adds an exact match on Fax_TX after the blank check.
    ''' </summary>
    Public Sub SetWhere_Fax_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring match on Fax_TX.
    ''' </summary>
    Public Sub SetWhere_Fax_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a prefix match on Fax_TX.
    ''' </summary>
    Public Sub SetWhere_Fax_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a suffix match on Fax_TX.
    ''' </summary>
    Public Sub SetWhere_Fax_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds an equality on Fax_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Fax_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the option code for Fax_TX.
    ''' </summary>
    Public Sub SetWhere_Fax_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fax_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fax_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Fax_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Fax_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fax_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Fax_TX_IN_List(ByVal values As Generic.List(Of String))
        ' Skips an empty list.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Fax_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Fax_TX.
    ''' </summary>
    Public Sub SetWhere_Fax_TX_IsNull()
        m_DataQuery.AddCriteria("Fax_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Fax_TX.
    ''' </summary>
    Public Sub SetWhere_Fax_TX_IsNotNull()
        m_DataQuery.AddCriteria("Fax_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Sort_Order_NR"
    ''' <summary>
    ''' Adds an equality on Sort_Order_NR for numeric, non-zero text. A sort order of "0" therefore
    ''' adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Sort_Order_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sort_Order_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a greater-than test on Sort_Order_NR. "0" is accepted here and selects positive values.
    ''' </summary>
    Public Sub SetWhere_Sort_Order_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sort_Order_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    '" string type supporting multiple values
    Public Sub SetWhere_Sort_Order_NR_IN_List(ByVal values As Generic.List(Of String))
        ' Passes sort orders as strings. An empty list is skipped.
        If Not values.Count <= 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Sort_Order_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Sort_Order_NR.
    ''' </summary>
    Public Sub SetWhere_Sort_Order_NR_IsNull()
        m_DataQuery.AddCriteria("Sort_Order_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Sort_Order_NR.
    ''' </summary>
    Public Sub SetWhere_Sort_Order_NR_IsNotNull()
        m_DataQuery.AddCriteria("Sort_Order_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

End Class
