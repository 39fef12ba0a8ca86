' Turns caller-supplied filter values into criteria on the shared m_DataQuery for the columns of
' V_ScaleItemsWithAllPricesQueryHelper, a query helper derived from GalriVik.BaseQueryHelper. Each
' column has a family of SetWhere_ methods. Most validate a String argument and then call
' m_DataQuery.AddCriteria with a column name, a value, a data-type tag ("Decimal", "String" or
' "DateTime") and a GalriVik.DataqueryOps operator. IN-list and date-range methods instead build a
' criteria object from NewQueryCriteria and set its fields one by one. Input that fails validation
' is dropped silently and no exception is raised, so a caller cannot tell a skipped filter from an
' applied one.
Partial Public Class V_ScaleItemsWithAllPricesQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region " Query Parameters "

#Region " Public Methods "

    ''' <summary>
    ''' The IsNull and IsNotNull methods take no argument and pass String.Empty only to fill the
    ''' value slot, because these operators compare nothing; the "Decimal" tag still names the
    ''' column's type.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_IsNull()
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax1_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A criterion is added only when the text is non-blank, numeric and not zero. The `value
    ''' &lt;&gt; 0` test compares a String with a number, which converts the text numerically, so
    ''' "0", "0.00" and " 0 " are all skipped, while "15" becomes Tax2_ID = 15. AndAlso
    ''' short-circuits, so that conversion runs only after IsNumeric has passed and cannot throw.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
            AndAlso value <> 0 Then
            ' The text is converted to Decimal here, so the criterion holds a number rather than
            ' the caller's string.
            m_DataQuery.AddCriteria("Tax2_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, GreaterThan has no zero check and hands over the original string unconverted.
    ''' "0" therefore adds Tax2_ID &gt; 0, and any leading or trailing spaces in the text reach
    ''' AddCriteria unchanged.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, since .Count is read with no null check; an empty list adds
    ''' nothing. The criterion is configured in place on the object that NewQueryCriteria returns,
    ''' and the column and operator are set field by field because AddCriteria is not used.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim CritInList As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            CritInList.colname = "Tax2_ID"
            CritInList.op = GalriVik.DataqueryOps.InQuery
            ' Assigning a List copies the reference, not the items, so later changes the caller
            ' makes to the same list are visible through StaticInValues.
            CritInList.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Tax2_ID_IsNull()
        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax2_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same rule as the Tax2_ID Equals filter: blank, non-numeric and zero text ("0", "0.0") are
    ''' ignored, and "7" becomes Tax3_ID = 7 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
            AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Tax3_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted here, and the raw string is passed through without converting it to
    ''' Decimal.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing; otherwise the caller's list object
    ''' becomes the IN set for Tax3_ID.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim CritInList As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            CritInList.colname = "Tax3_ID"
            CritInList.op = GalriVik.DataqueryOps.InQuery
            CritInList.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Tax3_ID_IsNull()
        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax3_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ref_Custom_ID follows the same numeric guard, so an Equals on 0 can never be expressed
    ''' through this method; "3" becomes Ref_Custom_ID = 3.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
            AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero passes this guard, so "0" yields Ref_Custom_ID &gt; 0 with the value still in string
    ''' form.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list pattern: .Count is read first, so a Nothing list throws before any criterion
    ''' exists.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim CritInList As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            CritInList.colname = "Ref_Custom_ID"
            CritInList.op = GalriVik.DataqueryOps.InQuery
            CritInList.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Custom_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Because of the non-zero rule, "0" and "0.00" add no filter here, so an exact zero price
    ''' cannot be matched with Equals. GreaterThan("0"), IsNull or IsNotNull are the only methods in
    ''' this family that can reach that case.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
            AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Reg_Price_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts "0", so GreaterThan("0") restricts results to rows with a Reg_Price_NR above zero.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The IN set receives the caller's strings as they are; no numeric check is made on the
    ''' entries, unlike the single-value methods.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim CritInList As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            CritInList.colname = "Reg_Price_NR"
            CritInList.op = GalriVik.DataqueryOps.InQuery
            CritInList.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Reg_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Inventory_Qty_NR uses the same guard, so a quantity of exactly zero is skipped by Equals;
    ''' "12.5" becomes Inventory_Qty_NR = 12.5 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
            AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Inventory_Qty_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero and negative text both pass IsNumeric, so "-1" adds Inventory_Qty_NR &gt; -1.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The IN list reads .Count before anything else, so the list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim CritInList As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            CritInList.colname = "Inventory_Qty_NR"
            CritInList.op = GalriVik.DataqueryOps.InQuery
            CritInList.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Inventory_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Inventory_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' String columns need only non-blank text. The guard tests value.Trim, but the untrimmed value
    ''' is stored, so " 4011 " passes and is compared with its spaces still in place. This plain
    ''' Equals omits the trailing True that the other string operators pass.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the last AddCriteria
    ''' argument, which separates EqualsNoCase from the plain Equals above.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same column and operator as SetWhere_PLU_TX_Equals; the only difference is the trailing True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the operator from a short code: "C" gives Contains, "E" or an empty string gives
    ''' Equals, "SW" gives StartsWith, "EW" gives EndsWith and "ENC" gives Equals with the trailing
    ''' True. Any other code, and a Nothing QueryOption, match no branch and add nothing. Blank or
    ''' Nothing value text also adds nothing, whatever the code is.
    ''' </summary>
    Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets up the IN criterion for PLU_TX from the caller's list. The list must not be Nothing; an
    ''' empty list is a no-op.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim CritInList As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            CritInList.colname = "PLU_TX"
            CritInList.op = GalriVik.DataqueryOps.InQuery
            CritInList.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' PLU_TX is tagged "String" here, unlike the Decimal columns above, even though the value slot
    ''' is still String.Empty.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_PLU_TX_IsNotNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The non-zero rule means DupPluCount_NR = 0 cannot be requested through this method; "2"
    ''' becomes DupPluCount_NR = 2.
    ''' </summary>
    Public Sub SetWhere_DupPluCount_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
            AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("DupPluCount_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "0" passes, so GreaterThan("0") yields rows whose DupPluCount_NR exceeds zero.
    ''' </summary>
    Public Sub SetWhere_DupPluCount_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("DupPluCount_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN criterion for DupPluCount_NR; the list entries are not validated as numbers.
    ''' </summary>
    Public Sub SetWhere_DupPluCount_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim CritInList As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            CritInList.colname = "DupPluCount_NR"
            CritInList.op = GalriVik.DataqueryOps.InQuery
            CritInList.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_DupPluCount_NR_IsNull()
        m_DataQuery.AddCriteria("DupPluCount_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_DupPluCount_NR_IsNotNull()
        m_DataQuery.AddCriteria("DupPluCount_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Price_ID Equals drops blank, non-numeric and zero text; "105" becomes Price_ID = 105 as a
    ''' Decimal.
    ''' </summary>
    Public Sub SetWhere_Price_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
            AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Price_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The raw string goes to AddCriteria, with zero allowed.
    ''' </summary>
    Public Sub SetWhere_Price_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Price_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list; the caller's list becomes the IN set for Price_ID.
    ''' </summary>
    Public Sub SetWhere_Price_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim CritInList As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            CritInList.colname = "Price_ID"
            CritInList.op = GalriVik.DataqueryOps.InQuery
            CritInList.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Price_ID_IsNull()
        m_DataQuery.AddCriteria("Price_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Price_ID_IsNotNull()
        m_DataQuery.AddCriteria("Price_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Store_ID Equals ignores "0" and "0.000"; "3" becomes Store_ID = 3.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
            AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' No zero check, and the value stays a string.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN criterion for Store_ID; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim CritInList As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            CritInList.colname = "Store_ID"
            CritInList.op = GalriVik.DataqueryOps.InQuery
            CritInList.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The text must pass IsDate before CType converts it to Date, so invalid dates are skipped
    ''' rather than throwing. Both calls follow the current culture's date format, so "03/04/2024"
    ''' can mean different days on different machines.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Start_Time_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Start_Time_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Nothing happens unless StartValue is non-blank. If both values are dates, a Between
    ''' criterion is built from them. If only StartValue is a date, for example EndValue is "" or
    ''' Nothing (IsDate returns False for both), the method falls back to an Equals on the start
    ''' date. An EndValue alone, with a blank start, is ignored.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both bounds are converted with CDate only after IsDate has passed; their order is
            ' not checked here.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim datetimeCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                datetimeCriteria.colname = "Start_Time_DT"
                datetimeCriteria.value = CDate(StartValue)
                datetimeCriteria.Endvalue = CDate(EndValue)
                datetimeCriteria.op = GalriVik.DataqueryOps.Between
                ' The caller's TruncDateField flag is copied to TruncDate, so the two-argument
                ' overload always sends True.
                datetimeCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim datetimeCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                datetimeCriteria.colname = "Start_Time_DT"
                datetimeCriteria.value = CDate(StartValue)
                datetimeCriteria.op = GalriVik.DataqueryOps._Equals
                datetimeCriteria.TruncDate = TruncDateField
                datetimeCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always sets TruncDate to True, whatever the caller wants, unlike Range, where the flag is a
    ''' parameter. DataType is set to "DateTime" explicitly.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim dateCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dateCriteria.colname = "Start_Time_DT"
                dateCriteria.value = CDate(value)
                dateCriteria.op = GalriVik.DataqueryOps._Equals
                dateCriteria.TruncDate = True
                dateCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes a typed DateTime, so no parsing or blank check applies; whatever value is passed,
    ''' including DateTime.MinValue, becomes the criterion.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Start_Time_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' The "DateTime" tag is kept for the null test even though the value is String.Empty.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_IsNull()
        m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Start_Time_DT_IsNotNull()
        m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same IsDate guard as the Start_Time_DT Equals filter: unparseable text adds nothing, and
    ''' parseable text is converted with CType before it is stored.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("End_Time_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Convenience overload that forwards to the three-argument form with TruncDateField = True.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_End_Time_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mirrors the Start_Time_DT range logic on End_Time_DT. A blank StartValue adds nothing. Two
    ''' valid dates give Between with the caller's truncation flag, and a lone valid start gives
    ''' Equals.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim datetimeCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                datetimeCriteria.colname = "End_Time_DT"
                datetimeCriteria.value = CDate(StartValue)
                datetimeCriteria.Endvalue = CDate(EndValue)
                datetimeCriteria.op = GalriVik.DataqueryOps.Between
                datetimeCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim datetimeCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                datetimeCriteria.colname = "End_Time_DT"
                datetimeCriteria.value = CDate(StartValue)
                datetimeCriteria.op = GalriVik.DataqueryOps._Equals
                datetimeCriteria.TruncDate = TruncDateField
                datetimeCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Truncation is forced on here; call SetWhere_End_Time_DT_Range to control TruncDate.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim dateCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dateCriteria.colname = "End_Time_DT"
                dateCriteria.value = CDate(value)
                dateCriteria.op = GalriVik.DataqueryOps._Equals
                dateCriteria.TruncDate = True
                dateCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' The typed DateTime argument bypasses all validation, so the caller must supply a meaningful
    ''' value.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("End_Time_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_End_Time_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("End_Time_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_End_Time_DT_IsNull()
        m_DataQuery.AddCriteria("End_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_End_Time_DT_IsNotNull()
        m_DataQuery.AddCriteria("End_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Amnt_NR Equals follows the numeric, non-zero guard; "19.99" becomes Amnt_NR = 19.99 as a
    ''' Decimal, while "0" is dropped.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
            AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Amnt_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, and the value is passed as the original string.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN criterion for Amnt_NR; the list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim CritInList As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            CritInList.colname = "Amnt_NR"
            CritInList.op = GalriVik.DataqueryOps.InQuery
            CritInList.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Non-blank check only; the untrimmed text is stored and compared without the trailing True
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The Contains, StartsWith, EndsWith and EqualsNoCase methods for Ref_Price_CD all add the
    ''' trailing True, like their PLU_TX counterparts.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Price_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Price_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Price_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the same codes as SetWhere_PLU_TX: "C", "E" or empty, "SW", "EW", "ENC". An
    ''' unknown code, or Nothing, adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN criterion for Ref_Price_CD, using the caller's list object; it must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim CritInList As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            CritInList.colname = "Ref_Price_CD"
            CritInList.op = GalriVik.DataqueryOps.InQuery
            CritInList.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Ref_Price_CD is tagged "String" for the null test.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Price_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Label_Format_TX Equals adds a criterion only for non-blank text, stored untrimmed and
    ''' without the trailing True.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains passes True as the last argument, like the other substring operators in this class.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith likewise passes True; a whitespace-only value is rejected by the Trim check
    ''' before any criterion is added.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

#End Region

#End Region


End Class
