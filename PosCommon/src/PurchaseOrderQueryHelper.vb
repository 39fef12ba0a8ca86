Option Explicit On
Option Strict On

Imports GalriVik

''' <summary>
''' Adds filters on purchase-order columns, one SetWhere_ method per column and test. Every
''' method that takes a string skips Nothing or whitespace-only input and adds nothing, so
''' unfilled search fields can be passed straight through. Nothing in this class clears or
''' replaces a criterion once it is added.
''' </summary>
Public Class PurchaseOrderQueryHelper : Inherits BaseQueryHelper

   ''' <summary>
   ''' Matches orders with at least one line whose item's category belongs to one of the listed
   ''' departments. The IDs are written into the subquery text rather than passed as values, so
   ''' each entry is parsed as a Long and written back out as digits. Entries that fail to parse
   ''' are dropped. Nothing or an empty list adds no filter. Example: {"12", " 7", "x"} gives
   ''' "... WHERE Category.Dept_ID IN (12,7)"; " 7" parses because Long.TryParse allows
   ''' surrounding white space. If no entry is left, the list is NULL, which matches no row.
   ''' </summary>
   Public Sub SetWhere_POID_IN_Dept_IN_List(ByVal values As List(Of String))
      ' The Nothing test must come first, because AndAlso then never reads Count on a missing
      ' list. An empty list fails the second test, so the method returns before any criterion is
      ' built. Of the list setters in this class, this is the one that guards against Nothing.
      If Not values Is Nothing AndAlso values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         ' NewQueryCriteria returns the criterion object that the following assignments fill in.
         ' colname, op and the subquery text all go onto this one object. The text is finished
         ' only after the loop appends the ID list and the closing parenthesis.
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "PO_ID"
         ' InQuery makes PO_ID the left side of an IN test, and the NamedSubQuery text is the
         ' right side. An order passes when its ID is among the IDs the subquery returns. Under
         ' SQL's IN, an order with lines in two of the listed departments is still tested once on
         ' its own PO_ID.
         DataQueryCriteria.op = DataqueryOps.InQuery
         ' Item carries Category_ID and Category carries Dept_ID, so reaching a department from
         ' a PO line takes both joins. The text ends on an open parenthesis that the loop's
         ' list and the closing ")" complete.
         DataQueryCriteria.NamedSubQuery = "SELECT PO_ID FROM PO_Detail INNER JOIN Item ON Item.Item_ID = PO_Detail.Item_ID INNER JOIN Category ON Category.Category_ID = Item.Category_ID WHERE Category.Dept_ID IN ("
         ' temp collects the kept IDs as comma-separated digits. Its emptiness does two jobs:
         ' inside the loop it marks the first kept entry, and after the loop it shows that nothing
         ' was kept. Example: {"3", "", "9"} leaves temp as "3,9", because "" fails to parse.
         Dim temp As String = ""
         ' Entries are read in list order, and the kept IDs stay in that order. Duplicates are not
         ' removed, so {"5", "5"} writes "5,5", which matches the same rows as "5". Long.TryParse
         ' returns False for a Nothing entry, so a Nothing entry is dropped like any other entry
         ' that cannot be parsed.
         For Each s As String In values
            ' TryParse writes deptId on every call and sets it to 0 when parsing fails. Only a
            ' successful parse reaches the append, so a rejected entry never adds a value. Digit
            ' strings past Long's range, such as a 25-digit entry, fail to parse and are dropped.
            Dim deptId As Long
            ' Parsing and rewriting each entry means only an optional minus sign and digits
            ' reach the SQL text, whatever the caller passed.
            If Long.TryParse(s, deptId) Then
               ' A comma goes before every kept entry except the first, so the list never
               ' starts or ends with a comma.
               If temp <> "" Then temp += ","
               ' InvariantCulture keeps the minus sign as "-" under any current culture.
               temp += deptId.ToString(Globalization.CultureInfo.InvariantCulture)
            End If
         Next
         ' Without this fallback, the finished text would close as "IN ()", with nothing between
         ' the parentheses. Example: {"x", "y"} keeps nothing, so the text ends "... WHERE
         ' Category.Dept_ID IN (NULL)".
         If temp = "" Then temp = "NULL"
         ' The closing parenthesis matches the one left open in the subquery text above.
         DataQueryCriteria.NamedSubQuery += temp & ")"
      End If
   End Sub


   ''' <summary>
   ''' Matches orders with at least one line whose item's category has DeptId. Unlike the list
   ''' version, the department goes in as a criterion value, not as text in the SQL. An Integer
   ''' cannot be blank, so every call adds a filter, zero included.
   ''' </summary>
   Public Sub SetWhere_POID_IN_Dept(ByVal DeptId As Integer)
      ' The outer criterion tests PO_ID against the subquery and carries no value of its own. The
      ' department number travels on the inner criterion built below, so the subquery text holds
      ' no ID and is the same on every call.
      Dim DataQueryCriteria As DataQueryCriteria
      DataQueryCriteria = DataQuery.NewQueryCriteria
      DataQueryCriteria.colname = "PO_ID"
      DataQueryCriteria.op = DataqueryOps.InQuery
      ' This subquery text has no WHERE clause of its own. The condition on Category.Dept_ID
      ' arrives through NameSubQueryCriteria instead. The joins are the same as in the list
      ' version, so both department setters reach a department along the same path: PO_Detail,
      ' then Item, then Category.
      DataQueryCriteria.NamedSubQuery = "Select PO_ID from PO_Detail INNER JOIN Item ON Item.Item_ID = PO_Detail.Item_ID INNER JOIN Category ON Category.Category_ID = Item.Category_ID"
      Dim DataQueryCriteria2 As DataQueryCriteria

      ' The inner criterion is made with New and attached through NameSubQueryCriteria.Add. The
      ' category, sub-category, UPC and item setters below build the test inside their subqueries
      ' the same way.
      DataQueryCriteria2 = New DataQueryCriteria
      ' Prefixed with the table because the subquery joins three tables.
      DataQueryCriteria2.colname = "Category.Dept_ID"
      DataQueryCriteria2.op = DataqueryOps._Equals
      ' DeptId goes into value as given. Example: SetWhere_POID_IN_Dept(4) gives the inner test
      ' Category.Dept_ID = 4. The outer test then keeps orders with at least one line on an item
      ' whose category has department 4. A negative DeptId is passed unchanged.
      DataQueryCriteria2.value = DeptId
      DataQueryCriteria.NameSubQueryCriteria.Add(DataQueryCriteria2)


   End Sub

   ''' <summary>
   ''' Matches orders with a line whose item is in CategoryId. Category_ID sits on Item, so one
   ''' join is enough here. Every call adds a filter, zero included.
   ''' </summary>
   Public Sub SetWhere_POID_IN_Category(ByVal CategoryId As Integer)
      Dim DataQueryCriteria As DataQueryCriteria
      DataQueryCriteria = DataQuery.NewQueryCriteria
      DataQueryCriteria.colname = "PO_ID"
      DataQueryCriteria.op = DataqueryOps.InQuery
      ' Because the join is INNER, a PO_Detail row whose Item_ID has no Item row drops out of the
      ' subquery. A line that points at an item row that does not exist therefore never makes its
      ' order match.
      DataQueryCriteria.NamedSubQuery = "Select PO_ID from PO_Detail INNER JOIN Item ON Item.Item_ID = PO_Detail.Item_ID"
      Dim DataQueryCriteria2 As DataQueryCriteria

      DataQueryCriteria2 = New DataQueryCriteria
      ' Prefixed with the table because the subquery joins PO_Detail and Item.
      DataQueryCriteria2.colname = "Item.Category_ID"
      DataQueryCriteria2.op = DataqueryOps._Equals
      ' Example: CategoryId 12 gives the inner test Item.Category_ID = 12. An order whose lines
      ' all sit on items in other categories gets no PO_ID back from the subquery, so it fails the
      ' outer IN test.
      DataQueryCriteria2.value = CategoryId
      DataQueryCriteria.NameSubQueryCriteria.Add(DataQueryCriteria2)


   End Sub

   ''' <summary>
   ''' Matches orders with a line whose item is in SubCategoryId. Needs the same single join as
   ''' the category filter. Every call adds a filter, zero included.
   ''' </summary>
   Public Sub SetWhere_POID_IN_SubCategory(ByVal SubCategoryId As Integer)
      Dim DataQueryCriteria As DataQueryCriteria
      DataQueryCriteria = DataQuery.NewQueryCriteria
      DataQueryCriteria.colname = "PO_ID"
      DataQueryCriteria.op = DataqueryOps.InQuery
      ' This subquery text is the same, word for word, as the one the category setter uses. The
      ' only difference between the two setters is the column named in the inner criterion below.
      DataQueryCriteria.NamedSubQuery = "Select PO_ID from PO_Detail INNER JOIN Item ON Item.Item_ID = PO_Detail.Item_ID"
      Dim DataQueryCriteria2 As DataQueryCriteria

      DataQueryCriteria2 = New DataQueryCriteria
      ' Sub_Category_ID is read from Item, the same table the category setter reads Category_ID
      ' from. The "Item." prefix ties the name to that table inside the joined subquery.
      DataQueryCriteria2.colname = "Item.Sub_Category_ID"
      DataQueryCriteria2.op = DataqueryOps._Equals
      ' SubCategoryId goes into value as an Integer. Example: 30 gives Item.Sub_Category_ID = 30
      ' inside the subquery.
      DataQueryCriteria2.value = SubCategoryId
      DataQueryCriteria.NameSubQueryCriteria.Add(DataQueryCriteria2)


   End Sub
   ''' <summary>
   ''' Matches orders with an active line whose item has a UPC row with UPC_TX exactly equal to
   ''' UPC. Unlike the string setters below, this one does not skip blank input.
   ''' </summary>
   Public Sub SetWhere_POID_IN_SKUorUPC(ByVal UPC As String)
      Dim DataQueryCriteria As DataQueryCriteria
      DataQueryCriteria = DataQuery.NewQueryCriteria
      DataQueryCriteria.colname = "PO_ID"
      DataQueryCriteria.op = DataqueryOps.InQuery
      ' UPC rows hang off Item_ID, so the join goes straight from the PO line to UPC without
      ' the Item table.
      DataQueryCriteria.NamedSubQuery = "Select PO_ID from PO_Detail INNER JOIN UPC ON UPC.Item_ID = PO_Detail.Item_ID"
      Dim DataQueryCriteria2 As DataQueryCriteria

      DataQueryCriteria2 = New DataQueryCriteria
      ' Prefixed with the table because the subquery joins two tables.
      DataQueryCriteria2.colname = "UPC.UPC_TX"
      DataQueryCriteria2.op = DataqueryOps._Equals
      ' UPC goes in as passed, neither trimmed nor parsed, so leading zeros and surrounding spaces
      ' are part of the comparison. " 0123" and "0123" are different values here. Nothing and ""
      ' also pass straight through, because this method has no blank check.
      DataQueryCriteria2.value = UPC
      DataQueryCriteria.NameSubQueryCriteria.Add(DataQueryCriteria2)

      ' A second inner criterion joins the code test in the same NameSubQueryCriteria list, so
      ' this subquery carries two conditions: the code match above and the line's active flag
      ' below.
      Dim DataQueryCriteria3 As DataQueryCriteria
      DataQueryCriteria3 = New DataQueryCriteria
      ' Tests the line's Activ_YN, so an inactive line does not make its order match even when
      ' the code matches.
      DataQueryCriteria3.colname = "PO_Detail.Activ_YN"
      DataQueryCriteria3.op = DataqueryOps._Equals
      ' "Y" is the only value that passes. A line with any other value in Activ_YN fails this
      ' equality, and so does a line whose Activ_YN is NULL, since under SQL an equality test on
      ' NULL is not true.
      DataQueryCriteria3.value = "Y"
      DataQueryCriteria.NameSubQueryCriteria.Add(DataQueryCriteria3)

   End Sub
   ''' <summary>
   ''' Matches orders with a line for Item_ID. PO_Detail is the only table in the subquery, so
   ''' Item_ID needs no prefix. Zero is not skipped here, unlike the string-based Equals setters.
   ''' </summary>
   Public Sub SetWhere_POID_IN_Item_ID(ByVal Item_ID As Integer)
      Dim DataQueryCriteria As DataQueryCriteria
      DataQueryCriteria = DataQuery.NewQueryCriteria
      DataQueryCriteria.colname = "PO_ID"
      DataQueryCriteria.op = DataqueryOps.InQuery
      ' PO_Detail carries Item_ID itself, so this subquery needs no join. The item is supplied by
      ' the inner test below.
      DataQueryCriteria.NamedSubQuery = "Select PO_ID from PO_Detail"
      Dim DataQueryCriteria2 As DataQueryCriteria

      DataQueryCriteria2 = New DataQueryCriteria
      DataQueryCriteria2.colname = "Item_ID"
      DataQueryCriteria2.op = DataqueryOps._Equals
      ' Example: Item_ID 501 gives the inner test Item_ID = 501. Any order with a line for item
      ' 501 is kept, whether or not the line is active, because this method adds no Activ_YN test,
      ' unlike the UPC setter.
      DataQueryCriteria2.value = Item_ID
      DataQueryCriteria.NameSubQueryCriteria.Add(DataQueryCriteria2)



   End Sub

   ''' <summary>
   ''' Keeps orders whose status is neither COMPLETED nor CANCELLED, and counts a missing status
   ''' as open. Both tests are needed: under SQL's three-valued logic NOT IN gives unknown for a
   ''' NULL column, so NULL-status orders would drop out without the IS NULL test.
   ''' </summary>
   Public Sub SetWhere_Ref_PO_Sts_CD_Not_Completed_Or_Canceled()
      ' c1 and c2 are two criteria on the same column. c1 opens the group and holds the NOT IN
      ' list, and c2 closes it with the null test. Neither criterion is given a value: c1 takes
      ' its list from NamedSubQuery, and c2's null test needs none.
      Dim c1 As DataQueryCriteria = DataQuery.NewQueryCriteria
      ' StartParen here and EndParen on c2 bracket the two tests, so the OR between them stays
      ' separate from the other criteria in the WHERE clause.
      c1.StartParen = True
      c1.colname = "ref_po_sts_cd"
      ' Worked through by status. A row with 'OPEN' passes NOT IN and is kept. A row with
      ' 'COMPLETED' fails NOT IN and also fails IS NULL, so it is dropped. A NULL status gives
      ' unknown on NOT IN but true on IS NULL, so it is kept.
      c1.op = DataqueryOps.NotInQuery
      ' NamedSubQuery holds a quoted literal list here instead of a SELECT. The codes must
      ' match the stored values exactly, including the double L in 'CANCELLED'.
      c1.NamedSubQuery = " 'COMPLETED', 'CANCELLED' "
      ' The _Or here is the only OR condition set in this method, and it sits inside the
      ' parentheses that c1 opens. c2 takes _And instead.
      c1.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

      Dim c2 As DataQueryCriteria = DataQuery.NewQueryCriteria
      ' c2 names the same column as c1, so the group tests one column in two ways: by value and by
      ' absence of a value.
      c2.colname = "ref_po_sts_cd"
      ' Catches the NULL-status rows that the NOT IN test above cannot match.
      c2.op = DataqueryOps.ISNULL
      c2.EndParen = True
      c2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
   End Sub

   ''' <summary>
   ''' Exact match on PO_ID. Blank, non-numeric and zero input add nothing, so "0" means no
   ''' filter rather than ID 0. Example: "0.00" is numeric but CDbl gives 0, so it is skipped;
   ''' "15" adds PO_ID = 15 as a Decimal.
   ''' </summary>
   Sub SetWhere_PO_ID_Equals(ByVal value As String)
      ' The IsNot Nothing test must come first: Trim on Nothing throws NullReferenceException,
      ' and AndAlso stops before reaching it.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' IsNumeric must run before CDbl, which throws InvalidCastException on text such as
         ' "abc". IsNumeric, CDbl and CDec all follow the current culture, so text like "1,5"
         ' can read as different numbers under different locales. Numeric text beyond Decimal's
         ' range, such as "1E30", passes both tests and makes CDec throw OverflowException.
         If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Example: "-3" passes IsNumeric, and CDbl gives -3, which is not 0, so PO_ID = -3 is
            ' added. Only zero is filtered out, not negative numbers. "-0" gives CDbl 0 and is
            ' skipped like "0".
            m_DataQuery.AddCriteria("PO_ID", CDec(value), "Decimal", DataqueryOps._Equals)
         End If
      End If
   End Sub
   ''' <summary>
   ''' Strictly greater than value. Zero is accepted here, so "0" adds PO_ID &gt; 0. The string
   ''' goes in unconverted, unlike Equals, which passes CDec(value).
   ''' </summary>
   Sub SetWhere_PO_ID_GreaterThan(ByVal value As String)
      ' Unlike Equals, this method has no CDbl test, so "0", " 0" and "0.0" all pass and each adds
      ' a PO_ID greater-than criterion.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsNumeric(value) Then
            ' value goes in as the original String, with "Decimal" as the type name; this method
            ' does no conversion. Example: "15" passes the text "15". Because CDec is never
            ' called, very large numeric text cannot raise OverflowException in this method.
            m_DataQuery.AddCriteria("PO_ID", value, "Decimal", DataqueryOps.GreaterThan)
         End If
      End If
   End Sub

   ''' <summary>
   ''' values must not be Nothing: Count on Nothing throws NullReferenceException. An empty list
   ''' adds nothing. Entries go in as given, with no trimming and no numeric check.
   ''' </summary>
   Sub SetWhere_PO_ID_IN_List(ByVal values As List(Of String))
      ' This criterion fills StaticInValues instead of NamedSubQuery, so the IN list comes from
      ' the caller's entries rather than a SELECT. No DataType is set on it, unlike the
      ' single-value PO_ID setters, which pass "Decimal".
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "PO_ID"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   ''' <summary>
   ''' String.Empty fills the value slot, since a null test compares against nothing.
   ''' </summary>
   Sub SetWhere_PO_ID_IsNull()
      m_DataQuery.AddCriteria("PO_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
   End Sub

   ''' <summary>
   ''' Same placeholder value as the IsNull test.
   ''' </summary>
   Sub SetWhere_PO_ID_IsNotNull()
      m_DataQuery.AddCriteria("PO_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match with no fifth argument. The value goes in untrimmed: Trim is used only to
   ''' reject whitespace-only input, so " A1" keeps its leading space.
   ''' </summary>
   Sub SetWhere_PO_No_TX_Equals(ByVal value As String)
      ' Nothing, "" and whitespace-only text such as "   " fail this test and add nothing. A value
      ' with at least one non-space character passes in full, surrounding spaces included.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   ''' <summary>
   ''' Contains, StartsWith, EndsWith and EqualsNoCase pass True as the fifth argument; plain
   ''' Equals does not.
   ''' </summary>
   Sub SetWhere_PO_No_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   ''' <summary>
   ''' Uses the same blank check as Contains, and value becomes the prefix unchanged. Example: "PO-"
   ''' passed with STARTSWITH and True asks for PO numbers that begin with "PO-".
   ''' </summary>
   Sub SetWhere_PO_No_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   ''' <summary>
   ''' Example: "-07" passed with ENDSWITH and True asks for PO numbers that end in "-07". value is
   ''' not trimmed, so a trailing space becomes part of the suffix.
   ''' </summary>
   Sub SetWhere_PO_No_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   ''' <summary>
   ''' Same operator as Equals; the only difference is the trailing True.
   ''' </summary>
   Sub SetWhere_PO_No_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Picks the operator from a short code: "C" contains, "E" or empty exact, "SW" starts with,
   ''' "EW" ends with, "ENC" exact with the trailing True. Any other code adds nothing. VB's =
   ''' treats Nothing as equal to "", so a Nothing code takes the "E" branch.
   ''' </summary>
   Sub SetWhere_PO_No_TX(ByVal value As String, ByVal QueryOption As String)
      ' The blank check runs before QueryOption is read, so a blank value adds nothing whatever
      ' the code is. A usable value with an unknown code, such as "X" or "STARTS", adds nothing
      ' either, because no branch matches it.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' The codes are tested in order and the first match wins.
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Reached for "E", for the empty code and for Nothing. This branch passes no fifth
            ' argument, so it makes the same call as SetWhere_PO_No_TX_Equals.
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            ' "SW" maps to STARTSWITH with True, which is the call SetWhere_PO_No_TX_StartsWith
            ' makes. For a given value, the two methods add the same criterion.
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Example: QueryOption "ENC" fails the "C", "E"/empty, "SW" and "EW" tests in turn and
            ' lands here. The result is the same call SetWhere_PO_No_TX_EqualsNoCase makes.
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' values must not be Nothing, since Count is read without a check. An empty list adds
   ''' nothing. Entries are not trimmed.
   ''' </summary>
   Sub SetWhere_PO_No_TX_IN_List(ByVal values As List(Of String))
      ' There is no Nothing check, so passing Nothing throws at Count before any criterion exists;
      ' no partly built criterion is left behind.
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "PO_No_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_PO_No_TX_IsNull()
      ' The null tests for text columns differ from the PO_ID ones only in the type name, "String"
      ' instead of "Decimal". Both put String.Empty in the value slot.
      m_DataQuery.AddCriteria("PO_No_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_PO_No_TX_IsNotNull()
      m_DataQuery.AddCriteria("PO_No_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Same rules as SetWhere_PO_ID_Equals: blank, non-numeric or zero input adds nothing, and
   ''' text past Decimal's range makes CDec throw.
   ''' </summary>
   Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "0" and "0.0" both give CDbl 0 and are skipped, while "12" gives 12 and goes
         ' on to CDec. Because AndAlso stops early, CDbl runs only after IsNumeric has returned
         ' True.
         If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec("12") is Decimal 12, passed with the type name "Decimal". Fractional text such
            ' as "12.5" is not rounded and goes in as 12.5.
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
         End If
      End If
   End Sub
   ''' <summary>
   ''' Zero passes here, unlike Equals, and the string goes in unconverted.
   ''' </summary>
   Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsNumeric(value) Then
            ' value goes in as the caller's String, with "Decimal" as the type name. Example:
            ' "100" adds Vendor_ID greater than "100". CDec is never called here, so numeric text
            ' too large for Decimal raises no OverflowException in this method.
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
         End If
      End If
   End Sub

   ''' <summary>
   ''' values must not be Nothing; an empty list adds nothing. Entries are not checked for being
   ''' numeric.
   ''' </summary>
   Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
      ' Only Count is tested. A list that holds a single "" has Count 1, so it adds Vendor_ID IN
      ' with one empty entry.
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Vendor_ID"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Vendor_ID_IsNull()
      ' The value is String.Empty and the type name is "Decimal", the same shape as the PO_ID null
      ' tests.
      m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Vendor_ID_IsNotNull()
      m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the untrimmed value; whitespace-only input adds nothing.
   ''' </summary>
   Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   ''' <summary>
   ''' Example: "Supply" passed with CONTAINS and True asks for vendor names that have "Supply"
   ''' anywhere in them. "  Supply" keeps its two leading spaces as part of the searched text.
   ''' </summary>
   Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   ''' <summary>
   ''' Differs from SetWhere_Vendor_Name_TX_Equals only in the fifth argument, True. Both methods
   ''' use _Equals.
   ''' </summary>
   Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes and order as SetWhere_PO_No_TX; an unknown code adds nothing, and Nothing
   ''' counts as the empty code.
   ''' </summary>
   Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
      ' Example: ("North", "EW") fails "C" and "E"/empty, matches "EW", and adds the ENDSWITH call
      ' with True. ("North", "C") stops at the first branch.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' values must not be Nothing; an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
      ' Duplicates are passed through. {"North", "North"} gives a two-entry list, and under SQL's
      ' IN the second entry changes nothing about which rows match.
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Vendor_Name_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Vendor_Name_TX_IsNull()
      m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Vendor_Name_TX_IsNotNull()
      m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Blank, non-numeric or zero input adds nothing, as with the other numeric Equals setters.
   ''' </summary>
   Sub SetWhere_Vendor_Address_ID_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "007" gives CDbl 7, which is not zero, so CDec turns it into 7 and
         ' Vendor_Address_ID = 7 is added; the leading zeros vanish in the conversion.
         If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Vendor_Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
         End If
      End If
   End Sub
   ''' <summary>
   ''' Zero is accepted; the raw string goes in.
   ''' </summary>
   Sub SetWhere_Vendor_Address_ID_GreaterThan(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsNumeric(value) Then
            ' Unlike the Equals setter above, "007" goes in here as the text "007", because no
            ' conversion is done.
            m_DataQuery.AddCriteria("Vendor_Address_ID", value, "Decimal", DataqueryOps.GreaterThan)
         End If
      End If
   End Sub

   ''' <summary>
   ''' values must not be Nothing; an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Vendor_Address_ID_IN_List(ByVal values As List(Of String))
      ' The entries are Strings even though the column is numeric, and this criterion carries no
      ' type name of its own.
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Vendor_Address_ID"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Vendor_Address_ID_IsNull()
      m_DataQuery.AddCriteria("Vendor_Address_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Vendor_Address_ID_IsNotNull()
      m_DataQuery.AddCriteria("Vendor_Address_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the same status column that
   ''' SetWhere_Ref_PO_Sts_CD_Not_Completed_Or_Canceled reads. None of the single-value setters
   ''' here can match a NULL status; use the IsNull setter for that.
   ''' </summary>
   Sub SetWhere_Ref_PO_Sts_CD_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "COMPLETED" keeps only rows with exactly that status. That is the opposite of
         ' what SetWhere_Ref_PO_Sts_CD_Not_Completed_Or_Canceled keeps for that code.
         m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   ''' <summary>
   ''' Example: "CANCEL" passed with CONTAINS asks for codes containing that text, and 'CANCELLED'
   ''' is one of them. A partial code can therefore stand for several stored statuses.
   ''' </summary>
   Sub SetWhere_Ref_PO_Sts_CD_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Ref_PO_Sts_CD_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ref_PO_Sts_CD_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ref_PO_Sts_CD_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Ref_PO_Sts_CD(ByVal value As String, ByVal QueryOption As String)
      ' Example: ("OPEN", "") takes the "E"/empty branch and adds an exact match with no fifth
      ' argument. ("OPEN", "SW") adds the STARTSWITH call with True.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Entries are compared as given, so status codes must match the stored spelling. values must
   ''' not be Nothing; an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Ref_PO_Sts_CD_IN_List(ByVal values As List(Of String))
      ' Example: {"COMPLETED", "CANCELLED"} keeps exactly the orders that the
      ' Not_Completed_Or_Canceled setter drops. That excludes NULL-status orders, which this IN
      ' test does not match.
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Ref_PO_Sts_CD"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   ''' <summary>
   ''' Finds the orders that SetWhere_Ref_PO_Sts_CD_Not_Completed_Or_Canceled counts as open because
   ''' they have no status at all.
   ''' </summary>
   Sub SetWhere_Ref_PO_Sts_CD_IsNull()
      m_DataQuery.AddCriteria("Ref_PO_Sts_CD", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Ref_PO_Sts_CD_IsNotNull()
      m_DataQuery.AddCriteria("Ref_PO_Sts_CD", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the full date and time CDate returns. TruncDate is not set here, unlike
   ''' SetWhere_PO_DT_DateTrunc. IsDate and CDate parse with the current culture, so the same
   ''' text can give different dates under different locales.
   ''' </summary>
   Sub SetWhere_PO_DT_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' IsDate must run before CDate, which throws InvalidCastException on text it cannot
         ' read as a date.
         If IsDate(value) Then
            ' Example: text that holds only a calendar day parses to midnight of that day, so the
            ' criterion holds that day at 00:00:00. SetWhere_PO_DT_DateTrunc passes the same
            ' parsed value with TruncDate set to True.
            m_DataQuery.AddCriteria("PO_DT", CDate(value), "DateTime", DataqueryOps._Equals)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Defaults TruncDateField to True.
   ''' </summary>
   Sub SetWhere_PO_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
      ' This overload only forwards, so every range call ends up in the three-argument body.
      ' Calling that body directly with False is the only way to send TruncDate as False.
      SetWhere_PO_DT_Range(StartValue, EndValue, True)
   End Sub


   ''' <summary>
   ''' A usable StartValue is required: a blank StartValue adds nothing even when EndValue is a
   ''' date. With both dates present this adds a RANGE. When EndValue is Nothing, blank or not a
   ''' date, it falls back to equality on StartValue alone.
   ''' </summary>
   Sub SetWhere_PO_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
      ' StartValue is trimmed only for this blank check. EndValue gets no such check and relies on
      ' IsDate below, which returns False for Nothing, "" and text it cannot read.
      If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
         ' IsDate(Nothing) returns False, so a missing EndValue goes to the ElseIf branch
         ' instead of throwing.
         If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim DataQueryCriteria As DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "PO_DT"
            ' Example: when both texts read as dates, value gets CDate(StartValue) and Endvalue
            ' gets CDate(EndValue). Both are stored in the order given, with no swap.
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.Endvalue = CDate(EndValue)
            DataQueryCriteria.op = DataqueryOps.Between
            DataQueryCriteria.TruncDate = TruncDateField
         ElseIf IsDate(StartValue) Then
            ' Reached when StartValue is a date and EndValue is not. If StartValue is not a date,
            ' neither branch runs. Example: StartValue "garbage" with a readable EndValue adds
            ' nothing, even though EndValue would parse.
            Dim DataQueryCriteria As DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "PO_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.op = DataqueryOps._Equals
            DataQueryCriteria.TruncDate = TruncDateField
            ' This equality branch sets DataType to "DateTime", as DateTrunc does. With
            ' TruncDateField True and a blank EndValue, it sets the same fields as
            ' SetWhere_PO_DT_DateTrunc with the same text.
            DataQueryCriteria.DataType = "DateTime"
         End If
      End If
   End Sub

   ''' <summary>
   ''' Equality with TruncDate always True, whatever the range overloads are given.
   ''' </summary>
   Sub SetWhere_PO_DT_DateTrunc(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsDate(value) Then
            Dim DataQueryCriteria As DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "PO_DT"
            ' CDate runs only after IsDate has succeeded, so it cannot raise InvalidCastException
            ' here. The full parsed date and time goes into value, alongside TruncDate True.
            DataQueryCriteria.value = CDate(value)
            DataQueryCriteria.op = DataqueryOps._Equals
            DataQueryCriteria.TruncDate = True
            DataQueryCriteria.DataType = "DateTime"
         End If
      End If
   End Sub
   ''' <summary>
   ''' Date is a value type, so there is no empty case here: every call adds a filter, even with
   ''' a Date that was never set.
   ''' </summary>
   Sub SetWhere_PO_DT_GreaterThan(ByVal value As Date)
      ' This is a strict test, so a row equal to value fails. Example: passing DateTime.MinValue,
      ' the default of an unset Date, adds PO_DT > DateTime.MinValue.
      m_DataQuery.AddCriteria("PO_DT", value, "DateTime", DataqueryOps.GreaterThan)
   End Sub

   ''' <summary>
   ''' Like GreaterThan, this always adds a filter.
   ''' </summary>
   Sub SetWhere_PO_DT_LessThan(ByVal value As Date)
      ' Example: calling GreaterThan(a) and LessThan(b) adds two criteria that exclude both end
      ' points. The Range setter instead passes both bounds in one Between criterion.
      m_DataQuery.AddCriteria("PO_DT", value, "DateTime", DataqueryOps.LessThan)
   End Sub

   ''' <summary>
   ''' String.Empty fills the value slot for the null test.
   ''' </summary>
   Sub SetWhere_PO_DT_IsNull()
      ' The type name "DateTime" comes with the String.Empty placeholder. Only the type name
      ' separates this from the text-column null tests.
      m_DataQuery.AddCriteria("PO_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_PO_DT_IsNotNull()
      m_DataQuery.AddCriteria("PO_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the full date and time; same parsing rules as SetWhere_PO_DT_Equals.
   ''' </summary>
   Sub SetWhere_Ship_DT_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsDate(value) Then
            ' Follows the same pattern as the PO_DT setters; only the column name "Ship_DT"
            ' differs. A blank ship date field adds nothing here rather than testing for NULL;
            ' SetWhere_Ship_DT_IsNull tests for NULL.
            m_DataQuery.AddCriteria("Ship_DT", CDate(value), "DateTime", DataqueryOps._Equals)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Defaults TruncDateField to True.
   ''' </summary>
   Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
      ' Forwards with TruncDateField True, like the PO_DT overload.
      SetWhere_Ship_DT_Range(StartValue, EndValue, True)
   End Sub


   ''' <summary>
   ''' Same rules as SetWhere_PO_DT_Range: StartValue is required, and a missing or unreadable
   ''' EndValue turns the range into equality on StartValue.
   ''' </summary>
   Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
      If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
         ' Example: an empty StartValue returns at the outer test, whatever EndValue holds. A date
         ' StartValue with an empty EndValue takes the ElseIf branch and adds equality on the
         ' start date alone.
         If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim DataQueryCriteria As DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Ship_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.Endvalue = CDate(EndValue)
            DataQueryCriteria.op = DataqueryOps.Between
            ' Both branches copy TruncDateField as given. Only SetWhere_Ship_DT_DateTrunc forces
            ' TruncDate to True.
            DataQueryCriteria.TruncDate = TruncDateField
         ElseIf IsDate(StartValue) Then
            Dim DataQueryCriteria As DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Ship_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.op = DataqueryOps._Equals
            DataQueryCriteria.TruncDate = TruncDateField
            DataQueryCriteria.DataType = "DateTime"
         End If
      End If
   End Sub

   ''' <summary>
   ''' TruncDate is always True here.
   ''' </summary>
   Sub SetWhere_Ship_DT_DateTrunc(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsDate(value) Then
            Dim DataQueryCriteria As DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Ship_DT"
            DataQueryCriteria.value = CDate(value)
            DataQueryCriteria.op = DataqueryOps._Equals
            ' The flag is fixed at True whatever the range overloads pass, and DataType is set to
            ' "DateTime" as in the equality branch of SetWhere_Ship_DT_Range.
            DataQueryCriteria.TruncDate = True
            DataQueryCriteria.DataType = "DateTime"
         End If
      End If
   End Sub
   ''' <summary>
   ''' Always adds a filter; a Date cannot be blank.
   ''' </summary>
   Sub SetWhere_Ship_DT_GreaterThan(ByVal value As Date)
      ' The test is strict, so a ship date equal to value fails. To include that moment,
      ' SetWhere_Ship_DT_Range takes both bounds in one criterion.
      m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", DataqueryOps.GreaterThan)
   End Sub

   Sub SetWhere_Ship_DT_LessThan(ByVal value As Date)
      ' Like GreaterThan, this test is strict and always adds a criterion, because a Date argument
      ' has no blank case.
      m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", DataqueryOps.LessThan)
   End Sub

   Sub SetWhere_Ship_DT_IsNull()
      ' Matches orders with no ship date stored; the empty-string value is only a placeholder.
      m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Ship_DT_IsNotNull()
      m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the full date and time, parsed with the current culture.
   ''' </summary>
   Sub SetWhere_Cancel_DT_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsDate(value) Then
            ' Same parsing as the other date Equals setters: IsDate is checked first, then CDate
            ' converts. Cancel_DT is the only column name that differs.
            m_DataQuery.AddCriteria("Cancel_DT", CDate(value), "DateTime", DataqueryOps._Equals)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Defaults TruncDateField to True.
   ''' </summary>
   Sub SetWhere_Cancel_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
      ' Forwards with TruncDateField True.
      SetWhere_Cancel_DT_Range(StartValue, EndValue, True)
   End Sub


   ''' <summary>
   ''' Same rules as SetWhere_PO_DT_Range: StartValue is required, and a missing or unreadable
   ''' EndValue falls back to equality on StartValue.
   ''' </summary>
   Sub SetWhere_Cancel_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
      ' Example: ("", date text) adds nothing, because the start date is required. (date text,
      ' "not a date") adds equality on the start date, because IsDate(EndValue) is False.
      If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
         If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim DataQueryCriteria As DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Cancel_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.Endvalue = CDate(EndValue)
            DataQueryCriteria.op = DataqueryOps.Between
            ' TruncDateField reaches the Between criterion unchanged. The two-argument overload
            ' supplies True.
            DataQueryCriteria.TruncDate = TruncDateField
         ElseIf IsDate(StartValue) Then
            Dim DataQueryCriteria As DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Cancel_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.op = DataqueryOps._Equals
            DataQueryCriteria.TruncDate = TruncDateField
            ' The fallback equality sets DataType "DateTime" explicitly, as the DateTrunc setter
            ' does.
            DataQueryCriteria.DataType = "DateTime"
         End If
      End If
   End Sub

   ''' <summary>
   ''' TruncDate is always True here.
   ''' </summary>
   Sub SetWhere_Cancel_DT_DateTrunc(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsDate(value) Then
            Dim DataQueryCriteria As DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Cancel_DT"
            ' value holds the full parsed moment; TruncDate is set to True on the line after next.
            DataQueryCriteria.value = CDate(value)
            DataQueryCriteria.op = DataqueryOps._Equals
            DataQueryCriteria.TruncDate = True
            DataQueryCriteria.DataType = "DateTime"
         End If
      End If
   End Sub
   ''' <summary>
   ''' Always adds a filter; a Date cannot be blank.
   ''' </summary>
   Sub SetWhere_Cancel_DT_GreaterThan(ByVal value As Date)
      ' Example: a Date taken from a form field that was never filled still holds
      ' DateTime.MinValue, so Cancel_DT > DateTime.MinValue is added.
      m_DataQuery.AddCriteria("Cancel_DT", value, "DateTime", DataqueryOps.GreaterThan)
   End Sub

   Sub SetWhere_Cancel_DT_LessThan(ByVal value As Date)
      ' A strict upper bound; a cancel date equal to value fails.
      m_DataQuery.AddCriteria("Cancel_DT", value, "DateTime", DataqueryOps.LessThan)
   End Sub

   Sub SetWhere_Cancel_DT_IsNull()
      ' Matches orders with no cancel date stored.
      m_DataQuery.AddCriteria("Cancel_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Cancel_DT_IsNotNull()
      m_DataQuery.AddCriteria("Cancel_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Blank, non-numeric or zero input adds nothing.
   ''' </summary>
   Sub SetWhere_Ship_To_Warehouse_ID_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "3" adds Ship_To_Warehouse_ID = 3, while "0" is skipped. A search for
         ' warehouse 0 therefore needs the IN_List setter with {"0"}.
         If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ship_To_Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
         End If
      End If
   End Sub
   ''' <summary>
   ''' Zero is accepted; the raw string goes in.
   ''' </summary>
   Sub SetWhere_Ship_To_Warehouse_ID_GreaterThan(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsNumeric(value) Then
            ' The raw text goes in with "Decimal" as the type name. Example: "2" adds
            ' Ship_To_Warehouse_ID greater than "2".
            m_DataQuery.AddCriteria("Ship_To_Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
         End If
      End If
   End Sub

   ''' <summary>
   ''' values must not be Nothing; an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Ship_To_Warehouse_ID_IN_List(ByVal values As List(Of String))
      ' The IN test, unlike the Equals setter, does not drop zero; {"0", "3"} passes both entries.
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Ship_To_Warehouse_ID"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Ship_To_Warehouse_ID_IsNull()
      ' The type name "Decimal" matches the other numeric columns; only the column name is
      ' specific to this setter.
      m_DataQuery.AddCriteria("Ship_To_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Ship_To_Warehouse_ID_IsNotNull()
      m_DataQuery.AddCriteria("Ship_To_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the untrimmed value.
   ''' </summary>
   Sub SetWhere_Ship_To_Name_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "Main Dock" is compared exactly as typed, spaces included.
         m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Ship_To_Name_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "Dock" passed with CONTAINS and True asks for ship-to names that contain
         ' "Dock".
         m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Name_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Same blank check; value becomes the prefix unchanged.
         m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Name_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' value becomes the suffix unchanged, so trailing spaces stay part of it.
         m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Name_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Differs from the Equals setter above only in the fifth argument, True.
         m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Ship_To_Name_TX(ByVal value As String, ByVal QueryOption As String)
      ' Example: ("Dock", "C") takes the first branch and adds CONTAINS with True. ("Dock", "Z")
      ' matches no code and adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing. Entries go in as given.
   ''' </summary>
   Sub SetWhere_Ship_To_Name_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Ship_To_Name_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Ship_To_Name_TX_IsNull()
      ' Matches orders with no ship-to name stored.
      m_DataQuery.AddCriteria("Ship_To_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Ship_To_Name_TX_IsNotNull()
      m_DataQuery.AddCriteria("Ship_To_Name_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Blank, non-numeric or zero input adds nothing.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_ID_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "  8  " passes the blank check, passes IsNumeric and gives CDbl 8, so
         ' Ship_To_Address_ID = 8 is added. The untrimmed text is handed to CDec.
         If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ship_To_Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
         End If
      End If
   End Sub
   ''' <summary>
   ''' Zero is accepted; the raw string goes in.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_ID_GreaterThan(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsNumeric(value) Then
            ' Zero is accepted here. "0" adds Ship_To_Address_ID greater than "0", with the text
            ' passed as typed.
            m_DataQuery.AddCriteria("Ship_To_Address_ID", value, "Decimal", DataqueryOps.GreaterThan)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing. Entries are not checked for
   ''' being numeric.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_ID_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Ship_To_Address_ID"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_ID_IsNull()
      ' Matches orders with no ship-to address ID stored.
      m_DataQuery.AddCriteria("Ship_To_Address_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Ship_To_Address_ID_IsNotNull()
      m_DataQuery.AddCriteria("Ship_To_Address_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Blank, non-numeric or zero input adds nothing.
   ''' </summary>
   Sub SetWhere_Ref_Terms_ID_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "30" adds Ref_Terms_ID = 30 as a Decimal, while "0" adds nothing. Orders with
         ' a NULL terms ID are reached through the IsNull setter.
         If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ref_Terms_ID", CDec(value), "Decimal", DataqueryOps._Equals)
         End If
      End If
   End Sub
   ''' <summary>
   ''' Zero is accepted; the raw string goes in.
   ''' </summary>
   Sub SetWhere_Ref_Terms_ID_GreaterThan(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsNumeric(value) Then
            ' value goes in as typed, tagged "Decimal".
            m_DataQuery.AddCriteria("Ref_Terms_ID", value, "Decimal", DataqueryOps.GreaterThan)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing. {"30", "60"} gives
   ''' Ref_Terms_ID IN with two entries.
   ''' </summary>
   Sub SetWhere_Ref_Terms_ID_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Ref_Terms_ID"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Ref_Terms_ID_IsNull()
      m_DataQuery.AddCriteria("Ref_Terms_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Ref_Terms_ID_IsNotNull()
      m_DataQuery.AddCriteria("Ref_Terms_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Blank, non-numeric or zero input adds nothing.
   ''' </summary>
   Sub SetWhere_Pay_To_Vendor_ID_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Same checks as SetWhere_Vendor_ID_Equals, but on Pay_To_Vendor_ID. Calling both with
         ' the same number adds two separate equality criteria on two different columns.
         If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Pay_To_Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
         End If
      End If
   End Sub
   ''' <summary>
   ''' Zero is accepted; the raw string goes in.
   ''' </summary>
   Sub SetWhere_Pay_To_Vendor_ID_GreaterThan(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsNumeric(value) Then
            ' value goes in as typed, tagged "Decimal".
            m_DataQuery.AddCriteria("Pay_To_Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Pay_To_Vendor_ID_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Pay_To_Vendor_ID"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Pay_To_Vendor_ID_IsNull()
      m_DataQuery.AddCriteria("Pay_To_Vendor_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Pay_To_Vendor_ID_IsNotNull()
      m_DataQuery.AddCriteria("Pay_To_Vendor_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the untrimmed value. Whitespace-only input adds nothing.
   ''' </summary>
   Sub SetWhere_Pay_To_Name_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Pay_To_Name_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "Ltd" passed with CONTAINS and True asks for pay-to names that contain "Ltd".
         m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Name_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Name_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Name_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Pay_To_Name_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. Example: ("Ltd", "EW") adds ENDSWITH with True.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count. Entries go in as given.
   ''' </summary>
   Sub SetWhere_Pay_To_Name_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Pay_To_Name_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Pay_To_Name_TX_IsNull()
      m_DataQuery.AddCriteria("Pay_To_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Pay_To_Name_TX_IsNotNull()
      m_DataQuery.AddCriteria("Pay_To_Name_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Blank, non-numeric or zero input adds nothing.
   ''' </summary>
   Sub SetWhere_Pay_To_Address_ID_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "5.0" gives CDbl 5, so CDec adds Pay_To_Address_ID = 5. "0.0" gives 0 and is
         ' skipped.
         If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Pay_To_Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
         End If
      End If
   End Sub
   ''' <summary>
   ''' Zero is accepted; the raw string goes in.
   ''' </summary>
   Sub SetWhere_Pay_To_Address_ID_GreaterThan(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsNumeric(value) Then
            ' Zero is accepted, and the raw string goes in tagged "Decimal".
            m_DataQuery.AddCriteria("Pay_To_Address_ID", value, "Decimal", DataqueryOps.GreaterThan)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Pay_To_Address_ID_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Pay_To_Address_ID"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_ID_IsNull()
      m_DataQuery.AddCriteria("Pay_To_Address_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Pay_To_Address_ID_IsNotNull()
      m_DataQuery.AddCriteria("Pay_To_Address_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the full date and time, parsed with the current culture.
   ''' </summary>
   Sub SetWhere_Creat_DT_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsDate(value) Then
            ' Same parse-then-convert order as the other date Equals setters. IsDate guards CDate.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Defaults TruncDateField to True.
   ''' </summary>
   Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
      ' Forwards with TruncDateField True.
      SetWhere_Creat_DT_Range(StartValue, EndValue, True)
   End Sub


   ''' <summary>
   ''' Same rules as SetWhere_PO_DT_Range: StartValue is required, and a missing or unreadable
   ''' EndValue falls back to equality on StartValue.
   ''' </summary>
   Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
      ' The blank check applies to StartValue only. EndValue is judged by IsDate alone, which is
      ' False for Nothing.
      If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
         If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim DataQueryCriteria As DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Creat_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.Endvalue = CDate(EndValue)
            DataQueryCriteria.op = DataqueryOps.Between
            ' Example: both dates readable and TruncDateField False give a Between criterion with
            ' TruncDate False. The two-argument overload would give True.
            DataQueryCriteria.TruncDate = TruncDateField
         ElseIf IsDate(StartValue) Then
            Dim DataQueryCriteria As DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Creat_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.op = DataqueryOps._Equals
            DataQueryCriteria.TruncDate = TruncDateField
            ' The fallback branch sets DataType "DateTime", as DateTrunc does.
            DataQueryCriteria.DataType = "DateTime"
         End If
      End If
   End Sub

   ''' <summary>
   ''' TruncDate is always True here.
   ''' </summary>
   Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsDate(value) Then
            Dim DataQueryCriteria As DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Creat_DT"
            DataQueryCriteria.value = CDate(value)
            DataQueryCriteria.op = DataqueryOps._Equals
            ' Fixed at True whatever the range overloads pass.
            DataQueryCriteria.TruncDate = True
            DataQueryCriteria.DataType = "DateTime"
         End If
      End If
   End Sub
   ''' <summary>
   ''' Always adds a filter; a Date cannot be blank.
   ''' </summary>
   Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
      ' A strict lower bound on Creat_DT; it always adds a criterion.
      m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
   End Sub

   Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
      ' A strict upper bound; a creation time equal to value fails.
      m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
   End Sub

   Sub SetWhere_Creat_DT_IsNull()
      m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Creat_DT_IsNotNull()
      m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Creat_BY is handled as text: the value goes in as typed and no numeric check is made, unlike
   ''' Own_BY below.
   ''' </summary>
   Sub SetWhere_Creat_BY_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Creat_BY_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "adm" passed with CONTAINS and True asks for Creat_BY values that contain
         ' "adm".
         m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
      ' Example: ("adm", "SW") adds STARTSWITH with True. ("adm", "") takes the exact-match
      ' branch.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Creat_BY"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Creat_BY_IsNull()
      m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Creat_BY_IsNotNull()
      m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the full date and time, parsed with the current culture.
   ''' </summary>
   Sub SetWhere_Mod_DT_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsDate(value) Then
            ' Same parse-then-convert order: IsDate runs first and guards CDate.
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Defaults TruncDateField to True.
   ''' </summary>
   Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
      ' Forwards with TruncDateField True.
      SetWhere_Mod_DT_Range(StartValue, EndValue, True)
   End Sub


   ''' <summary>
   ''' Same rules as SetWhere_PO_DT_Range: StartValue is required, and a missing or unreadable
   ''' EndValue falls back to equality on StartValue.
   ''' </summary>
   Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
      If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
         ' Example: a date StartValue with EndValue Nothing gives IsDate(Nothing) False, so the
         ' ElseIf branch adds equality on the start date.
         If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim DataQueryCriteria As DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Mod_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.Endvalue = CDate(EndValue)
            DataQueryCriteria.op = DataqueryOps.Between
            DataQueryCriteria.TruncDate = TruncDateField
         ElseIf IsDate(StartValue) Then
            Dim DataQueryCriteria As DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Mod_DT"
            DataQueryCriteria.value = CDate(StartValue)
            DataQueryCriteria.op = DataqueryOps._Equals
            DataQueryCriteria.TruncDate = TruncDateField
            ' The fallback branch sets DataType "DateTime", and TruncDate comes from the caller.
            DataQueryCriteria.DataType = "DateTime"
         End If
      End If
   End Sub

   ''' <summary>
   ''' TruncDate is always True here.
   ''' </summary>
   Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsDate(value) Then
            Dim DataQueryCriteria As DataQueryCriteria
            DataQueryCriteria = m_DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Mod_DT"
            DataQueryCriteria.value = CDate(value)
            DataQueryCriteria.op = DataqueryOps._Equals
            DataQueryCriteria.TruncDate = True
            DataQueryCriteria.DataType = "DateTime"
         End If
      End If
   End Sub
   ''' <summary>
   ''' Always adds a filter; a Date cannot be blank.
   ''' </summary>
   Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
      ' Always adds a criterion; a Date argument has no blank case.
      m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
   End Sub

   Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
      ' A strict upper bound; a value equal to the bound fails.
      m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
   End Sub

   Sub SetWhere_Mod_DT_IsNull()
      m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Mod_DT_IsNotNull()
      m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Mod_BY is handled as text, like Creat_BY: the value goes in as typed.
   ''' </summary>
   Sub SetWhere_Mod_BY_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Mod_BY_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
      ' Same codes as SetWhere_PO_No_TX. Example: ("adm", "ENC") reaches the last branch and adds
      ' _Equals with True.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Mod_BY"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Mod_BY_IsNull()
      m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Mod_BY_IsNotNull()
      m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Compared exactly as given, so "y" and "Y" go in as different values; EqualsNoCase passes
   ''' the trailing True instead.
   ''' </summary>
   Sub SetWhere_Activ_YN_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "Y" adds Activ_YN = "Y" with no fifth argument, and " Y" keeps its leading
         ' space.
         m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Activ_YN_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "Y" passed with CONTAINS and True asks for flags that contain "Y"; for
         ' one-letter flags that picks the same rows as Equals.
         m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
      ' Example: ("N", "E") adds Activ_YN = "N" with no fifth argument. ("N", "C") adds CONTAINS
      ' with True.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Example: {"Y", "N"} gives Activ_YN IN with both codes. A row whose flag is NULL matches
   ''' neither entry.
   ''' </summary>
   Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Activ_YN"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Activ_YN_IsNull()
      ' Matches orders with no active flag stored. The IN and Equals setters never reach those
      ' rows.
      m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Activ_YN_IsNotNull()
      m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the untrimmed street text; whitespace-only input adds nothing.
   ''' </summary>
   Sub SetWhere_Vendor_Address_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "Suite" passed with CONTAINS and True asks for vendor addresses that contain
         ' "Suite".
         m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Vendor_Address_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Vendor_Address_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Vendor_Address_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Vendor_Address_TX_IsNull()
      m_DataQuery.AddCriteria("Vendor_Address_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Vendor_Address_TX_IsNotNull()
      m_DataQuery.AddCriteria("Vendor_Address_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the city text as typed.
   ''' </summary>
   Sub SetWhere_Vendor_Address_City_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_City_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_City_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_City_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_City_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Vendor_Address_City_TX(ByVal value As String, ByVal QueryOption As String)
      ' Example: ("Spring", "SW") adds STARTSWITH with True, which asks for cities that begin with
      ' "Spring".
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count. Entries are compared as given.
   ''' </summary>
   Sub SetWhere_Vendor_Address_City_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Vendor_Address_City_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Vendor_Address_City_TX_IsNull()
      m_DataQuery.AddCriteria("Vendor_Address_City_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Vendor_Address_City_TX_IsNotNull()
      m_DataQuery.AddCriteria("Vendor_Address_City_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the state text as typed. An abbreviation and a full state name are different
   ''' values.
   ''' </summary>
   Sub SetWhere_Vendor_Address_State_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_State_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_State_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_State_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_State_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Vendor_Address_State_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Example: {"NY", "NJ"} gives Vendor_Address_State_TX IN with those two codes.
   ''' </summary>
   Sub SetWhere_Vendor_Address_State_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Vendor_Address_State_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Vendor_Address_State_TX_IsNull()
      m_DataQuery.AddCriteria("Vendor_Address_State_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Vendor_Address_State_TX_IsNotNull()
      m_DataQuery.AddCriteria("Vendor_Address_State_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Zip codes are kept as text, so leading zeros and dashes are compared as typed; the value
   ''' is not trimmed.
   ''' </summary>
   Sub SetWhere_Vendor_Address_Zip_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_Zip_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "021" passed with CONTAINS and True asks for zips that contain "021" anywhere,
         ' not only at the start.
         m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_Zip_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "021" passed with STARTSWITH and True asks for zips that begin with "021".
         ' Because the column is text, the leading zero counts.
         m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_Zip_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_Zip_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Vendor_Address_Zip_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Entries are Strings, so "02134" keeps its leading zero in the list.
   ''' </summary>
   Sub SetWhere_Vendor_Address_Zip_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Vendor_Address_Zip_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Vendor_Address_Zip_TX_IsNull()
      m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Vendor_Address_Zip_TX_IsNotNull()
      m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the vendor country text as typed.
   ''' </summary>
   Sub SetWhere_Vendor_Address_Country_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_Country_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_Country_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_Country_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Address_Country_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Vendor_Address_Country_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Vendor_Address_Country_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Vendor_Address_Country_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Vendor_Address_Country_TX_IsNull()
      m_DataQuery.AddCriteria("Vendor_Address_Country_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Vendor_Address_Country_TX_IsNotNull()
      m_DataQuery.AddCriteria("Vendor_Address_Country_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the untrimmed ship-to street text.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. Example: ("Rd", "EW") adds ENDSWITH with True.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Ship_To_Address_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_TX_IsNull()
      m_DataQuery.AddCriteria("Ship_To_Address_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Ship_To_Address_TX_IsNotNull()
      m_DataQuery.AddCriteria("Ship_To_Address_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the ship-to city as typed.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_City_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_City_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_City_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_City_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_City_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_City_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_City_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Ship_To_Address_City_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_City_TX_IsNull()
      m_DataQuery.AddCriteria("Ship_To_Address_City_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Ship_To_Address_City_TX_IsNotNull()
      m_DataQuery.AddCriteria("Ship_To_Address_City_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the ship-to state text as typed.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_State_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_State_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_State_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_State_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_State_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_State_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_State_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Ship_To_Address_State_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_State_TX_IsNull()
      m_DataQuery.AddCriteria("Ship_To_Address_State_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Ship_To_Address_State_TX_IsNotNull()
      m_DataQuery.AddCriteria("Ship_To_Address_State_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' The ship-to zip is text, so leading zeros and dashes are compared as typed.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_Zip_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_Zip_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_Zip_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_Zip_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_Zip_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_Zip_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Entries keep leading zeros because they stay Strings.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_Zip_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Ship_To_Address_Zip_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_Zip_TX_IsNull()
      m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Ship_To_Address_Zip_TX_IsNotNull()
      m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' The column name is "Ship_To_Address_Country", without the _TX ending that the vendor-side
   ''' country setters use. Each setter passes exactly the column name written in it.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_Country_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_Country_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_Country_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_Country_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_Country_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Ship_To_Address_Country(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX, on the column without the _TX ending.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_Country_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Ship_To_Address_Country"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Ship_To_Address_Country_IsNull()
      m_DataQuery.AddCriteria("Ship_To_Address_Country", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Ship_To_Address_Country_IsNotNull()
      m_DataQuery.AddCriteria("Ship_To_Address_Country", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Phone numbers are compared as stored text; punctuation and spaces in value must match the
   ''' stored form.
   ''' </summary>
   Sub SetWhere_Ship_To_Phone_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "555-0100" does not equal a stored "5550100", because the dash is part of the
         ' compared text.
         m_DataQuery.AddCriteria("Ship_To_Phone_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Ship_To_Phone_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "0100" passed with CONTAINS and True asks for phone numbers that contain those
         ' digits, whatever punctuation surrounds them in the stored text.
         m_DataQuery.AddCriteria("Ship_To_Phone_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Phone_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Phone_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Phone_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Phone_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_To_Phone_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_To_Phone_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Ship_To_Phone_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ship_To_Phone_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_To_Phone_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ship_To_Phone_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ship_To_Phone_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_To_Phone_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count. Entries are compared as stored text.
   ''' </summary>
   Sub SetWhere_Ship_To_Phone_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Ship_To_Phone_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Ship_To_Phone_TX_IsNull()
      m_DataQuery.AddCriteria("Ship_To_Phone_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Ship_To_Phone_TX_IsNotNull()
      m_DataQuery.AddCriteria("Ship_To_Phone_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the untrimmed pay-to street text.
   ''' </summary>
   Sub SetWhere_Pay_To_Address_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Pay_To_Address_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Pay_To_Address_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Pay_To_Address_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_TX_IsNull()
      m_DataQuery.AddCriteria("Pay_To_Address_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Pay_To_Address_TX_IsNotNull()
      m_DataQuery.AddCriteria("Pay_To_Address_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the pay-to city as typed.
   ''' </summary>
   Sub SetWhere_Pay_To_Address_City_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_City_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_City_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_City_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_City_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Pay_To_Address_City_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_City_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Pay_To_Address_City_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_City_TX_IsNull()
      m_DataQuery.AddCriteria("Pay_To_Address_City_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Pay_To_Address_City_TX_IsNotNull()
      m_DataQuery.AddCriteria("Pay_To_Address_City_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the pay-to state text as typed.
   ''' </summary>
   Sub SetWhere_Pay_To_Address_State_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_State_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_State_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_State_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_State_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Pay_To_Address_State_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_State_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Pay_To_Address_State_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_State_TX_IsNull()
      m_DataQuery.AddCriteria("Pay_To_Address_State_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Pay_To_Address_State_TX_IsNotNull()
      m_DataQuery.AddCriteria("Pay_To_Address_State_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Zip codes are kept as text, so leading zeros and dashes are compared as typed.
   ''' </summary>
   Sub SetWhere_Pay_To_Address_Zip_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_Zip_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_Zip_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_Zip_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_Zip_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Pay_To_Address_Zip_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. Example: ("021", "SW") adds STARTSWITH with
      ' True.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Entries stay Strings, so leading zeros are kept.
   ''' </summary>
   Sub SetWhere_Pay_To_Address_Zip_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Pay_To_Address_Zip_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_Zip_TX_IsNull()
      m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Pay_To_Address_Zip_TX_IsNotNull()
      m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' The column name is "Pay_To_Address_Country", without a _TX ending, as on the ship-to side.
   ''' </summary>
   Sub SetWhere_Pay_To_Address_Country_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_Country_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_Country_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_Country_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_Country_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Pay_To_Address_Country(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_Country_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Pay_To_Address_Country"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Pay_To_Address_Country_IsNull()
      m_DataQuery.AddCriteria("Pay_To_Address_Country", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Pay_To_Address_Country_IsNotNull()
      m_DataQuery.AddCriteria("Pay_To_Address_Country", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Zero counts as no input, so this setter cannot find zero-cost orders; passing "0" to
   ''' SetWhere_TotalCost_NR_IN_List can. Fractional amounts such as "12.50" pass IsNumeric and
   ''' go in through CDec.
   ''' </summary>
   Sub SetWhere_TotalCost_NR_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Example: "12.50" passes IsNumeric, gives CDbl 12.5 and becomes Decimal 12.5, so
            ' TotalCost_NR = 12.5 is added. "0.00" gives CDbl 0 and is skipped.
            m_DataQuery.AddCriteria("TotalCost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
         End If
      End If
   End Sub
   ''' <summary>
   ''' Zero is accepted, so "0" adds TotalCost_NR &gt; 0; the raw string goes in.
   ''' </summary>
   Sub SetWhere_TotalCost_NR_GreaterThan(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsNumeric(value) Then
            ' value goes in as typed. Example: "99.99" adds TotalCost_NR greater than "99.99",
            ' tagged "Decimal".
            m_DataQuery.AddCriteria("TotalCost_NR", value, "Decimal", DataqueryOps.GreaterThan)
         End If
      End If
   End Sub

   ''' <summary>
   ''' values must not be Nothing; an empty list adds nothing. Here zero is not skipped.
   ''' </summary>
   Sub SetWhere_TotalCost_NR_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "TotalCost_NR"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_TotalCost_NR_IsNull()
      m_DataQuery.AddCriteria("TotalCost_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_TotalCost_NR_IsNotNull()
      m_DataQuery.AddCriteria("TotalCost_NR", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the shipping-type code as typed.
   ''' </summary>
   Sub SetWhere_Ship_Type_CD_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Ship_Type_CD_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Ship_Type_CD_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_Type_CD_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Ship_Type_CD_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Ship_Type_CD(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count. Codes in the list must match the stored spelling.
   ''' </summary>
   Sub SetWhere_Ship_Type_CD_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Ship_Type_CD"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Ship_Type_CD_IsNull()
      m_DataQuery.AddCriteria("Ship_Type_CD", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Ship_Type_CD_IsNotNull()
      m_DataQuery.AddCriteria("Ship_Type_CD", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the whole note text, so even one extra character breaks the match. The
   ''' Contains setter searches inside the notes instead.
   ''' </summary>
   Sub SetWhere_Notes_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   ''' <summary>
   ''' Contains on free text; whitespace-only input adds nothing, but other input is searched
   ''' untrimmed.
   ''' </summary>
   Sub SetWhere_Notes_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Notes_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Notes_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Notes_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Notes_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. Example: ("urgent", "C") adds CONTAINS with
      ' True.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Each entry must equal a whole stored note to match.
   ''' </summary>
   Sub SetWhere_Notes_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Notes_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Notes_TX_IsNull()
      m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Notes_TX_IsNotNull()
      m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Numeric like the ID columns: blank, non-numeric or zero input adds nothing.
   ''' </summary>
   Sub SetWhere_Own_BY_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Own_BY is treated as numeric, unlike Creat_BY and Mod_BY. Example: "14" adds Own_BY =
         ' 14 as a Decimal, and "0" is skipped.
         If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Own_BY", CDec(value), "Decimal", DataqueryOps._Equals)
         End If
      End If
   End Sub
   ''' <summary>
   ''' Zero is accepted; the raw string goes in.
   ''' </summary>
   Sub SetWhere_Own_BY_GreaterThan(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsNumeric(value) Then
            ' The raw text goes in tagged "Decimal", and zero is accepted.
            m_DataQuery.AddCriteria("Own_BY", value, "Decimal", DataqueryOps.GreaterThan)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count. Entries are not checked for being numeric.
   ''' </summary>
   Sub SetWhere_Own_BY_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Own_BY"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Own_BY_IsNull()
      m_DataQuery.AddCriteria("Own_BY", String.Empty, "Decimal", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Own_BY_IsNotNull()
      m_DataQuery.AddCriteria("Own_BY", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Status is a separate column from Ref_PO_Sts_CD; these setters never read the status code
   ''' column.
   ''' </summary>
   Sub SetWhere_Status_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Status_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Status_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Status_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Status_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Status(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Status_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Status"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   ''' <summary>
   ''' Matches rows whose Status is NULL. SetWhere_Ref_PO_Sts_CD_IsNull tests the other status
   ''' column.
   ''' </summary>
   Sub SetWhere_Status_IsNull()
      m_DataQuery.AddCriteria("Status", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Status_IsNotNull()
      m_DataQuery.AddCriteria("Status", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the vendor's order number as typed.
   ''' </summary>
   Sub SetWhere_Vendor_Order_No_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Vendor_Order_No_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Order_No_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Order_No_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Order_No_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Vendor_Order_No_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Vendor_Order_No_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Vendor_Order_No_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Vendor_Order_No_TX_IsNull()
      m_DataQuery.AddCriteria("Vendor_Order_No_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Vendor_Order_No_TX_IsNotNull()
      m_DataQuery.AddCriteria("Vendor_Order_No_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the vendor account text as typed.
   ''' </summary>
   Sub SetWhere_Vendor_Account_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Vendor_Account_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Account_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Account_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Vendor_Account_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Vendor_Account_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Vendor_Account_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Vendor_Account_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Vendor_Account_TX_IsNull()
      m_DataQuery.AddCriteria("Vendor_Account_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Vendor_Account_TX_IsNotNull()
      m_DataQuery.AddCriteria("Vendor_Account_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Blank, non-numeric or zero input adds nothing, so orders without a source invoice cannot
   ''' be found with "0"; the IsNull setter covers them if the column is NULL.
   ''' </summary>
   Sub SetWhere_Created_From_Invoice_ID_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Example: "77" adds Created_From_Invoice_ID = 77 as a Decimal, and "0" adds nothing.
         If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Created_From_Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
         End If
      End If
   End Sub
   ''' <summary>
   ''' Zero is accepted; the raw string goes in.
   ''' </summary>
   Sub SetWhere_Created_From_Invoice_ID_GreaterThan(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsNumeric(value) Then
            ' Example: "0" adds Created_From_Invoice_ID greater than "0", which leaves out orders
            ' whose stored value is 0.
            m_DataQuery.AddCriteria("Created_From_Invoice_ID", value, "Decimal", DataqueryOps.GreaterThan)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Unlike the Equals setter, this one passes zero through: {"0"} gives an IN test on "0".
   ''' </summary>
   Sub SetWhere_Created_From_Invoice_ID_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Created_From_Invoice_ID"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   ''' <summary>
   ''' Matches orders whose source invoice ID is NULL.
   ''' </summary>
   Sub SetWhere_Created_From_Invoice_ID_IsNull()
      m_DataQuery.AddCriteria("Created_From_Invoice_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Created_From_Invoice_ID_IsNotNull()
      m_DataQuery.AddCriteria("Created_From_Invoice_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' invoiceno_tx is a text column, separate from the numeric Created_From_Invoice_ID. The value
   ''' goes in as typed.
   ''' </summary>
   Sub SetWhere_invoiceno_tx_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("invoiceno_tx", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_invoiceno_tx_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("invoiceno_tx", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_invoiceno_tx_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("invoiceno_tx", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_invoiceno_tx_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("invoiceno_tx", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_invoiceno_tx_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("invoiceno_tx", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_invoiceno_tx(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("invoiceno_tx", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("invoiceno_tx", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("invoiceno_tx", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("invoiceno_tx", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("invoiceno_tx", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_invoiceno_tx_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "invoiceno_tx"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_invoiceno_tx_IsNull()
      m_DataQuery.AddCriteria("invoiceno_tx", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_invoiceno_tx_IsNotNull()
      m_DataQuery.AddCriteria("invoiceno_tx", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Blank, non-numeric or zero input adds nothing.
   ''' </summary>
   Sub SetWhere_Created_From_Mfg_Order_ID_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         ' Same rules as the other numeric Equals setters. Example: "9" adds
         ' Created_From_Mfg_Order_ID = 9.
         If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Created_From_Mfg_Order_ID", CDec(value), "Decimal", DataqueryOps._Equals)
         End If
      End If
   End Sub
   ''' <summary>
   ''' Zero is accepted; the raw string goes in.
   ''' </summary>
   Sub SetWhere_Created_From_Mfg_Order_ID_GreaterThan(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If IsNumeric(value) Then
            ' Zero is accepted here, and the raw string goes in tagged "Decimal".
            m_DataQuery.AddCriteria("Created_From_Mfg_Order_ID", value, "Decimal", DataqueryOps.GreaterThan)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Created_From_Mfg_Order_ID_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Created_From_Mfg_Order_ID"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Created_From_Mfg_Order_ID_IsNull()
      m_DataQuery.AddCriteria("Created_From_Mfg_Order_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Created_From_Mfg_Order_ID_IsNotNull()
      m_DataQuery.AddCriteria("Created_From_Mfg_Order_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the manufacturing order name as typed.
   ''' </summary>
   Sub SetWhere_Mfg_Order_Name_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Mfg_Order_Name_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Mfg_Order_Name_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Mfg_Order_Name_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Mfg_Order_Name_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Mfg_Order_Name_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Mfg_Order_Name_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Mfg_Order_Name_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Mfg_Order_Name_TX_IsNull()
      m_DataQuery.AddCriteria("Mfg_Order_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_Mfg_Order_Name_TX_IsNotNull()
      m_DataQuery.AddCriteria("Mfg_Order_Name_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on ShipVia as typed.
   ''' </summary>
   Sub SetWhere_ShipVia_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_ShipVia_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_ShipVia_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_ShipVia_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_ShipVia_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_ShipVia(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_ShipVia_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "ShipVia"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_ShipVia_IsNull()
      m_DataQuery.AddCriteria("ShipVia", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   Sub SetWhere_ShipVia_IsNotNull()
      m_DataQuery.AddCriteria("ShipVia", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub

   ''' <summary>
   ''' Exact match on the terms name as typed. Ref_Terms_ID is matched by the numeric setters above.
   ''' </summary>
   Sub SetWhere_Terms_Name_TX_Equals(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals)
      End If
   End Sub

   Sub SetWhere_Terms_Name_TX_Contains(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
      End If
   End Sub

   Sub SetWhere_Terms_Name_TX_StartsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
      End If
   End Sub

   Sub SetWhere_Terms_Name_TX_EndsWith(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
      End If
   End Sub

   Sub SetWhere_Terms_Name_TX_EqualsNoCase(ByVal value As String)
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same codes as SetWhere_PO_No_TX; an unknown code adds nothing.
   ''' </summary>
   Sub SetWhere_Terms_Name_TX(ByVal value As String, ByVal QueryOption As String)
      ' Same codes and order as SetWhere_PO_No_TX. An unknown code adds nothing.
      If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
         If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
         ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Passing Nothing throws at Count, and an empty list adds nothing.
   ''' </summary>
   Sub SetWhere_Terms_Name_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim DataQueryCriteria As DataQueryCriteria
         DataQueryCriteria = DataQuery.NewQueryCriteria
         DataQueryCriteria.colname = "Terms_Name_TX"
         DataQueryCriteria.op = DataqueryOps.InQuery
         DataQueryCriteria.StaticInValues = values
      End If
   End Sub

   Sub SetWhere_Terms_Name_TX_IsNull()
      m_DataQuery.AddCriteria("Terms_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
   End Sub

   ''' <summary>
   ''' Matches orders that have a terms name stored; String.Empty is only the placeholder value.
   ''' </summary>
   Sub SetWhere_Terms_Name_TX_IsNotNull()
      m_DataQuery.AddCriteria("Terms_Name_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
   End Sub


End Class
