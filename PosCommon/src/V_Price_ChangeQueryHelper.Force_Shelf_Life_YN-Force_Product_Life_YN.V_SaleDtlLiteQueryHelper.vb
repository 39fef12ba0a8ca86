' Builds filter conditions for two views by turning caller input into criteria on the m_DataQuery
' object inherited from GalriVik.BaseQueryHelper, where each SetWhere method names one column and
' one operator. The helper for the two Force flags takes either a value with an option code or a
' method for one fixed operator. The sale detail helper works on decimal and date columns and
' checks each string with IsNumeric or IsDate before converting it. Blank or unparseable input
' adds no condition, so callers can pass raw form fields unchecked. Range and date-truncating
' filters fill in a criteria object from NewQueryCriteria directly instead of calling AddCriteria.
Partial Public Class V_Price_ChangeQueryHelper
    Inherits GalriVik.BaseQueryHelper
    ''' <summary>
    ''' Maps a short option code onto the match operator: C is contains, E or an empty string is
    ''' exact equality, SW is starts-with, EW is ends-with, and ENC is equality with the trailing
    ''' True flag. Any other code, or a value that is Nothing or only whitespace, leaves the query
    ''' unchanged. For example, value Y with option SW adds a StartsWith criterion on Y.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN(ByVal value As String, ByVal QueryOption As String)
        ' Trim is used only to reject all-blank input; the untrimmed value is what gets passed on,
        ' so surrounding spaces reach the criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                ' Every operator except plain equality passes True as the last argument, the same
                ' flag the EqualsNoCase method adds.
                m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The empty-string option is caught here, before the ENC test, so an empty option
                ' always gets this exact comparison without the flag.
                m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Uses the same operator as E but with the True flag, so E and ENC differ only in
                ' that argument.
                m_DataQuery.AddCriteria("Force_Shelf_Life_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws on Count, and an empty list adds nothing. Otherwise a new criteria
    ''' object from DataQuery is set to an IN test over the given strings.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Force_Shelf_Life_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input, so unlike the value methods it cannot be skipped and adds its condition on
    ''' every call.
    ''' </summary>
    Public Sub SetWhere_Force_Shelf_Life_YN_IsNull()
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Force_Shelf_Life_YN_IsNotNull()
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match without the trailing flag, the same as the option form called with E.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match with the True flag, the same as the option form called with C.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Force_Product_Life_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Force_Product_Life_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality with the True flag, the counterpart of the option form called with ENC.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option-code dispatch as the shelf-life method, applied to Force_Product_Life_YN.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Force_Product_Life_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same IN-list rules as the shelf-life version: an empty list is ignored, and Nothing throws
    ''' on Count.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Force_Product_Life_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test, like the shelf-life IsNull method.
    ''' </summary>
    Public Sub SetWhere_Force_Product_Life_YN_IsNull()
        m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Force_Product_Life_YN_IsNotNull()
        m_DataQuery.AddCriteria("Force_Product_Life_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
''' <summary>
''' Filter helper for sale detail rows with one group of methods per column. Decimal columns get
''' Equals, GreaterThan, IN list and null tests, and the two date columns get Equals, Range,
''' DateTrunc, GreaterThan, LessThan and null tests.
''' </summary>
Public Class V_SaleDtlLiteQueryHelper
    Inherits GalriVik.BaseQueryHelper
    ''' <summary>
    ''' Despite the 2 suffix, this builds the same IN criterion on Item_ID as the other list
    ''' methods. An empty list adds nothing, and a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List2(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Item_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Numeric input is converted with CDec and tested for equality. The check value &lt;&gt; 0
    ''' converts the string to a number, so zero in any spelling is skipped: 0 or 0.00 adds nothing,
    ''' while 12.5 adds Sale_Dtl_ID = 12.5.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Sale_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, zero is accepted here, and the original string rather than a Decimal is
    ''' passed with the Decimal type name. Input 0 gives Sale_Dtl_ID greater than 0, while abc is
    ''' rejected by IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on Sale_Dtl_ID; the strings are handed over as given, with no numeric check on each
    ''' entry.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Sale_Dtl_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Sale_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same rules as the Sale_Dtl_ID equality: input that is non-numeric, blank or zero adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts zero and negative numbers and passes the string unconverted, like the other
    ''' GreaterThan methods.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_Sale_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Sale_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Dept_ID equality follows the same pattern, so Dept_ID 0 cannot be selected through this
    ''' method.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any numeric text, including 0, becomes a strict greater-than on Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on Dept_ID with no per-entry numeric check.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Dept_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact date-and-time equality through AddCriteria with no TruncDate setting. Text that IsDate
    ''' rejects adds nothing.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets WHERE Trans_DT between StartValue and EndValue.
    ''' <note type="note">
    ''' End of range is date+hour, minute, second inclusive!
    ''' </note>
    ''' </summary>
    ''' <param name="StartValue">Sets start datetime value</param>
    ''' <param name="EndValue">Sets end datetime value</param>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards to the three-argument overload with TruncDateField set to True.
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Sets WHERE Trans_DT between StartValue and EndValue.
    ''' <note type="note">
    ''' End of range is date+hour, minute, second inclusive!
    ''' </note>
    ''' </summary>
    ''' <param name="StartValue">Sets start datetime value</param>
    ''' <param name="EndValue">Sets end datetime value</param>
    ''' <param name="TruncDateField">Field's datetime time value is truncated to 00:00:00 prior to comparison if True.</param>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue must be non-blank. EndValue is checked only through IsDate, which
        ' returns False for Nothing or for text that is not a date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' When both ends parse, a Between criterion is filled in on a new criteria object
            ' rather than passed through AddCriteria.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qc.colname = "Trans_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qc.colname = "Trans_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                ' DataType is set explicitly on this path, while the Between path leaves it as
                ' NewQueryCriteria provides it.
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets WHERE Trans_DT == value.
    ''' <note type="note">
    ''' Using this Truncates time to 00:00:00 for comparison!
    ''' </note>
    ''' </summary>
    ''' <param name="value">Sets datetime value</param>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)
        ' Differs from Trans_DT_Equals in building the criterion directly with TruncDate forced to
        ' True; unparseable text adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qc.colname = "Trans_DT"
                qc.value = CDate(value)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = True
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime instead of a string, so there is no parsing or blank check, and every call
    ''' adds the condition.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strictly earlier than value. Pairing it with GreaterThan gives bounds that exclude both
    ''' ends, unlike the Between criterion built by Range.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Unconditional null test on Trans_DT.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Trans_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero is skipped here too, so this method cannot filter for an extended price of exactly
    ''' zero; 19.99 adds Ext_Price_NR = 19.99.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Ext_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes the numeric string unconverted; 0 is accepted and gives Ext_Price_NR greater than 0.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Ext_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on Ext_Price_NR. The strings are not checked or converted, so each entry must
    ''' already be in the form the query expects.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Ext_Price_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ext_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ext_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Store_ID equality: blank, non-numeric or zero input adds nothing; otherwise the CDec value
    ''' is compared.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso value <> 0 Then
                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Strict greater-than on Store_ID from the raw numeric string.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN test on Store_ID; an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Store_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same date equality as Trans_DT_Equals, applied to Mod_DT with no truncation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets WHERE Mod_DT between StartValue and EndValue.
    ''' <note type="note">
    ''' End of range is date+hour, minute, second inclusive!
    ''' </note>
    ''' </summary>
    ''' <param name="StartValue">Sets start datetime value</param>
    ''' <param name="EndValue">Sets end datetime value</param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards with TruncDateField set to True, mirroring the Trans_DT overload.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Sets WHERE Mod_DT between StartValue and EndValue.
    ''' <note type="note">
    ''' End of range is date+hour, minute, second inclusive!
    ''' </note>
    ''' </summary>
    ''' <param name="StartValue">Sets start datetime value</param>
    ''' <param name="EndValue">Sets end datetime value</param>
    ''' <param name="TruncDateField">Field's datetime time value is truncated to 00:00:00 prior to comparison if True.</param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Same rules as the Trans_DT range: a blank start adds nothing, both dates give Between,
        ' and a valid start alone gives equality.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets WHERE Mod_DT == value.
    ''' <note type="note">
    ''' Using this Truncates time to 00:00:00 for comparison!
    ''' </note>
    ''' </summary>
    ''' <param name="value">Sets datetime value</param>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' Truncation is always on here; a string IsDate rejects leaves the query unchanged.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CDate(value)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = True
                qc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' No validation; every call adds Mod_DT greater than value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' No validation; every call adds Mod_DT less than value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Unconditional null test on Mod_DT; IsNotNull below is its opposite.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
