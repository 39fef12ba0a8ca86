''' <summary>
''' Builds row filters for a report query by adding criteria to the m_DataQuery object inherited
''' from GalriVik.BaseQueryHelper, with one public setter per column and comparison. Numeric columns
''' such as Dept_ID, Vendor_ID and Inven_Qty are sent with the type tag "Decimal", and text columns
''' such as Vendor_Name_TX and Upc_TX with "String". Value setters check their input first and
''' quietly add nothing when it is null, blank or, for numeric columns, not numeric, so a caller can
''' pass every search field through without checking it. The setters share only the inherited query
''' object, so a run of calls stacks up one filter set, and nothing here removes a criterion once it
''' has been added.
''' </summary>
Public Class V_VendorOrderFormReportQueryHelper
	Inherits GalriVik.BaseQueryHelper

#Region "Where Clause"
    ''' <summary>
    ''' Filters on an exact Dept_ID. The value arrives as text, and the guard below decides whether
    ''' it becomes a criterion at all.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
    
        ' AndAlso short-circuits, so the null test runs before value.Trim and IsNumeric runs
        ' before CDbl, and neither call can throw. "0" or "0.00" passes IsNumeric but fails
        ' CDbl(value) <> 0, so a zero never adds a filter. "   " fails the Trim check and "abc"
        ' fails IsNumeric.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec turns the text into a Decimal to match the "Decimal" tag, so "12" becomes 12
            ' and the filter is Dept_ID = 12.
            m_DataQuery.AddCriteria("Dept_ID",CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Adds a lower bound on Dept_ID. Unlike the equals setter there is no zero test, so "0" is
    ''' accepted and gives Dept_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)  Then
            ' The string itself is handed on, not a converted number, and the "Decimal" tag states
            ' the column type alongside it.
            m_DataQuery.AddCriteria("Dept_ID",value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Limits Dept_ID to a fixed set given as strings. For example {"3","7"} keeps rows whose
    ''' Dept_ID is 3 or 7.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds no criterion, so an IN test with no members is never set up.
        If values.Count > 0 Then
            ' This path does not call AddCriteria. It fills in the object returned by
            ' NewQueryCriteria on the DataQuery property, setting the column, the operator and the
            ' value list.
            With Me.DataQuery.NewQueryCriteria
            .colname = "Dept_ID"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' Keeps rows whose Dept_ID has no value. String.Empty fills the value argument because a null
    ''' test compares against nothing, and since there is no input there is no guard.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull
      m_DataQuery.AddCriteria("Dept_ID", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The reverse test keeps only rows where Dept_ID holds a value.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNotNull
      m_DataQuery.AddCriteria("Dept_ID", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' All text setters share this guard: null and whitespace-only input are skipped, but the
    ''' untrimmed original is passed on, so " Paint " is matched with its spaces.
    ''' </summary>
    Public Sub SetWhere_Department_Name_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is a plain exact match and leaves off the trailing True flag. The Contains,
            ' StartsWith, EndsWith and EqualsNoCase calls all pass that flag.
            m_DataQuery.AddCriteria("Department_Name", value , "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Department_Name_Contains(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The fifth argument, True, is passed by every pattern match and by EqualsNoCase; only
            ' plain Equals omits it.
            m_DataQuery.AddCriteria("Department_Name", value , "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Department_Name_StartsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This matches values that begin with the given text, for example "Hard" against
            ' "Hardware".
            m_DataQuery.AddCriteria("Department_Name", value , "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Department_Name_EndsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This matches values that end with the given text, using the same flag as the other
            ' pattern matches.
            m_DataQuery.AddCriteria("Department_Name", value , "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' It uses the same _Equals operator as Department_Name_Equals, and the True argument is the
    ''' only difference between the two calls.
    ''' </summary>
    Public Sub SetWhere_Department_Name_EqualsNoCase(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Department_Name", value , "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Chooses the Department_Name comparison from a short option code, so a single option control
    ''' can drive all five text matches: "C", "E", "SW", "EW" and "ENC".
    ''' </summary>
    Public Sub SetWhere_Department_Name(ByVal value As String, ByVal QueryOption As String)
       If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' A code that no Case lists, such as "X", falls through every branch and adds nothing,
        ' even though the value passed its guard.
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Department_Name",  value, "String", GalriVik.DataqueryOps.Contains, True)
            ' An empty option string is taken by this branch, because Select Case runs the first
            ' Case that matches. "" therefore gives plain equality without the True flag.
            Case "E", ""
                m_DataQuery.AddCriteria("Department_Name",  value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Department_Name",  value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Department_Name",  value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ' Only "ENC" reaches this branch, and its call is the same as the one in EqualsNoCase.
            Case "ENC", ""
                m_DataQuery.AddCriteria("Department_Name",  value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select
       End If
    End Sub

    ''' <summary>
    ''' Department_Name is matched against a fixed list of names, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Department_Name_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "Department_Name"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' A null test on a text column still uses the "String" tag with String.Empty as its value.
    ''' </summary>
    Public Sub SetWhere_Department_Name_IsNull
      m_DataQuery.AddCriteria("Department_Name", String.Empty , "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Keeps rows where Department_Name holds a value, with no input to check.
    ''' </summary>
    Public Sub SetWhere_Department_Name_IsNotNull
      m_DataQuery.AddCriteria("Department_Name", String.Empty , "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Category_ID follows the same zero-skipping rule as Dept_ID. "5" filters on 5, "0" adds
    ''' nothing, and "-2" passes because only zero is excluded.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The CDec result goes in as a Decimal, so "5.0" and "5" both give Category_ID = 5.
            m_DataQuery.AddCriteria("Category_ID",CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' A negative bound such as "-1" passes IsNumeric and is kept, which gives Category_ID &gt; -1.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)  Then
            m_DataQuery.AddCriteria("Category_ID",value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The strings go into StaticInValues as they are, so this code does not check that they are
    ''' numeric.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "Category_ID"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' String.Empty is sent with the "Decimal" tag here, since a null test has no value to convert.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull
      m_DataQuery.AddCriteria("Category_ID", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_ID_IsNotNull
      m_DataQuery.AddCriteria("Category_ID", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact Item_ID match: "1001" gives Item_ID = 1001, while blank, non-numeric or zero input
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID",CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' This adds the lower bound Item_ID &gt; value with no zero check, so "0" keeps every positive
    ''' Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)  Then
            m_DataQuery.AddCriteria("Item_ID",value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Each string in the list becomes one permitted Item_ID, for example {"1001","1002"}.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "Item_ID"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' Keeps rows with no Item_ID. Like the other null tests, it adds its criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull
      m_DataQuery.AddCriteria("Item_ID", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull
      m_DataQuery.AddCriteria("Item_ID", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Part_ID equals follows the same guard. "0" is dropped by CDbl(value) &lt;&gt; 0 before CDec
    ''' runs.
    ''' </summary>
    Public Sub SetWhere_Part_ID_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Part_ID",CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' A decimal bound such as "2.5" is accepted by IsNumeric and gives Part_ID &gt; 2.5.
    ''' </summary>
    Public Sub SetWhere_Part_ID_GreaterThan(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)  Then
            m_DataQuery.AddCriteria("Part_ID",value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Only a non-empty list adds a criterion, and the list is the one supplied by the caller.
    ''' </summary>
    Public Sub SetWhere_Part_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "Part_ID"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' These two null tests on Part_ID need no input and are not guarded.
    ''' </summary>
    Public Sub SetWhere_Part_ID_IsNull
      m_DataQuery.AddCriteria("Part_ID", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Part_ID_IsNotNull
      m_DataQuery.AddCriteria("Part_ID", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact Vendor_ID match. Because zero is skipped, passing "0" from an unset vendor selector
    ''' adds no vendor filter.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Vendor_ID",CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Vendor_ID lower bound: "100" gives Vendor_ID &gt; 100, and whitespace or text input is
    ''' ignored.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)  Then
            m_DataQuery.AddCriteria("Vendor_ID",value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Several vendors can be selected at once, for example {"4","9","12"}.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "Vendor_ID"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' Rows with no Vendor_ID are kept by this test, and the IsNotNull setter below drops them
    ''' instead.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull
      m_DataQuery.AddCriteria("Vendor_ID", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_ID_IsNotNull
      m_DataQuery.AddCriteria("Vendor_ID", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' VendorPartNo is filtered as text, so a value such as "A-100" is compared as typed and is not
    ''' tested with IsNumeric.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value , "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' This matches part numbers that contain the text anywhere, for example "100" inside
    ''' "A-100-B".
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value , "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' This matches part numbers that begin with the given text, such as "A-" for every "A-" series
    ''' part.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value , "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This matches part numbers that end with the given text.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value , "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' It has the same operator as VendorPartNo_Equals plus the True flag.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value , "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' This is the code-driven dispatcher for VendorPartNo. "SW" with "A-" gives a StartsWith
    ''' match, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)
       If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("VendorPartNo",  value, "String", GalriVik.DataqueryOps.Contains, True)
            ' "E" and an empty code both select the unflagged exact match.
            Case "E", ""
                m_DataQuery.AddCriteria("VendorPartNo",  value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("VendorPartNo",  value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("VendorPartNo",  value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ' Only "ENC" gets here, because "" was taken by the "E" branch above.
            Case "ENC", ""
                m_DataQuery.AddCriteria("VendorPartNo",  value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select
       End If
    End Sub

    ''' <summary>
    ''' Part numbers in the list are compared as strings.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "VendorPartNo"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' Null and not-null tests use the "String" tag because VendorPartNo is a text column.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IsNull
      m_DataQuery.AddCriteria("VendorPartNo", String.Empty , "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_VendorPartNo_IsNotNull
      m_DataQuery.AddCriteria("VendorPartNo", String.Empty , "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Vendor_Name_TX. The value is not trimmed before it is sent, so trailing
    ''' spaces stay part of the comparison.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value , "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains match, for example "Supply" against any vendor name that includes that word.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value , "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches vendor names that start with the given text.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value , "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches vendor names that end with the given text.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value , "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact comparison with the True flag added.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value , "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' This takes an option code for Vendor_Name_TX, and the value guard runs first. A blank name
    ''' with option "C" therefore adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
       If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Vendor_Name_TX",  value, "String", GalriVik.DataqueryOps.Contains, True)
            ' An empty code lands here and gives an exact match without the flag.
            Case "E", ""
                m_DataQuery.AddCriteria("Vendor_Name_TX",  value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Vendor_Name_TX",  value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Vendor_Name_TX",  value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ' Only "ENC" selects this branch.
            Case "ENC", ""
                m_DataQuery.AddCriteria("Vendor_Name_TX",  value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select
       End If
    End Sub

    ''' <summary>
    ''' A list of vendor names is matched as fixed values.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "Vendor_Name_TX"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' Keeps rows whose Vendor_Name_TX is null.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull
      m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty , "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNotNull
      m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty , "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact Category_Name match. Null or whitespace-only input adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Category_Name_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name", value , "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring match on Category_Name with the True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_Contains(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name", value , "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches category names that begin with the given text.
    ''' </summary>
    Public Sub SetWhere_Category_Name_StartsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name", value , "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches category names that end with the given text.
    ''' </summary>
    Public Sub SetWhere_Category_Name_EndsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name", value , "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged exact match on Category_Name.
    ''' </summary>
    Public Sub SetWhere_Category_Name_EqualsNoCase(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name", value , "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' The Category_Name dispatcher uses the same codes as the other text columns: "C", "E"/"",
    ''' "SW", "EW", "ENC".
    ''' </summary>
    Public Sub SetWhere_Category_Name(ByVal value As String, ByVal QueryOption As String)
       If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Category_Name",  value, "String", GalriVik.DataqueryOps.Contains, True)
            ' An empty code takes this exact match, because it is the first Case that lists "".
            Case "E", ""
                m_DataQuery.AddCriteria("Category_Name",  value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Category_Name",  value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Category_Name",  value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ' This branch is reached only by "ENC".
            Case "ENC", ""
                m_DataQuery.AddCriteria("Category_Name",  value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select
       End If
    End Sub

    ''' <summary>
    ''' Category names given as a list turn into a single IN criterion.
    ''' </summary>
    Public Sub SetWhere_Category_Name_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "Category_Name"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' A null test on Category_Name that needs no input.
    ''' </summary>
    Public Sub SetWhere_Category_Name_IsNull
      m_DataQuery.AddCriteria("Category_Name", String.Empty , "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_Name_IsNotNull
      m_DataQuery.AddCriteria("Category_Name", String.Empty , "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The Mfg text column uses the same guard and plain exact match as the other text filters.
    ''' </summary>
    Public Sub SetWhere_Mfg_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg", value , "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains match on Mfg.
    ''' </summary>
    Public Sub SetWhere_Mfg_Contains(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg", value , "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A StartsWith match on Mfg.
    ''' </summary>
    Public Sub SetWhere_Mfg_StartsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg", value , "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' An EndsWith match on Mfg.
    ''' </summary>
    Public Sub SetWhere_Mfg_EndsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg", value , "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact Mfg match with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mfg_EqualsNoCase(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg", value , "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' This chooses the Mfg comparison by option code, and codes not listed add nothing.
    ''' </summary>
    Public Sub SetWhere_Mfg(ByVal value As String, ByVal QueryOption As String)
       If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Mfg",  value, "String", GalriVik.DataqueryOps.Contains, True)
            ' "E" or an empty code gives the unflagged exact match.
            Case "E", ""
                m_DataQuery.AddCriteria("Mfg",  value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Mfg",  value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Mfg",  value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ' Only "ENC" reaches this branch.
            Case "ENC", ""
                m_DataQuery.AddCriteria("Mfg",  value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select
       End If
    End Sub

    ''' <summary>
    ''' Mfg values are matched from a fixed list. An empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Mfg_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "Mfg"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' Keeps rows with no Mfg value.
    ''' </summary>
    Public Sub SetWhere_Mfg_IsNull
      m_DataQuery.AddCriteria("Mfg", String.Empty , "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mfg_IsNotNull
      m_DataQuery.AddCriteria("Mfg", String.Empty , "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Size_TX is text, so a size such as "10" is compared as the string "10" and is not checked as
    ''' a number.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value , "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring match on Size_TX. For example "XL" finds "XL" and "XXL".
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value , "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches sizes that begin with the given text.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value , "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches sizes that end with the given text.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value , "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged exact match on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value , "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' The Size_TX dispatcher, where the value guard runs before the option code is read.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
       If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Size_TX",  value, "String", GalriVik.DataqueryOps.Contains, True)
            ' An empty code falls to this exact match.
            Case "E", ""
                m_DataQuery.AddCriteria("Size_TX",  value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Size_TX",  value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Size_TX",  value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ' Reached only with "ENC".
            Case "ENC", ""
                m_DataQuery.AddCriteria("Size_TX",  value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select
       End If
    End Sub

    ''' <summary>
    ''' Sizes listed as strings become one IN criterion.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "Size_TX"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' A null test on Size_TX that needs no input.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull
      m_DataQuery.AddCriteria("Size_TX", String.Empty , "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Size_TX_IsNotNull
      m_DataQuery.AddCriteria("Size_TX", String.Empty , "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Ref_Unit_CD is treated as numeric. "3" gives Ref_Unit_CD = 3, while "0" and non-numeric text
    ''' are skipped.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ref_Unit_CD",CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Lower bound on Ref_Unit_CD. Zero is allowed here.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)  Then
            m_DataQuery.AddCriteria("Ref_Unit_CD",value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Several Ref_Unit_CD values can be allowed at once.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "Ref_Unit_CD"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' A null test that still carries the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull
      m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Unit_CD_IsNotNull
      m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equals with "0" adds no criterion, so this setter cannot narrow to zero sales. "15" gives
    ''' QuantitySold = 15.
    ''' </summary>
    Public Sub SetWhere_QuantitySold_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("QuantitySold",CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' GreaterThan with "0" gives QuantitySold &gt; 0, which keeps rows with any recorded sale.
    ''' </summary>
    Public Sub SetWhere_QuantitySold_GreaterThan(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)  Then
            m_DataQuery.AddCriteria("QuantitySold",value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Exact sold quantities listed as strings, for example {"1","2"}.
    ''' </summary>
    Public Sub SetWhere_QuantitySold_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "QuantitySold"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' Keeps rows where QuantitySold is null, which is a different set from rows holding 0.
    ''' </summary>
    Public Sub SetWhere_QuantitySold_IsNull
      m_DataQuery.AddCriteria("QuantitySold", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_QuantitySold_IsNotNull
      m_DataQuery.AddCriteria("QuantitySold", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Unit_Name_TX. Blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value , "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring match on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value , "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches unit names that begin with the given text.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value , "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches unit names that end with the given text.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value , "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged exact match on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value , "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Chooses the Unit_Name_TX comparison from the option code.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
       If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Unit_Name_TX",  value, "String", GalriVik.DataqueryOps.Contains, True)
            ' "E" and "" share this unflagged branch.
            Case "E", ""
                m_DataQuery.AddCriteria("Unit_Name_TX",  value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Unit_Name_TX",  value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Unit_Name_TX",  value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ' Only "ENC" gets here.
            Case "ENC", ""
                m_DataQuery.AddCriteria("Unit_Name_TX",  value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select
       End If
    End Sub

    ''' <summary>
    ''' A fixed list of unit names. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "Unit_Name_TX"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' Null test on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull
      m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty , "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Unit_Name_TX_IsNotNull
      m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty , "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Item_Name_TX, with the value sent untrimmed.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value , "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring search on item names with the True flag.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Contains(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value , "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches item names that begin with the given text.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_StartsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value , "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches item names that end with the given text.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_EndsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value , "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged exact match on Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_EqualsNoCase(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value , "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Item_Name_TX dispatcher. A non-blank value with an unlisted code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
       If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Item_Name_TX",  value, "String", GalriVik.DataqueryOps.Contains, True)
            ' The empty code takes this plain exact match.
            Case "E", ""
                m_DataQuery.AddCriteria("Item_Name_TX",  value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Item_Name_TX",  value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Item_Name_TX",  value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ' Only "ENC" reaches this branch.
            Case "ENC", ""
                m_DataQuery.AddCriteria("Item_Name_TX",  value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select
       End If
    End Sub

    ''' <summary>
    ''' Item names given as a list become one IN criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "Item_Name_TX"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' Keeps rows with no item name.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IsNull
      m_DataQuery.AddCriteria("Item_Name_TX", String.Empty , "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_Name_TX_IsNotNull
      m_DataQuery.AddCriteria("Item_Name_TX", String.Empty , "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value , "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A substring match on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value , "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches styles that begin with the given text.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value , "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches styles that end with the given text.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value , "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged exact match on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value , "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Style_TX dispatcher using the shared option codes.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
       If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Style_TX",  value, "String", GalriVik.DataqueryOps.Contains, True)
            ' "E" or an empty code ends here.
            Case "E", ""
                m_DataQuery.AddCriteria("Style_TX",  value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Style_TX",  value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Style_TX",  value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ' Only "ENC" lands here.
            Case "ENC", ""
                m_DataQuery.AddCriteria("Style_TX",  value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select
       End If
    End Sub

    ''' <summary>
    ''' A fixed list of styles, ignored when it is empty.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "Style_TX"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' Null test on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull
      m_DataQuery.AddCriteria("Style_TX", String.Empty , "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Style_TX_IsNotNull
      m_DataQuery.AddCriteria("Style_TX", String.Empty , "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Upc_TX is sent as text, so a code typed with leading zeros such as "0123" keeps them in the
    ''' comparison.
    ''' </summary>
    Public Sub SetWhere_Upc_TX_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Upc_TX", value , "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Matches UPCs that contain the digits anywhere, for example "456" inside "0123456".
    ''' </summary>
    Public Sub SetWhere_Upc_TX_Contains(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Upc_TX", value , "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches UPCs by their opening digits.
    ''' </summary>
    Public Sub SetWhere_Upc_TX_StartsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Upc_TX", value , "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches UPCs by their closing digits.
    ''' </summary>
    Public Sub SetWhere_Upc_TX_EndsWith(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Upc_TX", value , "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged exact match on Upc_TX.
    ''' </summary>
    Public Sub SetWhere_Upc_TX_EqualsNoCase(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Upc_TX", value , "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Upc_TX dispatcher. A blank code gives an exact match.
    ''' </summary>
    Public Sub SetWhere_Upc_TX(ByVal value As String, ByVal QueryOption As String)
       If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Select Case QueryOption
            Case "C"
                m_DataQuery.AddCriteria("Upc_TX",  value, "String", GalriVik.DataqueryOps.Contains, True)
            ' The empty code takes this branch before the "ENC" case is tested.
            Case "E", ""
                m_DataQuery.AddCriteria("Upc_TX",  value, "String", GalriVik.DataqueryOps._Equals)
            Case "SW"
                m_DataQuery.AddCriteria("Upc_TX",  value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Case "EW"
                m_DataQuery.AddCriteria("Upc_TX",  value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ' Reached by "ENC" only.
            Case "ENC", ""
                m_DataQuery.AddCriteria("Upc_TX",  value, "String", GalriVik.DataqueryOps._Equals, True)
        End Select
       End If
    End Sub

    ''' <summary>
    ''' Several UPCs can be listed as strings.
    ''' </summary>
    Public Sub SetWhere_Upc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "Upc_TX"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' Keeps rows with no UPC.
    ''' </summary>
    Public Sub SetWhere_Upc_TX_IsNull
      m_DataQuery.AddCriteria("Upc_TX", String.Empty , "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Upc_TX_IsNotNull
      m_DataQuery.AddCriteria("Upc_TX", String.Empty , "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Stock level equals: "0" is skipped, so this does not narrow to zero stock, while "25" gives
    ''' Inven_Qty = 25.
    ''' </summary>
    Public Sub SetWhere_Inven_Qty_Equals(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Inven_Qty",CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' GreaterThan with "0" gives Inven_Qty &gt; 0, keeping rows with positive stock. A negative
    ''' bound such as "-5" is also accepted.
    ''' </summary>
    Public Sub SetWhere_Inven_Qty_GreaterThan(ByVal value As String)
    
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)  Then
            m_DataQuery.AddCriteria("Inven_Qty",value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Exact stock quantities listed as strings, ignored when the list is empty.
    ''' </summary>
    Public Sub SetWhere_Inven_Qty_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With Me.DataQuery.NewQueryCriteria
            .colname = "Inven_Qty"
            .op = GalriVik.DataqueryOps.InQuery
            .StaticInValues = values 
   End With 
        End If
    End Sub

    ''' <summary>
    ''' Keeps rows whose Inven_Qty is null, which is not the same as a quantity of 0.
    ''' </summary>
    Public Sub SetWhere_Inven_Qty_IsNull
      m_DataQuery.AddCriteria("Inven_Qty", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Keeps rows with any Inven_Qty value, including zero.
    ''' </summary>
    Public Sub SetWhere_Inven_Qty_IsNotNull
      m_DataQuery.AddCriteria("Inven_Qty", String.Empty , "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


#End Region

End Class
