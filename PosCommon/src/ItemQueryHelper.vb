' Narrows an item query by adding filter criteria to the DataQuery inherited from BaseQueryHelper,
' with one SetWhere method per rule, so a caller builds a filter by calling several setters in
' turn. Simple column tests go through m_DataQuery.AddCriteria. The price, inventory, PLU and list
' filters instead take a criteria object from DataQuery.NewQueryCriteria and set its column,
' operator and sub-query or IN values. The price-based filters test Item_ID against a SELECT on
' the price table, whose own criteria list holds the price code, active flag, time window and
' store rules. Setters that take a string return without adding anything when it is Nothing or
' blank, and the ID setters also skip non-numeric input.
Imports GalriVik


Partial Public Class ItemQueryHelper
    Inherits BaseQueryHelper

#Region "End-Tidyness functions"


#Region "Special Pricing for In Time Specific sale pricing"

    ''' <summary>
    ''' Restricts items to those with a price row coded OTSSP that is active and has started at or
    ''' before now. That row must also have an end time of now or later, or none, and for a positive
    ''' StoreId it must belong to that store or to store 0. These rules sit in the sub-query's
    ''' NameSubQueryCriteria, so they filter price rows rather than item rows.
    ''' </summary>
    Public Sub SetWhere_OnSaleNow(ByVal StoreId As Integer)
        Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        qc.op = DataqueryOps.InQuery
        qc.colname = "Item_ID"
        ' The sub-query text is fixed; every condition on price rows comes from the criteria added
        ' to NameSubQueryCriteria below.
        qc.NamedSubQuery = "Select Item_ID from price"

        Dim qcp As DataQueryCriteria
        qcp = New DataQueryCriteria
        qcp.colname = "REF_PRICE_CD"
        ' Only price rows carrying this code count; SetWhere_InMixMatchNow repeats the same build
        ' with MIX instead.
        qcp.value = "OTSSP"
        qc.NameSubQueryCriteria.Add(qcp)

        qcp = New DataQueryCriteria
        qcp.colname = "Start_Time_DT"
        qcp.value = Now
        ' TruncDate is turned off on each time test here, so the window is compared against the
        ' current moment taken from Now.
        qcp.TruncDate = False
        qcp.op = DataqueryOps.LessThanOrEqualTo
        qc.NameSubQueryCriteria.Add(qcp)

        qcp = New DataQueryCriteria
        qcp.colname = "End_Time_DT"
        qcp.value = Now
        qcp.TruncDate = False
        qcp.op = DataqueryOps.GreaterThanOrEqualTo
        ' This criterion and the next form one parenthesised group joined by _Or: End_Time_DT is
        ' now or later, or End_Time_DT is null. For example, a started row with no end time stays
        ' in the result indefinitely.
        qcp.StartParen = True
        qcp.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        qc.NameSubQueryCriteria.Add(qcp)

        qcp = New DataQueryCriteria
        qcp.colname = "End_Time_DT"
        qcp.value = Now
        qcp.TruncDate = False
        qcp.op = DataqueryOps.IsNull
        ' Closes the group opened on the previous criterion, so the _Or applies only between the
        ' two End_Time_DT tests.
        qcp.EndParen = True
        qc.NameSubQueryCriteria.Add(qcp)


        qcp = New DataQueryCriteria
        qcp.colname = "Activ_YN"
        ' Activ_YN is the only criterion in this sub-query qualified with a table name.
        qcp.TableName = "Price"
        qcp.value = "Y"
        qc.NameSubQueryCriteria.Add(qcp)
        ' A StoreId of 0 or below adds no store test, so price rows of every store qualify. For
        ' StoreId 7 the group becomes Store_ID = 7 or Store_ID = 0, so rows stored under 0 match
        ' any positive StoreId.
        If StoreId > 0 Then
            qcp = New DataQueryCriteria
            qcp.colname = "Store_ID"
            qcp.value = StoreId
            qcp.StartParen = True
            qcp.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            qc.NameSubQueryCriteria.Add(qcp)

            qcp = New DataQueryCriteria
            qcp.colname = "Store_ID"
            qcp.value = 0
            qcp.EndParen = True
            qc.NameSubQueryCriteria.Add(qcp)
        End If

    End Sub
#End Region

#Region "Special Pricing for In Time In MixMatch"
    ''' <summary>
    ''' Same build as SetWhere_OnSaleNow, step for step, except that the price code is MIX; a change
    ''' to the time or store rules has to be made in both methods to keep them alike.
    ''' </summary>
    Public Sub SetWhere_InMixMatchNow(ByVal StoreId As Integer)
        Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        qc.op = DataqueryOps.InQuery
        qc.colname = "Item_ID"
        qc.NamedSubQuery = "Select Item_ID from price"

        Dim qcp As DataQueryCriteria
        qcp = New DataQueryCriteria
        qcp.colname = "REF_PRICE_CD"
        qcp.value = "MIX"
        qc.NameSubQueryCriteria.Add(qcp)

        qcp = New DataQueryCriteria
        qcp.colname = "Start_Time_DT"
        qcp.value = Now
        qcp.TruncDate = False
        qcp.op = DataqueryOps.LessThanOrEqualTo
        qc.NameSubQueryCriteria.Add(qcp)

        qcp = New DataQueryCriteria
        qcp.colname = "End_Time_DT"
        qcp.value = Now
        qcp.TruncDate = False
        qcp.op = DataqueryOps.GreaterThanOrEqualTo
        ' Same open-ended window as in SetWhere_OnSaleNow: End_Time_DT now or later, or null,
        ' grouped in one set of parentheses.
        qcp.StartParen = True
        qcp.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        qc.NameSubQueryCriteria.Add(qcp)

        qcp = New DataQueryCriteria
        qcp.colname = "End_Time_DT"
        qcp.value = Now
        qcp.TruncDate = False
        qcp.op = DataqueryOps.IsNull
        qcp.EndParen = True
        qc.NameSubQueryCriteria.Add(qcp)


        qcp = New DataQueryCriteria
        qcp.colname = "Activ_YN"
        qcp.TableName = "Price"
        qcp.value = "Y"
        qc.NameSubQueryCriteria.Add(qcp)
        ' Same store rule: a positive StoreId matches that store or store 0, and otherwise there
        ' is no store test.
        If StoreId > 0 Then
            qcp = New DataQueryCriteria
            qcp.colname = "Store_ID"
            qcp.value = StoreId
            qcp.StartParen = True
            qcp.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            qc.NameSubQueryCriteria.Add(qcp)

            qcp = New DataQueryCriteria
            qcp.colname = "Store_ID"
            qcp.value = 0
            qcp.EndParen = True
            qc.NameSubQueryCriteria.Add(qcp)
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Restricts items to those with an active SLPRC price row for the given Ref_Cust_Group_ID
    ''' whose end time is not yet past or is null. There is no start-time or store test here, so a
    ''' price row that has not started yet still qualifies.
    ''' </summary>
    Public Sub SetWhere_CustGroupID_EqualsNoAll(ByVal value As String)
        If value Is Nothing Then Exit Sub
        ' Whitespace-only input is rejected, but the untrimmed value is the one that goes into the
        ' criterion.
        If value.Trim = String.Empty Then Exit Sub

        Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        qc.colname = "Item_ID"
        qc.op = DataqueryOps.InQuery
        qc.NamedSubQuery = "Select Item_ID from Price "

        Dim qcp As DataQueryCriteria
        qcp = New DataQueryCriteria
        qcp.colname = "Ref_Cust_Group_ID"
        qcp.value = value
        qcp.op = DataqueryOps._Equals
        qc.NameSubQueryCriteria.Add(qcp)

        qcp = New DataQueryCriteria
        qcp.colname = "Activ_YN"
        qcp.value = "Y"
        qcp.op = DataqueryOps._Equals
        ' _And is set explicitly here, while the price-code criterion after it keeps whatever
        ' condition a new DataQueryCriteria starts with.
        qcp.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        qc.NameSubQueryCriteria.Add(qcp)

        qcp = New DataQueryCriteria
        qcp.colname = "Ref_Price_CD"
        qcp.value = "SLPRC"
        qcp.op = DataqueryOps._Equals
        qc.NameSubQueryCriteria.Add(qcp)

        qcp = New DataQueryCriteria
        qcp.colname = "End_Time_DT"
        qcp.value = Now
        qcp.TruncDate = False
        qcp.op = DataqueryOps.GreaterThanOrEqualTo
        ' Groups End_Time_DT >= now OR End_Time_DT IS NULL, as in the timed-sale filters above.
        qcp.StartParen = True
        qcp.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        qc.NameSubQueryCriteria.Add(qcp)

        qcp = New DataQueryCriteria
        qcp.colname = "End_Time_DT"
        qcp.value = Now
        qcp.TruncDate = False
        qcp.op = DataqueryOps.IsNull
        qcp.EndParen = True
        qc.NameSubQueryCriteria.Add(qcp)


    End Sub

    ''' <summary>
    ''' Finds items by serial number through Inventory_In: an item matches if any active
    ''' Inventory_In row holds exactly this Serial_TX.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        qc.colname = "Item_ID"
        qc.op = DataqueryOps.InQuery
        qc.NamedSubQuery = "Select Item_ID from Inventory_In "

        Dim qcp As DataQueryCriteria
        qcp = New DataQueryCriteria
        qcp.colname = "Serial_TX"
        qcp.value = value
        qcp.op = DataqueryOps._Equals
        qc.NameSubQueryCriteria.Add(qcp)

        qcp = New DataQueryCriteria
        qcp.colname = "Activ_YN"
        qcp.value = "Y"
        qcp.op = DataqueryOps._Equals
        qcp.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        qc.NameSubQueryCriteria.Add(qcp)

    End Sub

    ''' <summary>
    ''' Matches PLU_TX while ignoring leading zeros on both sides. The input is stripped here in VB
    ''' and the column is stripped in SQL, so input 0123 matches a stored 00123 or 123.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Pad_Right_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        ' Only numeric input is accepted; a PLU containing letters adds no criterion.
        If Not IsNumeric(value) Then
            Exit Sub
        End If

        Dim cvalue = value
        ' Removes one leading zero per pass and stops at a lone 0, so 000 becomes 0 rather than an
        ' empty string, and 00450 becomes 450.
        While (Left$(cvalue, 1) = "0" And cvalue <> "0")
            cvalue = Mid$(cvalue, 2)
        End While

        Dim qcp As DataQueryCriteria
        ' As in the other NewQueryCriteria setters, the object is only configured here and never
        ' passed on, so the query has to keep the reference it handed out.
        qcp = Me.DataQuery.NewQueryCriteria

        ' colname holds an SQL Server expression rather than a plain column. PATINDEX finds the
        ' first character that is not 0 in PLU_TX with a dot appended, and SUBSTRING takes the
        ' text from there. For example, 00123 becomes 00123. with the first non-zero at position
        ' 3, which yields 123. The appended dot makes PATINDEX return a position even when PLU_TX
        ' is all zeros.
        qcp.colname = "SUBSTRING(PLU_TX, PATINDEX('%[^0]%', PLU_TX+'.'), LEN(PLU_TX))"
        qcp.op = DataqueryOps._Equals
        qcp.value = cvalue

    End Sub
    ''' <summary>
    ''' Builds a comma-separated Category_ID list. Entries that are not numeric are skipped without
    ''' error; if none is left, the list is NULL, which matches no row. values must not be Nothing,
    ''' because Count is read directly.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List2(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            ' The criteria is created before the entries are checked, so it still exists when no
            ' entry passes, with the list NULL.
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Category_ID"
            qc.op = DataqueryOps.InQuery

            Dim sbuilder As String = String.Empty
            For Each svalue In values
                If Not IsNumeric(svalue) Then Continue For
                ' A separator goes in only before the second and later kept entries, so the input
                ' 3, x, 5 yields the text 3, 5.
                If sbuilder <> String.Empty Then
                    sbuilder = sbuilder & ", "
                End If
                ' CDbl followed by an invariant-culture ToString normalises each entry, so 007
                ' becomes 7, and the decimal separator stays a dot whatever the machine's culture.
                sbuilder = sbuilder & CDbl(svalue).ToString(System.Globalization.CultureInfo.InvariantCulture)
            Next
            If sbuilder = String.Empty Then sbuilder = "NULL"
            ' The list text goes into NamedSubQuery, the field that holds a SELECT in the price
            ' filters, instead of StaticInValues as in SetWhere_Category_ID_IN_List.
            qc.NamedSubQuery = sbuilder
        End If
    End Sub

#End Region

#Region "List All Items"

    ''' <summary>
    ''' Zero counts as no filter: both 0 and 0.00 add nothing. Any other numeric input is converted
    ''' with CDec before it is passed.
    ''' </summary>
    Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, zero is accepted here, and the string itself is passed with the
    ''' Decimal type name without going through CDec.
    ''' </summary>
    Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' values must not be Nothing, since Count is read first. An empty list adds nothing, and the
    ''' entries are not checked for being numeric, unlike in SetWhere_Category_ID_IN_List2.
    ''' </summary>
    Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Item_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds a test for Item_ID being null and needs no input, so it always adds a criterion.
    ''' </summary>
    Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------

    Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        ' Plain _Equals without the trailing True that the Contains, StartsWith, EndsWith and
        ' EqualsNoCase setters pass.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub


    ''' <summary>
    ''' Differs from SetWhere_Name_TX_Equals only in the trailing True passed to AddCriteria.
    ''' </summary>
    Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        ' QueryOption picks the match: C is contains, E or empty is equals, SW is starts with, EW
        ' is ends with, and ENC is equals with the True flag. Any other code adds no criterion.
        ' Because VB compares a Nothing string as equal to String.Empty, a Nothing option also
        ' takes the E branch.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same rules as SetWhere_Item_ID_IN_List: a Nothing list throws on Count, an empty list adds
    ''' nothing, and the entries go in unchecked.
    ''' </summary>
    Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Name_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------

    Sub SetWhere_Desc_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        ' Plain equality on Desc_TX, without the trailing True flag.
        m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Sub SetWhere_Desc_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub


    ''' <summary>
    ''' Only the trailing True sets this apart from SetWhere_Desc_TX_Equals.
    ''' </summary>
    Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        ' Same QueryOption codes as SetWhere_Name_TX, applied to Desc_TX; an unknown code adds
        ' nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    Sub SetWhere_Desc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Desc_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Sub SetWhere_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Sub SetWhere_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------

    Sub SetWhere_Category_ID_Equals(ByVal value As String)
        ' As with Item_ID, a zero, blank or non-numeric Category_ID adds no criterion, so an
        ' unselected category leaves the query unfiltered.
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        ' The string is passed unconverted with the Decimal type name, and zero is allowed here,
        ' unlike in the Equals setter.
        m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Passes the strings through StaticInValues unchecked; SetWhere_Category_ID_IN_List2 is the
    ''' variant that drops non-numeric entries and builds the list text itself.
    ''' </summary>
    Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Category_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------

    Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        ' Zero, blank or non-numeric input adds nothing; any other value is compared as a Decimal
        ' after CDec.
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub

        m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count, and an empty one adds nothing.
    ''' </summary>
    Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Sub_Category_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------

    Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        ' Plain equality on Style_TX, without the trailing True flag.
        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub


    Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        ' Same option codes as SetWhere_Name_TX; an unknown code such as X adds no criterion.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same IN-list rules as the other StaticInValues setters: the list must not be Nothing, and an
    ''' empty list adds nothing.
    ''' </summary>
    Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Style_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------

    Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        ' Plain equality on Size_TX, without the trailing True flag.
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub


    Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub

        ' Same option codes as SetWhere_Name_TX, applied to Size_TX; a Nothing or empty option
        ' takes the E branch.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The list must not be Nothing, an empty list adds nothing, and the entries are not checked.
    ''' </summary>
    Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Size_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------

    Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        ' Follows the ID setters: non-numeric input or zero adds nothing, and other values are
        ' sent as a Decimal after CDec, so an input of 3 gives Ref_Unit_CD = 3.
        If value Is Nothing Then Exit Sub
        If value.Trim = String.Empty Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub

        m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

#End Region

End Class
