Partial Public Class V_ItemLocatorQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region " Column Where Conditions "
    ''' <summary>  
    ''' Set Where condition  for column "Wrapped_Tare_Wght_NR" = To_number(value)
    ''' </summary>
    ''' <param name="values"></param>  
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IN_List(values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        ' Precondition: values must not be Nothing, because Count is read on it directly. An empty
        ' list adds no IN filter for this column.
        If values.Count > 0 Then
            ' Only colname, op and StaticInValues are set. The entries stay strings even though
            ' the column is numeric.
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Wrapped_Tare_Wght_NR"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
        ' No input is checked; the "Decimal" type tag matches the one used by the Equals and
        ' GreaterThan filters on this column.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.isNull)
    End Sub

    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNotNull()
        ' Adds the filter unconditionally, with the same value slot and type tag as IsNull. Only
        ' the op differs.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.isNotNull)
    End Sub

    ''' <summary>  
    ''' Set Where condition  for column "Unwrapped_Tare_Wght_NR" = To_number(value)
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(value As String)
        ' Zero in any spelling, such as "0" or "0.00", passes IsNumeric but fails the CDbl test,
        ' so it adds no filter. An Unwrapped_Tare_Wght_NR = 0 search cannot be made through this
        ' method.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec makes the criterion value a Decimal. A numeric string outside Decimal range,
            ' for example "1E30", passes IsNumeric and CDbl but makes CDec raise an
            ' OverflowException.
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Unwrapped_Tare_Wght_NR" > To_number(value)  
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(value As String)
        ' Unlike Equals, zero is accepted here, so "0" gives a > 0 filter. The string is passed to
        ' AddCriteria as given, without CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>  
    ''' Set Where condition  for column "Unwrapped_Tare_Wght_NR" = To_number(value)
    ''' </summary>
    ''' <param name="values"></param>  
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IN_List(values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Unwrapped_Tare_Wght_NR"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.isNull)
    End Sub

    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNotNull()
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.isNotNull)
    End Sub

    ''' <summary>  
    ''' Set Where condition  for column "Ingredients_TX" = value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Ingredients_TX_Equals(value As String)
        ' The Trim is used only for the emptiness test. AddCriteria receives the value untrimmed,
        ' so " abc" and "abc" are passed as different values.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Ingredients_TX" Contains value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Ingredients_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True is passed by Contains, StartsWith, EndsWith and EqualsNoCase, and
            ' left off only by Equals.
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Ingredients_TX" start with value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Ingredients_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column  "Ingredients_TX" end with value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Ingredients_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Ingredients_TX" = value(Case Insensitive)
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Ingredients_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This uses the same op as Equals. The trailing True is the only difference, which
            ' makes this the case-insensitive variant.
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>  
    ''' Set Where condition  for column "Ingredients_TX" = value (Case Sensitive = E, Case Insensitive = ENC, Contains = C, EndsWith = EW, StartsWith = SW)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption"></param>  
    Public Sub SetWhere_Ingredients_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value is checked before the option is read, so a Nothing or whitespace-only
            ' value adds no criterion whatever the option. An option other than C, E, SW, EW or
            ' ENC falls through every branch and also adds nothing.
            If QueryOption = "C" Then
                SetWhere_Ingredients_TX_Contains(value)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                SetWhere_Ingredients_TX_Equals(value)
            ElseIf QueryOption = "SW" Then
                SetWhere_Ingredients_TX_StartsWith(value)
            ElseIf QueryOption = "EW" Then
                SetWhere_Ingredients_TX_EndsWith(value)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                SetWhere_Ingredients_TX_EqualsNoCase(value)
            End If
        End If
    End Sub
    
    ''' <summary>  
    ''' Set Where condition  for column "Ingredients_TX" = value
    ''' </summary>
    ''' <param name="values"></param>  
    Public Sub SetWhere_Ingredients_TX_IN_List(values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        ' Precondition: values must not be Nothing. An empty list leaves the query without an IN
        ' filter on Ingredients_TX.
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Ingredients_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ingredients_TX_IsNull()
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", GalriVik.DataqueryOps.isNull)
    End Sub

    Public Sub SetWhere_Ingredients_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", GalriVik.DataqueryOps.isNotNull)
    End Sub

    ''' <summary>  
    ''' Set Where condition  for column "Ingredients_ID" = To_number(value)
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Ingredients_ID_Equals(value As String)
        ' Same rule as the other numeric Equals filters: Nothing, blank, non-numeric and zero
        ' values add no criterion. So "0" cannot select Ingredients_ID = 0 here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' A numeric string beyond Decimal range passes the checks above but raises an
            ' OverflowException in CDec.
            m_DataQuery.AddCriteria("Ingredients_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Ingredients_ID" > To_number(value)  
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Ingredients_ID_GreaterThan(value As String)
        ' Zero passes here, unlike in Equals, so "0" becomes Ingredients_ID > 0. The raw string
        ' goes to AddCriteria.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ingredients_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>  
    ''' Set Where condition  for column "Ingredients_ID" = To_number(value)
    ''' </summary>
    ''' <param name="values"></param>  
    Public Sub SetWhere_Ingredients_ID_IN_List(values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        ' values must not be Nothing, because Count is read without a check. Its entries go into
        ' StaticInValues as strings.
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Ingredients_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ingredients_ID_IsNull()
        ' Always adds the criterion. String.Empty only fills the value argument of AddCriteria.
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.isNull)
    End Sub

    Public Sub SetWhere_Ingredients_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.isNotNull)
    End Sub

    ''' <summary>  
    ''' Set Where condition  for column "Shelf_Life_TX" = value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Shelf_Life_TX_Equals(value As String)
        ' Whitespace-only input counts as empty and adds no filter. Any other value is passed as
        ' given, including leading or trailing spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Shelf_Life_TX" Contains value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Shelf_Life_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The True argument is what Contains shares with the other pattern filters.
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Shelf_Life_TX" start with value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Shelf_Life_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column  "Shelf_Life_TX" end with value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Shelf_Life_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Shelf_Life_TX" = value(Case Insensitive)
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from SetWhere_Shelf_Life_TX_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>  
    ''' Set Where condition  for column "Shelf_Life_TX" = value (Case Sensitive = E, Case Insensitive = ENC, Contains = C, EndsWith = EW, StartsWith = SW)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption"></param>  
    Public Sub SetWhere_Shelf_Life_TX(value As String, QueryOption As String)
        ' A blank value is rejected here before the option is examined. Unknown option codes add
        ' nothing, and an empty or Nothing option maps to Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                SetWhere_Shelf_Life_TX_Contains(value)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                SetWhere_Shelf_Life_TX_Equals(value)
            ElseIf QueryOption = "SW" Then
                SetWhere_Shelf_Life_TX_StartsWith(value)
            ElseIf QueryOption = "EW" Then
                SetWhere_Shelf_Life_TX_EndsWith(value)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                SetWhere_Shelf_Life_TX_EqualsNoCase(value)
            End If
        End If
    End Sub
    
    ''' <summary>  
    ''' Set Where condition  for column "Shelf_Life_TX" = value
    ''' </summary>
    ''' <param name="values"></param>  
    Public Sub SetWhere_Shelf_Life_TX_IN_List(values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        ' Precondition: values is not Nothing. An empty list builds no criteria.
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Shelf_Life_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Shelf_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.isNull)
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_IsNotNull()
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.isNotNull)
    End Sub

    ''' <summary>  
    ''' Set Where condition  for column "Product_Life_TX" = value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Product_Life_TX_Equals(value As String)
        ' Nothing, empty and whitespace-only values are skipped. The untrimmed value is what is
        ' compared.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Product_Life_TX" Contains value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Product_Life_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Product_Life_TX" start with value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Product_Life_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column  "Product_Life_TX" end with value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Product_Life_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Product_Life_TX" = value(Case Insensitive)
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Product_Life_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same op as the Equals variant. Only the trailing True separates the two.
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>  
    ''' Set Where condition  for column "Product_Life_TX" = value (Case Sensitive = E, Case Insensitive = ENC, Contains = C, EndsWith = EW, StartsWith = SW)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption"></param>  
    Public Sub SetWhere_Product_Life_TX(value As String, QueryOption As String)
        ' The value guard repeats the one in every helper, so a blank value never reaches the
        ' branches. With QueryOption empty or Nothing the Equals branch is taken.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                SetWhere_Product_Life_TX_Contains(value)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                SetWhere_Product_Life_TX_Equals(value)
            ElseIf QueryOption = "SW" Then
                SetWhere_Product_Life_TX_StartsWith(value)
            ElseIf QueryOption = "EW" Then
                SetWhere_Product_Life_TX_EndsWith(value)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                SetWhere_Product_Life_TX_EqualsNoCase(value)
            End If
        End If
    End Sub
    
    ''' <summary>  
    ''' Set Where condition  for column "Product_Life_TX" = value
    ''' </summary>
    ''' <param name="values"></param>  
    Public Sub SetWhere_Product_Life_TX_IN_List(values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        ' values must be non-Nothing. A zero-length list leaves Product_Life_TX unfiltered.
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Product_Life_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Product_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.isNull)
    End Sub

    Public Sub SetWhere_Product_Life_TX_IsNotNull()
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.isNotNull)
    End Sub

    ''' <summary>  
    ''' Set Where condition  for column "Web_Item_YN" = value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Web_Item_YN_Equals(value As String)
        ' Web_Item_YN is filtered as text. Whitespace-only input is ignored, and other input is
        ' passed without trimming.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Web_Item_YN" Contains value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Web_Item_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Web_Item_YN" start with value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Web_Item_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column  "Web_Item_YN" end with value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Web_Item_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Web_Item_YN" = value(Case Insensitive)
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Web_Item_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True is the only difference from the Equals call above.
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>  
    ''' Set Where condition  for column "Web_Item_YN" = value (Case Sensitive = E, Case Insensitive = ENC, Contains = C, EndsWith = EW, StartsWith = SW)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption"></param>  
    Public Sub SetWhere_Web_Item_YN(value As String, QueryOption As String)
        ' Dispatch codes: C, E or empty, SW, EW, ENC. Anything else, or a blank value, adds no
        ' criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                SetWhere_Web_Item_YN_Contains(value)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                SetWhere_Web_Item_YN_Equals(value)
            ElseIf QueryOption = "SW" Then
                SetWhere_Web_Item_YN_StartsWith(value)
            ElseIf QueryOption = "EW" Then
                SetWhere_Web_Item_YN_EndsWith(value)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                SetWhere_Web_Item_YN_EqualsNoCase(value)
            End If
        End If
    End Sub
    
    ''' <summary>  
    ''' Set Where condition  for column "Web_Item_YN" = value
    ''' </summary>
    ''' <param name="values"></param>  
    Public Sub SetWhere_Web_Item_YN_IN_List(values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        ' Precondition: values is not Nothing. An empty list adds no IN filter.
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Web_Item_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Web_Item_YN_IsNull()
        ' Unconditional: this adds the null test on every call, with no input to validate.
        m_DataQuery.AddCriteria("Web_Item_YN", String.Empty, "String", GalriVik.DataqueryOps.isNull)
    End Sub

    Public Sub SetWhere_Web_Item_YN_IsNotNull()
        m_DataQuery.AddCriteria("Web_Item_YN", String.Empty, "String", GalriVik.DataqueryOps.isNotNull)
    End Sub

    ''' <summary>  
    ''' Set Where condition  for column "Web_Deactivate_YN" = value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Web_Deactivate_YN_Equals(value As String)
        ' A blank or Nothing value leaves Web_Deactivate_YN unfiltered. The value itself is passed
        ' untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Deactivate_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Web_Deactivate_YN" Contains value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Web_Deactivate_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Deactivate_YN", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Web_Deactivate_YN" start with value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Web_Deactivate_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Deactivate_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column  "Web_Deactivate_YN" end with value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Web_Deactivate_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Deactivate_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Web_Deactivate_YN" = value(Case Insensitive)
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Web_Deactivate_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same op as Equals plus the trailing True.
            m_DataQuery.AddCriteria("Web_Deactivate_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>  
    ''' Set Where condition  for column "Web_Deactivate_YN" = value (Case Sensitive = E, Case Insensitive = ENC, Contains = C, EndsWith = EW, StartsWith = SW)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption"></param>  
    Public Sub SetWhere_Web_Deactivate_YN(value As String, QueryOption As String)
        ' A blank value adds nothing before the option is read. An empty or Nothing option selects
        ' Equals, and an unrecognised code adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                SetWhere_Web_Deactivate_YN_Contains(value)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                SetWhere_Web_Deactivate_YN_Equals(value)
            ElseIf QueryOption = "SW" Then
                SetWhere_Web_Deactivate_YN_StartsWith(value)
            ElseIf QueryOption = "EW" Then
                SetWhere_Web_Deactivate_YN_EndsWith(value)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                SetWhere_Web_Deactivate_YN_EqualsNoCase(value)
            End If
        End If
    End Sub
    
    ''' <summary>  
    ''' Set Where condition  for column "Web_Deactivate_YN" = value
    ''' </summary>
    ''' <param name="values"></param>  
    Public Sub SetWhere_Web_Deactivate_YN_IN_List(values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        ' values must not be Nothing. An empty list adds no filter.
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Web_Deactivate_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Web_Deactivate_YN_IsNull()
        m_DataQuery.AddCriteria("Web_Deactivate_YN", String.Empty, "String", GalriVik.DataqueryOps.isNull)
    End Sub

    Public Sub SetWhere_Web_Deactivate_YN_IsNotNull()
        m_DataQuery.AddCriteria("Web_Deactivate_YN", String.Empty, "String", GalriVik.DataqueryOps.isNotNull)
    End Sub

    ''' <summary>  
    ''' Set Where condition  for column "Ref_Web_Category_ID" = To_number(value)
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Ref_Web_Category_ID_Equals(value As String)
        ' Zero counts as no filter here, like in the other numeric Equals filters. A value outside
        ' Decimal range raises an OverflowException in CDec on the next line.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ref_Web_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Ref_Web_Category_ID" > To_number(value)  
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Ref_Web_Category_ID_GreaterThan(value As String)
        ' Zero is allowed, so "0" produces Ref_Web_Category_ID > 0. The value is passed as the
        ' original string.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Web_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>  
    ''' Set Where condition  for column "Ref_Web_Category_ID" = To_number(value)
    ''' </summary>
    ''' <param name="values"></param>  
    Public Sub SetWhere_Ref_Web_Category_ID_IN_List(values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        ' Precondition: values is not Nothing. The list entries remain strings even though the
        ' column is tagged Decimal elsewhere.
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Ref_Web_Category_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Web_Category_ID_IsNull()
        ' Adds the criterion with the "Decimal" tag used for this column throughout.
        m_DataQuery.AddCriteria("Ref_Web_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.isNull)
    End Sub

    Public Sub SetWhere_Ref_Web_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Web_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.isNotNull)
    End Sub

    ''' <summary>  
    ''' Set Where condition  for column "Web_Category_Num_TX" = value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Web_Category_Num_TX_Equals(value As String)
        ' Web_Category_Num_TX is treated as text with the "String" tag, so numeric-looking input
        ' is not converted or checked.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Category_Num_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Web_Category_Num_TX" Contains value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Web_Category_Num_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True is shared by all the pattern filters and EqualsNoCase.
            m_DataQuery.AddCriteria("Web_Category_Num_TX", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Web_Category_Num_TX" start with value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Web_Category_Num_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Category_Num_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column  "Web_Category_Num_TX" end with value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Web_Category_Num_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Category_Num_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "Web_Category_Num_TX" = value(Case Insensitive)
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_Web_Category_Num_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only the trailing True separates this call from SetWhere_Web_Category_Num_TX_Equals.
            m_DataQuery.AddCriteria("Web_Category_Num_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>  
    ''' Set Where condition  for column "Web_Category_Num_TX" = value (Case Sensitive = E, Case Insensitive = ENC, Contains = C, EndsWith = EW, StartsWith = SW)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption"></param>  
    Public Sub SetWhere_Web_Category_Num_TX(value As String, QueryOption As String)
        ' The value check runs before dispatch. An empty or Nothing option selects Equals, and
        ' unknown codes add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                SetWhere_Web_Category_Num_TX_Contains(value)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                SetWhere_Web_Category_Num_TX_Equals(value)
            ElseIf QueryOption = "SW" Then
                SetWhere_Web_Category_Num_TX_StartsWith(value)
            ElseIf QueryOption = "EW" Then
                SetWhere_Web_Category_Num_TX_EndsWith(value)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                SetWhere_Web_Category_Num_TX_EqualsNoCase(value)
            End If
        End If
    End Sub
    
    ''' <summary>  
    ''' Set Where condition  for column "Web_Category_Num_TX" = value
    ''' </summary>
    ''' <param name="values"></param>  
    Public Sub SetWhere_Web_Category_Num_TX_IN_List(values As List(Of String))
        Dim criteria As GalriVik.DataQueryCriteria
        ' values must not be Nothing. An empty list leaves the column unfiltered.
        If values.Count > 0 Then
            criteria = DataQuery.NewQueryCriteria
            criteria.colname = "Web_Category_Num_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Web_Category_Num_TX_IsNull()
        m_DataQuery.AddCriteria("Web_Category_Num_TX", String.Empty, "String", GalriVik.DataqueryOps.isNull)
    End Sub

    Public Sub SetWhere_Web_Category_Num_TX_IsNotNull()
        m_DataQuery.AddCriteria("Web_Category_Num_TX", String.Empty, "String", GalriVik.DataqueryOps.isNotNull)
    End Sub

    ''' <summary>  
    ''' Set Where condition  for column "WebCatName" = value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_WebCatName_Equals(value As String)
        ' Nothing, empty and whitespace-only names add no filter. Other input is passed untrimmed,
        ' so surrounding spaces take part in the comparison.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("WebCatName", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "WebCatName" Contains value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_WebCatName_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Passes True like the other pattern filters. Equals on this column does not.
            m_DataQuery.AddCriteria("WebCatName", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    ''' <summary>  
    ''' Set Where condition  for column "WebCatName" start with value
    ''' </summary>
    ''' <param name="value"></param>  
    Public Sub SetWhere_WebCatName_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same guard and trailing True as Contains. Only the op differs.
            m_DataQuery.AddCriteria("WebCatName", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
#End Region
End Class
