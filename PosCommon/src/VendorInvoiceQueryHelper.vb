Imports GalriVik

''' <summary>
''' Each SetWhere method adds one criteria to the query held by the base class, and nothing here
''' removes or replaces an earlier one. Calling the same method twice adds two criteria for that
''' column. Text, number and date inputs that are Nothing, empty or only spaces add nothing, so a
''' blank search field never narrows the result. The IsNull methods and the date GreaterThan methods
''' always add a criteria.
''' </summary>
Public Class VendorInvoiceQueryHelper
    Inherits BaseQueryHelper
    Public Sub SetWhere_Vendor_Invoice_ID_IN_SKUorUPC(ByVal UPC As String)

        ' The outer criteria compares Vendor_Invoice_ID against the invoice IDs the subquery
        ' returns. The subquery must keep selecting a single Vendor_Invoice_ID column, or the IN
        ' no longer lines up with the outer column.
        Dim InClause As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        InClause.colname = "Vendor_Invoice_ID"
        InClause.op = DataqueryOps.InQuery
        ' The inner joins keep only invoice lines that have a goods receipt line whose item has at
        ' least one UPC row. An invoice with several matching lines returns its ID more than once,
        ' and IN gives the same result with or without those repeats.
        InClause.NamedSubQuery = "Select Vendor_Invoice_ID from Vendor_Invoice_Dtl INNER JOIN Inventory_Receive_Dtl ON Inventory_Receive_Dtl.Inventory_Receive_Dtl_ID =  Vendor_Invoice_Dtl.Inventory_Receive_Dtl_ID INNER JOIN UPC ON UPC.Item_ID = Inventory_Receive_Dtl.Item_ID"

        ' This criteria is created with New rather than through NewQueryCriteria, and it is only
        ' added to NameSubQueryCriteria. It therefore filters the rows of the subquery, not the
        ' invoice rows directly.
        Dim c As New DataQueryCriteria
        ' The column is qualified with its table because the subquery joins three tables. Item_ID,
        ' for example, exists in both Inventory_Receive_Dtl and UPC.
        c.colname = "UPC.UPC_TX"
        c.op = DataqueryOps._Equals
        ' Unlike the column filters below, there is no check for an empty or Nothing barcode here.
        ' A blank UPC still adds the IN criteria with that value.
        c.value = UPC
        InClause.NameSubQueryCriteria.Add(c)

    End Sub
    Public Sub SetWhere_Vendor_Invoice_ID_IN_Item_ID(ByVal Item_ID As String)

        ' The outer IN criteria is built the same way as in the barcode search. Only the subquery
        ' and its inner criteria differ.
        Dim InClause As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        InClause.colname = "Vendor_Invoice_ID"
        InClause.op = DataqueryOps.InQuery
        ' Only two tables are joined here, so an invoice line matches by its receipt line's item
        ' even when that item has no UPC row.
        InClause.NamedSubQuery = "Select Vendor_Invoice_ID from Vendor_Invoice_Dtl INNER JOIN Inventory_Receive_Dtl ON Inventory_Receive_Dtl.Inventory_Receive_Dtl_ID =  Vendor_Invoice_Dtl.Inventory_Receive_Dtl_ID "

        Dim c As New DataQueryCriteria
        ' This must be qualified with Inventory_Receive_Dtl because Vendor_Invoice_Dtl is also in
        ' the join.
        c.colname = "Inventory_Receive_Dtl.Item_ID"
        c.op = DataqueryOps._Equals
        ' Item_ID is taken as a string with no empty or numeric check. Any value is passed through
        ' to the subquery criteria as given.
        c.value = Item_ID
        InClause.NameSubQueryCriteria.Add(c)

    End Sub
    Public Sub SetWhere_Vendor_Invoice_ID_IN_Recieve_ID(ByVal Recieve_ID As Integer)

        Dim InClause As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        InClause.colname = "Vendor_Invoice_ID"
        InClause.op = DataqueryOps.InQuery
        ' Only two tables are joined here, so a receive line counts whether or not its item has
        ' any UPC row.
        InClause.NamedSubQuery = "Select Vendor_Invoice_ID from Vendor_Invoice_Dtl INNER JOIN Inventory_Receive_Dtl ON Inventory_Receive_Dtl.Inventory_Receive_Dtl_ID =  Vendor_Invoice_Dtl.Inventory_Receive_Dtl_ID "

        Dim c As New DataQueryCriteria
        ' This filters on the receipt header ID carried by each receipt line, so every invoice
        ' linked to any line of that receipt matches.
        c.colname = "Inventory_Receive_Dtl.Inventory_Receive_ID"
        c.op = DataqueryOps._Equals
        ' Recieve_ID is an Integer, so there is no empty case. A value of 0 still adds a criteria
        ' for receipt 0.
        c.value = Recieve_ID
        InClause.NameSubQueryCriteria.Add(c)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Invoice_ID column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Invoice_ID_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value is converted with CDec only after IsNumeric passes, so text such as "abc"
            ' adds nothing instead of throwing. Zero is treated like blank. "0" and "0.00" both
            ' give CDbl 0 and add no criteria, while "12" adds Vendor_Invoice_ID = 12.
            m_DataQuery.AddCriteria("Vendor_Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria 
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Invoice_ID column
    ''' </summary>
    ''' <param name="value">A string containing the value to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Invoice_ID_GreaterThan(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Unlike Equals, zero is accepted here, so "0" adds Vendor_Invoice_ID > 0. The string
            ' itself, not a converted Decimal, is passed with the "Decimal" type name, and it is
            ' not trimmed.
            m_DataQuery.AddCriteria("Vendor_Invoice_ID", value, "Decimal", DataqueryOps.greaterthan)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Invoice_ID column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Vendor_Invoice_ID is NULL"
    ''' 
    Public Sub SetWhere_Vendor_Invoice_ID_IsNull()
        ' There is no input, so this always adds a criteria. A second call adds a second one.
        m_DataQuery.AddCriteria("Vendor_Invoice_ID", "", "Decimal", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Ref_Vendor_Invoice_Sts_CD column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Vendor_Invoice_Sts_CD_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The non-blank check uses the trimmed text, but the untrimmed value is what gets
            ' stored. For example, " A " is kept with its spaces.
            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Ref_Vendor_Invoice_Sts_CD column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Vendor_Invoice_Sts_CD_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True is passed for Contains, StartsWith, EndsWith and EqualsNoCase, and
            ' left off for plain Equals.
            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Ref_Vendor_Invoice_Sts_CD column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Vendor_Invoice_Sts_CD_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The same non-blank rule applies. Whitespace-only input adds nothing.
            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Ref_Vendor_Invoice_Sts_CD column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Vendor_Invoice_Sts_CD_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' EndsWith also passes the trailing True. The value is passed through untrimmed.
            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Ref_Vendor_Invoice_Sts_CD column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Vendor_Invoice_Sts_CD_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from the _Equals method only by the trailing True.
            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Ref_Vendor_Invoice_Sts_CD column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Vendor_Invoice_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Options are tested in this order and the first match wins. Any code other than C, E,
            ' SW, EW or ENC (or empty) adds nothing and raises no error. With VB string
            ' comparison, Nothing equals String.Empty, so a Nothing option takes the E branch.
            If QueryOption = "C" Then
                ' C passes the trailing True, as the Contains method does.
                m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty or Nothing option lands here. This equals call has no trailing True,
                ' the same as SetWhere_Ref_Vendor_Invoice_Sts_CD_Equals.
                m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' SW matches the StartsWith method, trailing True included.
                m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' EW matches the EndsWith method, trailing True included.
                m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC adds the equals criteria with the trailing True, the same call as the
                ' EqualsNoCase method.
                m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Ref_Vendor_Invoice_Sts_CD column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Ref_Vendor_Invoice_Sts_CD is NULL"
    ''' 
    Public Sub SetWhere_Ref_Vendor_Invoice_Sts_CD_IsNull()
        ' There is no input, so this always adds a criteria.
        m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Sts_CD", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Ref_Terms_ID column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Terms_ID_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Zero counts as no entry. "0" adds nothing, while "-1" is numeric and nonzero, so it
            ' adds Ref_Terms_ID = -1.
            m_DataQuery.AddCriteria("Ref_Terms_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria 
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Ref_Terms_ID column
    ''' </summary>
    ''' <param name="value">A string containing the value to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Terms_ID_GreaterThan(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' "0" is accepted here and adds Ref_Terms_ID > 0. The raw string is passed with the
            ' "Decimal" type name.
            m_DataQuery.AddCriteria("Ref_Terms_ID", value, "Decimal", DataqueryOps.greaterthan)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Ref_Terms_ID column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Ref_Terms_ID is NULL"
    ''' 
    Public Sub SetWhere_Ref_Terms_ID_IsNull()
        ' There is no value to check, so this always adds a criteria.
        m_DataQuery.AddCriteria("Ref_Terms_ID", "", "Decimal", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Invoice_DT column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Invoice_DT_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' IsDate and CDate read the string with the current culture, so the same text can give
            ' different days on machines with different date settings. Text that is not a date
            ' adds nothing, without an exception.
            m_DataQuery.AddCriteria("Invoice_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Invoice_DT column
    ''' </summary>
    ''' <param name="StartValue">Starting date for the range</param>
    ''' <param name="EndValue">Ending date for the range</param>
    ''' <remarks>Date fields will have a time associated with them.  If TruncDate property is True the time portion will set to 00:00:00.000 (day precision)</remarks>
    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always truncates, which gives day precision.
        SetWhere_Invoice_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Invoice_DT column
    ''' </summary>
    ''' <param name="StartValue">Starting date for the range</param>
    ''' <param name="EndValue">Ending date for the range</param>
    ''' <remarks>Date fields will have a time associated with them.  If TruncDate property is True the time portion will set to 00:00:00.000 (day precision)</remarks>
    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only add criteria if StartValue is not empty

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A range is built only when both ends parse. If EndValue is Nothing, blank or not a
            ' date, the next branch searches on StartValue alone. If StartValue is blank, EndValue
            ' is ignored and nothing is added.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                'range query requires both starting and ending values
                With m_DataQuery.NewQueryCriteria
                    ' The criteria from NewQueryCriteria is filled in place and not added anywhere
                    ' afterwards. Setting its fields is the whole effect of this method.
                    .colname = "Invoice_DT"
                    .value = CDate(StartValue)
                    ' The two ends are not compared or swapped. An EndValue earlier than
                    ' StartValue is stored as given.
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    ' True asks for day precision on both ends. False keeps the time of day that
                    ' CDate parsed, which is midnight when the text has no time.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                'only starting value is provided use equals operator
                With m_DataQuery.NewQueryCriteria
                    ' The fallback turns a one-sided range into a single-day equals, not an
                    ' open-ended from-date search.
                    .colname = "Invoice_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' DataType is set explicitly here because this criteria does not come from
                    ' AddCriteria, which takes the type as an argument.
                    .DataType = "DateTime"
                End With
            Else
                '   Don't add any criteria if the value is not a date
            End If
        Else
            ' No value entered don't add any criteria 
        End If
    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Invoice_DT column
    ''' </summary>
    ''' <param name="value">The date to be used in the query operation</param>
    ''' <remarks>Date fields will have a time associated with them. DateTrunc ignores the time portion of the field (day precision)</remarks>
    ''' ''' Example:  "Where Invoice_DT = to_char(to_date(:Invoice_DT, 'YYYY-MM-DD')"
    ''' 

    Public Sub SetWhere_Invoice_DT_DateTrunc(ByVal value As String)
        ' Only add criteria if value is not empty

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            'only starting value is provided use equals operator
            With m_DataQuery.NewQueryCriteria
                ' This behaves like the Range fallback with truncation forced on. Passing only a
                ' start date to SetWhere_Invoice_DT_Range with True adds the same criteria.
                .colname = "Invoice_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                ' This is always True here, whatever truncation the Range overloads were given.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        Else
            '   Don't add any criteria if the value is not a date
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Invoice_DT column
    ''' </summary>
    ''' <param name="value">A date value to be used as the starting point for the query operation</param>
    ''' <remarks>Date fields will have a time associated with them.  If TruncDate property is True, the time portion will set to 00:00:00.000 (day precision)</remarks>
    ''' ''' Example:  "Where Invoice_DT > to_char(to_date(:Invoice_DT, 'YYYY-MM-DD')"
    ''' 

    Public Sub SetWhere_Invoice_DT_GreaterThan(ByVal value As Date)

        ' The parameter is a Date, so there is no empty case. Nothing becomes Date.MinValue and
        ' still adds a criteria. No TruncDate is set on this path.
        m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Invoice_DT column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Invoice_DT is NULL"
    ''' 
    Public Sub SetWhere_Invoice_DT_IsNull()
        ' There is no input, so this always adds a criteria.
        m_DataQuery.AddCriteria("Invoice_DT", "", "DateTime", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Due_DT column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Due_DT_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' This parses with the current culture, like the other date filters. Text that is not
            ' a date adds nothing.
            m_DataQuery.AddCriteria("Due_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Due_DT column
    ''' </summary>
    ''' <param name="StartValue">Starting date for the range</param>
    ''' <param name="EndValue">Ending date for the range</param>
    ''' <remarks>Date fields will have a time associated with them.  If TruncDate property is True the time portion will set to 00:00:00.000 (day precision)</remarks>
    Public Sub SetWhere_Due_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload always passes True for day precision.
        SetWhere_Due_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Due_DT column
    ''' </summary>
    ''' <param name="StartValue">Starting date for the range</param>
    ''' <param name="EndValue">Ending date for the range</param>
    ''' <remarks>Date fields will have a time associated with them.  If TruncDate property is True the time portion will set to 00:00:00.000 (day precision)</remarks>
    Public Sub SetWhere_Due_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only add criteria if StartValue is not empty

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both ends must parse for a range. A bad or blank EndValue falls back to equals on
            ' StartValue, and a blank StartValue adds nothing even if EndValue is set.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                'range query requires both starting and ending values
                With m_DataQuery.NewQueryCriteria
                    ' The criteria is filled in place on the object NewQueryCriteria returns.
                    .colname = "Due_DT"
                    .value = CDate(StartValue)
                    ' The order of the ends is not checked. They are stored exactly as parsed.
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    ' TruncDateField is passed through from the caller.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                'only starting value is provided use equals operator
                With m_DataQuery.NewQueryCriteria
                    ' With only a start date, this becomes an equals match on that date.
                    .colname = "Due_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' The type is set here because NewQueryCriteria, unlike AddCriteria, is not
                    ' given one.
                    .DataType = "DateTime"
                End With
            Else
                '   Don't add any criteria if the value is not a date
            End If
        Else
            ' No value entered don't add any criteria 
        End If
    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Due_DT column
    ''' </summary>
    ''' <param name="value">The date to be used in the query operation</param>
    ''' <remarks>Date fields will have a time associated with them. DateTrunc ignores the time portion of the field (day precision)</remarks>
    ''' ''' Example:  "Where Due_DT = to_char(to_date(:Due_DT, 'YYYY-MM-DD')"
    ''' 

    Public Sub SetWhere_Due_DT_DateTrunc(ByVal value As String)
        ' Only add criteria if value is not empty

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            'only starting value is provided use equals operator
            With m_DataQuery.NewQueryCriteria
                ' DateTrunc is the same as the Range fallback with truncation always on.
                .colname = "Due_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                ' This is always True, unlike the three-argument Range overload.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        Else
            '   Don't add any criteria if the value is not a date
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Due_DT column
    ''' </summary>
    ''' <param name="value">A date value to be used as the starting point for the query operation</param>
    ''' <remarks>Date fields will have a time associated with them.  If TruncDate property is True, the time portion will set to 00:00:00.000 (day precision)</remarks>
    ''' ''' Example:  "Where Due_DT > to_char(to_date(:Due_DT, 'YYYY-MM-DD')"
    ''' 

    Public Sub SetWhere_Due_DT_GreaterThan(ByVal value As Date)

        ' A Date parameter cannot be blank, so this always adds a criteria, Date.MinValue
        ' included.
        m_DataQuery.AddCriteria("Due_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Due_DT column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Due_DT is NULL"
    ''' 
    Public Sub SetWhere_Due_DT_IsNull()
        ' There is no input, so this always adds a criteria.
        m_DataQuery.AddCriteria("Due_DT", "", "DateTime", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Name_TX_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Whitespace-only names add nothing. Other values are stored untrimmed.
            m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Name_TX_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same trailing True as the other partial-match filters.
            m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Name_TX_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This follows the same rule as Contains. Only the operator differs.
            m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Name_TX_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A blank value adds nothing, and a non-blank value is passed through untrimmed.
            m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Name_TX_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first matching option wins. An unknown code adds nothing, and a Nothing or empty
            ' code is treated as E.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default branch for an empty or Nothing option. It has no trailing
                ' True.
                m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC gives the same call as the EqualsNoCase method.
                m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Name_TX column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Remit_To_Name_TX is NULL"
    ''' 
    Public Sub SetWhere_Remit_To_Name_TX_IsNull()
        ' There is no input, so this always adds a criteria.
        m_DataQuery.AddCriteria("Remit_To_Name_TX", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Address_ID column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Address_ID_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' "0" is treated as no entry and adds nothing. "7" adds Remit_To_Address_ID = 7.
            m_DataQuery.AddCriteria("Remit_To_Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria 
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Address_ID column
    ''' </summary>
    ''' <param name="value">A string containing the value to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Address_ID_GreaterThan(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' "0" is accepted here and adds Remit_To_Address_ID > 0.
            m_DataQuery.AddCriteria("Remit_To_Address_ID", value, "Decimal", DataqueryOps.greaterthan)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Address_ID column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Remit_To_Address_ID is NULL"
    ''' 
    Public Sub SetWhere_Remit_To_Address_ID_IsNull()
        ' This always adds a criteria, so a second call adds a second one.
        m_DataQuery.AddCriteria("Remit_To_Address_ID", "", "Decimal", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Default_Address_ID column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Default_Address_ID_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' A zero or non-numeric entry adds no criteria.
            m_DataQuery.AddCriteria("Default_Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria 
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Default_Address_ID column
    ''' </summary>
    ''' <param name="value">A string containing the value to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Default_Address_ID_GreaterThan(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw string goes to AddCriteria with the "Decimal" type name, so conversion is
            ' left to the query.
            m_DataQuery.AddCriteria("Default_Address_ID", value, "Decimal", DataqueryOps.greaterthan)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Default_Address_ID column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Default_Address_ID is NULL"
    ''' 
    Public Sub SetWhere_Default_Address_ID_IsNull()
        ' This is called without input and always adds a criteria.
        m_DataQuery.AddCriteria("Default_Address_ID", "", "Decimal", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Comments_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Comments_TX_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Comments are matched against the full untrimmed text here.
            m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Comments_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Comments_TX_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Blank input is skipped. The trailing True is passed, as with the other partial
            ' matches.
            m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Comments_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Comments_TX_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value is passed untrimmed, so any leading spaces become part of the prefix.
            m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Comments_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Comments_TX_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value is passed untrimmed, so any trailing spaces become part of the suffix.
            m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Comments_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Comments_TX_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Comments_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Comments_TX(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first matching code wins. An empty or Nothing code means E, and an unknown code
            ' adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This equals call has no trailing True, the same as SetWhere_Comments_TX_Equals.
                m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("Comments_TX", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Comments_TX column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Comments_TX is NULL"
    ''' 
    Public Sub SetWhere_Comments_TX_IsNull()
        ' There is no value to check, so this always adds a criteria.
        m_DataQuery.AddCriteria("Comments_TX", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Creat_DT column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' This parses with the current culture. Text that is not a date adds nothing.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Creat_DT column
    ''' </summary>
    ''' <param name="StartValue">Starting date for the range</param>
    ''' <param name="EndValue">Ending date for the range</param>
    ''' <remarks>Date fields will have a time associated with them.  If TruncDate property is True the time portion will set to 00:00:00.000 (day precision)</remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload always passes True.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Creat_DT column
    ''' </summary>
    ''' <param name="StartValue">Starting date for the range</param>
    ''' <param name="EndValue">Ending date for the range</param>
    ''' <remarks>Date fields will have a time associated with them.  If TruncDate property is True the time portion will set to 00:00:00.000 (day precision)</remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only add criteria if StartValue is not empty

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both ends must parse for a range. Otherwise this falls back to equals on StartValue,
            ' and a blank StartValue adds nothing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                'range query requires both starting and ending values
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    ' The ends are not reordered, so a reversed pair is stored as given.
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    ' This comes from the caller. The two-argument overload passes True.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                'only starting value is provided use equals operator
                With m_DataQuery.NewQueryCriteria
                    ' With only a start date, this becomes a single equals match on Creat_DT.
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' DataType is set explicitly on this path.
                    .DataType = "DateTime"
                End With
            Else
                '   Don't add any criteria if the value is not a date
            End If
        Else
            ' No value entered don't add any criteria 
        End If
    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Creat_DT column
    ''' </summary>
    ''' <param name="value">The date to be used in the query operation</param>
    ''' <remarks>Date fields will have a time associated with them. DateTrunc ignores the time portion of the field (day precision)</remarks>
    ''' ''' Example:  "Where Creat_DT = to_char(to_date(:Creat_DT, 'YYYY-MM-DD')"
    ''' 

    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' Only add criteria if value is not empty

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            'only starting value is provided use equals operator
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                ' Truncation is always on here.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        Else
            '   Don't add any criteria if the value is not a date
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Creat_DT column
    ''' </summary>
    ''' <param name="value">A date value to be used as the starting point for the query operation</param>
    ''' <remarks>Date fields will have a time associated with them.  If TruncDate property is True, the time portion will set to 00:00:00.000 (day precision)</remarks>
    ''' ''' Example:  "Where Creat_DT > to_char(to_date(:Creat_DT, 'YYYY-MM-DD')"
    ''' 

    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        ' A Date argument cannot be blank, so this always adds a criteria.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Creat_DT column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Creat_DT is NULL"
    ''' 
    Public Sub SetWhere_Creat_DT_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Creat_BY column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Blank input adds nothing. Otherwise the untrimmed text is matched.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Creat_BY column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a partial match with the trailing True.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Creat_BY column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The prefix is passed untrimmed.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Creat_BY column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The suffix is passed untrimmed.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Creat_BY column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Creat_BY column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Codes are checked in this order. Nothing or empty means E, and an unknown code adds
            ' nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default branch, with no trailing True.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is the only code that gives the trailing-True equals here.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Creat_BY column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Creat_BY is NULL"
    ''' 
    Public Sub SetWhere_Creat_BY_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Mod_DT column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' A non-date string is skipped rather than converted.
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Mod_DT column
    ''' </summary>
    ''' <param name="StartValue">Starting date for the range</param>
    ''' <param name="EndValue">Ending date for the range</param>
    ''' <remarks>Date fields will have a time associated with them.  If TruncDate property is True the time portion will set to 00:00:00.000 (day precision)</remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This passes True, which gives day precision.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Mod_DT column
    ''' </summary>
    ''' <param name="StartValue">Starting date for the range</param>
    ''' <param name="EndValue">Ending date for the range</param>
    ''' <remarks>Date fields will have a time associated with them.  If TruncDate property is True the time portion will set to 00:00:00.000 (day precision)</remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only add criteria if StartValue is not empty

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A range needs both dates. With only StartValue, this is an equals match. With no
            ' StartValue, nothing is added.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                'range query requires both starting and ending values
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    ' This is stored as parsed, with no order check against StartValue.
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    ' The caller decides truncation in this overload.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                'only starting value is provided use equals operator
                With m_DataQuery.NewQueryCriteria
                    ' This one-sided case becomes equals, not greater-than.
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' The type is set here because NewQueryCriteria is not given one.
                    .DataType = "DateTime"
                End With
            Else
                '   Don't add any criteria if the value is not a date
            End If
        Else
            ' No value entered don't add any criteria 
        End If
    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Mod_DT column
    ''' </summary>
    ''' <param name="value">The date to be used in the query operation</param>
    ''' <remarks>Date fields will have a time associated with them. DateTrunc ignores the time portion of the field (day precision)</remarks>
    ''' ''' Example:  "Where Mod_DT = to_char(to_date(:Mod_DT, 'YYYY-MM-DD')"
    ''' 

    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' Only add criteria if value is not empty

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            'only starting value is provided use equals operator
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                ' Truncation is always on for DateTrunc.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        Else
            '   Don't add any criteria if the value is not a date
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Mod_DT column
    ''' </summary>
    ''' <param name="value">A date value to be used as the starting point for the query operation</param>
    ''' <remarks>Date fields will have a time associated with them.  If TruncDate property is True, the time portion will set to 00:00:00.000 (day precision)</remarks>
    ''' ''' Example:  "Where Mod_DT > to_char(to_date(:Mod_DT, 'YYYY-MM-DD')"
    ''' 

    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        ' This always adds a criteria. A Date has no blank value.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Mod_DT column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Mod_DT is NULL"
    ''' 
    Public Sub SetWhere_Mod_DT_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Mod_BY column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The same non-blank rule applies. The value is stored untrimmed.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Mod_BY column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a partial match with the trailing True.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Mod_BY column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a prefix match with the trailing True.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Mod_BY column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a suffix match with the trailing True.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Mod_BY column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Mod_BY column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first match wins. An empty or Nothing code means E, and other unknown codes add
            ' nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default equals, with no trailing True.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Mod_BY column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Mod_BY is NULL"
    ''' 
    Public Sub SetWhere_Mod_BY_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Mod_BY", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Activ_YN column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Any non-blank text is accepted, and it is not limited to Y or N.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Activ_YN column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains is offered here as for any text column. The same non-blank rule applies.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Activ_YN column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value is passed untrimmed.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Activ_YN column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value is passed untrimmed.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Activ_YN column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Activ_YN column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The same option order applies. A Nothing or empty option means E.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default branch, with no trailing True.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Activ_YN column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Activ_YN is NULL"
    ''' 
    Public Sub SetWhere_Activ_YN_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Warehouse_ID column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' A warehouse ID of 0 is treated as blank and adds nothing.
            m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria 
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Warehouse_ID column
    ''' </summary>
    ''' <param name="value">A string containing the value to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' "0" is accepted here and adds Warehouse_ID > 0.
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.greaterthan)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Warehouse_ID column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Warehouse_ID is NULL"
    ''' 
    Public Sub SetWhere_Warehouse_ID_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Warehouse_ID", "", "Decimal", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_ID column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Zero and non-numeric text add nothing. A nonzero number is converted with CDec.
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria 
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_ID column
    ''' </summary>
    ''' <param name="value">A string containing the value to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' This accepts zero and passes the string as given.
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.greaterthan)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_ID column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Vendor_ID is NULL"
    ''' 
    Public Sub SetWhere_Vendor_ID_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Vendor_ID", "", "Decimal", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Status column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Status_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only whitespace-only or Nothing input is skipped.
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Status column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Status_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a partial match with the trailing True.
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Status column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Status_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a prefix match with the trailing True.
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Status column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Status_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a suffix match with the trailing True.
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Status column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Status_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Status column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Status(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first matching code wins, and Nothing compares equal to String.Empty and takes
            ' the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default branch, with no trailing True.
                m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Status column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Status is NULL"
    ''' 
    Public Sub SetWhere_Status_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Status", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Address column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Address_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This filters the Remit_To_Address text column, separate from Remit_To_Address_ID
            ' above.
            m_DataQuery.AddCriteria("Remit_To_Address", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Address column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Address_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a partial match with the trailing True.
            m_DataQuery.AddCriteria("Remit_To_Address", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Address column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Address_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The prefix is passed untrimmed.
            m_DataQuery.AddCriteria("Remit_To_Address", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Address column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Address_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The suffix is passed untrimmed.
            m_DataQuery.AddCriteria("Remit_To_Address", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Address column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Address_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Remit_To_Address", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Address column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Address(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Codes other than C, E, SW, EW or ENC add nothing. An empty or Nothing code means E.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Remit_To_Address", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default equals, with no trailing True.
                m_DataQuery.AddCriteria("Remit_To_Address", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Remit_To_Address", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Remit_To_Address", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("Remit_To_Address", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Address column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Remit_To_Address is NULL"
    ''' 
    Public Sub SetWhere_Remit_To_Address_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Remit_To_Address", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_City column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_City_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Whitespace-only input adds nothing.
            m_DataQuery.AddCriteria("Remit_To_City", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_City column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_City_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a partial match with the trailing True.
            m_DataQuery.AddCriteria("Remit_To_City", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_City column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_City_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a prefix match.
            m_DataQuery.AddCriteria("Remit_To_City", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_City column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_City_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a suffix match.
            m_DataQuery.AddCriteria("Remit_To_City", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_City column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_City_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Remit_To_City", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_City column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_City(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first match wins. A Nothing or empty option means E.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Remit_To_City", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default branch, with no trailing True.
                m_DataQuery.AddCriteria("Remit_To_City", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Remit_To_City", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Remit_To_City", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("Remit_To_City", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_City column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Remit_To_City is NULL"
    ''' 
    Public Sub SetWhere_Remit_To_City_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Remit_To_City", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_State column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_State_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value is stored untrimmed.
            m_DataQuery.AddCriteria("Remit_To_State", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_State column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_State_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a partial match with the trailing True.
            m_DataQuery.AddCriteria("Remit_To_State", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_State column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_State_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a prefix match with the trailing True.
            m_DataQuery.AddCriteria("Remit_To_State", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_State column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_State_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a suffix match with the trailing True.
            m_DataQuery.AddCriteria("Remit_To_State", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_State column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_State_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Remit_To_State", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_State column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_State(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The same option order applies, and an unknown code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Remit_To_State", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default branch, with no trailing True.
                m_DataQuery.AddCriteria("Remit_To_State", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Remit_To_State", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Remit_To_State", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("Remit_To_State", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_State column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Remit_To_State is NULL"
    ''' 
    Public Sub SetWhere_Remit_To_State_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Remit_To_State", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Zip column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Zip_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a text column, so any non-blank string is accepted, including letters and
            ' dashes.
            m_DataQuery.AddCriteria("Remit_To_Zip", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Zip column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Zip_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a partial match with the trailing True.
            m_DataQuery.AddCriteria("Remit_To_Zip", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Zip column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Zip_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A StartsWith search on the leading part of the zip is passed untrimmed.
            m_DataQuery.AddCriteria("Remit_To_Zip", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Zip column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Zip_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a suffix match with the trailing True.
            m_DataQuery.AddCriteria("Remit_To_Zip", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Zip column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Zip_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Remit_To_Zip", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Zip column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Zip(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first match wins. A Nothing or empty option means E.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Remit_To_Zip", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default branch, with no trailing True.
                m_DataQuery.AddCriteria("Remit_To_Zip", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Remit_To_Zip", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Remit_To_Zip", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("Remit_To_Zip", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Zip column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Remit_To_Zip is NULL"
    ''' 
    Public Sub SetWhere_Remit_To_Zip_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Remit_To_Zip", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Country column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Country_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only whitespace-only or Nothing input is skipped.
            m_DataQuery.AddCriteria("Remit_To_Country", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Country column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Country_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a partial match with the trailing True.
            m_DataQuery.AddCriteria("Remit_To_Country", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Country column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Country_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a prefix match with the trailing True.
            m_DataQuery.AddCriteria("Remit_To_Country", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Country column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Country_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a suffix match with the trailing True.
            m_DataQuery.AddCriteria("Remit_To_Country", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Country column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Country_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Remit_To_Country", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Country column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Remit_To_Country(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The same option order applies. An empty or Nothing option means E.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Remit_To_Country", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default branch, with no trailing True.
                m_DataQuery.AddCriteria("Remit_To_Country", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Remit_To_Country", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Remit_To_Country", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("Remit_To_Country", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Remit_To_Country column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Remit_To_Country is NULL"
    ''' 
    Public Sub SetWhere_Remit_To_Country_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Remit_To_Country", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This filters on the name text, separate from Vendor_ID.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a partial match with the trailing True.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a prefix match with the trailing True.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a suffix match with the trailing True.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first match wins, and unknown codes add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default branch for an empty or Nothing option.
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Name_TX column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Vendor_Name_TX is NULL"
    ''' 
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Vendor_Name_TX", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the TermName column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_TermName_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This filters on the term name text, separate from Ref_Terms_ID.
            m_DataQuery.AddCriteria("TermName", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the TermName column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_TermName_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a partial match with the trailing True.
            m_DataQuery.AddCriteria("TermName", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the TermName column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_TermName_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a prefix match with the trailing True.
            m_DataQuery.AddCriteria("TermName", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the TermName column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_TermName_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a suffix match with the trailing True.
            m_DataQuery.AddCriteria("TermName", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the TermName column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_TermName_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("TermName", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the TermName column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_TermName(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The same option order applies. A Nothing or empty option means E.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("TermName", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default branch, with no trailing True.
                m_DataQuery.AddCriteria("TermName", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("TermName", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("TermName", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("TermName", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the TermName column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where TermName is NULL"
    ''' 
    Public Sub SetWhere_TermName_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("TermName", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Warehouse_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This filters on the name text, separate from Warehouse_ID.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Warehouse_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a partial match with the trailing True.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Warehouse_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a prefix match with the trailing True.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Warehouse_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a suffix match with the trailing True.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Warehouse_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Warehouse_Name_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first match wins. Unknown codes add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default branch, with no trailing True.
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Warehouse_Name_TX column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Warehouse_Name_TX is NULL"
    ''' 
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Warehouse_Name_TX", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Invoice_No_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Invoice_No_TX_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The invoice number is text, so leading zeros and letters are kept as entered.
            m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Invoice_No_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Invoice_No_TX_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a partial match with the trailing True.
            m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Invoice_No_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Invoice_No_TX_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a prefix match with the trailing True.
            m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Invoice_No_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Invoice_No_TX_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a suffix match with the trailing True.
            m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Invoice_No_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Invoice_No_TX_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Invoice_No_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Invoice_No_TX(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The same option order applies. A Nothing or empty option means E.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default branch, with no trailing True.
                m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Invoice_No_TX column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Vendor_Invoice_No_TX is NULL"
    ''' 
    Public Sub SetWhere_Vendor_Invoice_No_TX_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_PO_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_PO_TX_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The PO reference is text and is stored untrimmed.
            m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_PO_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_PO_TX_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a partial match with the trailing True.
            m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_PO_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_PO_TX_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a prefix match with the trailing True.
            m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_PO_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_PO_TX_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a suffix match with the trailing True.
            m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_PO_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_PO_TX_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_PO_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_PO_TX(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first match wins. Unknown codes add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default branch, with no trailing True.
                m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_PO_TX column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Vendor_PO_TX is NULL"
    ''' 
    Public Sub SetWhere_Vendor_PO_TX_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Vendor_PO_TX", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Invoice_Total_NR column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Invoice_Total_NR_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' A total of zero is treated as no entry. "0" and "0.00" add nothing, while "125.40"
            ' adds Vendor_Invoice_Total_NR = 125.40.
            m_DataQuery.AddCriteria("Vendor_Invoice_Total_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria 
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Invoice_Total_NR column
    ''' </summary>
    ''' <param name="value">A string containing the value to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Invoice_Total_NR_GreaterThan(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' "0" is accepted here and adds Vendor_Invoice_Total_NR > 0. The untrimmed string is
            ' passed with the "Decimal" type name.
            m_DataQuery.AddCriteria("Vendor_Invoice_Total_NR", value, "Decimal", DataqueryOps.greaterthan)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Invoice_Total_NR column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Vendor_Invoice_Total_NR is NULL"
    ''' 
    Public Sub SetWhere_Vendor_Invoice_Total_NR_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Vendor_Invoice_Total_NR", "", "Decimal", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Complete_DT column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Complete_DT_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' This parses with the current culture. Text that is not a date adds nothing.
            m_DataQuery.AddCriteria("Complete_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Complete_DT column
    ''' </summary>
    ''' <param name="StartValue">Starting date for the range</param>
    ''' <param name="EndValue">Ending date for the range</param>
    ''' <remarks>Date fields will have a time associated with them.  If TruncDate property is True the time portion will set to 00:00:00.000 (day precision)</remarks>
    Public Sub SetWhere_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This always truncates, giving day precision.
        SetWhere_Complete_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Complete_DT column
    ''' </summary>
    ''' <param name="StartValue">Starting date for the range</param>
    ''' <param name="EndValue">Ending date for the range</param>
    ''' <remarks>Date fields will have a time associated with them.  If TruncDate property is True the time portion will set to 00:00:00.000 (day precision)</remarks>
    Public Sub SetWhere_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only add criteria if StartValue is not empty

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both ends must parse for a range. Otherwise this is an equals match on StartValue,
            ' and a blank StartValue adds nothing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                'range query requires both starting and ending values
                With m_DataQuery.NewQueryCriteria
                    .colname = "Complete_DT"
                    .value = CDate(StartValue)
                    ' There is no check that this is on or after StartValue.
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    ' The caller's choice is passed through. The two-argument overload passes
                    ' True.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                'only starting value is provided use equals operator
                With m_DataQuery.NewQueryCriteria
                    ' A start date alone becomes an equals match on Complete_DT.
                    .colname = "Complete_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' The type is set here because NewQueryCriteria is not given one.
                    .DataType = "DateTime"
                End With
            Else
                '   Don't add any criteria if the value is not a date
            End If
        Else
            ' No value entered don't add any criteria 
        End If
    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Complete_DT column
    ''' </summary>
    ''' <param name="value">The date to be used in the query operation</param>
    ''' <remarks>Date fields will have a time associated with them. DateTrunc ignores the time portion of the field (day precision)</remarks>
    ''' ''' Example:  "Where Complete_DT = to_char(to_date(:Complete_DT, 'YYYY-MM-DD')"
    ''' 

    Public Sub SetWhere_Complete_DT_DateTrunc(ByVal value As String)
        ' Only add criteria if value is not empty

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            'only starting value is provided use equals operator
            With m_DataQuery.NewQueryCriteria
                .colname = "Complete_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                ' This is always True for DateTrunc.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        Else
            '   Don't add any criteria if the value is not a date
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Complete_DT column
    ''' </summary>
    ''' <param name="value">A date value to be used as the starting point for the query operation</param>
    ''' <remarks>Date fields will have a time associated with them.  If TruncDate property is True, the time portion will set to 00:00:00.000 (day precision)</remarks>
    ''' ''' Example:  "Where Complete_DT > to_char(to_date(:Complete_DT, 'YYYY-MM-DD')"
    ''' 

    Public Sub SetWhere_Complete_DT_GreaterThan(ByVal value As Date)

        ' A Date argument cannot be blank, so this always adds a criteria.
        m_DataQuery.AddCriteria("Complete_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Complete_DT column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Complete_DT is NULL"
    ''' 
    Public Sub SetWhere_Complete_DT_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Complete_DT", "", "DateTime", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Account_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Account_TX_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The account text is stored untrimmed.
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Account_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Account_TX_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a partial match with the trailing True.
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Account_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Account_TX_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a prefix match with the trailing True.
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Account_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Account_TX_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a suffix match with the trailing True.
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Account_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Account_TX_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Account_TX column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Account_TX(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The same option order applies. A Nothing or empty option means E.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default branch, with no trailing True.
                m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Vendor_Account_TX column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Vendor_Account_TX is NULL"
    ''' 
    Public Sub SetWhere_Vendor_Account_TX_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Vendor_Account_TX", "", "String", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the PayTo_Vendor_ID column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PayTo_Vendor_ID_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' A zero or non-numeric ID adds nothing. A nonzero number is converted with CDec.
            m_DataQuery.AddCriteria("PayTo_Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria 
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the PayTo_Vendor_ID column
    ''' </summary>
    ''' <param name="value">A string containing the value to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PayTo_Vendor_ID_GreaterThan(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' This accepts zero and passes the raw string.
            m_DataQuery.AddCriteria("PayTo_Vendor_ID", value, "Decimal", DataqueryOps.greaterthan)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the PayTo_Vendor_ID column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where PayTo_Vendor_ID is NULL"
    ''' 
    Public Sub SetWhere_PayTo_Vendor_ID_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("PayTo_Vendor_ID", "", "Decimal", DataqueryOps.Isnull)

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Imported_YN column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Imported_YN_Equals(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Any non-blank text is accepted, and it is not limited to Y or N.
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Imported_YN column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Imported_YN_Contains(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a partial match with the trailing True.
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Contains, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Imported_YN column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Imported_YN_StartsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a prefix match with the trailing True.
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.StartsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Imported_YN column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Imported_YN_EndsWith(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a suffix match with the trailing True.
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.EndsWith, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Imported_YN column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Imported_YN_EqualsNoCase(ByVal value As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from _Equals only by the trailing True.
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals, True)
        Else
            ' No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Imported_YN column
    ''' </summary>
    ''' <param name="value">A string containing the value(s) to be used in the Where clause</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Imported_YN(ByVal value As String, ByVal QueryOption As String)
        ' Only add criteria if value is not empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first match wins. A Nothing or empty option means E, and unknown codes add
            ' nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the default branch, with no trailing True.
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC passes the trailing True.
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals, True)
            End If
        Else
            '   No value entered don't add any criteria
        End If

    End Sub
    ''' <summary>
    ''' Sets the Where clause for the Imported_YN column
    ''' </summary>
    ''' <remarks></remarks>
    ''' Example:  "Where Imported_YN is NULL"
    ''' 
    Public Sub SetWhere_Imported_YN_IsNull()
        ' This always adds a criteria.
        m_DataQuery.AddCriteria("Imported_YN", "", "String", DataqueryOps.Isnull)

    End Sub

End Class
