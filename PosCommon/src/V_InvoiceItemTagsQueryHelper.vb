' Builds a filtered query over invoice item tag rows by adding conditions to the inherited
' m_DataQuery, with one public method per column and comparison. Each method checks its raw string
' input first and, when the check fails, silently adds nothing, so callers can pass form text
' straight through without checking it themselves. Numeric columns are gated by IsNumeric, date
' columns by IsDate, and text columns only by a blank test. Text columns also get a dispatcher
' that picks an operator from a short option code. Conditions pile up on the shared query in call
' order, and nothing in this class removes them.
Imports GalriVik
''' <summary>
''' Every method follows the same shape: validate, then either call m_DataQuery.AddCriteria or fill
''' a criterion object from NewQueryCriteria. Adding a column means copying one block of methods and
''' changing the column name and type name they pass.
''' </summary>
Public Class V_InvoiceItemTagsQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' An empty list is skipped, so an empty selection never becomes an IN with no values. A
    ''' Nothing list throws at ids.Count rather than being skipped. The criterion object comes from
    ''' DataQuery.NewQueryCriteria, and its InQuery operator takes the list itself as its static
    ''' values.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_In(ids As List(Of String))
        If ids.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Invoice_Dtl_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = ids
        End If
    End Sub
    Public Sub SetWhere_Invoice_Item_Tags_ID_Equals(value As String)
        ' Blank, non-numeric and zero inputs add nothing. For example, "0" and "0.00" pass
        ' IsNumeric, but CDbl turns them into 0, so no ID = 0 condition is made, while "42"
        ' becomes the Decimal 42. Because AndAlso short-circuits, CDbl only ever sees text that
        ' IsNumeric has already accepted.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Invoice_Item_Tags_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Invoice_Item_Tags_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty AndAlso IsNumeric(value) Then
            ' Unlike the Equals variant, zero is allowed here, so "0" adds ID > 0. The original
            ' string, not a converted Decimal, is handed to AddCriteria with the "Decimal" type
            ' name.
            m_DataQuery.AddCriteria("Invoice_Item_Tags_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Invoice_Item_Tags_ID_IsNull()
        ' String.Empty only fills the value slot, because IsNull takes no operand. This method has
        ' no guard, so every call adds a criterion.
        m_DataQuery.AddCriteria("Invoice_Item_Tags_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Invoice_Dtl_ID_Equals(value As String)
        ' Follows the same zero-skipping rule as SetWhere_Invoice_Item_Tags_ID_Equals: "0" adds
        ' nothing, and " 7 " is converted to the Decimal 7.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Invoice_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Invoice_Dtl_ID_GreaterThan(value As String)
        ' Zero and negative numbers pass here, so "-1" adds Invoice_Dtl_ID > "-1".
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Invoice_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Invoice_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Options_Value_ID_Equals(value As String)
        ' An Options_Value_ID of 0 cannot be searched for through this method, because the zero
        ' test drops it before AddCriteria is called.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Options_Value_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Options_Value_ID_GreaterThan(value As String)
        ' Passes the untrimmed string, the same way the other GreaterThan methods do.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Options_Value_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Options_Value_ID_IsNull()
        m_DataQuery.AddCriteria("Options_Value_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        ' IsDate gates CDate, so text that cannot be parsed adds nothing instead of throwing. No
        ' truncation flag is set on this path, unlike SetWhere_Creat_DT_DateTrunc.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        ' The two-argument form always truncates, by passing True for TruncDateField.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, ByVal TruncDateField As Boolean)

        ' A blank or Nothing start skips the whole filter, even when EndValue holds a valid date.
        ' An end-only range is therefore impossible through this method.
        If StartValue IsNot Nothing AndAlso StartValue.Trim() <> String.Empty Then
            ' When both ends parse, one Between criterion carries the start in value and the end
            ' in Endvalue. IsDate returns False for Nothing, so a missing end fails this test.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                crit.colname = "Creat_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                crit.op = DataqueryOps.Between
                crit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim crit2 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                crit2.colname = "Creat_DT"
                crit2.value = CDate(StartValue)
                crit2.op = DataqueryOps._Equals
                crit2.TruncDate = TruncDateField
                crit2.DataType = "DateTime"

            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        ' Behaves the same as the single-date fallback of SetWhere_Creat_DT_Range with truncation
        ' forced on. Unparseable input adds nothing.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty AndAlso IsDate(value) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            crit.colname = "Creat_DT"
            crit.value = CDate(value)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = True
            crit.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than text, so there is no validation and no skipping: every call adds a
    ''' strict greater-than on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds unconditionally, like SetWhere_Creat_DT_GreaterThan. Calling both leaves two separate
    ''' criteria on the query.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        ' Whitespace-only input is skipped, but non-blank text is passed untrimmed, so " abc " is
        ' compared with its spaces.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            ' Every Contains, StartsWith, EndsWith and EqualsNoCase method in this class passes a
            ' trailing True to AddCriteria, and no plain Equals method does.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            ' Differs from SetWhere_Creat_BY_Equals only by the trailing True argument.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps an option code onto the single-operator methods above: "C" is contains, "E" or empty is
    ''' equals, "SW" is starts-with, "EW" is ends-with and "ENC" is equals with the trailing True.
    ''' Any other code adds nothing, and so does a blank value, whatever the code.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        ' Same gate as SetWhere_Creat_DT_Equals, applied to Mod_DT.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        ' Defaults TruncDateField to True, matching the Creat_DT overload.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, ByVal TruncDateField As Boolean)

        ' A blank start adds nothing, regardless of EndValue.
        If StartValue IsNot Nothing AndAlso StartValue.Trim() <> String.Empty Then
            ' If both values parse, the result is a Between criterion on Mod_DT using the caller's
            ' truncation flag.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                crit.colname = "Mod_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                crit.op = DataqueryOps.Between
                crit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim crit2 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                crit2.colname = "Mod_DT"
                crit2.value = CDate(StartValue)
                crit2.op = DataqueryOps._Equals
                crit2.TruncDate = TruncDateField
                crit2.DataType = "DateTime"

            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        ' Forces truncation on, and adds nothing when the input is blank or not a date.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty AndAlso IsDate(value) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            crit.colname = "Mod_DT"
            crit.value = CDate(value)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = True
            crit.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Has no guard: every call adds Mod_DT &gt; value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Has no guard: every call adds Mod_DT &lt; value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        ' A blank Mod_BY filter is dropped rather than matching empty values. Use
        ' SetWhere_Mod_BY_IsNull to match missing values.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            ' Passes the trailing True, like every other pattern method.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same code table as SetWhere_Creat_BY. An unknown code, such as "X", adds no
    ''' criterion at all rather than defaulting to equals.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        ' Any non-blank string is passed through unchanged. The method does not restrict the value
        ' to a particular set of letters.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            ' Passes the trailing True, like the other pattern methods.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as the other text dispatchers. Blank values are skipped before
    ''' the code is looked at.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_Equals(value As String)
        ' Uses the Decimal type name and zero-skipping rule shared by the other ID columns. "0"
        ' adds nothing, while "15" adds Item_ID = 15.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        ' "0" is accepted here, so Item_ID > "0" can be built even though an equals on 0 cannot.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Options_Value_Name_TX_Equals(value As String)
        ' Compared as given, without trimming. Only the blank test guards it.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Options_Value_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Options_Value_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Options_Value_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Options_Value_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same dispatch rules as the other text columns: "C", "E" or empty, "SW", "EW", and
    ''' "ENC". Other codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Options_Value_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub
    Public Sub SetWhere_Options_Value_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Options_Value_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Options_Category_ID_Equals(value As String)
        ' A zero or non-numeric category ID is ignored rather than rejected. The caller gets no
        ' signal that nothing was added.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Options_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Options_Category_ID_GreaterThan(value As String)
        ' The string is passed without CDec conversion, like the other GreaterThan methods.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Options_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Options_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Options_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Options_Category_Name_TX_Equals(value As String)
        ' Only the blank test guards this text column.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Options_Category_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Options_Category_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Options_Category_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Options_Category_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same code table. A blank value adds nothing even when a valid code is given.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub
    Public Sub SetWhere_Options_Category_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Options_Category_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Notes_TX_Equals(value As String)
        ' Blank notes are skipped here. Use SetWhere_Notes_TX_IsNull to match rows with no notes.
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Notes_TX_Contains(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Notes_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Notes_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Notes_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same dispatch rules as the other text columns. An unknown code or a blank value
    ''' leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Notes_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso value.Trim() <> String.Empty Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds unconditionally, like every IsNull method here.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_IsNull()
        m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

End Class
