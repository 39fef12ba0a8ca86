' Turns caller input into filter criteria on the inherited m_DataQuery object, with one public
' method per column and comparison. Text input is screened first: blank or whitespace-only text,
' non-numeric text for numeric columns and text that does not parse as a date for date columns all
' make the call add nothing, so raw form fields can be passed through. Nothing here removes or
' resets a criterion, so each successful call adds to whatever earlier calls set up, and calling
' two methods on one column sets up two criteria. Most methods go through AddCriteria; the list,
' range and truncated-date filters instead configure the object returned by NewQueryCriteria.
Imports GalriVik


''' <summary>
''' Keeps no fields of its own; every method works on the query object held by BaseQueryHelper. It
''' reaches that object as m_DataQuery in most methods and as Me.DataQuery in the list methods.
''' Column names and the type labels "String", "Decimal" and "DateTime" are literal strings repeated
''' in each method, so renaming a column or changing its type means editing every literal for it in
''' this class.
''' </summary>
Public Class V_SaleDiscountAnalysisReportQueryHelper
	Inherits BaseQueryHelper

       ''' <summary>
       ''' Adds a not-equal test on Discount_Type_TX. It is the only NotEqual filter in the class;
       ''' the rest of the Discount_Type_TX methods are further down with the other text columns.
       ''' </summary>
       Public Sub SetWhere_Discount_Type_TX_NotEqual(value As String)
           ' The Nothing test comes first so that value.Trim is never called on Nothing, and
           ' AndAlso stops evaluation there. A value of "   " fails the IsNullOrEmpty check on the
           ' trimmed text and adds nothing. A value that passes is handed on untrimmed, so " A "
           ' is compared with its spaces.
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Discount_Type_TX", value, "String", DataqueryOps.NotEqual)
           End If
       End Sub

       ''' <summary>
       ''' Numeric equality filter shared in shape by every _ID and _NR column. Input must be
       ''' non-blank and pass IsNumeric, and it must also be non-zero: "0" or "0.00" gives CDbl 0
       ''' and the method returns without adding anything, so zero behaves like "no filter".
       ''' </summary>
       Public Sub SetWhere_Item_ID_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
                   IsNumeric(value) AndAlso
                   CDbl(value) <> 0 Then
               ' The text is converted with CDec before being stored, so "12.50" goes in as the
               ' Decimal 12.5 rather than as text; the "Decimal" label matches that converted
               ' value.
               m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

       ''' <summary>
       ''' Unlike the equality method, there is no zero check, so "0" does add Item_ID &gt; 0. The
       ''' value is passed as the original string, not converted with CDec, with only the "Decimal"
       ''' label describing its type.
       ''' </summary>
       Public Sub SetWhere_Item_ID_GreaterThan(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) Then
               m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End Sub

       ''' <summary>
       ''' Builds an IN filter on Item_ID from a list of strings. The only guard is values.Count
       ''' &gt; 0, so an empty list adds nothing, and a Nothing list raises NullReferenceException
       ''' at .Count. The list items themselves are not checked for being numeric or non-blank.
       ''' </summary>
       Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
           If values.Count > 0 Then

               ' This path does not call AddCriteria; it fills in the object that NewQueryCriteria
               ' returns, and no DataType is assigned to it.
               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Item_ID"
                   .op = DataqueryOps.InQuery
                   ' The caller's list object is assigned to StaticInValues as it stands, without
                   ' trimming or converting its items.
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' IsNull and IsNotNull filters need no operand, so String.Empty fills the value argument
       ''' and only the column, type label and operator matter.
       ''' </summary>
       Public Sub SetWhere_Item_ID_IsNull()
           m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Item_ID_IsNotNull()
           m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Same rules as the Item_ID equality filter: blank, non-numeric or zero input adds nothing,
       ''' and "7" is stored as the Decimal 7.
       ''' </summary>
       Public Sub SetWhere_Store_ID_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
                   IsNumeric(value) AndAlso
                   CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

       ''' <summary>
       ''' No zero check here, so "0" yields Store_ID &gt; 0 while the equality method ignores "0";
       ''' the raw string is passed on.
       ''' </summary>
       Public Sub SetWhere_Store_ID_GreaterThan(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) Then
               m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End Sub

       ''' <summary>
       ''' IN filter on Store_ID; an empty list adds nothing and the strings are passed through
       ''' without a numeric check.
       ''' </summary>
       Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Store_ID"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' String.Empty stands in for the operand, which the null test does not use.
       ''' </summary>
       Public Sub SetWhere_Store_ID_IsNull()
           m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Store_ID_IsNotNull()
           m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Plain equality on Store_Name_TX, called with four arguments; the case-insensitive variant
       ''' below differs only by the extra True argument.
       ''' </summary>
       Public Sub SetWhere_Store_Name_TX_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)
           End If
       End Sub

       ''' <summary>
       ''' Contains, StartsWith and EndsWith on text columns are all called with a fifth argument of
       ''' True, which the plain Equals call leaves out.
       ''' </summary>
       Public Sub SetWhere_Store_Name_TX_Contains(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Contains, True)
           End If
       End Sub

       ''' <summary>
       ''' Same blank-input guard as Contains; the operator here is StartsWith.
       ''' </summary>
       Public Sub SetWhere_Store_Name_TX_StartsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.StartsWith, True)
           End If
       End Sub

       ''' <summary>
       ''' EndsWith match; a whitespace-only value is skipped rather than matching names that end in
       ''' spaces.
       ''' </summary>
       Public Sub SetWhere_Store_Name_TX_EndsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.EndsWith, True)
           End If
       End Sub

       ''' <summary>
       ''' Uses the same _Equals operator as SetWhere_Store_Name_TX_Equals; the only difference is
       ''' the trailing True argument.
       ''' </summary>
       Public Sub SetWhere_Store_Name_TX_EqualsNoCase(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)
           End If
       End Sub

       ''' <summary>
       ''' Picks the comparison from a short code so one method can serve a search screen with a
       ''' match-type selector: "C" contains, "E" equals, "SW" starts with, "EW" ends with, "ENC"
       ''' equals with the True argument.
       ''' </summary>
       Public Sub SetWhere_Store_Name_TX(value As String, QueryOption As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               ' The branches are tested top to bottom and the first match wins. A QueryOption of
               ' Nothing compares equal to "" under VB string rules, so it reaches the
               ' plain-equals branch along with "E".
               If QueryOption = "C" Then

                   m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Contains, True)

               ElseIf QueryOption = "E" Or QueryOption = "" Then

                   ' Plain equals is the only branch called without the True argument, matching
                   ' SetWhere_Store_Name_TX_Equals.
                   m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)

               ElseIf QueryOption = "SW" Then

                   m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.StartsWith, True)

               ElseIf QueryOption = "EW" Then

                   m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.EndsWith, True)

               ElseIf QueryOption = "ENC" Or QueryOption = "" Then

                   ' Any code not listed, for example "X" or "c", matches no branch, and the
                   ' method then adds nothing even though the value was non-blank.
                   m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)

               End If
           End If
       End Sub
       ''' <summary>
       ''' IN filter on a text column; the strings go into StaticInValues exactly as supplied,
       ''' blanks included, and an empty list adds nothing.
       ''' </summary>
       Public Sub SetWhere_Store_Name_TX_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Store_Name_TX"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Text columns pass the "String" label even for null tests, with String.Empty as the unused
       ''' operand.
       ''' </summary>
       Public Sub SetWhere_Store_Name_TX_IsNull()
           m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Store_Name_TX_IsNotNull()
           m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Ref_Sale_Dtl_CD uses the same set of text filters as Store_Name_TX: blank or
       ''' whitespace-only input adds nothing, and the untrimmed value is stored.
       ''' </summary>
       Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
           End If
       End Sub

       ''' <summary>
       ''' Contains match on Ref_Sale_Dtl_CD, called with the True argument like the other pattern
       ''' matches.
       ''' </summary>
       Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
           End If
       End Sub

       Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
           End If
       End Sub

       ''' <summary>
       ''' Equality through _Equals plus True, the form the "ENC" option of the dispatcher below
       ''' also produces.
       ''' </summary>
       Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
           End If
       End Sub

       ''' <summary>
       ''' Same code table as the Store_Name_TX dispatcher: "C", "E" or empty, "SW", "EW", "ENC"; an
       ''' unknown code adds nothing.
       ''' </summary>
       Public Sub SetWhere_Ref_Sale_Dtl_CD(value As String, QueryOption As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               If QueryOption = "C" Then

                   m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)

               ElseIf QueryOption = "E" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)

               ElseIf QueryOption = "SW" Then

                   m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)

               ElseIf QueryOption = "EW" Then

                   m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)

               ElseIf QueryOption = "ENC" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)

               End If
           End If
       End Sub
       ''' <summary>
       ''' The list is checked only for Count &gt; 0 before being attached, so a list holding one
       ''' blank string still creates an IN criterion.
       ''' </summary>
       Public Sub SetWhere_Ref_Sale_Dtl_CD_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Ref_Sale_Dtl_CD"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null test on Ref_Sale_Dtl_CD; String.Empty fills the value argument.
       ''' </summary>
       Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
           m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNotNull()
           m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Numeric equality on Sale_Dtl_ID: "105" is stored as 105D, while "abc" (fails IsNumeric)
       ''' and "0" (CDbl is 0) add nothing.
       ''' </summary>
       Public Sub SetWhere_Sale_Dtl_ID_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
                   IsNumeric(value) AndAlso
                   CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

       ''' <summary>
       ''' GreaterThan keeps the raw text and has no zero rule, so "0" filters for Sale_Dtl_ID &gt;
       ''' 0.
       ''' </summary>
       Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) Then
               m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End Sub

       ''' <summary>
       ''' IN filter on Sale_Dtl_ID; list entries are strings and are not converted to Decimal
       ''' before being attached.
       ''' </summary>
       Public Sub SetWhere_Sale_Dtl_ID_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Sale_Dtl_ID"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null checks take no input, so unlike the value filters they always add a criterion when
       ''' called.
       ''' </summary>
       Public Sub SetWhere_Sale_Dtl_ID_IsNull()
           m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Sale_Dtl_ID_IsNotNull()
           m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' UPC_TX is filtered as text with the same rules as the other text columns; since the value
       ''' is not trimmed, a code pasted with a trailing space keeps it.
       ''' </summary>
       Public Sub SetWhere_UPC_TX_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
           End If
       End Sub

       ''' <summary>
       ''' Contains on UPC_TX, called with the True argument like the other pattern matches.
       ''' </summary>
       Public Sub SetWhere_UPC_TX_Contains(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
           End If
       End Sub

       Public Sub SetWhere_UPC_TX_StartsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
           End If
       End Sub

       Public Sub SetWhere_UPC_TX_EndsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
           End If
       End Sub

       Public Sub SetWhere_UPC_TX_EqualsNoCase(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
           End If
       End Sub

       ''' <summary>
       ''' Code-driven UPC_TX filter with the same table as the other dispatchers; "SW" for example
       ''' produces a StartsWith criterion with the True argument.
       ''' </summary>
       Public Sub SetWhere_UPC_TX(value As String, QueryOption As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               If QueryOption = "C" Then

                   m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)

               ElseIf QueryOption = "E" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)

               ElseIf QueryOption = "SW" Then

                   m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)

               ElseIf QueryOption = "EW" Then

                   m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)

               ElseIf QueryOption = "ENC" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)

               End If
           End If
       End Sub
       ''' <summary>
       ''' IN filter on UPC_TX; an empty list is ignored, any other list is attached unchanged.
       ''' </summary>
       Public Sub SetWhere_UPC_TX_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "UPC_TX"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null test on UPC_TX with the "String" label and an empty operand.
       ''' </summary>
       Public Sub SetWhere_UPC_TX_IsNull()
           m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_UPC_TX_IsNotNull()
           m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Name_TX gets the full text set: equals, contains, starts with, ends with, no-case equals,
       ''' a code-driven variant, list and null tests.
       ''' </summary>
       Public Sub SetWhere_Name_TX_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
           End If
       End Sub

       ''' <summary>
       ''' Contains on Name_TX; a value of Nothing is rejected by the first test before Trim is
       ''' reached.
       ''' </summary>
       Public Sub SetWhere_Name_TX_Contains(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
           End If
       End Sub

       Public Sub SetWhere_Name_TX_StartsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Name_TX_EndsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
           End If
       End Sub

       ''' <summary>
       ''' With QueryOption "E" and value "Soap", this adds Name_TX equals "Soap" with no True
       ''' argument; with "ENC" the same pair gets True.
       ''' </summary>
       Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               If QueryOption = "C" Then

                   m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

               ElseIf QueryOption = "E" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

               ElseIf QueryOption = "SW" Then

                   m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)

               ElseIf QueryOption = "EW" Then

                   m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)

               ElseIf QueryOption = "ENC" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

               End If
           End If
       End Sub
       ''' <summary>
       ''' IN filter on Name_TX; the Count check is the only guard.
       ''' </summary>
       Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Name_TX"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null test on Name_TX; String.Empty is the placeholder operand.
       ''' </summary>
       Public Sub SetWhere_Name_TX_IsNull()
           m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Name_TX_IsNotNull()
           m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Quantity equality follows the non-zero rule, so a negative value such as "-3" passes
       ''' (IsNumeric True, CDbl -3) and is stored as -3D, while "0" adds nothing.
       ''' </summary>
       Public Sub SetWhere_Qty_Sold_NR_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
                   IsNumeric(value) AndAlso
                   CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Qty_Sold_NR", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

       ''' <summary>
       ''' Because zero is allowed here, "0" produces Qty_Sold_NR &gt; 0, and "-1" produces
       ''' Qty_Sold_NR &gt; -1, both with the value left as text.
       ''' </summary>
       Public Sub SetWhere_Qty_Sold_NR_GreaterThan(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) Then
               m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End Sub

       ''' <summary>
       ''' IN filter on Qty_Sold_NR using the raw strings in the list.
       ''' </summary>
       Public Sub SetWhere_Qty_Sold_NR_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Qty_Sold_NR"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null test on Qty_Sold_NR with the "Decimal" label.
       ''' </summary>
       Public Sub SetWhere_Qty_Sold_NR_IsNull()
           m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Qty_Sold_NR_IsNotNull()
           m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Unit price equality: "2.5" is stored as 2.5D; a price of zero cannot be matched through
       ''' this method, since "0" adds nothing.
       ''' </summary>
       Public Sub SetWhere_Unit_Price_NR_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
                   IsNumeric(value) AndAlso
                   CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Unit_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

       ''' <summary>
       ''' Lower-bound filter on Unit_Price_NR; the bound itself is excluded, as the operator is
       ''' GreaterThan, and it is passed as text.
       ''' </summary>
       Public Sub SetWhere_Unit_Price_NR_GreaterThan(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) Then
               m_DataQuery.AddCriteria("Unit_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End Sub

       ''' <summary>
       ''' IN filter on Unit_Price_NR; entries are not validated as numbers.
       ''' </summary>
       Public Sub SetWhere_Unit_Price_NR_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Unit_Price_NR"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null test on Unit_Price_NR.
       ''' </summary>
       Public Sub SetWhere_Unit_Price_NR_IsNull()
           m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Unit_Price_NR_IsNotNull()
           m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Regular price equality with the same non-blank, numeric and non-zero checks, and CDec
       ''' conversion of the accepted value.
       ''' </summary>
       Public Sub SetWhere_Reg_Price_NR_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
                   IsNumeric(value) AndAlso
                   CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Reg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

       ''' <summary>
       ''' Regular price greater-than; the raw string is passed and zero is accepted.
       ''' </summary>
       Public Sub SetWhere_Reg_Price_NR_GreaterThan(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) Then
               m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End Sub

       ''' <summary>
       ''' IN filter on Reg_Price_NR; an empty list adds nothing.
       ''' </summary>
       Public Sub SetWhere_Reg_Price_NR_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Reg_Price_NR"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null test on Reg_Price_NR.
       ''' </summary>
       Public Sub SetWhere_Reg_Price_NR_IsNull()
           m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Reg_Price_NR_IsNotNull()
           m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Percent equality skips "0", so rows with no percentage discount cannot be selected by
       ''' passing zero; the IsNull method or the greater-than method with "0" are the other shapes
       ''' available.
       ''' </summary>
       Public Sub SetWhere_Discount_Percent_NR_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
                   IsNumeric(value) AndAlso
                   CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Discount_Percent_NR", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

       ''' <summary>
       ''' Passing "0" here gives Discount_Percent_NR &gt; 0, while
       ''' SetWhere_Discount_Percent_NR_Equals ignores "0" entirely.
       ''' </summary>
       Public Sub SetWhere_Discount_Percent_NR_GreaterThan(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) Then
               m_DataQuery.AddCriteria("Discount_Percent_NR", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End Sub

       ''' <summary>
       ''' IN filter on Discount_Percent_NR from the caller's strings.
       ''' </summary>
       Public Sub SetWhere_Discount_Percent_NR_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Discount_Percent_NR"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null test on Discount_Percent_NR.
       ''' </summary>
       Public Sub SetWhere_Discount_Percent_NR_IsNull()
           m_DataQuery.AddCriteria("Discount_Percent_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Discount_Percent_NR_IsNotNull()
           m_DataQuery.AddCriteria("Discount_Percent_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Amount equality: "1.99" becomes 1.99D; blank, non-numeric and zero input all return
       ''' without adding a criterion.
       ''' </summary>
       Public Sub SetWhere_Discount_Amnt_NR_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
                   IsNumeric(value) AndAlso
                   CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Discount_Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

       ''' <summary>
       ''' Amount lower bound with zero permitted; the value stays a string with the "Decimal"
       ''' label.
       ''' </summary>
       Public Sub SetWhere_Discount_Amnt_NR_GreaterThan(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) Then
               m_DataQuery.AddCriteria("Discount_Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End Sub

       ''' <summary>
       ''' IN filter on Discount_Amnt_NR; only emptiness is checked.
       ''' </summary>
       Public Sub SetWhere_Discount_Amnt_NR_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Discount_Amnt_NR"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null test on Discount_Amnt_NR.
       ''' </summary>
       Public Sub SetWhere_Discount_Amnt_NR_IsNull()
           m_DataQuery.AddCriteria("Discount_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Discount_Amnt_NR_IsNotNull()
           m_DataQuery.AddCriteria("Discount_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Ref_Price_CD follows the text-column pattern; the equality form sends no True argument.
       ''' </summary>
       Public Sub SetWhere_Ref_Price_CD_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)
           End If
       End Sub

       Public Sub SetWhere_Ref_Price_CD_Contains(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Contains, True)
           End If
       End Sub

       Public Sub SetWhere_Ref_Price_CD_StartsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.StartsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Ref_Price_CD_EndsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Ref_Price_CD_EqualsNoCase(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)
           End If
       End Sub

       ''' <summary>
       ''' Code-driven filter on Ref_Price_CD; "EW" gives an EndsWith criterion, and an empty code
       ''' falls to plain equals.
       ''' </summary>
       Public Sub SetWhere_Ref_Price_CD(value As String, QueryOption As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               If QueryOption = "C" Then

                   m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Contains, True)

               ElseIf QueryOption = "E" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)

               ElseIf QueryOption = "SW" Then

                   m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.StartsWith, True)

               ElseIf QueryOption = "EW" Then

                   m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)

               ElseIf QueryOption = "ENC" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)

               End If
           End If
       End Sub
       ''' <summary>
       ''' IN filter on Ref_Price_CD; the list is attached unchanged when it has at least one entry.
       ''' </summary>
       Public Sub SetWhere_Ref_Price_CD_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Ref_Price_CD"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null test on Ref_Price_CD.
       ''' </summary>
       Public Sub SetWhere_Ref_Price_CD_IsNull()
           m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Ref_Price_CD_IsNotNull()
           m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Date equality: IsDate must accept the text, then CDate converts it using the current
       ''' culture's date rules, so the same text can parse differently on machines with different
       ''' regional settings. No truncation flag is set on this path.
       ''' </summary>
       Public Sub SetWhere_Sale_Dtl_DT_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso
                   IsDate(value) Then
               m_DataQuery.AddCriteria("Sale_Dtl_DT", CDate(value), "DateTime", DataqueryOps._Equals)
           End If
       End Sub

       ''' <summary>
       ''' Two-argument form of the range filter; it always passes True for TruncDateField.
       ''' </summary>
       Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, EndValue As String)
           SetWhere_Sale_Dtl_DT_Range(StartValue, EndValue, True)
       End Sub

       ''' <summary>
       ''' A range needs a non-blank start; a blank start adds nothing even when the end is a valid
       ''' date.
       ''' </summary>
       Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, EndValue As String, ByVal TruncDateField As Boolean)
           If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
               ' Both ends valid gives a Between criterion. If the end is blank, Nothing or not a
               ' date, IsDate(EndValue) is False and the ElseIf below turns the call into an
               ' equality test on the start date alone; if the start is not a date either, nothing
               ' is added.
               If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                   ' Between carries both bounds as Date values on one criterion, with TruncDate
                   ' taken from the caller.
                   With m_DataQuery.NewQueryCriteria
                       .colname = "Sale_Dtl_DT"
                       .value = CDate(StartValue)
                       .Endvalue = CDate(EndValue)
                       .op = DataqueryOps.Between
                       .TruncDate = TruncDateField
                   End With

               ElseIf IsDate(StartValue) Then

                   ' The single-date fallback sets DataType to "DateTime" explicitly because it is
                   ' built by hand instead of through AddCriteria, and keeps the caller's
                   ' TruncDate setting.
                   With m_DataQuery.NewQueryCriteria
                       .colname = "Sale_Dtl_DT"
                       .value = CDate(StartValue)
                       .op = DataqueryOps._Equals
                       .TruncDate = TruncDateField
                       .DataType = "DateTime"
                   End With

               End If
           End If
       End Sub

       ''' <summary>
       ''' Equality on Sale_Dtl_DT with TruncDate always True; input passes the same blank and
       ''' IsDate checks as SetWhere_Sale_Dtl_DT_Equals.
       ''' </summary>
       Public Sub SetWhere_Sale_Dtl_DT_DateTrunc(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso
                   IsDate(value) Then
               With m_DataQuery.NewQueryCriteria
                   .colname = "Sale_Dtl_DT"
                   .value = CDate(value)
                   .op = DataqueryOps._Equals
                   .TruncDate = True
                   .DataType = "DateTime"
               End With

           End If
       End Sub

       ''' <summary>
       ''' Takes a Date, not a string, so there is no parsing or guard; a Nothing argument arrives
       ''' as the default Date value and still adds a criterion.
       ''' </summary>
       Public Sub SetWhere_Sale_Dtl_DT_GreaterThan(value As Date)
           m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", DataqueryOps.GreaterThan)
       End Sub

       ''' <summary>
       ''' Upper bound counterpart of the greater-than filter; calling both gives an open range that
       ''' the Range method expresses as one Between criterion.
       ''' </summary>
       Public Sub SetWhere_Sale_Dtl_DT_LessThan(value As Date)
           m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", DataqueryOps.LessThan)
       End Sub


       ''' <summary>
       ''' Null test on Sale_Dtl_DT using the "DateTime" label with String.Empty as the unused
       ''' operand.
       ''' </summary>
       Public Sub SetWhere_Sale_Dtl_DT_IsNull()
           m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Sale_Dtl_DT_IsNotNull()
           m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Category equality: "0" and non-numeric text are ignored, accepted text is converted with
       ''' CDec.
       ''' </summary>
       Public Sub SetWhere_Category_ID_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
                   IsNumeric(value) AndAlso
                   CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

       ''' <summary>
       ''' Category lower bound; zero accepted, text passed unconverted.
       ''' </summary>
       Public Sub SetWhere_Category_ID_GreaterThan(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) Then
               m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End Sub

       ''' <summary>
       ''' IN filter on Category_ID from a list of strings; an empty list adds nothing.
       ''' </summary>
       Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Category_ID"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null test on Category_ID.
       ''' </summary>
       Public Sub SetWhere_Category_ID_IsNull()
           m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Category_ID_IsNotNull()
           m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Category_Name_TX uses the shared text pattern; only whitespace-only or missing input is
       ''' rejected.
       ''' </summary>
       Public Sub SetWhere_Category_Name_TX_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
           End If
       End Sub

       Public Sub SetWhere_Category_Name_TX_Contains(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
           End If
       End Sub

       Public Sub SetWhere_Category_Name_TX_StartsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Category_Name_TX_EndsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Category_Name_TX_EqualsNoCase(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
           End If
       End Sub

       ''' <summary>
       ''' Code-driven filter on Category_Name_TX; "C" gives Contains with True, unknown codes add
       ''' nothing.
       ''' </summary>
       Public Sub SetWhere_Category_Name_TX(value As String, QueryOption As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               If QueryOption = "C" Then

                   m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)

               ElseIf QueryOption = "E" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)

               ElseIf QueryOption = "SW" Then

                   m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)

               ElseIf QueryOption = "EW" Then

                   m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)

               ElseIf QueryOption = "ENC" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)

               End If
           End If
       End Sub
       ''' <summary>
       ''' IN filter on Category_Name_TX with unvalidated entries.
       ''' </summary>
       Public Sub SetWhere_Category_Name_TX_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Category_Name_TX"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null test on Category_Name_TX.
       ''' </summary>
       Public Sub SetWhere_Category_Name_TX_IsNull()
           m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Category_Name_TX_IsNotNull()
           m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Department equality with the non-zero rule; "12" becomes 12D.
       ''' </summary>
       Public Sub SetWhere_Dept_ID_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso _
                   IsNumeric(value) AndAlso
                   CDbl(value) <> 0 Then
               m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
           End If
       End Sub

       ''' <summary>
       ''' Department lower bound; "0" produces Dept_ID &gt; 0.
       ''' </summary>
       Public Sub SetWhere_Dept_ID_GreaterThan(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) Then
               m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
           End If
       End Sub

       ''' <summary>
       ''' IN filter on Dept_ID; only the list's emptiness is checked.
       ''' </summary>
       Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Dept_ID"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null test on Dept_ID.
       ''' </summary>
       Public Sub SetWhere_Dept_ID_IsNull()
           m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Dept_ID_IsNotNull()
           m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Dept_Name_TX plain equality, without the True argument.
       ''' </summary>
       Public Sub SetWhere_Dept_Name_TX_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
           End If
       End Sub

       Public Sub SetWhere_Dept_Name_TX_Contains(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
           End If
       End Sub

       Public Sub SetWhere_Dept_Name_TX_StartsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Dept_Name_TX_EndsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
           End If
       End Sub

       ''' <summary>
       ''' Code-driven filter on Dept_Name_TX using the shared "C"/"E"/"SW"/"EW"/"ENC" table.
       ''' </summary>
       Public Sub SetWhere_Dept_Name_TX(value As String, QueryOption As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               If QueryOption = "C" Then

                   m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)

               ElseIf QueryOption = "E" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)

               ElseIf QueryOption = "SW" Then

                   m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)

               ElseIf QueryOption = "EW" Then

                   m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)

               ElseIf QueryOption = "ENC" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)

               End If
           End If
       End Sub
       ''' <summary>
       ''' IN filter on Dept_Name_TX; an empty list adds nothing.
       ''' </summary>
       Public Sub SetWhere_Dept_Name_TX_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Dept_Name_TX"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null test on Dept_Name_TX.
       ''' </summary>
       Public Sub SetWhere_Dept_Name_TX_IsNull()
           m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Dept_Name_TX_IsNotNull()
           m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Equality on Discount_Type_TX; together with the NotEqual method at the top of the class a
       ''' caller can include or exclude one discount type.
       ''' </summary>
       Public Sub SetWhere_Discount_Type_TX_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Discount_Type_TX", value, "String", DataqueryOps._Equals)
           End If
       End Sub

       Public Sub SetWhere_Discount_Type_TX_Contains(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Discount_Type_TX", value, "String", DataqueryOps.Contains, True)
           End If
       End Sub

       Public Sub SetWhere_Discount_Type_TX_StartsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Discount_Type_TX", value, "String", DataqueryOps.StartsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Discount_Type_TX_EndsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Discount_Type_TX", value, "String", DataqueryOps.EndsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Discount_Type_TX_EqualsNoCase(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Discount_Type_TX", value, "String", DataqueryOps._Equals, True)
           End If
       End Sub

       ''' <summary>
       ''' Code-driven filter on Discount_Type_TX; no code maps to NotEqual, which is reachable only
       ''' through SetWhere_Discount_Type_TX_NotEqual.
       ''' </summary>
       Public Sub SetWhere_Discount_Type_TX(value As String, QueryOption As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               If QueryOption = "C" Then

                   m_DataQuery.AddCriteria("Discount_Type_TX", value, "String", DataqueryOps.Contains, True)

               ElseIf QueryOption = "E" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("Discount_Type_TX", value, "String", DataqueryOps._Equals)

               ElseIf QueryOption = "SW" Then

                   m_DataQuery.AddCriteria("Discount_Type_TX", value, "String", DataqueryOps.StartsWith, True)

               ElseIf QueryOption = "EW" Then

                   m_DataQuery.AddCriteria("Discount_Type_TX", value, "String", DataqueryOps.EndsWith, True)

               ElseIf QueryOption = "ENC" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("Discount_Type_TX", value, "String", DataqueryOps._Equals, True)

               End If
           End If
       End Sub
       ''' <summary>
       ''' IN filter on Discount_Type_TX; its strings are attached as supplied.
       ''' </summary>
       Public Sub SetWhere_Discount_Type_TX_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Discount_Type_TX"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null test on Discount_Type_TX.
       ''' </summary>
       Public Sub SetWhere_Discount_Type_TX_IsNull()
           m_DataQuery.AddCriteria("Discount_Type_TX", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

       Public Sub SetWhere_Discount_Type_TX_IsNotNull()
           m_DataQuery.AddCriteria("Discount_Type_TX", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub

       ''' <summary>
       ''' Promo_Name_TX equality under the shared text rules: non-blank, untrimmed, four-argument
       ''' AddCriteria.
       ''' </summary>
       Public Sub SetWhere_Promo_Name_TX_Equals(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals)
           End If
       End Sub

       Public Sub SetWhere_Promo_Name_TX_Contains(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.Contains, True)
           End If
       End Sub

       Public Sub SetWhere_Promo_Name_TX_StartsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.StartsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Promo_Name_TX_EndsWith(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.EndsWith, True)
           End If
       End Sub

       Public Sub SetWhere_Promo_Name_TX_EqualsNoCase(value As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals, True)
           End If
       End Sub

       ''' <summary>
       ''' Code-driven filter on Promo_Name_TX; "E" or an empty code gives plain equals, "ENC" adds
       ''' the True argument.
       ''' </summary>
       Public Sub SetWhere_Promo_Name_TX(value As String, QueryOption As String)
           If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
               If QueryOption = "C" Then

                   m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.Contains, True)

               ElseIf QueryOption = "E" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals)

               ElseIf QueryOption = "SW" Then

                   m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.StartsWith, True)

               ElseIf QueryOption = "EW" Then

                   m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.EndsWith, True)

               ElseIf QueryOption = "ENC" Or QueryOption = "" Then

                   m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals, True)

               End If
           End If
       End Sub
       ''' <summary>
       ''' IN filter on Promo_Name_TX; entries are not trimmed or checked for blanks.
       ''' </summary>
       Public Sub SetWhere_Promo_Name_TX_IN_List(values As List(Of String))
           If values.Count > 0 Then

               Dim qcs As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
               With qcs
                   .colname = "Promo_Name_TX"
                   .op = DataqueryOps.InQuery
                   .StaticInValues = values
               End With

           End If

       End Sub

       ''' <summary>
       ''' Null test on Promo_Name_TX; with the IsNotNull method below it splits rows by whether a
       ''' promotion name is present.
       ''' </summary>
       Public Sub SetWhere_Promo_Name_TX_IsNull()
           m_DataQuery.AddCriteria("Promo_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

       ''' <summary>
       ''' IsNotNull also ignores its operand, passed as String.Empty.
       ''' </summary>
       Public Sub SetWhere_Promo_Name_TX_IsNotNull()
           m_DataQuery.AddCriteria("Promo_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub


End Class ' End of [V_SaleDiscountAnalysisReportQueryHelper] Class Definition
