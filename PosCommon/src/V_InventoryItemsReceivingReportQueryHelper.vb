''' <summary>
''' Turns caller-supplied filter values into criteria on the inherited m_DataQuery for rows
''' describing received inventory items, with one family of SetWhere methods per column. Each setter
''' checks its input first and quietly adds nothing when the value is Nothing, blank, non-numeric or
''' not a date, so callers can pass raw form text to any setters in any order before the query runs.
''' Numeric columns are tagged "Decimal", text columns "String" and the receive date "DateTime".
''' Combined string setters pick an operator from a short option code. List, range and
''' date-truncated setters fill an object returned by NewQueryCriteria instead of calling
''' AddCriteria, so the handling of that object is left to the base query.
''' </summary>
Public Class V_InventoryItemsReceivingReportQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Adds an equality filter on Vendor_ID only for non-blank numeric text that is not zero,
    ''' converting it with CDec so the criterion carries a Decimal. Example: "42" adds Vendor_ID
    ''' equal to 42, while "0", "abc", "   " or Nothing add nothing, so zero can never be matched
    ''' through this setter.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        ' AndAlso short-circuits left to right: Trim is never called on Nothing, and CDbl only
        ' runs on text that IsNumeric already accepted, so conversion cannot throw here.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the equals setter, zero passes the checks, and the original string rather than a
    ''' converted number is handed to AddCriteria with the "Decimal" tag. Example: "0" adds a
    ''' GreaterThan criterion whose value is the text "0"; "x" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion from the caller's list. An empty list adds nothing, and a Nothing
    ''' list throws on values.Count because the list itself is never null-checked.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The object comes from the DataQuery property's NewQueryCriteria, not from
            ' AddCriteria; column, operator and values are set on it directly and no data type tag
            ' is assigned here.
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Vendor_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values

        End If
    End Sub
    ''' <summary>
    ''' Needs no input; String.Empty only fills AddCriteria's value argument while the IsNull
    ''' operator does the filtering. Every call adds a criterion, and calling both IsNull and
    ''' IsNotNull on one column adds both.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Counterpart of the IsNull setter with the same empty value argument and "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match passed without the trailing flag. The blank test trims, but the untrimmed value
    ''' is what gets stored, so " abc " keeps its spaces.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
    ''' argument, which the plain equals setter leaves out.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard as the other text setters: Nothing, empty or whitespace-only text adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as Vendor_Name_TX_Equals; the trailing True is the only
    ''' difference between the two calls.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from QueryOption: "C", "E", "SW", "EW" or "ENC". A blank or Nothing
    ''' value returns before the option is examined, and an option matching none of the branches
    ''' adds nothing. Example: ("abc", "SW") adds StartsWith with the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'equals
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'equals no case
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on the vendor name text; the list values go in as given, with no trimming or blank
    ''' filtering of individual entries.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Vendor_Name_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Vendor_Name_TX with no input validation, since there is no input.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Flagless exact match on Color_Name_TX; whitespace-only input is rejected but surrounding
    ''' spaces on real input are kept.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the colour name with the True flag shared by the pattern setters.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Color_Name_TX; Nothing or blank text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Color_Name_TX with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator as the colour Equals setter, distinguished only by the True flag.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option dispatch as the vendor-name version: "C", "E" or empty, "SW", "EW", "ENC";
    ''' unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'equals
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'equals no case
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Empty list adds nothing; a Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Color_Name_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on the colour name; no value is needed.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Color_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Amnt_Nr equality follows the numeric equals rule: non-blank, numeric and non-zero. Example:
    ''' "12.50" adds Amnt_Nr equal to 12.5 as a Decimal, while "0" or "0.00" adds nothing because
    ''' CDbl gives 0.
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Amnt_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and negatives that IsNumeric allows; the raw string, not a Decimal, is passed
    ''' with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The IN criterion receives the strings unchanged; nothing here checks that each entry is
    ''' numeric.
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Amnt_Nr"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values

        End If
    End Sub
    ''' <summary>
    ''' Null test on Amnt_Nr; no input to validate.
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_IsNull()
        m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amnt_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Requires text that IsDate accepts, converts it with CDate and adds an equality with no
    ''' TruncDate setting, unlike the DateTrunc setter below. Unparsable or blank text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Inventory_Receive_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument overload that forwards to the three-argument version with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Inventory_Receive_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue decides whether anything is added: blank or Nothing start adds nothing. If both
    ''' start and end parse as dates a Between criterion is built; if only the start parses, an
    ''' equality on the start date is built instead; if the start does not parse, nothing is added.
    ''' Example: a valid start with an empty end gives a single-date equality.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' EndValue is checked only through IsDate, with no separate blank test, so an
            ' unparsable end drops through to the next branch instead of raising.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim Criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Criteria.colname = "Inventory_Receive_DT"
                Criteria.value = CDate(StartValue)
                Criteria.Endvalue = CDate(EndValue)
                Criteria.op = GalriVik.DataqueryOps.Between
                ' The caller's flag decides truncation in both branches, so the two-argument
                ' overload always truncates.
                Criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim Criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Criteria.colname = "Inventory_Receive_DT"
                Criteria.value = CDate(StartValue)
                Criteria.op = GalriVik.DataqueryOps._Equals
                Criteria.TruncDate = TruncDateField
                ' This branch sets DataType explicitly; the Between branch above leaves DataType
                ' as NewQueryCriteria returned it.
                Criteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a single-date equality with TruncDate forced True, through NewQueryCriteria rather
    ''' than AddCriteria; the guards match the plain date equals setter.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim Criteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Criteria.colname = "Inventory_Receive_DT"
            Criteria.value = CDate(value)
            Criteria.op = GalriVik.DataqueryOps._Equals
            Criteria.TruncDate = True
            Criteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date instead of text, so no parsing or blank check happens and every call adds a
    ''' GreaterThan criterion.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Inventory_Receive_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Same as the GreaterThan date setter but with LessThan; calling both gives an open range with
    ''' bounds chosen by the caller.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Inventory_Receive_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on the receive date; String.Empty only fills the value argument.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_DT_IsNull()
        m_DataQuery.AddCriteria("Inventory_Receive_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Inventory_Receive_DT_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Receive_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Flagless exact match on UPC_TX. The value is stored as text, so leading zeros in a code are
    ''' kept as typed.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on UPC_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on UPC_TX; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on UPC_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same _Equals operator as the UPC Equals setter, differing only by the True flag.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-driven UPC filter with the same codes as the other combined setters; unmatched codes
    ''' add nothing.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'equals
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'equals no case
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on UPC_TX; an empty list adds nothing and a Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "UPC_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Item_ID equality uses the numeric rule: "7" adds 7 as a Decimal, "0" adds nothing, and
    ''' non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed and the raw text is passed with the "Decimal" tag; only IsNumeric guards the
    ''' content.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Item_ID; entries are not validated as numbers, and the list is passed as given.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Item_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values

        End If
    End Sub
    ''' <summary>
    ''' Null test on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Name_TX without the trailing flag; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Name_TX equality carrying the True flag, unlike Name_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption like the other combined setters; Nothing or empty option means
    ''' flagless equals.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'equals
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'equals no case
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Empty list adds nothing; a Nothing list throws before any criterion is created.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Name_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Size_TX; the stored value is untrimmed even though the blank test trims.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Size_TX equality with the True flag; otherwise the same as Size_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Size_TX; for example ("M", "C") adds a Contains criterion with the
    ''' True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'equals
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'equals no case
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Size_TX from the caller's list.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Size_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Style_TX without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Style_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Style_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Style_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Style_TX equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Style_TX; an unlisted code such as "X" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'equals
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'equals no case
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Style_TX; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Style_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on VendorPartNo, kept as text with no trimming of the stored value.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on VendorPartNo with the True flag.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on VendorPartNo with the True flag.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on VendorPartNo with the True flag.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' VendorPartNo equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatch for VendorPartNo; a blank value adds nothing whatever the option is.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'equals
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'equals no case
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on VendorPartNo; a Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "VendorPartNo"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on VendorPartNo.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IsNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_VendorPartNo_IsNotNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Mfg_Name_TX without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Mfg_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Mfg_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Mfg_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Mfg_Name_TX equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Mfg_Name_TX; Nothing as the option behaves like "E".
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'equals
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'equals no case
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Mfg_Name_TX from the caller's list as given.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Mfg_Name_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Mfg_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Mfg_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Qty_Nr equality skips zero, so a search for a quantity of zero has to use another setter;
    ''' "5" adds 5 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Qty_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero passes here, so "0" adds a GreaterThan criterion with the text "0", tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Qty_Nr; entries are strings and are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Qty_Nr"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values

        End If
    End Sub
    ''' <summary>
    ''' Null test on Qty_Nr.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_IsNull()
        m_DataQuery.AddCriteria("Qty_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Qty_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Qty_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Category_ID equality: non-blank, numeric, non-zero, converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Category_ID GreaterThan with the raw text and the "Decimal" tag; zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Category_ID; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Category_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values

        End If
    End Sub
    ''' <summary>
    ''' Null test on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on the Category text column, separate from the numeric Category_ID setters
    ''' above.
    ''' </summary>
    Public Sub SetWhere_Category_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Category with the True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Category with the True flag.
    ''' </summary>
    Public Sub SetWhere_Category_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Category with the True flag.
    ''' </summary>
    Public Sub SetWhere_Category_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Category equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Category; unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Category(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'equals
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'equals no case
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Category text values.
    ''' </summary>
    Public Sub SetWhere_Category_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Category"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Category.
    ''' </summary>
    Public Sub SetWhere_Category_IsNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_IsNotNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Dept_ID equality: "3" adds 3 as a Decimal; "0", blank or non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Dept_ID GreaterThan; passes the string through, zero included.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Dept_ID; a Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Dept_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub



    ''' <summary>
    ''' Exact match on the Dept text column, separate from the numeric Dept_ID setters.
    ''' </summary>
    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Dept with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Dept with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Dept with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Dept equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Dept; a blank value returns before the option is read.
    ''' </summary>
    Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'equals
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'equals no case
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Dept text values.
    ''' </summary>
    Public Sub SetWhere_Dept_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Dept"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Dept.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_IsNotNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' PO_No_TX is matched as text, so a value such as "00123" is compared exactly as typed,
    ''' leading zeros included.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on PO_No_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on PO_No_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on PO_No_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' PO_No_TX equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatch for PO_No_TX with the same codes and fallthrough as the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'equals
                m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'equals no case
                m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on PO_No_TX; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "PO_No_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on PO_No_TX.
    ''' </summary>
    Public Sub SetWhere_PO_No_TX_IsNull()
        m_DataQuery.AddCriteria("PO_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_PO_No_TX_IsNotNull()
        m_DataQuery.AddCriteria("PO_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Account_Set_ID equality follows the non-zero numeric rule, converting with CDec.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Account_Set_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Account_Set_ID GreaterThan with the raw string; zero and negatives that IsNumeric accepts
    ''' pass.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Account_Set_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Account_Set_ID; entries are not validated.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Account_Set_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Account_Set_ID.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IsNull()
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Account_Set_ID_IsNotNull()
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Account_Name_TX without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Account_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Account_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Account_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Account_Name_TX equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Account_Name_TX; for example ("Cash", "EW") adds EndsWith with the
    ''' True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'equals
                m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'equals no case
                m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Account_Name_TX; a Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Account_Name_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Account_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Account_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Account_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Account_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on the Ref_Receive_Sts_CD code text without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Ref_Receive_Sts_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Ref_Receive_Sts_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Ref_Receive_Sts_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ref_Receive_Sts_CD equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Ref_Receive_Sts_CD; an empty option gives the flagless equals.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then 'contains
                m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'equals
                m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'equals no case
                m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Ref_Receive_Sts_CD, suited to matching several code values at once; an empty
    ''' list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Ref_Receive_Sts_CD"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Ref_Receive_Sts_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Receive_Sts_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Inventory_Receive_ID equality: "100" adds 100 as a Decimal, while "0" or non-numeric text
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Inventory_Receive_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Inventory_Receive_ID GreaterThan with the raw string; zero passes, so "0" adds a criterion
    ''' with the text "0".
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory_Receive_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Inventory_Receive_ID; the list is used as given and a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            Criteria.colname = "Inventory_Receive_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values

        End If
    End Sub
    ''' <summary>
    ''' Null test on Inventory_Receive_ID.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Inventory_Receive_ID, with String.Empty filling the value argument.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


End Class
