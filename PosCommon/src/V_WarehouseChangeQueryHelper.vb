' Builds WHERE criteria over item, pricing, cost, scale, tax and warehouse columns by adding them
' to the query the GalriVik.BaseQueryHelper base exposes as DataQuery and m_DataQuery. Each
' SetWhere method works in one of two ways: it calls m_DataQuery.AddCriteria with a column name,
' value, type name and operator, or it takes a criterion from NewQueryCriteria and fills in its
' fields. Calls made one after another stack up on the helper's query in call order. Most methods
' skip a Nothing, empty or blank value, so a caller can pass every search field and only the
' filled ones take effect. A few methods wrap criteria in parentheses, or match Item_ID through
' subqueries on VendorPartNo and UPC.
Imports GalriVik
''' <summary>
''' Declares no fields of its own; every method writes into the inherited query object, so the order
''' of calls is the order in which criteria are created.
''' </summary>
Public Class V_WarehouseChangeQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Restricts Item_ID to items listed in VendorPartNo for the given Vendor_ID whose VendorPartNo
    ''' row has Activ_YN = 'Y'; with Default_YN True it also requires Default_Vendor_YN = 'Y'.
    ''' Example: Vendor_ID 42 with Default_YN False gives a subquery with two sub-criteria,
    ''' Vendor_ID = 42 and Activ_YN = 'Y'; with True it has three.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_DefaultVendorPartNo(ByVal Vendor_ID As Integer, ByVal Default_YN As Boolean)


        ' The outer criterion comes from NewQueryCriteria and is not passed to any add call here,
        ' while the sub-criteria below are plain New objects attached only to its
        ' NameSubQueryCriteria list, so they filter the subquery rather than the main query.
        Dim CritItem_ID As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        CritItem_ID.colname = "Item_ID"
        CritItem_ID.op = DataqueryOps.InQuery

        ' NamedSubQuery holds the select text with no WHERE clause; the filters come only from the
        ' NameSubQueryCriteria entries added next.
        CritItem_ID.NamedSubQuery = "Select Item_ID from VendorPartNo"

        Dim Crit1 As New DataQueryCriteria
        Crit1.colname = "Vendor_ID"
        Crit1.op = DataqueryOps._Equals
        Crit1.value = Vendor_ID
        CritItem_ID.NameSubQueryCriteria.Add(Crit1)

        ' Only a True flag adds the default-vendor test; False leaves every matching row for that
        ' vendor eligible, default or not.
        If Default_YN Then
            Dim Crit2 As New DataQueryCriteria
            Crit2.colname = "Default_Vendor_YN"
            Crit2.op = DataqueryOps._Equals
            Crit2.value = "Y"
            CritItem_ID.NameSubQueryCriteria.Add(Crit2)
        End If


        ' The Activ_YN test is added whatever Default_YN is, so a VendorPartNo row with any other
        ' Activ_YN value does not qualify its item.
        Dim activcrit As New DataQueryCriteria
        activcrit.colname = "Activ_YN"
        activcrit.op = DataqueryOps._Equals
        activcrit.value = "Y"
        CritItem_ID.NameSubQueryCriteria.Add(activcrit)


    End Sub
    ''' <summary>
    ''' Matches TransmitToScale_YN equal to 'Y' or 'A' as one group: the first criterion opens a
    ''' parenthesis and carries _Or, the second closes it and carries _And. The parentheses keep the
    ''' OR from binding to criteria added by other calls.
    ''' </summary>
    Public Sub SetWhere_Transmit_To_Scale_YA()
        Dim Crit1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        Crit1.colname = "TransmitToScale_YN"
        Crit1.value = "Y"
        Crit1.op = DataqueryOps._Equals
        ' StartParen here and EndParen on Crit2 must stay paired; removing one would leave the
        ' generated group unbalanced.
        Crit1.StartParen = True
        Crit1.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

        Dim Crit2 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        Crit2.colname = "TransmitToScale_YN"
        Crit2.value = "A"
        Crit2.op = DataqueryOps._Equals
        Crit2.EndParen = True
        Crit2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
    End Sub
    ''' <summary>
    ''' Matches Warehouse_ID equal to value or a null Warehouse_ID, grouped in parentheses like the
    ''' scale flag pair above. The value is not checked, so a Nothing or empty argument still
    ''' produces both criteria, unlike SetWhere_Warehouse_ID_Equals, which requires a nonzero
    ''' number.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_EqualsorNull(ByVal value As String)

        Dim Crit1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        Crit1.colname = "Warehouse_ID"
        Crit1.value = value
        Crit1.op = DataqueryOps._Equals
        Crit1.StartParen = True
        Crit1.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

        Dim Crit2 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
        Crit2.colname = "Warehouse_ID"
        ' IsNull compares against no operand, so Crit2 leaves value unset.
        Crit2.op = DataqueryOps.IsNull
        Crit2.EndParen = True
        Crit2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
    End Sub
    ''' <summary>
    ''' Searches Style_TX with a small pattern syntax. A value wrapped in double quotes is matched
    ''' exactly, a leading % matches the end, a trailing % matches the start, and anything else is
    ''' split on spaces so each word gets its own Contains. Examples: "red" with its quotes gives
    ''' one _Equals on red; %coat gives EndsWith coat; coat% gives StartsWith coat; blue coat gives
    ''' two Contains criteria, blue and coat.
    ''' </summary>
    Public Sub SetWhere_Style_Search(ByVal value As String)

        ' Nothing is tested first so that value.Trim is never called on Nothing; a blank value
        ' adds no criteria at all.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Dim DefaultOP As DataqueryOps = DataqueryOps.Contains
            Dim valuelist As List(Of String) = New List(Of String)
            ' value is reassigned in trimmed form, so the Substring offsets below count from the
            ' first non-space character; the Trim calls repeated on the next lines change nothing
            ' further.
            value = value.Trim
            ' The Length > 1 test stops a lone double quote, which both starts and ends with a
            ' quote, from reaching Substring(1, -1); such a value falls through to the split
            ' branch as a single word.
            If value.Trim.StartsWith("""") AndAlso value.Trim.EndsWith("""") AndAlso value.Length > 1 Then
                valuelist.Add(value.Substring(1, value.Length - 2))
                DefaultOP = DataqueryOps._Equals
            ElseIf value.Trim.StartsWith("%") Then
                ' Drops only the first character; a value of just % leaves an empty string to
                ' match at the end.
                valuelist.Add(value.Substring(1, value.Length - 1))
                DefaultOP = DataqueryOps.EndsWith
            ElseIf value.Trim.EndsWith("%") Then
                valuelist.Add(value.Substring(0, value.Length - 1))
                DefaultOP = DataqueryOps.StartsWith
            Else
                ' String.Split with one space character returns an empty element for each extra
                ' space between words, and that element is searched like any other word.
                valuelist = value.Split(" ").ToList
            End If


            ' Each word becomes its own Style_TX criterion, passed with the same trailing True
            ' used by the other Contains, StartsWith and EndsWith calls in this class.
            For Each s As String In valuelist
                m_DataQuery.AddCriteria("Style_TX", s, "String", DefaultOP, True)
            Next

        End If

    End Sub
    ''' <summary>
    ''' Uses the same pattern syntax as SetWhere_Style_Search, but each word must match an item's
    ''' UPC_TX or its VendorPartNo. For each word it builds (Item_ID IN UPC subquery OR Item_ID IN
    ''' VendorPartNo subquery), and each subquery also requires Activ_YN = 'Y'. Example: 0123 456
    ''' gives two such groups, one per word, both using Contains.
    ''' </summary>
    Public Sub SetWhere_SKUorUPCorVendorPartNum_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Dim DefaultOP As DataqueryOps = DataqueryOps.Contains
            Dim valuelist As List(Of String) = New List(Of String)
            value = value.Trim
            If value.Trim.StartsWith("""") AndAlso value.Trim.EndsWith("""") AndAlso value.Length > 1 Then
                valuelist.Add(value.Substring(1, value.Length - 2))
                DefaultOP = DataqueryOps._Equals
            ElseIf value.Trim.StartsWith("%") Then
                valuelist.Add(value.Substring(1, value.Length - 1))
                DefaultOP = DataqueryOps.EndsWith
            ElseIf value.Trim.EndsWith("%") Then
                valuelist.Add(value.Substring(0, value.Length - 1))
                DefaultOP = DataqueryOps.StartsWith
            Else
                valuelist = value.Split(" ").ToList
            End If

            ' Both subquery criteria are rebuilt for every word, so n words produce 2n outer
            ' criteria and n parenthesised groups.
            For Each v As String In valuelist
                Dim CritItem_ID1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                CritItem_ID1.colname = "Item_ID"
                CritItem_ID1.op = DataqueryOps.InQuery
                CritItem_ID1.NamedSubQuery = "Select Item_ID from UPC"

                ' StartParen with _Or on the UPC test, and EndParen with _And on the VendorPartNo
                ' test below, form the per-word OR group.
                CritItem_ID1.StartParen = True
                CritItem_ID1.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

                Dim Crit1 As New DataQueryCriteria
                Crit1.colname = "UPC_TX"
                Crit1.value = v
                ' DefaultOP from the pattern parsing is shared by the UPC and vendor part tests,
                ' so a quoted value is an exact match in both subqueries.
                Crit1.op = DefaultOP
                CritItem_ID1.NameSubQueryCriteria.Add(Crit1)

                ' Only active UPC rows count here; an item whose matching UPC row is inactive can
                ' still qualify through the VendorPartNo subquery.
                Dim activcrit1 As New DataQueryCriteria
                activcrit1.colname = "Activ_YN"
                activcrit1.value = "Y"
                activcrit1.op = DataqueryOps._Equals
                CritItem_ID1.NameSubQueryCriteria.Add(activcrit1)

                Dim CritItem_ID As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                CritItem_ID.colname = "Item_ID"
                CritItem_ID.op = DataqueryOps.InQuery
                CritItem_ID.NamedSubQuery = "Select Item_ID from VendorPartNo"

                CritItem_ID.EndParen = True
                CritItem_ID.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

                Dim Crit2 As New DataQueryCriteria
                Crit2.colname = "VendorPartNo"
                Crit2.value = v
                Crit2.op = DefaultOP
                CritItem_ID.NameSubQueryCriteria.Add(Crit2)

                ' The vendor part subquery carries its own Activ_YN filter, independent of the one
                ' on the UPC subquery.
                Dim activcrit As New DataQueryCriteria
                activcrit.colname = "Activ_YN"
                activcrit.value = "Y"
                activcrit.op = DataqueryOps._Equals
                CritItem_ID.NameSubQueryCriteria.Add(activcrit)

            Next

        End If

    End Sub
    ''' <summary>
    ''' Searches Name_TX, Style_TX and Desc_TX together with the same pattern syntax as
    ''' SetWhere_Style_Search. For each word it adds (Name_TX op v OR Style_TX op v OR Desc_TX op
    ''' v). Example: steel pan produces two three-column groups, one for steel and one for pan.
    ''' </summary>
    Public Sub SetWhere_NameStyleDescription_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Dim DefaultOP As DataqueryOps = DataqueryOps.Contains
            Dim valuelist As List(Of String) = New List(Of String)
            value = value.Trim
            If value.Trim.StartsWith("""") AndAlso value.Trim.EndsWith("""") AndAlso value.Length > 1 Then
                valuelist.Add(value.Substring(1, value.Length - 2))
                DefaultOP = DataqueryOps._Equals
            ElseIf value.Trim.StartsWith("%") Then
                valuelist.Add(value.Substring(1, value.Length - 1))
                DefaultOP = DataqueryOps.EndsWith
            ElseIf value.Trim.EndsWith("%") Then
                valuelist.Add(value.Substring(0, value.Length - 1))
                DefaultOP = DataqueryOps.StartsWith
            Else
                valuelist = value.Split(" ").ToList
            End If

            For Each v As String In valuelist

                ' These criteria are filled field by field rather than through AddCriteria, so no
                ' data type string and no trailing flag are set on them.
                Dim crit1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                crit1.colname = "Name_TX"
                crit1.value = v
                crit1.op = DefaultOP
                crit1.StartParen = True
                crit1.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

                Dim crit2 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                crit2.colname = "Style_TX"
                crit2.value = v
                crit2.op = DefaultOP
                ' The middle criterion carries _Or and no parenthesis, so it stays inside the
                ' group that crit1 opens.
                crit2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

                Dim crit3 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                crit3.colname = "Desc_TX"
                crit3.value = v
                crit3.op = DefaultOP
                ' EndParen closes this word's three-column group before the next word's group
                ' opens; _And is the condition this last criterion carries.
                crit3.EndParen = True
                crit3.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

            Next

        End If

    End Sub
    ''' <summary>
    ''' Restricts Item_ID to a literal list built from idList. Each entry is parsed as a Decimal
    ''' with invariant culture, entries that fail to parse are skipped, and the rest are joined with
    ''' comma and space into NamedSubQuery. Example: {"12", "abc", "1,000"} gives 12, 1000. idList
    ''' must not be Nothing, because Count is read first.
    ''' </summary>
    Public Sub SetWhere_Item_ID_In_List(ByVal idList As List(Of String))

        ' An empty list adds no criterion at all, which leaves Item_ID unrestricted rather than
        ' matching nothing.
        If idList.Count > 0 Then

            Dim CritItem_ID As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            CritItem_ID.colname = "Item_ID"
            CritItem_ID.op = DataqueryOps.InQuery

            Dim namedSubQuery As String = String.Empty
            For Each s As String In idList
                Dim idValue As Decimal
                ' Writing back the parsed number instead of the raw text means only digits, a sign
                ' and a decimal point reach the list; NumberStyles.Number also accepts surrounding
                ' spaces and grouping commas, and the invariant ToString drops the commas.
                If Not Decimal.TryParse(s, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, idValue) Then Continue For
                ' The separator goes before every entry except the first, so the text never ends
                ' with a comma.
                If namedSubQuery <> String.Empty Then namedSubQuery += ", "
                ' Invariant formatting writes a point as the decimal separator whatever the
                ' current culture, and Decimal keeps its scale, so an entry of 7.50 stays 7.50.
                namedSubQuery += idValue.ToString(Globalization.CultureInfo.InvariantCulture)
            Next
            ' When every entry fails to parse, NULL is used so the criterion still gets a
            ' non-empty list instead of an empty one.
            If namedSubQuery = String.Empty Then namedSubQuery = "NULL"
            CritItem_ID.NamedSubQuery = namedSubQuery


            ' _And is the condition this single criterion carries; no parentheses are set because
            ' there is only one test.
            CritItem_ID.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And


        End If

    End Sub
    ''' <summary>
    ''' Adds Item_ID = value only for a numeric, nonzero string. IsNumeric gates the conversions,
    ''' CDbl screens out zero and CDec converts the rest, so 0 or 0.00 adds nothing and 12.5 is sent
    ''' as the Decimal 12.5.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Zero works as the no-filter value, so an Item_ID of exactly zero is not matched
            ' through this method.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Unlike the Equals form, the string is passed unconverted and zero is accepted, so 0 adds
    ''' Item_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Has no input to check, so each call adds one more null test on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds Name_TX = value exactly as passed; Trim is used only for the blank check, so " pan " is
    ''' sent with its spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a Contains test on Name_TX; the trailing True is what separates these pattern calls
    ''' from the plain Equals call above.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds a StartsWith test on Name_TX, with the same skip rule for Nothing, empty or blank
    ''' input.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds an EndsWith test on Name_TX; the value is not stripped of % or quotes, unlike the
    ''' pattern parsing in the search methods.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator as SetWhere_Name_TX_Equals plus the trailing True flag, which is the whole
    ''' difference between the two.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the operator from QueryOption: C, SW and EW pass True, E or an empty option uses
    ''' plain equals, ENC uses equals with True, and any other code adds nothing. A Nothing
    ''' QueryOption compares equal to String.Empty under the VB = operator, so it lands in the E
    ''' branch.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                'SQL '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Calls AddCriteria unconditionally with an empty value, since an IsNull test has no operand.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Exact Desc_TX match on the untrimmed value; Nothing, empty or whitespace-only input leaves
    ''' the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Desc_TX Contains; like every single-column helper here, it adds at most one criterion per
    ''' call.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Desc_TX StartsWith, passing the trailing True as the other pattern operators do; blank input
    ''' is skipped.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Desc_TX EndsWith; a value such as %abc is passed with its % intact.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Desc_TX equality with the trailing True, the same call the ENC option of SetWhere_Desc_TX
    ''' makes.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Applies the SetWhere_Name_TX option codes to Desc_TX; an unrecognized code such as X adds no
    ''' criterion, so a misspelled option leaves this column unfiltered.
    ''' </summary>
    Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a Desc_TX null test; nothing is checked first, so repeated calls add repeated criteria.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Exact Style_TX match on the raw string; unlike SetWhere_Style_Search, quotes and % are not
    ''' interpreted here.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' One Contains on the whole value; SetWhere_Style_Search instead splits on spaces and adds one
    ''' Contains per word.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Style_TX StartsWith on the whole value, as passed; nothing is stripped from it first.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Style_TX EndsWith on the whole value as passed, skipped when the value is blank.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Style_TX equality carrying the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Style_TX; with option E and value a b, the whole string including the
    ''' space is compared, unlike the word split of SetWhere_Style_Search.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Style_TX, added on every call without any input check.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Size_TX equality; the trimmed copy is used only for the emptiness test and is not what gets
    ''' sent.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Size_TX Contains with the trailing True; Nothing or blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Size_TX StartsWith with the trailing True; Nothing or blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Size_TX EndsWith with the trailing True; Nothing or blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Size_TX equality plus the trailing True, the same call option ENC makes below.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Size_TX; the value check runs before the option check, so a blank value
    ''' adds nothing whatever the option.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Size_TX with no input to validate.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Color_ID = value for numeric nonzero input only; 0 is treated as no filter and 7 is sent as
    ''' the Decimal 7.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Color_ID &gt; value with the string passed as is; zero is allowed here, unlike in the Equals
    ''' form.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Color_ID, typed Decimal, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mfg_ID equality after IsNumeric and a nonzero check; non-numeric text such as abc is ignored
    ''' rather than raising an error.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Mfg_ID GreaterThan; the numeric string goes to AddCriteria without CDec conversion.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Mfg_ID with the Decimal type name.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Ref_Item_CD is handled as a String column here, while Ref_Unit_CD further down is handled as
    ''' Decimal; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Ref_Item_CD Contains with the trailing True, skipped for Nothing or blank input.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Ref_Item_CD StartsWith with the trailing True, skipped for Nothing or blank input.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ref_Item_CD EndsWith with the trailing True, skipped for Nothing or blank input.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ref_Item_CD equality with the trailing True, matching option ENC.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' QueryOption dispatch for Ref_Item_CD, with the same codes and the same no-op for unknown
    ''' codes as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Image_Url_TX equality on the value as passed; surrounding spaces are kept.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Image_Url_TX Contains with the trailing True; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Image_Url_TX StartsWith with the trailing True; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Image_Url_TX EndsWith with the trailing True; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Image_Url_TX equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Image_Url_TX; a Nothing option behaves as E because VB string equality
    ''' treats Nothing as empty.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Image_Url_TX, added without any check.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Tax_YN equality on the value as given; the value is not upper-cased or trimmed before
    ''' sending.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Tax_YN Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Tax_YN StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Tax_YN EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Tax_YN equality with the trailing True, the only difference from the plain Equals helper.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Tax_YN; the blank-value check comes first, then the option decides the
    ''' operator.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Tax_YN, added on every call.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Fract_YN equality; Nothing, empty or whitespace-only input leaves the query as it was.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Fract_YN Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Fract_YN StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Fract_YN EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Fract_YN equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Fract_YN; codes other than C, E, SW, EW, ENC or empty add no criterion.
    ''' </summary>
    Public Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Fract_YN, with no input check.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Prompt_For_Price_YN equality on the untrimmed value; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Prompt_For_Price_YN Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prompt_For_Price_YN StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Prompt_For_Price_YN EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Prompt_For_Price_YN equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Prompt_For_Price_YN; an empty option string selects plain equality
    ''' through the E branch.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Prompt_For_Price_YN, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' POS_Discountable_YN equality on the value as passed; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' POS_Discountable_YN Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' POS_Discountable_YN StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' POS_Discountable_YN EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' POS_Discountable_YN equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for POS_Discountable_YN; at most one criterion is added whichever branch
    ''' runs.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on POS_Discountable_YN, with no input to check.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Variable_Weight_YN equality; the blank check trims, but the untrimmed value is what is sent.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Variable_Weight_YN Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Variable_Weight_YN StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Variable_Weight_YN EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Variable_Weight_YN equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Variable_Weight_YN; the option is compared as given, so extra spaces
    ''' around a code such as " C" match no branch.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Variable_Weight_YN, added on every call.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IsNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Food_Stamps_YN equality on the value as given; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Food_Stamps_YN Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Food_Stamps_YN StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Food_Stamps_YN EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Food_Stamps_YN equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Food_Stamps_YN, with the same code table as SetWhere_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Food_Stamps_YN, with no input check.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Rain_Check_YN equality; Nothing, empty or blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Rain_Check_YN Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Rain_Check_YN StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Rain_Check_YN EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Rain_Check_YN equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Rain_Check_YN; unknown codes fall through every ElseIf and add nothing.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Rain_Check_YN, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Creat_BY equality on the untrimmed value; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Creat_BY Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Creat_BY StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Creat_BY EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Creat_BY equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Creat_BY; a Nothing option is taken as E.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Creat_BY, with no input to check.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Creat_DT equality for text that IsDate accepts, converted with CDate; TruncDate is not set
    ''' here, unlike the Range and DateTrunc forms, and unparseable text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Two-argument form that always truncates, by passing True to the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' With a usable start date, adds Creat_DT Between start and end when both parse, or Creat_DT =
    ''' start when only the start parses. A blank start adds nothing even if the end is valid, and a
    ''' Nothing or unparseable end such as n/a turns the range into a single-day equality.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        ' The start value gates the whole method; only after this check does the end value matter.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' IsDate returns False for a Nothing end value, so a missing end falls to the equality
            ' branch instead of failing in CDate.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                ' This criterion is taken from NewQueryCriteria and filled in place; Endvalue
                ' carries the upper bound for Between.
                Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Crit.colname = "Creat_DT"
                Crit.value = CDate(StartValue)
                Crit.Endvalue = CDate(EndValue)
                Crit.op = DataqueryOps.Between
                Crit.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then

                ' Here DataType is set to DateTime, which the Between branch above leaves unset;
                ' both branches pass TruncDateField through.
                Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Crit.colname = "Creat_DT"
                Crit.value = CDate(StartValue)
                Crit.op = DataqueryOps._Equals
                Crit.TruncDate = TruncDateField
                Crit.DataType = "DateTime"

            End If

        End If

    End Sub
    ''' <summary>
    ''' Creat_DT equality with TruncDate forced to True, the same as the Range method given a start
    ''' and an unusable end.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then

            Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Crit.colname = "Creat_DT"
            Crit.value = CDate(value)
            Crit.op = DataqueryOps._Equals
            Crit.TruncDate = True
            Crit.DataType = "DateTime"

        End If

    End Sub
    ''' <summary>
    ''' Takes a Date, so there is no parsing or blank check; the value goes straight to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Null test on Creat_DT, with the DateTime type name.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mod_BY equality on the value as given; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Mod_BY Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Mod_BY StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Mod_BY EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Mod_BY equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Mod_BY, with the code table shared by every text column in this class.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Mod_BY, added on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mod_DT equality for text accepted by IsDate; no TruncDate is set, so the time part of the
    ''' parsed value takes part in the comparison as given.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Shortcut that calls the three-argument Mod_DT range with truncation on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same rules as the Creat_DT range: Between when both ends parse, equality on the start when
    ''' only the start parses, and nothing when the start is blank.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' Both ends must pass IsDate for Between; a valid end with an unparseable start adds
            ' nothing, because the ElseIf also needs the start.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Crit.colname = "Mod_DT"
                Crit.value = CDate(StartValue)
                Crit.Endvalue = CDate(EndValue)
                Crit.op = DataqueryOps.Between
                Crit.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then

                ' Fallback equality sets DataType to DateTime and keeps the caller's truncation
                ' choice.
                Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Crit.colname = "Mod_DT"
                Crit.value = CDate(StartValue)
                Crit.op = DataqueryOps._Equals
                Crit.TruncDate = TruncDateField
                Crit.DataType = "DateTime"

            End If

        End If

    End Sub
    ''' <summary>
    ''' Mod_DT equality with truncation always on and DataType set, for one-date searches.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then

            Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Crit.colname = "Mod_DT"
            Crit.value = CDate(value)
            Crit.op = DataqueryOps._Equals
            Crit.TruncDate = True
            Crit.DataType = "DateTime"

        End If

    End Sub
    ''' <summary>
    ''' Mod_DT greater than a Date argument; no validation is needed because the parameter is
    ''' already typed.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Null test on Mod_DT, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Activ_YN equality on the main query's column; the subquery methods above filter Activ_YN on
    ''' VendorPartNo and UPC separately.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Activ_YN Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Activ_YN StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Activ_YN EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Activ_YN equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Activ_YN; a blank value adds nothing even with a valid option.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Activ_YN, with no input check.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' UPC_TX equality on a column of the main query, unlike
    ''' SetWhere_SKUorUPCorVendorPartNum_Contains, which searches the UPC rows through a subquery.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' UPC_TX Contains on the whole value, with no word split and no quote or % handling.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' UPC_TX StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' UPC_TX EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' UPC_TX equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for UPC_TX; digits are sent as text because the column is typed String here.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on UPC_TX, added on every call.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Color equality as a String column, separate from the Decimal Color_ID helpers above.
    ''' </summary>
    Public Sub SetWhere_Color_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Color Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Color_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Color StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Color_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Color EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Color_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Color equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Color_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Color; unknown option codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Color(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Color, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Color_IsNull()
        m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' ItemType equality on the untrimmed value; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_ItemType_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' ItemType Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_ItemType_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' ItemType StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_ItemType_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' ItemType EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_ItemType_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' ItemType equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_ItemType_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for ItemType; E and an empty option give the plain equality call without
    ''' True.
    ''' </summary>
    Public Sub SetWhere_ItemType(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on ItemType, with no input to check.
    ''' </summary>
    Public Sub SetWhere_ItemType_IsNull()
        m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Start_Time_DT equality for IsDate-valid text; no truncation is requested, unlike the
    ''' DateTrunc form.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Start_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Two-argument Start_Time_DT range that passes True for truncation.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Start_Time_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Start_Time_DT range: Between when both ends parse, otherwise equality on the start, and
    ''' nothing when the start is blank.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' A blank or unparseable end is not an error; it narrows the search to the start date
            ' alone.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Crit.colname = "Start_Time_DT"
                Crit.value = CDate(StartValue)
                Crit.Endvalue = CDate(EndValue)
                Crit.op = DataqueryOps.Between
                Crit.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then

                ' Equality fallback with DataType set, keeping the caller's truncation flag.
                Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Crit.colname = "Start_Time_DT"
                Crit.value = CDate(StartValue)
                Crit.op = DataqueryOps._Equals
                Crit.TruncDate = TruncDateField
                Crit.DataType = "DateTime"

            End If

        End If

    End Sub
    ''' <summary>
    ''' Start_Time_DT equality with truncation forced on and DataType set to DateTime.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_DateTrunc(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then

            Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Crit.colname = "Start_Time_DT"
            Crit.value = CDate(value)
            Crit.op = DataqueryOps._Equals
            Crit.TruncDate = True
            Crit.DataType = "DateTime"

        End If

    End Sub
    ''' <summary>
    ''' Start_Time_DT greater than an already-typed Date, added without checks.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Null test on Start_Time_DT, added on every call.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_IsNull()
        m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' NewPrice equality for numeric nonzero text; a price of 0 is treated as no filter, and 3.99
    ''' is sent as the Decimal 3.99.
    ''' </summary>
    Public Sub SetWhere_NewPrice_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("NewPrice", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' NewPrice greater than the raw numeric string; 0 is allowed and adds NewPrice &gt; 0.
    ''' </summary>
    Public Sub SetWhere_NewPrice_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("NewPrice", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on NewPrice with the Decimal type name.
    ''' </summary>
    Public Sub SetWhere_NewPrice_IsNull()
        m_DataQuery.AddCriteria("NewPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' PriceStore equality for numeric nonzero text, converted with CDec after the CDbl zero check.
    ''' </summary>
    Public Sub SetWhere_PriceStore_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("PriceStore", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' PriceStore greater than the unconverted numeric string.
    ''' </summary>
    Public Sub SetWhere_PriceStore_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("PriceStore", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on PriceStore, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_PriceStore_IsNull()
        m_DataQuery.AddCriteria("PriceStore", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Custom equality on the value as given; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Custom_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Custom Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Custom_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Custom StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Custom_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Custom EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Custom_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Custom equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Custom_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Custom; a Nothing option falls into the E branch.
    ''' </summary>
    Public Sub SetWhere_Custom(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Custom, with no input check.
    ''' </summary>
    Public Sub SetWhere_Custom_IsNull()
        m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Ref_Custom_ID equality for numeric nonzero text; 0 and non-numeric text both add nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Ref_Custom_ID greater than the raw numeric string, with zero permitted.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Ref_Custom_ID, typed Decimal.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Ref_Unit_CD is treated as a number here, so a value such as EA fails IsNumeric and adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Ref_Unit_CD greater than the numeric string as passed.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Ref_Unit_CD with the Decimal type name.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unit_Name_TX equality on the untrimmed value; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unit_Name_TX Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Unit_Name_TX StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Unit_Name_TX EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Unit_Name_TX equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Unit_Name_TX; at most one criterion is added per call.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Unit_Name_TX, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Deposit_Item_ID equality for numeric nonzero input; 0 means no deposit filter rather than a
    ''' search for zero.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Deposit_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Deposit_Item_ID greater than the raw numeric string; 0 adds Deposit_Item_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Deposit_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Deposit_Item_ID, with no input check.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Tax1_ID equality for numeric nonzero input, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Tax1_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Tax1_ID greater than the unconverted numeric string.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Tax1_ID, typed Decimal.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_IsNull()
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Tax2_ID equality for numeric nonzero input; non-numeric text is silently ignored.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Tax2_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Tax2_ID greater than the numeric string as given, zero included.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Tax2_ID, added on every call.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_IsNull()
        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Tax3_ID equality for numeric nonzero input, following the same rules as the other tax IDs.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Tax3_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Tax3_ID greater than the raw numeric string.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Tax3_ID with the Decimal type name.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_IsNull()
        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' VendorPartNo equality on a column of the main query, not through the VendorPartNo subquery
    ''' used by the search methods above.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' VendorPartNo Contains on the whole value, with no quote or % parsing.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' VendorPartNo StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' VendorPartNo EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' VendorPartNo equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for VendorPartNo; codes outside the table add no criterion.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on VendorPartNo, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IsNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Cost_Start_Time_DT equality for IsDate-valid text, with no truncation flag set.
    ''' </summary>
    Public Sub SetWhere_Cost_Start_Time_DT_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Cost_Start_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Two-argument Cost_Start_Time_DT range with truncation turned on.
    ''' </summary>
    Public Sub SetWhere_Cost_Start_Time_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Cost_Start_Time_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Cost_Start_Time_DT range: Between both dates, equality on the start alone, or nothing for a
    ''' blank start.
    ''' </summary>
    Public Sub SetWhere_Cost_Start_Time_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' Between is used only when both strings pass IsDate; Nothing as the end fails IsDate
            ' and selects the equality branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Crit.colname = "Cost_Start_Time_DT"
                Crit.value = CDate(StartValue)
                Crit.Endvalue = CDate(EndValue)
                Crit.op = DataqueryOps.Between
                Crit.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then

                ' Single-date fallback sets DataType explicitly and passes the caller's truncation
                ' choice through.
                Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Crit.colname = "Cost_Start_Time_DT"
                Crit.value = CDate(StartValue)
                Crit.op = DataqueryOps._Equals
                Crit.TruncDate = TruncDateField
                Crit.DataType = "DateTime"

            End If

        End If

    End Sub
    ''' <summary>
    ''' Cost_Start_Time_DT equality with truncation always on.
    ''' </summary>
    Public Sub SetWhere_Cost_Start_Time_DT_DateTrunc(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then

            Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Crit.colname = "Cost_Start_Time_DT"
            Crit.value = CDate(value)
            Crit.op = DataqueryOps._Equals
            Crit.TruncDate = True
            Crit.DataType = "DateTime"

        End If

    End Sub
    ''' <summary>
    ''' Cost_Start_Time_DT greater than a typed Date, with no blank or parse check.
    ''' </summary>
    Public Sub SetWhere_Cost_Start_Time_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Cost_Start_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Null test on Cost_Start_Time_DT, added every call.
    ''' </summary>
    Public Sub SetWhere_Cost_Start_Time_DT_IsNull()
        m_DataQuery.AddCriteria("Cost_Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' NewCost equality for numeric nonzero input; 0 leaves the query unfiltered on NewCost.
    ''' </summary>
    Public Sub SetWhere_NewCost_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("NewCost", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' NewCost greater than the raw numeric string; zero is accepted.
    ''' </summary>
    Public Sub SetWhere_NewCost_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("NewCost", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on NewCost with the Decimal type name.
    ''' </summary>
    Public Sub SetWhere_NewCost_IsNull()
        m_DataQuery.AddCriteria("NewCost", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Category_ID equality for numeric nonzero input; 0 is treated as no category chosen.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Category_ID greater than the numeric string as passed.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Category_ID, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Sub_Category_ID equality for numeric nonzero input, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sub_Category_ID greater than the unconverted numeric string.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Sub_Category_ID, typed Decimal.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Dept_ID equality for numeric nonzero input; 0 adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Dept_ID greater than the raw numeric string, zero allowed.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Dept_ID, with no input to check.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Discontinued_YN equality on the untrimmed value; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Discontinued_YN Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Discontinued_YN StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Discontinued_YN EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Discontinued_YN equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Discontinued_YN; a Nothing option is handled as E.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Discontinued_YN, added on every call.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IsNull()
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Single TransmitToScale_YN equality; SetWhere_Transmit_To_Scale_YA covers the Y or A pair in
    ''' one group.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' TransmitToScale_YN Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' TransmitToScale_YN StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' TransmitToScale_YN EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' TransmitToScale_YN equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for TransmitToScale_YN; unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on TransmitToScale_YN, with no input check.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IsNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' CalculateQtyFromPrice_YN equality on the value as given; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' CalculateQtyFromPrice_YN Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' CalculateQtyFromPrice_YN StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' CalculateQtyFromPrice_YN EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' CalculateQtyFromPrice_YN equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for CalculateQtyFromPrice_YN; an empty option gives plain equality.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on CalculateQtyFromPrice_YN, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNull()
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' SendSpecialPrices_YN equality on the untrimmed value; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' SendSpecialPrices_YN Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' SendSpecialPrices_YN StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' SendSpecialPrices_YN EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' SendSpecialPrices_YN equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for SendSpecialPrices_YN; the value check comes first, then the option picks
    ''' the operator.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on SendSpecialPrices_YN, with no input to check.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' PLU_TX equality as text; leading zeros in a value such as 0042 are kept because no numeric
    ''' conversion happens.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' PLU_TX Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' PLU_TX StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' PLU_TX EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' PLU_TX equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for PLU_TX; unrecognized codes leave the query unchanged.
    ''' </summary>
    Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on PLU_TX, added on every call.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Override_Desc_YN equality on the value as given; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Override_Desc_YN Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Override_Desc_YN StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Override_Desc_YN EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Override_Desc_YN equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Override_Desc_YN; a Nothing option behaves as E.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Override_Desc_YN, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IsNull()
        m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Scale_Desc_TX equality on the untrimmed value; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Scale_Desc_TX Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Scale_Desc_TX StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Scale_Desc_TX EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Scale_Desc_TX equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Scale_Desc_TX; at most one criterion per call.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Scale_Desc_TX, with no input check.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Wrapped_Tare_Wght_NR equality for numeric nonzero input; a tare of 0 cannot be matched here
    ''' and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Wrapped_Tare_Wght_NR greater than the raw numeric string; 0 adds a greater-than-zero test.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Wrapped_Tare_Wght_NR, typed Decimal.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unwrapped_Tare_Wght_NR equality for numeric nonzero input, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Unwrapped_Tare_Wght_NR greater than the unconverted numeric string.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Unwrapped_Tare_Wght_NR, added on every call.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Ingredients_TX equality on the value as given; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Ingredients_TX Contains on the whole phrase, with no word split; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Ingredients_TX StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ingredients_TX EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ingredients_TX equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Ingredients_TX; unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Ingredients_TX, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNull()
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Ingredients_ID equality for numeric nonzero input; 0 is treated as no filter.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Ingredients_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Ingredients_ID greater than the raw numeric string.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ingredients_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Ingredients_ID with the Decimal type name.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IsNull()
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Shelf_Life_TX equality as text; a value such as 30 is compared as a string, not a number.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Shelf_Life_TX Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Shelf_Life_TX StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Shelf_Life_TX EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Shelf_Life_TX equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Shelf_Life_TX; a Nothing option lands in the E branch.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Shelf_Life_TX, with no input check.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Dept_Num_ID equality for numeric nonzero input, separate from the Dept_ID helpers.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Dept_Num_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Dept_Num_ID greater than the numeric string as passed, zero allowed.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_Num_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Dept_Num_ID, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Product_Life_TX equality on the untrimmed value; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Product_Life_TX Contains with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Product_Life_TX StartsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Product_Life_TX EndsWith with the trailing True, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Product_Life_TX equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option dispatch for Product_Life_TX; E and an empty option give the plain equality call.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Contains, True)
                'SQL like '%value%'
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
                'SQL = 'value'
            ElseIf QueryOption = "SW" Then 'StartsWith
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.StartsWith, True)
                'SQL like 'value%'
            ElseIf QueryOption = "EW" Then 'EndsWith
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.EndsWith, True)
                'SQL like '%value'
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals NoCase
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
                'SQL =* 'value'
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Product_Life_TX, added on every call.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Target_Margin_NR equality for numeric nonzero input; 25.5 is sent as the Decimal 25.5 and 0
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Target_Margin_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Target_Margin_NR greater than the raw numeric string, so a negative value such as -5 is
    ''' passed through as text.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Target_Margin_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Target_Margin_NR, typed Decimal.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_IsNull()
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Min_Qty_NR equality for numeric nonzero input; a minimum of 0 is not searchable through this
    ''' method.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Min_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Min_Qty_NR greater than the unconverted numeric string, zero accepted.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Min_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Min_Qty_NR, with no input check.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Max_Qty_NR equality for numeric nonzero input, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Max_Qty_NR_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Max_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Max_Qty_NR greater than the raw numeric string.
    ''' </summary>
    Public Sub SetWhere_Max_Qty_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Max_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Max_Qty_NR, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Max_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Max_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Warehouse_ID equality for numeric nonzero input only; SetWhere_Warehouse_ID_EqualsorNull
    ''' also admits null warehouses and does not check its value.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Warehouse_ID greater than the numeric string as passed.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Warehouse_ID, matching only the null half of
    ''' SetWhere_Warehouse_ID_EqualsorNull.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Min_Max_ID equality for numeric nonzero input; 0 adds nothing.
    ''' </summary>
    Public Sub SetWhere_Min_Max_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Min_Max_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Min_Max_ID greater than the raw numeric string, zero allowed.
    ''' </summary>
    Public Sub SetWhere_Min_Max_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Min_Max_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Min_Max_ID with the Decimal type name.
    ''' </summary>
    Public Sub SetWhere_Min_Max_ID_IsNull()
        m_DataQuery.AddCriteria("Min_Max_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Inventory equality for numeric nonzero input, so a search for zero stock adds no criterion;
    ''' -3 passes the check and is sent as the Decimal -3.
    ''' </summary>
    Public Sub SetWhere_Inventory_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Inventory", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Inventory greater than the unconverted string; 0 gives Inventory &gt; 0, the way to find
    ''' positive stock.
    ''' </summary>
    Public Sub SetWhere_Inventory_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Inventory, added on every call.
    ''' </summary>
    Public Sub SetWhere_Inventory_IsNull()
        m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Case_Qty_NR equality for numeric nonzero input, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Case_Qty_NR greater than the raw numeric string.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Case_Qty_NR, with no input check.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Amnt_NR equality for numeric nonzero input; IsNumeric rejects text such as abc before CDbl
    ''' could fail on it.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Amnt_NR greater than the numeric string as passed, with zero permitted.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Null test on Amnt_NR, typed Decimal and added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
End Class
