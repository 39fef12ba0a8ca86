' Builds search filters for UPC-code records by turning caller-supplied values into criteria on a
' query object. Each SetWhere method checks its input first. If the input passes, the method adds
' one criterion, either through m_DataQuery.AddCriteria or by filling in an object returned by
' NewQueryCriteria. Input that is Nothing, blank or not of the expected kind adds nothing, so raw
' form fields can be passed straight in. Calls build up on the same query object, so a caller
' combines filters by calling several methods before the query runs. The first few Item_ID methods
' filter by membership in a subquery over vendor part numbers, warehouse inventory or a literal
' list of numbers, rather than by a direct column test.
Imports GalriVik
Imports System.Globalization

''' <summary>
''' Declares no fields of its own. Every method works on query state reached through m_DataQuery or
''' DataQuery, neither of which is declared in this class.
''' </summary>
Public Class UPCQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Limits Item_ID to items that have a part-number row for the given vendor. A Vendor_ID of
    ''' zero or less adds nothing, so an unselected vendor can be passed as 0. Example: Vendor_ID 7
    ''' with Default_YN True attaches three conditions to the subquery: Vendor_ID = 7,
    ''' Default_Vendor_YN = "Y" and Activ_YN = "Y". With Default_YN False, only the vendor and
    ''' Activ_YN conditions are attached.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Vendor_ID(ByVal Vendor_ID As Integer, ByVal Default_YN As Boolean)
        If Vendor_ID > 0 Then
            ' The outer criterion only names the column, the IN operator and the subquery text.
            ' All row selection comes from the conditions added to NameSubQueryCriteria below.
            Dim criteri As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteri.colname = "Item_ID"
            criteri.op = DataqueryOps.InQuery
            criteri.NamedSubQuery = "Select Item_ID from VendorPartNo"

            ' Sub-conditions are made with New rather than NewQueryCriteria. Each one is reached
            ' only through the subquery's NameSubQueryCriteria list.
            Dim c As New DataQueryCriteria
            c.colname = "Vendor_ID"
            c.op = DataqueryOps._Equals
            c.value = Vendor_ID
            criteri.NameSubQueryCriteria.Add(c)

            If Default_YN Then
                Dim d As New DataQueryCriteria
                d.colname = "Default_Vendor_YN"
                d.op = DataqueryOps._Equals
                d.value = "Y"
                criteri.NameSubQueryCriteria.Add(d)
            End If

            ' Added whatever Default_YN holds, so a VendorPartNo row whose Activ_YN is not "Y"
            ' never qualifies an item.
            Dim av As New DataQueryCriteria
            av.colname = "Activ_YN"
            av.op = DataqueryOps._Equals
            av.value = "Y"
            criteri.NameSubQueryCriteria.Add(av)

        End If
    End Sub

    ''' <summary>
    ''' Limits Item_ID to items that the warehouse inventory view lists for one warehouse with stock
    ''' above zero. A Warehouse_ID of zero or less adds nothing. Example: Warehouse_ID 3 attaches
    ''' Warehouse_ID = 3 and Inventory &gt; "0" to the subquery, so an item listed there with 0 or
    ''' negative inventory does not match.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Warehouse_ID(ByVal Warehouse_ID As Integer)
        If Warehouse_ID > 0 Then
            Dim criteri As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteri.colname = "Item_ID"
            criteri.op = DataqueryOps.InQuery
            criteri.NamedSubQuery = "Select Item_ID from V_Warehouse_Inventory"

            Dim c As New DataQueryCriteria
            c.colname = "Warehouse_ID"
            c.op = DataqueryOps._Equals
            c.value = Warehouse_ID
            criteri.NameSubQueryCriteria.Add(c)

            Dim v As New DataQueryCriteria
            v.colname = "Inventory"
            v.op = DataqueryOps.GreaterThan
            v.value = "0"
            criteri.NameSubQueryCriteria.Add(v)

        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read first. An empty list adds no filter. The
    ''' numeric values are joined into one text and set as NamedSubQuery rather than StaticInValues:
    ''' "5", "9", "12" gives "5, 9, 12". Items that do not parse as numbers are skipped; if none
    ''' is left, the text is NULL, which matches no row.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteri As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteri.colname = "Item_ID"
            criteri.op = DataqueryOps.InQuery
            Dim sin As String = String.Empty
            ' Each entry goes through Decimal parsing, so the output is normalised: "007" is
            ' written as "7", and an entry such as "abc" fails TryParse and is left out.
            For Each value As String In values
                Dim parsed As Decimal
                ' TryParse reads with the current culture, but the ToString below always writes
                ' with the invariant culture. The joined text therefore uses a period as the
                ' decimal separator whatever culture the machine runs under.
                If Not Decimal.TryParse(value, parsed) Then Continue For
                ' The separator is written before every item except the first, so a single valid
                ' entry "5" gives just "5" with no trailing comma.
                If sin <> String.Empty Then sin &= ", "
                sin &= parsed.ToString(CultureInfo.InvariantCulture)
            Next
            If sin = String.Empty Then sin = "NULL"
            criteri.NamedSubQuery = sin
        End If
    End Sub


#Region "UPC_ID"

    ''' <summary>
    ''' Adds UPC_ID = value as a Decimal. Zero in any spelling, such as "0" or "0.00", is caught by
    ''' the CDbl test and adds nothing, as does text that is blank or not numeric.
    ''' </summary>
    Public Sub SetWhere_UPC_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            ' Trim is used only for the blank test, and IsNumeric decides whether any conversion
            ' is tried, so CDbl and CDec are reached only with numeric text.
            If Not (String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
                If CDbl(value) <> 0 Then  ' A value can never be 0
                    m_DataQuery.AddCriteria("UPC_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, zero is accepted and the original text is passed instead of a
    ''' converted Decimal. Passing "0" yields a UPC_ID &gt; criterion whose value is the string "0".
    ''' </summary>
    Public Sub SetWhere_UPC_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("UPC_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read before anything else; an empty list adds
    ''' no filter. Entries are handed over as they are, without the numeric checks the single-value
    ''' methods make.
    ''' </summary>
    Public Sub SetWhere_UPC_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim criteri As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteri.colname = "UPC_ID"
            criteri.op = DataqueryOps.InQuery
            criteri.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and has no guard, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_UPC_ID_IsNull()
        m_DataQuery.AddCriteria("UPC_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UPC_ID_IsNotNull()
        m_DataQuery.AddCriteria("UPC_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "UPC_TX"

    ''' <summary>
    ''' Whitespace-only input is rejected by the trimmed test, but the untrimmed value is what gets
    ''' compared, so " A1 " is matched with its spaces. The call omits the trailing True argument
    ''' that EqualsNoCase adds.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the trailing True argument, as do all the partial-match methods in this class.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same guard as Contains; only the operator changes, to StartsWith.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same guard again, with the EndsWith operator and the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same operator as Equals and differs from it only by the trailing True argument,
    ''' which the method name ties to ignoring case.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from a short code: "C" for contains, "E" for equals, "SW" for starts
    ''' with, "EW" for ends with, and "ENC" for equals with the True argument. A code outside this
    ''' set, such as "X", gets past the value checks but adds nothing.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' As with the other IN_List methods, a Nothing list throws on Count, and the strings are used
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim criteri As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteri.colname = "UPC_TX"
            criteri.op = DataqueryOps.InQuery
            criteri.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unguarded: every call adds the IsNull criterion for UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Item_ID"

    ''' <summary>
    ''' Same rules as the UPC_ID equality method: numeric, non-blank and non-zero text is converted
    ''' with CDec; anything else adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
                If CDbl(value) <> 0 Then  ' A value can never be 0
                    m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed here and the text is passed unconverted, so "0" gives an Item_ID &gt;
    ''' criterion with the string "0".
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike SetWhere_Item_ID_IN_List2, the strings go into StaticInValues as given, with no
    ''' numeric parsing or dropping of bad entries.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim criteri As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteri.colname = "Item_ID"
            criteri.op = DataqueryOps.InQuery
            criteri.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No input and no guard, so each call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Primary_YN"

    ''' <summary>
    ''' Matches the text exactly as given, for example "Y". Whitespace-only input adds nothing, and
    ''' surrounding spaces are kept in the compared value.
    ''' </summary>
    Public Sub SetWhere_Primary_YN_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Partial matching works on this column exactly as on UPC_TX; only the column name differs.
    ''' </summary>
    Public Sub SetWhere_Primary_YN_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Primary_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Primary_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True argument, the same pairing used for every EqualsNoCase
    ''' method in this class.
    ''' </summary>
    Public Sub SetWhere_Primary_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same option codes and branch order as SetWhere_UPC_TX: an empty or Nothing QueryOption gives
    ''' a plain equality, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Primary_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list is not checked for Nothing, so a caller with no selection must pass an empty list,
    ''' which adds no filter.
    ''' </summary>
    Public Sub SetWhere_Primary_YN_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim criteri As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteri.colname = "Primary_YN"
            criteri.op = DataqueryOps.InQuery
            criteri.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unguarded, like every IsNull and IsNotNull method here.
    ''' </summary>
    Public Sub SetWhere_Primary_YN_IsNull()
        m_DataQuery.AddCriteria("Primary_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Primary_YN_IsNotNull()
        m_DataQuery.AddCriteria("Primary_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Ref_UPC_CD"

    ''' <summary>
    ''' Adds an exact match on Ref_UPC_CD without the trailing True argument. Blank or Nothing input
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_UPC_CD_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passing "12" here uses the Contains operator with "12", where the Equals method uses the
    ''' _Equals operator with the same text.
    ''' </summary>
    Public Sub SetWhere_Ref_UPC_CD_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ref_UPC_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ref_UPC_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ref_UPC_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The value guard runs before QueryOption is read, so a blank value adds nothing whatever
    ''' option is given.
    ''' </summary>
    Public Sub SetWhere_Ref_UPC_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entries are not trimmed or checked; an empty list adds no filter, and Nothing throws on
    ''' Count.
    ''' </summary>
    Public Sub SetWhere_Ref_UPC_CD_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim criteri As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteri.colname = "Ref_UPC_CD"
            criteri.op = DataqueryOps.InQuery
            criteri.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_UPC_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_UPC_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_UPC_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_UPC_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Creat_DT"

    ''' <summary>
    ''' IsDate and CDate both read the text with the current culture, so the same text can be
    ''' accepted or rejected, and read as a different day, depending on the machine's culture. The
    ''' converted Date is passed with no TruncDate setting, unlike the DateTrunc method below.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shorthand for the three-argument overload with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub


    ''' <summary>
    ''' Outcome by input: a start that is blank, Nothing or not a date adds nothing, even if
    ''' EndValue is a valid date. When both are dates, the result is a Between criterion from start
    ''' to end. A valid start with an end that is blank, Nothing or unparseable falls back to an
    ''' equality on the start date alone. In both adding branches, TruncDateField is copied onto the
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing Then
            If Not (String.IsNullOrEmpty(StartValue.Trim())) Then
                ' IsDate(Nothing) returns False, so EndValue needs no separate Nothing check
                ' before this test.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    Crit.colname = "Creat_DT"
                    Crit.value = CDate(StartValue)
                    Crit.Endvalue = CDate(EndValue)
                    Crit.op = DataqueryOps.Between
                    Crit.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    Crit.colname = "Creat_DT"
                    Crit.value = CDate(StartValue)
                    Crit.op = DataqueryOps._Equals
                    Crit.TruncDate = TruncDateField
                    Crit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Uses the same input checks as Creat_DT_Equals, but builds the criterion as an object and
    ''' always sets TruncDate to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
                Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                Crit.colname = "Creat_DT"
                Crit.value = CDate(value)
                Crit.op = DataqueryOps._Equals
                Crit.TruncDate = True
                Crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date, so no parsing or blank check happens; every call adds the criterion, including
    ''' one made with an unset Date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Also unchecked: every call adds a LessThan criterion on Creat_DT with the given Date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Creat_BY"

    ''' <summary>
    ''' Exact match on the stored text. Blank or Nothing adds nothing, and the value is compared
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Partial match with the trailing True argument. Whitespace-only input is rejected before the
    ''' call.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same option codes and branch order as the other QueryOption methods. "E", an empty string or
    ''' Nothing gives a plain equality.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds no filter. The strings are placed in StaticInValues without any checks.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim criteri As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteri.colname = "Creat_BY"
            criteri.op = DataqueryOps.InQuery
            criteri.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Mod_DT"

    ''' <summary>
    ''' Mirrors Creat_DT_Equals on Mod_DT. Any time of day in the text is kept in the converted
    ''' Date, since no truncation flag is set here.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub


    ''' <summary>
    ''' Example: a valid StartValue with EndValue "" gives an equality on Mod_DT, with TruncDate
    ''' taken from TruncDateField. StartValue "" with a valid EndValue adds nothing, because the
    ''' start guard comes first.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing Then
            If Not (String.IsNullOrEmpty(StartValue.Trim())) Then
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    Crit.colname = "Mod_DT"
                    Crit.value = CDate(StartValue)
                    Crit.Endvalue = CDate(EndValue)
                    Crit.op = DataqueryOps.Between
                    Crit.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    Crit.colname = "Mod_DT"
                    Crit.value = CDate(StartValue)
                    Crit.op = DataqueryOps._Equals
                    Crit.TruncDate = TruncDateField
                    Crit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Like Mod_DT_Equals, but TruncDate is always True here, whatever the caller wants.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
                Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                Crit.colname = "Mod_DT"
                Crit.value = CDate(value)
                Crit.op = DataqueryOps._Equals
                Crit.TruncDate = True
                Crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date directly, so there is no validation; each call adds a GreaterThan criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unguarded IsNull on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Mod_BY"

    ''' <summary>
    ''' Exact match on the text as given, without the trailing True argument; blank input adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same operator as Mod_BY_Equals, with the trailing True argument added.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Value checks come first; then the code picks the operator. An unknown code adds nothing, and
    ''' an empty code is handled by the "E" branch.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim criteri As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteri.colname = "Mod_BY"
            criteri.op = DataqueryOps.InQuery
            criteri.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Activ_YN"

    ''' <summary>
    ''' Activ_YN is also tested with "Y" inside the vendor subquery at the top of this class. Here
    ''' the test goes to m_DataQuery directly, with the caller's text.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same code-to-operator mapping as every other QueryOption method here. "ENC" is the only
    ''' option that yields equality with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Strings are passed on unchanged. Only an empty list is treated as "no filter".
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim criteri As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteri.colname = "Activ_YN"
            criteri.op = DataqueryOps.InQuery
            criteri.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "StoreLiveCloud_UPC_ID"

    ''' <summary>
    ''' Zero is rejected as for UPC_ID, but negative numbers pass the CDbl test: "-4" adds an
    ''' equality with the Decimal -4.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_UPC_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
                If CDbl(value) <> 0 Then  ' A value can never be 0
                    m_DataQuery.AddCriteria("StoreLiveCloud_UPC_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The raw text is passed with type "Decimal" and no zero check, the same pattern as the other
    ''' GreaterThan methods on numeric columns.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_UPC_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
                m_DataQuery.AddCriteria("StoreLiveCloud_UPC_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' No numeric check is made on the entries, unlike the single-value Equals above.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_UPC_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim criteri As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteri.colname = "StoreLiveCloud_UPC_ID"
            criteri.op = DataqueryOps.InQuery
            criteri.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unguarded IsNull on this column.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_UPC_ID_IsNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_UPC_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_StoreLiveCloud_UPC_ID_IsNotNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_UPC_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "StoreLiveCloud_LastLocalUpdate_DT"

    ''' <summary>
    ''' Culture-dependent parsing as in Creat_DT_Equals: text that IsDate rejects adds nothing, and
    ''' text it accepts is converted with CDate and compared without truncation.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
                m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form; always truncates by passing True to the overload below.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, True)
    End Sub


    ''' <summary>
    ''' Follows the same three outcomes as the other Range methods. Both ends valid gives Between,
    ''' only the start valid gives an equality on the start, and an invalid or blank start adds
    ''' nothing regardless of EndValue.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing Then
            If Not (String.IsNullOrEmpty(StartValue.Trim())) Then
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    Crit.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                    Crit.value = CDate(StartValue)
                    Crit.Endvalue = CDate(EndValue)
                    Crit.op = DataqueryOps.Between
                    Crit.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    Crit.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                    Crit.value = CDate(StartValue)
                    Crit.op = DataqueryOps._Equals
                    Crit.TruncDate = TruncDateField
                    Crit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Always sets TruncDate to True; the Equals method above leaves it unset.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim())) AndAlso (IsDate(value)) Then
                Dim Crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                Crit.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                Crit.value = CDate(value)
                Crit.op = DataqueryOps._Equals
                Crit.TruncDate = True
                Crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' No checks on the Date argument; each call adds a GreaterThan criterion.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' No checks on the Date argument; each call adds a LessThan criterion.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unguarded: each call adds the IsNull criterion for this column.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region


End Class
