' Builds filter conditions on invoice columns by adding criteria to the query object held in
' m_DataQuery, with one public method per column and comparison. Text columns get Equals,
' Contains, StartsWith, EndsWith and EqualsNoCase methods, plus a combined method that picks one
' of those operators from a short option code. Numeric columns get Equals and GreaterThan, guarded
' by IsNumeric. Each column after RequestedShip_DT also has IsNull, IsNotNull and an IN_List
' method that fills a criteria object from DataQuery.NewQueryCriteria instead of calling
' AddCriteria. Blank or non-numeric input adds nothing, so a caller can pass every search field
' and only the filled ones become conditions.
Imports GalriVik.DataQueryCriteria
Imports GalriVik.DataqueryOps
Imports GalriVik.DataQueryBuilder
Partial Public Class InvoiceQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' RequestedShip_DT gets only a not-null test here, typed "DateTime". It has no input to check,
    ''' so each call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_RequestedShip_DT_IsNotNull()
        m_DataQuery.AddCriteria("RequestedShip_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Null, empty or whitespace-only input adds nothing, so a blank search field leaves the column
    ''' unfiltered. Trim is used only for the test, so " A1 " is sent with its spaces. Unlike the
    ''' partial-match methods, no fifth argument is passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ship_Contact_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the fifth AddCriteria argument. They
    ''' share the same blank-input guard as Equals.
    ''' </summary>
    Public Sub SetWhere_Ship_Contact_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ship_Contact_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ship_Contact_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from Ship_Contact_TX_Equals only in the trailing True. The operator is the same
    ''' _Equals, so that flag is the only thing that distinguishes the two calls.
    ''' </summary>
    Public Sub SetWhere_Ship_Contact_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from QueryOption: "C" gives Contains, "E" or empty gives Equals without
    ''' the flag, "SW" gives StartsWith, "EW" gives EndsWith and "ENC" gives Equals with the flag.
    ''' Any other code adds nothing even when value is filled. A Nothing option equals String.Empty
    ''' under VB string comparison, so ("A1", Nothing) takes the plain Equals branch.
    ''' </summary>
    Public Sub SetWhere_Ship_Contact_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The value guard runs first, so a blank value with any option adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' An empty option is already taken by the "E" branch above, so only the literal
                ' "ENC" reaches this call.
                m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list does nothing. values must not be Nothing, because Count is read without a
    ''' check.
    ''' </summary>
    Public Sub SetWhere_Ship_Contact_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' The criteria object is obtained from the DataQuery property rather than m_DataQuery.
            ' Only the column name, the InQuery operator and the list are set, so no type name
            ' goes with it, unlike the AddCriteria calls.
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Ship_Contact_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            ' The caller's List object is assigned as it stands; its entries are not trimmed or
            ' checked for blanks.
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds an IS NULL test with no input, so calling it twice adds the test twice. It is the
    ''' counterpart of Ship_Contact_TX_IsNotNull below.
    ''' </summary>
    Public Sub SetWhere_Ship_Contact_TX_IsNull()
        m_DataQuery.AddCriteria("Ship_Contact_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ship_Contact_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ship_Contact_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Web_Link_ID is treated as text ("String"), not as a number. It uses the same guard and the
    ''' same operator set as Ship_Contact_TX.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Web_Link_ID_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Link_ID_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Link_ID_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Link_ID_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as the Ship_Contact_TX dispatcher. For example, ("abc", "SW")
    ''' adds StartsWith, while ("abc", "X") adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Has the same shape as the other IN_List methods: an empty list is ignored and a Nothing list
    ''' cannot be passed.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Web_Link_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Both null tests carry the "String" type name, matching the other Web_Link_ID criteria.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Web_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Besides being non-blank and IsNumeric, the value must not equal zero. The String is compared
    ''' with the Integer 0 by converting it to a number, so "0" and "0.00" add no criterion. A value
    ''' such as "12.5" passes the checks.
    ''' </summary>
    Public Sub SetWhere_Tax_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' The value is converted with CDec and sent as a Decimal. GreaterThan below passes the
            ' original string instead.
            m_DataQuery.AddCriteria("Tax_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' There is no zero test here, so "0" adds a Tax_NR greater-than-zero criterion. The string
    ''' itself goes to AddCriteria with the "Decimal" type name and is not converted.
    ''' </summary>
    Public Sub SetWhere_Tax_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Even for this numeric column the list holds strings, and its entries get no IsNumeric or
    ''' zero check. A list containing "0" is therefore kept as given.
    ''' </summary>
    Public Sub SetWhere_Tax_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Tax_NR"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The null tests use the "Decimal" type name to match the column's other criteria.
    ''' </summary>
    Public Sub SetWhere_Tax_NR_IsNull()
        m_DataQuery.AddCriteria("Tax_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax_NR_IsNotNull()
        m_DataQuery.AddCriteria("Tax_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' CalcTax_YN is filtered as free text. The methods do not restrict the value to particular
    ''' letters, so any non-blank string is accepted.
    ''' </summary>
    Public Sub SetWhere_CalcTax_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_CalcTax_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_CalcTax_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_CalcTax_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' This sends the same _Equals operator as CalcTax_YN_Equals, differing only by the True flag.
    ''' </summary>
    Public Sub SetWhere_CalcTax_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same code table as the other dispatchers: C, E or empty, SW, EW, ENC. An unknown
    ''' code with a filled value adds no criterion.
    ''' </summary>
    Public Sub SetWhere_CalcTax_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entries are used as given, so a list such as {"Y", "N"} is stored as it stands in
    ''' StaticInValues.
    ''' </summary>
    Public Sub SetWhere_CalcTax_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "CalcTax_YN"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Has no input guard, so it always adds the criterion when called.
    ''' </summary>
    Public Sub SetWhere_CalcTax_YN_IsNull()
        m_DataQuery.AddCriteria("CalcTax_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_CalcTax_YN_IsNotNull()
        m_DataQuery.AddCriteria("CalcTax_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Because of the zero exclusion, Equals cannot select rows whose ref_discount_level_id is 0.
    ''' IN_List accepts "0" because it applies no zero test. A value such as "3" passes the checks
    ''' and is sent as CDec("3").
    ''' </summary>
    Public Sub SetWhere_ref_discount_level_id_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("ref_discount_level_id", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The raw string is passed with the "Decimal" type name. Both "0" and negative numeric strings
    ''' are accepted here.
    ''' </summary>
    Public Sub SetWhere_ref_discount_level_id_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("ref_discount_level_id", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Numbers are supplied as strings and are not validated before being stored in StaticInValues.
    ''' </summary>
    Public Sub SetWhere_ref_discount_level_id_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "ref_discount_level_id"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' These null tests carry the "Decimal" type name, like the other criteria on this column.
    ''' </summary>
    Public Sub SetWhere_ref_discount_level_id_IsNull()
        m_DataQuery.AddCriteria("ref_discount_level_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_ref_discount_level_id_IsNotNull()
        m_DataQuery.AddCriteria("ref_discount_level_id", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Discount_Amnt_NR equality accepts fractional amounts. "10.50" passes IsNumeric, is non-zero,
    ''' and is converted with CDec before being added. "0" is skipped by the zero comparison.
    ''' </summary>
    Public Sub SetWhere_Discount_Amnt_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Discount_Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A numeric but zero amount is accepted here, so "0" filters to discounts above zero.
    ''' </summary>
    Public Sub SetWhere_Discount_Amnt_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Discount_Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' No IsNumeric check is applied to the entries, unlike the Equals and GreaterThan methods.
    ''' </summary>
    Public Sub SetWhere_Discount_Amnt_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Discount_Amnt_NR"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the criterion unconditionally.
    ''' </summary>
    Public Sub SetWhere_Discount_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Discount_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Discount_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Discount_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ref_Discount_Type_CD is matched as text. The guard only rejects null or whitespace-only
    ''' input.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Type_CD_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ref_Discount_Type_CD_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Discount_Type_CD_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Discount_Type_CD_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' This is the same _Equals as Ref_Discount_Type_CD_Equals, with the True flag added.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Type_CD_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option code selects the operator in the same order as the other dispatchers, so an empty
    ''' or Nothing code resolves to the flagless Equals.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Type_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Type_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Ref_Discount_Type_CD"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Discount_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Discount_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Discount_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Discount_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' invoice_total_nr equality skips zero totals. For example, "0" adds nothing, while "99.95" is
    ''' sent as a Decimal via CDec.
    ''' </summary>
    Public Sub SetWhere_invoice_total_nr_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("invoice_total_nr", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The unconverted string is passed. A non-numeric value such as "abc" fails IsNumeric and adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_invoice_total_nr_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("invoice_total_nr", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' As with the other numeric IN lists, the strings go unchecked into StaticInValues.
    ''' </summary>
    Public Sub SetWhere_invoice_total_nr_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "invoice_total_nr"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Both null tests use the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_invoice_total_nr_IsNull()
        m_DataQuery.AddCriteria("invoice_total_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_invoice_total_nr_IsNotNull()
        m_DataQuery.AddCriteria("invoice_total_nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Web_Status_CD is filtered as text. Whitespace-only input is ignored, but surrounding spaces
    ''' in a filled value are kept.
    ''' </summary>
    Public Sub SetWhere_Web_Status_CD_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Web_Status_CD_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Status_CD_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Status_CD_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The trailing True is the only difference from Web_Status_CD_Equals.
    ''' </summary>
    Public Sub SetWhere_Web_Status_CD_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code table as the other dispatchers. For example, ("OK", "EW") adds EndsWith,
    ''' and ("OK", "") adds the plain Equals.
    ''' </summary>
    Public Sub SetWhere_Web_Status_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list must be non-Nothing. Only a non-empty list produces a criteria object.
    ''' </summary>
    Public Sub SetWhere_Web_Status_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Web_Status_CD"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Web_Status_CD_IsNull()
        m_DataQuery.AddCriteria("Web_Status_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Web_Status_CD_IsNotNull()
        m_DataQuery.AddCriteria("Web_Status_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Tax_Provider_ID_TX is treated as text. This Equals passes no flag, while EqualsNoCase below
    ''' passes True.
    ''' </summary>
    Public Sub SetWhere_Tax_Provider_ID_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_Provider_ID_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Tax_Provider_ID_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_Provider_ID_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Tax_Provider_ID_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_Provider_ID_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Tax_Provider_ID_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_Provider_ID_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' This uses the same _Equals operator as Tax_Provider_ID_TX_Equals, with the True flag that
    ''' the partial-match methods also pass.
    ''' </summary>
    Public Sub SetWhere_Tax_Provider_ID_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_Provider_ID_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same option dispatch as the other text columns. A blank value is rejected before
    ''' QueryOption is examined.
    ''' </summary>
    Public Sub SetWhere_Tax_Provider_ID_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_Provider_ID_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_Provider_ID_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_Provider_ID_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_Provider_ID_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_Provider_ID_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Has the same shape as the other IN_List methods: the column name, the InQuery operator and
    ''' the caller's list are set on a new criteria object.
    ''' </summary>
    Public Sub SetWhere_Tax_Provider_ID_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Tax_Provider_ID_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The IsNull and IsNotNull pair for this column takes no input and always adds its criterion.
    ''' </summary>
    Public Sub SetWhere_Tax_Provider_ID_TX_IsNull()
        m_DataQuery.AddCriteria("Tax_Provider_ID_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax_Provider_ID_TX_IsNotNull()
        m_DataQuery.AddCriteria("Tax_Provider_ID_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

End Class
