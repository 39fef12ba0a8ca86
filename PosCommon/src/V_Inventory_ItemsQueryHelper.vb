' Builds the filter for a query over inventory item columns by adding criteria to the query object
' inherited from BaseQueryHelper. Each column has its own group of setters, and every setter adds
' at most one criterion. Numeric columns use the "Decimal" type tag and offer Equals, GreaterThan,
' IN-list and null tests. Text columns use the "String" tag and add Contains, StartsWith,
' EndsWith, EqualsNoCase and a dispatcher driven by a short option code. A caller can call any
' number of setters on one instance before the inherited query is used. The guarded setters
' silently skip blank or unusable input, so an empty search field leaves that column unfiltered.
Option Explicit On
Option Strict On
Imports GalriVik


''' <summary>
''' Declares no fields of its own. It reaches the inherited query in two ways: as m_DataQuery for
''' AddCriteria, and as MyBase.DataQuery for NewQueryCriteria in the IN-list setters. Every setter
''' below writes only to that inherited state.
''' </summary>
Public Class V_Inventory_ItemsQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Adds no setup beyond the base constructor, so the state every setter depends on comes
    ''' entirely from BaseQueryHelper.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    #Region " Item_ID "
' Item_ID equals
Public Sub SetWhere_Item_ID_Equals(value As String)

' A criterion is added only for non-blank numeric text whose value is not zero. "0" or "0.00" is
' treated like no input and leaves Item_ID unfiltered, while "42" or "-3" passes. AndAlso stops at
' the first failed test, so CDbl never sees Nothing or non-numeric text.
If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
    
    ' CDec converts the text before it is stored, so "42" reaches AddCriteria as 42D. Numeric text
    ' larger than a Decimal can hold would pass the CDbl test above but throw here.
    m_DataQuery.AddCriteria("Item_ID", CDec(value),"Decimal", DataqueryOps._Equals) 
          
End If
End Sub


' Item_ID great than
Public Sub SetWhere_Item_ID_GreaterThan(value As String)     

    ' Unlike the Equals setter, this guard has no zero test, so "0" adds a greater-than-zero
    ' criterion.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
        ' The original string, not a converted number, is handed over with the "Decimal" tag. For
        ' "15", the text "15" is what AddCriteria receives.
        m_DataQuery.AddCriteria("Item_ID", value,"Decimal", DataqueryOps.Greaterthan) 
    End If
    
End Sub
' Item_ID IN LIST. a list of string values. 
Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))  
    
   ' An empty list returns without creating anything. A list passed as Nothing makes Count()
   ' throw, because nothing checks for it first. The strings are neither trimmed nor checked as
   ' numbers.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        ' This path skips AddCriteria. The criterion object comes from
        ' MyBase.DataQuery.NewQueryCriteria and is then filled in field by field, and no type tag
        ' is set on it.
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Item_ID"
        crit.op=DataqueryOps.InQuery
        ' The caller's list goes into StaticInValues without this method adding, removing or
        ' reordering any entry, so {"4","9"} in means those two strings on the criterion.
        crit.StaticInValues = values
   End If
   
End Sub

' Item_ID Is NULL
Public Sub SetWhere_Item_ID_IsNull()
    ' A null test needs no comparison value, so String.Empty fills that argument. Unlike the
    ' guarded setters, this one adds its criterion on every call.
    m_DataQuery.AddCriteria("Item_ID", String.Empty,"Decimal", DataqueryOps.IsNull)
End Sub
' Item_ID Is Not NULL
Public Sub SetWhere_Item_ID_IsNotNull()
    ' Also unconditional. The "Decimal" tag keeps it consistent with the other Item_ID criteria.
    m_DataQuery.AddCriteria("Item_ID", String.Empty ,"Decimal", DataqueryOps.IsNotNull)
End Sub

    #End Region
    #Region " Category_ID "
' Category_ID equals
Public Sub SetWhere_Category_ID_Equals(value As String)

' This uses the same guard as the other numeric Equals setters. Nothing, blank text, non-numeric
' text and zero all fall through without touching the query, so a default of "0" gives no
' Category_ID filter.
If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
    
    ' For example, "7" becomes 7D, and it is the Decimal, not the string, that reaches
    ' AddCriteria.
    m_DataQuery.AddCriteria("Category_ID", CDec(value),"Decimal", DataqueryOps._Equals) 
          
End If
End Sub


' Category_ID great than
Public Sub SetWhere_Category_ID_GreaterThan(value As String)     

    ' Negative text passes as well as zero: "-1" adds a Greaterthan criterion carrying the
    ' unconverted string "-1".
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
        m_DataQuery.AddCriteria("Category_ID", value,"Decimal", DataqueryOps.Greaterthan) 
    End If
    
End Sub
' Category_ID IN LIST. a list of string values. 
Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))  
    
   ' IN criteria for this column are built through NewQueryCriteria rather than AddCriteria. A
   ' list with no entries returns before any criterion object is requested.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Category_ID"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Category_ID Is NULL
Public Sub SetWhere_Category_ID_IsNull()
    ' Runs without a guard. This method does not look at criteria already on the query, so calling
    ' it together with the IsNotNull setter adds both tests.
    m_DataQuery.AddCriteria("Category_ID", String.Empty,"Decimal", DataqueryOps.IsNull)
End Sub
' Category_ID Is Not NULL
Public Sub SetWhere_Category_ID_IsNotNull()
    ' String.Empty is only a placeholder. The IsNotNull operator is what carries the meaning.
    m_DataQuery.AddCriteria("Category_ID", String.Empty ,"Decimal", DataqueryOps.IsNotNull)
End Sub

    #End Region
    #Region " Color_ID "
' Color_ID equals
Public Sub SetWhere_Color_ID_Equals(value As String)

' Trim is used only inside the blank test, and IsNumeric and CDbl still receive the untrimmed
' text.
If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
    
    ' Because the guard has already removed zero, the Decimal passed here is never 0D.
    m_DataQuery.AddCriteria("Color_ID", CDec(value),"Decimal", DataqueryOps._Equals) 
          
End If
End Sub


' Color_ID great than
Public Sub SetWhere_Color_ID_GreaterThan(value As String)     

    ' Fractional text such as "2.5" passes IsNumeric and is stored as the string "2.5". It is not
    ' rounded to a whole number.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
        m_DataQuery.AddCriteria("Color_ID", value,"Decimal", DataqueryOps.Greaterthan) 
    End If
    
End Sub
' Color_ID IN LIST. a list of string values. 
Public Sub SetWhere_Color_ID_IN_List(values As List(Of String))  
    
   ' Only the count is checked, so a list such as {"", "x"} is accepted and its entries are
   ' carried into the criterion unchanged.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Color_ID"
        crit.op=DataqueryOps.InQuery
        ' The operator is set to InQuery before the values are attached. Both are plain field
        ' assignments on the object NewQueryCriteria returned.
        crit.StaticInValues = values
   End If
   
End Sub

' Color_ID Is NULL
Public Sub SetWhere_Color_ID_IsNull()
    ' An unconditional null test on Color_ID with the "Decimal" tag and an empty placeholder
    ' value.
    m_DataQuery.AddCriteria("Color_ID", String.Empty,"Decimal", DataqueryOps.IsNull)
End Sub
' Color_ID Is Not NULL
Public Sub SetWhere_Color_ID_IsNotNull()
    ' The counterpart to the IsNull setter above. It differs only in the operator constant.
    m_DataQuery.AddCriteria("Color_ID", String.Empty ,"Decimal", DataqueryOps.IsNotNull)
End Sub

    #End Region
    #Region " Name_TX "
' Name_TX Equals
Public Sub SetWhere_Name_TX_Equals(value As String)

    ' Text setters reject only Nothing and whitespace-only input, and the value is passed
    ' untrimmed, so " abc " is matched with its spaces. No fifth argument is given, unlike the
    ' EqualsNoCase setter.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End If
    
End Sub
' Name_TX Contains
Public Sub SetWhere_Name_TX_Contains(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Contains, StartsWith and EndsWith all pass True as a fifth argument. No wildcard
        ' characters are added to the value here, so the operator alone marks the partial match.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End If
    
End Sub
' Name_TX StartsWith
Public Sub SetWhere_Name_TX_StartsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' The only difference from the Contains call is the operator constant.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
    
End Sub
' Name_TX EndsWith
Public Sub SetWhere_Name_TX_EndsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Same shape as StartsWith, with the EndsWith operator and the same True flag.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
    
End Sub

' Name_TX EqualsNoCase
Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' The operator is the same _Equals used by the plain Equals setter. The trailing True is
        ' the only thing that differs between the two calls.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End If
    
End Sub


''' <summary>
''' Chooses the operator from a short code: "C" gives contains, "E" or empty gives equals, "SW"
''' gives starts-with, "EW" gives ends-with, and "ENC" gives equals with the True flag. Any other
''' code, such as "X", falls through every branch and adds nothing.
''' </summary>
Public Sub SetWhere_Name_TX(value As String, QueryOption As String)

    ' The value guard runs first, so a blank value adds nothing whatever the option code.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        If QueryOption = "C"  Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
            ' VB's string = treats Nothing as equal to String.Empty, so a Nothing QueryOption
            ' takes this branch just like an empty one.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW"  Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW"  Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty  Then
            ' String.Empty is already caught by the "E" test above, so only "ENC" reaches this
            ' call. Empty input therefore gets the plain equality without the True flag.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub


' Name_TX IN LIST. a list of string values. 
Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))  
    
   ' Name_TX is a text column, so the listed strings are used directly with no conversion. An
   ' empty list creates no criterion.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Name_TX"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Name_TX Is NULL
Public Sub SetWhere_Name_TX_IsNull()
    ' Uses the "String" type tag to match the column's other setters, with String.Empty as a
    ' placeholder value.
    m_DataQuery.AddCriteria("Name_TX", String.Empty,"String", DataqueryOps.IsNull)
End Sub
' Name_TX Is Not NULL
Public Sub SetWhere_Name_TX_IsNotNull()
    ' Adds a not-null test on every call, with no input to check.
    m_DataQuery.AddCriteria("Name_TX", String.Empty ,"String", DataqueryOps.IsNotNull) 
End Sub
    #End Region
    #Region " Mfg_ID "
' Mfg_ID equals
Public Sub SetWhere_Mfg_ID_Equals(value As String)

If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
    
    m_DataQuery.AddCriteria("Mfg_ID", CDec(value),"Decimal", DataqueryOps._Equals) 
          
End If
End Sub


' Mfg_ID great than
Public Sub SetWhere_Mfg_ID_GreaterThan(value As String)     

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
        m_DataQuery.AddCriteria("Mfg_ID", value,"Decimal", DataqueryOps.Greaterthan) 
    End If
    
End Sub
' Mfg_ID IN LIST. a list of string values. 
Public Sub SetWhere_Mfg_ID_IN_List(values As List(Of String))  
    
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Mfg_ID"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Mfg_ID Is NULL
Public Sub SetWhere_Mfg_ID_IsNull()
    m_DataQuery.AddCriteria("Mfg_ID", String.Empty,"Decimal", DataqueryOps.IsNull)
End Sub
' Mfg_ID Is Not NULL
Public Sub SetWhere_Mfg_ID_IsNotNull()
    m_DataQuery.AddCriteria("Mfg_ID", String.Empty ,"Decimal", DataqueryOps.IsNotNull)
End Sub

    #End Region
    #Region " Ref_Unit_CD "
' Ref_Unit_CD equals
Public Sub SetWhere_Ref_Unit_CD_Equals(value As String)

If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
    
    m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value),"Decimal", DataqueryOps._Equals) 
          
End If
End Sub


' Ref_Unit_CD great than
Public Sub SetWhere_Ref_Unit_CD_GreaterThan(value As String)     

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
        m_DataQuery.AddCriteria("Ref_Unit_CD", value,"Decimal", DataqueryOps.Greaterthan) 
    End If
    
End Sub
' Ref_Unit_CD IN LIST. a list of string values. 
Public Sub SetWhere_Ref_Unit_CD_IN_List(values As List(Of String))  
    
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Ref_Unit_CD"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Ref_Unit_CD Is NULL
Public Sub SetWhere_Ref_Unit_CD_IsNull()
    m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty,"Decimal", DataqueryOps.IsNull)
End Sub
' Ref_Unit_CD Is Not NULL
Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
    m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty ,"Decimal", DataqueryOps.IsNotNull)
End Sub

    #End Region
    #Region " Size_TX "
' Size_TX Equals
Public Sub SetWhere_Size_TX_Equals(value As String)

    ' Input of "   " trims to empty and is skipped. "M " passes the check and is added with its
    ' trailing space intact.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
    End If
    
End Sub
' Size_TX Contains
Public Sub SetWhere_Size_TX_Contains(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' For "XL", this adds a Contains criterion with value "XL" and the True flag. No pattern
        ' characters are inserted here.
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
    End If
    
End Sub
' Size_TX StartsWith
Public Sub SetWhere_Size_TX_StartsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Only non-blank text reaches the StartsWith criterion, and the value keeps any spaces it
        ' arrived with.
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
    
End Sub
' Size_TX EndsWith
Public Sub SetWhere_Size_TX_EndsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Ends-with match on Size_TX. The guard and the True flag are identical to the Contains
        ' setter.
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
    
End Sub

' Size_TX EqualsNoCase
Public Sub SetWhere_Size_TX_EqualsNoCase(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' The equality call with the extra True argument, otherwise the same as the Equals setter.
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
    End If
    
End Sub


''' <summary>
''' Dispatches to exactly the calls the single-purpose Size_TX setters make, so SetWhere_Size_TX(v,
''' "SW") adds the same criterion as SetWhere_Size_TX_StartsWith(v).
''' </summary>
Public Sub SetWhere_Size_TX(value As String, QueryOption As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Branches are tested in order and at most one AddCriteria call runs per invocation.
        If QueryOption = "C"  Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW"  Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW"  Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty  Then
            ' Reached only with "ENC". An empty option was already taken by the "E" branch.
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub


' Size_TX IN LIST. a list of string values. 
Public Sub SetWhere_Size_TX_IN_List(values As List(Of String))  
    
   ' Builds an IN criterion over Size_TX text values. A list passed as Nothing throws at Count()
   ' instead of being skipped.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Size_TX"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Size_TX Is NULL
Public Sub SetWhere_Size_TX_IsNull()
    ' Unconditional null test with the "String" tag.
    m_DataQuery.AddCriteria("Size_TX", String.Empty,"String", DataqueryOps.IsNull)
End Sub
' Size_TX Is Not NULL
Public Sub SetWhere_Size_TX_IsNotNull()
    ' Unconditional not-null test with the "String" tag.
    m_DataQuery.AddCriteria("Size_TX", String.Empty ,"String", DataqueryOps.IsNotNull) 
End Sub
    #End Region
    #Region " Style_TX "
' Style_TX Equals
Public Sub SetWhere_Style_TX_Equals(value As String)

    ' A whitespace-only style value leaves the query untouched, and any other text, padding
    ' included, is compared as given.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
    End If
    
End Sub
' Style_TX Contains
Public Sub SetWhere_Style_TX_Contains(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' The contains match carries the True flag that the plain equality call omits.
        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
    End If
    
End Sub
' Style_TX StartsWith
Public Sub SetWhere_Style_TX_StartsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Starts-with criterion, with the same guard as every other text setter in this class.
        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
    
End Sub
' Style_TX EndsWith
Public Sub SetWhere_Style_TX_EndsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Ends-with criterion, differing from the starts-with setter only in the operator.
        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
    
End Sub

' Style_TX EqualsNoCase
Public Sub SetWhere_Style_TX_EqualsNoCase(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Flagged equality. Through the dispatcher below, only the "ENC" code produces this same
        ' call.
        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
    End If
    
End Sub


''' <summary>
''' "E", empty and Nothing all give the unflagged equality, and "ENC" is the only code that reaches
''' the flagged one.
''' </summary>
Public Sub SetWhere_Style_TX(value As String, QueryOption As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' The option is compared only after the value has passed the blank test, so a blank value
        ' with "C" still adds nothing.
        If QueryOption = "C"  Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW"  Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW"  Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub


' Style_TX IN LIST. a list of string values. 
Public Sub SetWhere_Style_TX_IN_List(values As List(Of String))  
    
   ' Count must be at least one, and the entries themselves are not inspected.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Style_TX"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Style_TX Is NULL
Public Sub SetWhere_Style_TX_IsNull()
    ' Null test for Style_TX, added regardless of any other criteria already present.
    m_DataQuery.AddCriteria("Style_TX", String.Empty,"String", DataqueryOps.IsNull)
End Sub
' Style_TX Is Not NULL
Public Sub SetWhere_Style_TX_IsNotNull()
    ' Not-null test for Style_TX, also added on every call.
    m_DataQuery.AddCriteria("Style_TX", String.Empty ,"String", DataqueryOps.IsNotNull) 
End Sub
    #End Region
    #Region " Sub_Category_ID "
' Sub_Category_ID equals
Public Sub SetWhere_Sub_Category_ID_Equals(value As String)

' Sub_Category_ID follows the numeric pattern: "12" passes, while "0", "abc" and "" are all
' silently ignored.
If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
    
    ' "12" is converted to 12D here, so AddCriteria gets a Decimal rather than the caller's text.
    m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value),"Decimal", DataqueryOps._Equals) 
          
End If
End Sub


' Sub_Category_ID great than
Public Sub SetWhere_Sub_Category_ID_GreaterThan(value As String)     

    ' No zero check here, so "0" is kept, and the value stays a string.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
        m_DataQuery.AddCriteria("Sub_Category_ID", value,"Decimal", DataqueryOps.Greaterthan) 
    End If
    
End Sub
' Sub_Category_ID IN LIST. a list of string values. 
Public Sub SetWhere_Sub_Category_ID_IN_List(values As List(Of String))  
    
   ' The IN path for Sub_Category_ID creates its criterion through the base DataQuery, not
   ' m_DataQuery.AddCriteria.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Sub_Category_ID"
        crit.op=DataqueryOps.InQuery
        ' Entries remain strings even though the column's other setters use the "Decimal" tag.
        crit.StaticInValues = values
   End If
   
End Sub

' Sub_Category_ID Is NULL
Public Sub SetWhere_Sub_Category_ID_IsNull()
    ' Null test, added with no input to validate.
    m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty,"Decimal", DataqueryOps.IsNull)
End Sub
' Sub_Category_ID Is Not NULL
Public Sub SetWhere_Sub_Category_ID_IsNotNull()
    ' Not-null test, likewise always added.
    m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty ,"Decimal", DataqueryOps.IsNotNull)
End Sub

    #End Region
    #Region " Dept_ID "
' Dept_ID equals
Public Sub SetWhere_Dept_ID_Equals(value As String)

' For Dept_ID, a value must be present, numeric and nonzero before anything is added. For example,
' "5" passes and "0.0" does not.
If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
    
    ' The Decimal produced by CDec is what AddCriteria receives, for example 5D for "5".
    m_DataQuery.AddCriteria("Dept_ID", CDec(value),"Decimal", DataqueryOps._Equals) 
          
End If
End Sub


' Dept_ID great than
Public Sub SetWhere_Dept_ID_GreaterThan(value As String)     

    ' Accepts any numeric text including zero, so "0" adds a criterion comparing Dept_ID against
    ' "0" with Greaterthan.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
        m_DataQuery.AddCriteria("Dept_ID", value,"Decimal", DataqueryOps.Greaterthan) 
    End If
    
End Sub
' Dept_ID IN LIST. a list of string values. 
Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))  
    
   ' An empty list is a no-op, and a non-empty one is attached without validation.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Dept_ID"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Dept_ID Is NULL
Public Sub SetWhere_Dept_ID_IsNull()
    ' Unconditional null test on Dept_ID.
    m_DataQuery.AddCriteria("Dept_ID", String.Empty,"Decimal", DataqueryOps.IsNull)
End Sub
' Dept_ID Is Not NULL
Public Sub SetWhere_Dept_ID_IsNotNull()
    ' Unconditional not-null test on Dept_ID.
    m_DataQuery.AddCriteria("Dept_ID", String.Empty ,"Decimal", DataqueryOps.IsNotNull)
End Sub

    #End Region
    #Region " Category_Name_Tx "
' Category_Name_Tx Equals
Public Sub SetWhere_Category_Name_Tx_Equals(value As String)

    ' Category_Name_Tx equality. The value is checked only for Nothing and blankness, then passed
    ' through unchanged.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps._Equals)
    End If
    
End Sub
' Category_Name_Tx Contains
Public Sub SetWhere_Category_Name_Tx_Contains(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Contains match with the True flag. The caller's text is passed without pattern
        ' characters.
        m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps.Contains, True)
    End If
    
End Sub
' Category_Name_Tx StartsWith
Public Sub SetWhere_Category_Name_Tx_StartsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Starts-with match. It is skipped for Nothing or whitespace-only input.
        m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
    End If
    
End Sub
' Category_Name_Tx EndsWith
Public Sub SetWhere_Category_Name_Tx_EndsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Ends-with match, using the same guard and flag as the other partial matches.
        m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
    End If
    
End Sub

' Category_Name_Tx EqualsNoCase
Public Sub SetWhere_Category_Name_Tx_EqualsNoCase(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Same operator as the plain Equals setter for this column. The True argument is the
        ' distinguishing detail.
        m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps._Equals, True)
    End If
    
End Sub


''' <summary>
''' Option codes are the same as for the other text columns. An unrecognised code adds nothing, and
''' there is no error.
''' </summary>
Public Sub SetWhere_Category_Name_Tx(value As String, QueryOption As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        If QueryOption = "C"  Then
            m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW"  Then
            m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW"  Then
            m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty  Then
            ' Only "ENC" gets here, because an empty code is consumed by the earlier "E" branch.
            m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub


' Category_Name_Tx IN LIST. a list of string values. 
Public Sub SetWhere_Category_Name_Tx_IN_List(values As List(Of String))  
    
   ' The list of names goes straight into StaticInValues once it holds at least one entry.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Category_Name_Tx"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Category_Name_Tx Is NULL
Public Sub SetWhere_Category_Name_Tx_IsNull()
    ' "String"-tagged null test with an empty placeholder value.
    m_DataQuery.AddCriteria("Category_Name_Tx", String.Empty,"String", DataqueryOps.IsNull)
End Sub
' Category_Name_Tx Is Not NULL
Public Sub SetWhere_Category_Name_Tx_IsNotNull()
    m_DataQuery.AddCriteria("Category_Name_Tx", String.Empty ,"String", DataqueryOps.IsNotNull) 
End Sub
    #End Region
    #Region " Dept_Name_Tx "
' Dept_Name_Tx Equals
Public Sub SetWhere_Dept_Name_Tx_Equals(value As String)

    ' Dept_Name_Tx equality. Blank text is ignored, and anything else, including surrounding
    ' spaces, is used verbatim.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps._Equals)
    End If
    
End Sub
' Dept_Name_Tx Contains
Public Sub SetWhere_Dept_Name_Tx_Contains(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Contains criterion with the True flag for Dept_Name_Tx.
        m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps.Contains, True)
    End If
    
End Sub
' Dept_Name_Tx StartsWith
Public Sub SetWhere_Dept_Name_Tx_StartsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Starts-with criterion for Dept_Name_Tx.
        m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
    End If
    
End Sub
' Dept_Name_Tx EndsWith
Public Sub SetWhere_Dept_Name_Tx_EndsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Ends-with criterion for Dept_Name_Tx.
        m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
    End If
    
End Sub

' Dept_Name_Tx EqualsNoCase
Public Sub SetWhere_Dept_Name_Tx_EqualsNoCase(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Flagged equality for Dept_Name_Tx.
        m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps._Equals, True)
    End If
    
End Sub


''' <summary>
''' With value "Sales" and option "SW", only the starts-with branch runs, adding one criterion
''' identical to what the StartsWith setter would add.
''' </summary>
Public Sub SetWhere_Dept_Name_Tx(value As String, QueryOption As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Each branch compares the code with =, so "C" and "c" are distinct only if the project
        ' compares strings in binary mode.
        If QueryOption = "C"  Then
            m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW"  Then
            m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW"  Then
            m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub


' Dept_Name_Tx IN LIST. a list of string values. 
Public Sub SetWhere_Dept_Name_Tx_IN_List(values As List(Of String))  
    
   ' Nothing is validated except the count. An empty list leaves the query unchanged.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Dept_Name_Tx"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Dept_Name_Tx Is NULL
Public Sub SetWhere_Dept_Name_Tx_IsNull()
    ' Null test for Dept_Name_Tx, added on every call.
    m_DataQuery.AddCriteria("Dept_Name_Tx", String.Empty,"String", DataqueryOps.IsNull)
End Sub
' Dept_Name_Tx Is Not NULL
Public Sub SetWhere_Dept_Name_Tx_IsNotNull()
    m_DataQuery.AddCriteria("Dept_Name_Tx", String.Empty ,"String", DataqueryOps.IsNotNull) 
End Sub
    #End Region
    #Region " Value_Nr "
' Value_Nr equals
Public Sub SetWhere_Value_Nr_Equals(value As String)

' Because zero is skipped, this setter cannot produce a Value_Nr criterion equal to zero. "0"
' behaves exactly like blank input.
If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
    
    ' A nonzero value such as "3.75" passes CDbl and arrives here as 3.75D.
    m_DataQuery.AddCriteria("Value_Nr", CDec(value),"Decimal", DataqueryOps._Equals) 
          
End If
End Sub


' Value_Nr great than
Public Sub SetWhere_Value_Nr_GreaterThan(value As String)     

    ' GreaterThan on Value_Nr keeps the raw text, so "3.75" is passed as a string with the
    ' "Decimal" tag.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
        m_DataQuery.AddCriteria("Value_Nr", value,"Decimal", DataqueryOps.Greaterthan) 
    End If
    
End Sub
' Value_Nr IN LIST. a list of string values. 
Public Sub SetWhere_Value_Nr_IN_List(values As List(Of String))  
    
   ' Value_Nr IN criterion. Entries are strings, and any that are not numeric are not filtered out
   ' here.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Value_Nr"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Value_Nr Is NULL
Public Sub SetWhere_Value_Nr_IsNull()
    ' Null test on Value_Nr, unconditional.
    m_DataQuery.AddCriteria("Value_Nr", String.Empty,"Decimal", DataqueryOps.IsNull)
End Sub
' Value_Nr Is Not NULL
Public Sub SetWhere_Value_Nr_IsNotNull()
    m_DataQuery.AddCriteria("Value_Nr", String.Empty ,"Decimal", DataqueryOps.IsNotNull)
End Sub

    #End Region
    #Region " Qty_Nr "
' Qty_Nr equals
Public Sub SetWhere_Qty_Nr_Equals(value As String)

' The same zero rule applies to Qty_Nr: "0" adds nothing, so an exact-zero match cannot be
' requested through this setter.
If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
    
    ' "10" becomes 10D before being stored.
    m_DataQuery.AddCriteria("Qty_Nr", CDec(value),"Decimal", DataqueryOps._Equals) 
          
End If
End Sub


' Qty_Nr great than
Public Sub SetWhere_Qty_Nr_GreaterThan(value As String)     

    ' "0" is accepted here, giving a greater-than-zero test on Qty_Nr.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
        m_DataQuery.AddCriteria("Qty_Nr", value,"Decimal", DataqueryOps.Greaterthan) 
    End If
    
End Sub
' Qty_Nr IN LIST. a list of string values. 
Public Sub SetWhere_Qty_Nr_IN_List(values As List(Of String))  
    
   ' At least one entry is needed before a criterion object is requested from the base query.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Qty_Nr"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Qty_Nr Is NULL
Public Sub SetWhere_Qty_Nr_IsNull()
    ' Null test on Qty_Nr, added without any guard.
    m_DataQuery.AddCriteria("Qty_Nr", String.Empty,"Decimal", DataqueryOps.IsNull)
End Sub
' Qty_Nr Is Not NULL
Public Sub SetWhere_Qty_Nr_IsNotNull()
    m_DataQuery.AddCriteria("Qty_Nr", String.Empty ,"Decimal", DataqueryOps.IsNotNull)
End Sub

    #End Region
    #Region " SubCategory_Name_Tx "
' SubCategory_Name_Tx Equals
Public Sub SetWhere_SubCategory_Name_Tx_Equals(value As String)

    ' SubCategory_Name_Tx equality. Text that trims to empty is skipped, and other text is passed
    ' untrimmed.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals)
    End If
    
End Sub
' SubCategory_Name_Tx Contains
Public Sub SetWhere_SubCategory_Name_Tx_Contains(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Contains match with the True flag on SubCategory_Name_Tx.
        m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.Contains, True)
    End If
    
End Sub
' SubCategory_Name_Tx StartsWith
Public Sub SetWhere_SubCategory_Name_Tx_StartsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Starts-with match on SubCategory_Name_Tx.
        m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
    End If
    
End Sub
' SubCategory_Name_Tx EndsWith
Public Sub SetWhere_SubCategory_Name_Tx_EndsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Ends-with match on SubCategory_Name_Tx.
        m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
    End If
    
End Sub

' SubCategory_Name_Tx EqualsNoCase
Public Sub SetWhere_SubCategory_Name_Tx_EqualsNoCase(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' The flagged equality, reachable directly or through the "ENC" code below.
        m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals, True)
    End If
    
End Sub


''' <summary>
''' A blank value exits before the code is examined, and a non-blank value with an unknown code also
''' adds nothing.
''' </summary>
Public Sub SetWhere_SubCategory_Name_Tx(value As String, QueryOption As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        If QueryOption = "C"  Then
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW"  Then
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW"  Then
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty  Then
            ' Reached only by "ENC", since the empty code is matched earlier.
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub


' SubCategory_Name_Tx IN LIST. a list of string values. 
Public Sub SetWhere_SubCategory_Name_Tx_IN_List(values As List(Of String))  
    
   ' The strings go into StaticInValues as received, with no trimming or de-duplication.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "SubCategory_Name_Tx"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' SubCategory_Name_Tx Is NULL
Public Sub SetWhere_SubCategory_Name_Tx_IsNull()
    ' Null test for SubCategory_Name_Tx.
    m_DataQuery.AddCriteria("SubCategory_Name_Tx", String.Empty,"String", DataqueryOps.IsNull)
End Sub
' SubCategory_Name_Tx Is Not NULL
Public Sub SetWhere_SubCategory_Name_Tx_IsNotNull()
    m_DataQuery.AddCriteria("SubCategory_Name_Tx", String.Empty ,"String", DataqueryOps.IsNotNull) 
End Sub
    #End Region
    #Region " Unit_Name_TX "
' Unit_Name_TX Equals
Public Sub SetWhere_Unit_Name_TX_Equals(value As String)

    ' Unit_Name_TX equality, guarded only against Nothing and whitespace.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
    End If
    
End Sub
' Unit_Name_TX Contains
Public Sub SetWhere_Unit_Name_TX_Contains(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Partial match on Unit_Name_TX, passing True as the fifth argument.
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
    End If
    
End Sub
' Unit_Name_TX StartsWith
Public Sub SetWhere_Unit_Name_TX_StartsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Prefix match on Unit_Name_TX.
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
    
End Sub
' Unit_Name_TX EndsWith
Public Sub SetWhere_Unit_Name_TX_EndsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Suffix match on Unit_Name_TX.
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
    
End Sub

' Unit_Name_TX EqualsNoCase
Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Flagged equality on Unit_Name_TX.
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
    End If
    
End Sub


''' <summary>
''' Maps option codes to the same five calls as the single-purpose Unit_Name_TX setters.
''' </summary>
Public Sub SetWhere_Unit_Name_TX(value As String, QueryOption As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        If QueryOption = "C"  Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW"  Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW"  Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub


' Unit_Name_TX IN LIST. a list of string values. 
Public Sub SetWhere_Unit_Name_TX_IN_List(values As List(Of String))  
    
   ' No IN criterion is created for an empty list.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Unit_Name_TX"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Unit_Name_TX Is NULL
Public Sub SetWhere_Unit_Name_TX_IsNull()
    ' Always adds the null test.
    m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty,"String", DataqueryOps.IsNull)
End Sub
' Unit_Name_TX Is Not NULL
Public Sub SetWhere_Unit_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty ,"String", DataqueryOps.IsNotNull) 
End Sub
    #End Region
    #Region " Warehouse_ID "
' Warehouse_ID equals
Public Sub SetWhere_Warehouse_ID_Equals(value As String)

' Warehouse_ID follows the numeric guard, so "3" is added and "0" is dropped as though nothing had
' been entered.
If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
    
    ' The Decimal 3D, not the text "3", is what this call passes.
    m_DataQuery.AddCriteria("Warehouse_ID", CDec(value),"Decimal", DataqueryOps._Equals) 
          
End If
End Sub


' Warehouse_ID great than
Public Sub SetWhere_Warehouse_ID_GreaterThan(value As String)     

    ' Any numeric text, zero included, is passed along as a string.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
        m_DataQuery.AddCriteria("Warehouse_ID", value,"Decimal", DataqueryOps.Greaterthan) 
    End If
    
End Sub
' Warehouse_ID IN LIST. a list of string values. 
Public Sub SetWhere_Warehouse_ID_IN_List(values As List(Of String))  
    
   ' IN criterion for Warehouse_ID. It is built via NewQueryCriteria and gets no type tag.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Warehouse_ID"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Warehouse_ID Is NULL
Public Sub SetWhere_Warehouse_ID_IsNull()
    ' Null test on Warehouse_ID.
    m_DataQuery.AddCriteria("Warehouse_ID", String.Empty,"Decimal", DataqueryOps.IsNull)
End Sub
' Warehouse_ID Is Not NULL
Public Sub SetWhere_Warehouse_ID_IsNotNull()
    ' Not-null test on Warehouse_ID.
    m_DataQuery.AddCriteria("Warehouse_ID", String.Empty ,"Decimal", DataqueryOps.IsNotNull)
End Sub

    #End Region
    #Region " Warehouse_Name_TX "
' Warehouse_Name_TX Equals
Public Sub SetWhere_Warehouse_Name_TX_Equals(value As String)

    ' Warehouse_Name_TX equality, skipped for Nothing or blank text.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
    End If
    
End Sub
' Warehouse_Name_TX Contains
Public Sub SetWhere_Warehouse_Name_TX_Contains(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Contains criterion with the True flag.
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
    End If
    
End Sub
' Warehouse_Name_TX StartsWith
Public Sub SetWhere_Warehouse_Name_TX_StartsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' StartsWith criterion with the True flag.
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End If
    
End Sub
' Warehouse_Name_TX EndsWith
Public Sub SetWhere_Warehouse_Name_TX_EndsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' EndsWith criterion with the True flag.
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End If
    
End Sub

' Warehouse_Name_TX EqualsNoCase
Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Equality with the True flag, otherwise matching the Equals setter.
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
    End If
    
End Sub


''' <summary>
''' Codes are "C", "E" or empty, "SW", "EW" and "ENC". One criterion is added for a recognised code,
''' and none otherwise.
''' </summary>
Public Sub SetWhere_Warehouse_Name_TX(value As String, QueryOption As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        If QueryOption = "C"  Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW"  Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW"  Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty  Then
            ' Never reached with an empty code, because the "E" branch takes it first.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub


' Warehouse_Name_TX IN LIST. a list of string values. 
Public Sub SetWhere_Warehouse_Name_TX_IN_List(values As List(Of String))  
    
   ' The list must be non-empty, and its entries are used without checks.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Warehouse_Name_TX"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Warehouse_Name_TX Is NULL
Public Sub SetWhere_Warehouse_Name_TX_IsNull()
    ' Unconditional null test.
    m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty,"String", DataqueryOps.IsNull)
End Sub
' Warehouse_Name_TX Is Not NULL
Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
    m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty ,"String", DataqueryOps.IsNotNull) 
End Sub
    #End Region
    #Region " Mfg_Name_Tx "
' Mfg_Name_Tx Equals
Public Sub SetWhere_Mfg_Name_Tx_Equals(value As String)

    ' Mfg_Name_Tx equality with the usual blank check. Leading and trailing spaces are kept.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps._Equals)
    End If
    
End Sub
' Mfg_Name_Tx Contains
Public Sub SetWhere_Mfg_Name_Tx_Contains(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Contains on Mfg_Name_Tx with the True flag.
        m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.Contains, True)
    End If
    
End Sub
' Mfg_Name_Tx StartsWith
Public Sub SetWhere_Mfg_Name_Tx_StartsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' StartsWith on Mfg_Name_Tx.
        m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
    End If
    
End Sub
' Mfg_Name_Tx EndsWith
Public Sub SetWhere_Mfg_Name_Tx_EndsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' EndsWith on Mfg_Name_Tx.
        m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
    End If
    
End Sub

' Mfg_Name_Tx EqualsNoCase
Public Sub SetWhere_Mfg_Name_Tx_EqualsNoCase(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Flagged equality on Mfg_Name_Tx.
        m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps._Equals, True)
    End If
    
End Sub


''' <summary>
''' Same dispatch as the other text columns. An empty or Nothing code selects plain equality.
''' </summary>
Public Sub SetWhere_Mfg_Name_Tx(value As String, QueryOption As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        If QueryOption = "C"  Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW"  Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW"  Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub


' Mfg_Name_Tx IN LIST. a list of string values. 
Public Sub SetWhere_Mfg_Name_Tx_IN_List(values As List(Of String))  
    
   ' An empty list adds no IN criterion for Mfg_Name_Tx.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Mfg_Name_Tx"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Mfg_Name_Tx Is NULL
Public Sub SetWhere_Mfg_Name_Tx_IsNull()
    ' Null test, added unconditionally.
    m_DataQuery.AddCriteria("Mfg_Name_Tx", String.Empty,"String", DataqueryOps.IsNull)
End Sub
' Mfg_Name_Tx Is Not NULL
Public Sub SetWhere_Mfg_Name_Tx_IsNotNull()
    m_DataQuery.AddCriteria("Mfg_Name_Tx", String.Empty ,"String", DataqueryOps.IsNotNull) 
End Sub
    #End Region
    #Region " ItemNo "
' ItemNo Equals
Public Sub SetWhere_ItemNo_Equals(value As String)

    ' ItemNo is handled as text, so "007" is compared as the string "007" with no numeric
    ' conversion and no zero check.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps._Equals)
    End If
    
End Sub
' ItemNo Contains
Public Sub SetWhere_ItemNo_Contains(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Contains on ItemNo with the True flag, for example "07" passed as given.
        m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps.Contains, True)
    End If
    
End Sub
' ItemNo StartsWith
Public Sub SetWhere_ItemNo_StartsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' StartsWith on ItemNo.
        m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps.StartsWith, True)
    End If
    
End Sub
' ItemNo EndsWith
Public Sub SetWhere_ItemNo_EndsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' EndsWith on ItemNo.
        m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps.EndsWith, True)
    End If
    
End Sub

' ItemNo EqualsNoCase
Public Sub SetWhere_ItemNo_EqualsNoCase(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Flagged equality on ItemNo.
        m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps._Equals, True)
    End If
    
End Sub


''' <summary>
''' For ItemNo, option "E" or an empty code gives the unflagged equality, and "ENC" gives the
''' flagged one.
''' </summary>
Public Sub SetWhere_ItemNo(value As String, QueryOption As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        If QueryOption = "C"  Then
            m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW"  Then
            m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW"  Then
            m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("ItemNo", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub


' ItemNo IN LIST. a list of string values. 
Public Sub SetWhere_ItemNo_IN_List(values As List(Of String))  
    
   ' ItemNo values in the list stay strings, and the list is used only when it has entries.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "ItemNo"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' ItemNo Is NULL
Public Sub SetWhere_ItemNo_IsNull()
    ' Null test on ItemNo.
    m_DataQuery.AddCriteria("ItemNo", String.Empty,"String", DataqueryOps.IsNull)
End Sub
' ItemNo Is Not NULL
Public Sub SetWhere_ItemNo_IsNotNull()
    m_DataQuery.AddCriteria("ItemNo", String.Empty ,"String", DataqueryOps.IsNotNull) 
End Sub
    #End Region
    #Region " size_with_unit_tx "
' size_with_unit_tx Equals
Public Sub SetWhere_size_with_unit_tx_Equals(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' The column name is passed in this lower-case form exactly as written. The value is
        ' checked only for blankness.
        m_DataQuery.AddCriteria("size_with_unit_tx", value, "String", DataqueryOps._Equals)
    End If
    
End Sub
' size_with_unit_tx Contains
Public Sub SetWhere_size_with_unit_tx_Contains(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Contains on size_with_unit_tx with the True flag.
        m_DataQuery.AddCriteria("size_with_unit_tx", value, "String", DataqueryOps.Contains, True)
    End If
    
End Sub
' size_with_unit_tx StartsWith
Public Sub SetWhere_size_with_unit_tx_StartsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' StartsWith on size_with_unit_tx.
        m_DataQuery.AddCriteria("size_with_unit_tx", value, "String", DataqueryOps.StartsWith, True)
    End If
    
End Sub
' size_with_unit_tx EndsWith
Public Sub SetWhere_size_with_unit_tx_EndsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' EndsWith on size_with_unit_tx.
        m_DataQuery.AddCriteria("size_with_unit_tx", value, "String", DataqueryOps.EndsWith, True)
    End If
    
End Sub

' size_with_unit_tx EqualsNoCase
Public Sub SetWhere_size_with_unit_tx_EqualsNoCase(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Flagged equality on size_with_unit_tx.
        m_DataQuery.AddCriteria("size_with_unit_tx", value, "String", DataqueryOps._Equals, True)
    End If
    
End Sub


''' <summary>
''' Dispatches on the option code. If no branch matches, the method returns without adding anything.
''' </summary>
Public Sub SetWhere_size_with_unit_tx(value As String, QueryOption As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        If QueryOption = "C"  Then
            m_DataQuery.AddCriteria("size_with_unit_tx", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("size_with_unit_tx", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW"  Then
            m_DataQuery.AddCriteria("size_with_unit_tx", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW"  Then
            m_DataQuery.AddCriteria("size_with_unit_tx", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("size_with_unit_tx", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub


' size_with_unit_tx IN LIST. a list of string values. 
Public Sub SetWhere_size_with_unit_tx_IN_List(values As List(Of String))  
    
   ' No criterion is created unless the list has at least one entry.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "size_with_unit_tx"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' size_with_unit_tx Is NULL
Public Sub SetWhere_size_with_unit_tx_IsNull()
    ' Null test on size_with_unit_tx.
    m_DataQuery.AddCriteria("size_with_unit_tx", String.Empty,"String", DataqueryOps.IsNull)
End Sub
' size_with_unit_tx Is Not NULL
Public Sub SetWhere_size_with_unit_tx_IsNotNull()
    m_DataQuery.AddCriteria("size_with_unit_tx", String.Empty ,"String", DataqueryOps.IsNotNull) 
End Sub
    #End Region
    #Region " color_name_tx "
' color_name_tx Equals
Public Sub SetWhere_color_name_tx_Equals(value As String)

    ' color_name_tx equality. Whitespace-only input is dropped, and other input is passed
    ' unchanged.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        m_DataQuery.AddCriteria("color_name_tx", value, "String", DataqueryOps._Equals)
    End If
    
End Sub
' color_name_tx Contains
Public Sub SetWhere_color_name_tx_Contains(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Contains on color_name_tx with the True flag.
        m_DataQuery.AddCriteria("color_name_tx", value, "String", DataqueryOps.Contains, True)
    End If
    
End Sub
' color_name_tx StartsWith
Public Sub SetWhere_color_name_tx_StartsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' StartsWith on color_name_tx.
        m_DataQuery.AddCriteria("color_name_tx", value, "String", DataqueryOps.StartsWith, True)
    End If
    
End Sub
' color_name_tx EndsWith
Public Sub SetWhere_color_name_tx_EndsWith(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' EndsWith on color_name_tx.
        m_DataQuery.AddCriteria("color_name_tx", value, "String", DataqueryOps.EndsWith, True)
    End If
    
End Sub

' color_name_tx EqualsNoCase
Public Sub SetWhere_color_name_tx_EqualsNoCase(value As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Flagged equality on color_name_tx.
        m_DataQuery.AddCriteria("color_name_tx", value, "String", DataqueryOps._Equals, True)
    End If
    
End Sub


''' <summary>
''' Same code table as the other text dispatchers. At most one criterion is added per call.
''' </summary>
Public Sub SetWhere_color_name_tx(value As String, QueryOption As String)

    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        If QueryOption = "C"  Then
            m_DataQuery.AddCriteria("color_name_tx", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("color_name_tx", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW"  Then
            m_DataQuery.AddCriteria("color_name_tx", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW"  Then
            m_DataQuery.AddCriteria("color_name_tx", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty  Then
            m_DataQuery.AddCriteria("color_name_tx", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub


' color_name_tx IN LIST. a list of string values. 
Public Sub SetWhere_color_name_tx_IN_List(values As List(Of String))  
    
   ' The IN list for color_name_tx is attached directly to the new criterion object.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "color_name_tx"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' color_name_tx Is NULL
Public Sub SetWhere_color_name_tx_IsNull()
    ' Null test on color_name_tx.
    m_DataQuery.AddCriteria("color_name_tx", String.Empty,"String", DataqueryOps.IsNull)
End Sub
' color_name_tx Is Not NULL
Public Sub SetWhere_color_name_tx_IsNotNull()
    m_DataQuery.AddCriteria("color_name_tx", String.Empty ,"String", DataqueryOps.IsNotNull) 
End Sub
    #End Region
    #Region " Sell_Price_Nr "
' Sell_Price_Nr equals
Public Sub SetWhere_Sell_Price_Nr_Equals(value As String)

' "12.50" gives CDbl 12.5, which is nonzero, so it passes. "0.00" gives zero and is skipped, so
' this setter cannot match a price of zero.
If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
    
    ' "12.50" reaches AddCriteria as the Decimal 12.5D. Decimal is used here rather than the
    ' Double from the guard.
    m_DataQuery.AddCriteria("Sell_Price_Nr", CDec(value),"Decimal", DataqueryOps._Equals) 
          
End If
End Sub


' Sell_Price_Nr great than
Public Sub SetWhere_Sell_Price_Nr_GreaterThan(value As String)     

    ' Any numeric text passes, zero included.
    If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
        ' "9.99" is stored as the string "9.99" with the "Decimal" tag, unconverted.
        m_DataQuery.AddCriteria("Sell_Price_Nr", value,"Decimal", DataqueryOps.Greaterthan) 
    End If
    
End Sub
' Sell_Price_Nr IN LIST. a list of string values. 
Public Sub SetWhere_Sell_Price_Nr_IN_List(values As List(Of String))  
    
   ' An empty list adds nothing, and a non-empty list is attached as given.
   If values.Count() > 0  Then
        Dim crit As DataQueryCriteria
        crit = MyBase.DataQuery.NewQueryCriteria()
        crit.colname = "Sell_Price_Nr"
        crit.op=DataqueryOps.InQuery
        crit.StaticInValues = values
   End If
   
End Sub

' Sell_Price_Nr Is NULL
Public Sub SetWhere_Sell_Price_Nr_IsNull()
    ' Null test on Sell_Price_Nr, added on every call.
    m_DataQuery.AddCriteria("Sell_Price_Nr", String.Empty,"Decimal", DataqueryOps.IsNull)
End Sub
' Sell_Price_Nr Is Not NULL
Public Sub SetWhere_Sell_Price_Nr_IsNotNull()
    ' Not-null test on Sell_Price_Nr, also unconditional.
    m_DataQuery.AddCriteria("Sell_Price_Nr", String.Empty ,"Decimal", DataqueryOps.IsNotNull)
End Sub

    #End Region

End Class
