Imports GalriVik

Partial Public Class V_Price_ChangeQueryHelper
    Inherits BaseQueryHelper
    Public Sub New()
        MyBase.New()
    End Sub

#Region "SetWhere Methods"
    ''' <summary>
    ''' Adds one criterion that requires PriceChange_DT to be strictly later than the given date, so
    ''' a row stamped exactly at value is left out. It carries And, which joins it to the criteria
    ''' that follow.
    ''' </summary>
    Public Sub SetWhere_Price_Changes_After(ByVal value As Date)
        With DataQuery.NewQueryCriteria
            .colname = Fields.PriceChange_DT
            .value = value
            .op = DataqueryOps.greaterthan
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End With
    End Sub

    ''' <summary>
    ''' Use when vendor is assigned to the item with top preference (1)
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_VendorPartNo(ByVal Vendor_ID As Integer, ByVal Default_YN As Boolean)
        ' A Vendor_ID of zero or below adds nothing, so the query is not filtered by vendor.
        ' Otherwise Item_ID must appear in the Item_ID column of VendorPartNo rows that pass every
        ' criterion added to NameSubQueryCriteria below.
        If Vendor_ID > 0 Then
            With Me.DataQuery.NewQueryCriteria
                .colname = Fields.Item_ID
                .op = DataqueryOps.InQuery
                ' The subquery text names only the table and the column. Its filters are supplied
                ' separately, as criteria objects in NameSubQueryCriteria, rather than being
                ' written into this string.
                .NamedSubQuery = "Select Item_ID from VendorPartNo"
                Dim Sub_VendorID_Criteria As New DataQueryCriteria
                With Sub_VendorID_Criteria
                    .colname = PosCommon.Fields.Vendor_ID
                    .op = DataqueryOps._Equals
                    .value = Vendor_ID
                End With
                .NameSubQueryCriteria.Add(Sub_VendorID_Criteria)
                ' When Default_YN is False, any active VendorPartNo row for the vendor qualifies.
                ' When it is True, the row must also have Default_Vendor_YN = 'Y'.
                If Default_YN Then
                    Dim Sub_Default_Criteria As New DataQueryCriteria
                    With Sub_Default_Criteria
                        .colname = PosCommon.Fields.Default_Vendor_YN
                        .op = DataqueryOps._Equals
                        .value = "Y"
                    End With
                    .NameSubQueryCriteria.Add(Sub_Default_Criteria)
                End If
                ' The Activ_YN = 'Y' filter is added whatever Default_YN is, so an inactive vendor
                ' part row never makes an item match.
                Dim Sub_Activ_YN_Criteria As New DataQueryCriteria
                With Sub_Activ_YN_Criteria
                    .colname = PosCommon.Fields.Activ_YN
                    .op = GalriVik.DataqueryOps._Equals
                    .value = "Y"
                End With
                .NameSubQueryCriteria.Add(Sub_Activ_YN_Criteria)
            End With
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IN_VendorPartNum(ByVal Vendor_ID As Integer, ByVal VendorPartNo As String, ByVal Default_YN As Boolean)
        ' Both tests use And rather than AndAlso, so both are evaluated. In Visual Basic a Nothing
        ' string compares equal to String.Empty, so a Nothing part number adds nothing without
        ' raising an error, and so does a Vendor_ID of zero or below.
        If Vendor_ID > 0 And VendorPartNo <> String.Empty Then
            ' The item must have a VendorPartNo row whose Vendor_ID and VendorPartNo both match
            ' and whose Activ_YN is 'Y'. For example, vendor 7 with part "AB-1" keeps only items
            ' listed under AB-1 for vendor 7. No default-vendor criterion is added here.
            With Me.DataQuery.NewQueryCriteria
                .colname = Fields.Item_ID
                .op = DataqueryOps.InQuery
                .NamedSubQuery = "Select Item_ID from VendorPartNo"
                Dim Sub_VendorID_Criteria As New DataQueryCriteria
                With Sub_VendorID_Criteria
                    .colname = PosCommon.Fields.Vendor_ID
                    .op = DataqueryOps._Equals
                    .value = Vendor_ID
                End With
                .NameSubQueryCriteria.Add(Sub_VendorID_Criteria)
                Dim Sub_VendorPartNo_Criteria As New DataQueryCriteria
                With Sub_VendorPartNo_Criteria
                    .colname = PosCommon.Fields.VendorPartNo
                    .op = DataqueryOps._Equals
                    .value = VendorPartNo
                End With
                .NameSubQueryCriteria.Add(Sub_VendorPartNo_Criteria)
                Dim Sub_Activ_YN_Criteria As New DataQueryCriteria
                With Sub_Activ_YN_Criteria
                    .colname = PosCommon.Fields.Activ_YN
                    .op = GalriVik.DataqueryOps._Equals
                    .value = "Y"
                End With
                .NameSubQueryCriteria.Add(Sub_Activ_YN_Criteria)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a parenthesised pair, so a row passes when TransmitToScale_YN is either 'Y' or 'A'. The
    ''' opening criterion carries Or to link it to its partner, and the closing one carries And to
    ''' link the group to any criteria added after it.
    ''' </summary>
    Public Sub SetWhere_Transmit_To_Scale_YA()
        With DataQuery.NewQueryCriteria
            .colname = PosCommon.Fields.TransmitToScale_YN
            .value = "Y"
            .op = DataqueryOps._Equals
            .StartParen = True
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        End With
        With DataQuery.NewQueryCriteria
            .colname = PosCommon.Fields.TransmitToScale_YN
            .value = "A"
            .op = DataqueryOps._Equals
            .EndParen = True
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End With
    End Sub

    ''' <summary>
    ''' Input that is Nothing or only whitespace adds no criteria. After trimming, the shape of the
    ''' input picks the operator. Text wrapped in double quotes is matched exactly without the
    ''' quotes. A leading % gives an ends-with match on the rest, and a trailing % gives a
    ''' starts-with match. Anything else is split into words, and each word is matched with
    ''' contains.
    ''' </summary>
    Public Sub SetWhere_Style_Search(ByVal value As String)
        Dim op As DataqueryOps
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            op = DataqueryOps.contains
            Dim myList As New List(Of String)
            value = value.Trim
            ' The Length > 1 test stops a lone double-quote character from counting as both an
            ' opening and a closing quote. A lone quote falls through to the word split and is
            ' searched with contains. Input made of just two quotes yields an empty string
            ' compared with equals.
            If value.Length > 1 AndAlso value.Trim.StartsWith(Chr(34)) AndAlso value.Trim.EndsWith(Chr(34)) Then
                myList.Add(value.Substring(1, value.Length - 2))
                op = DataqueryOps._Equals
            ElseIf value.Trim.StartsWith("%") Then
                myList.Add(value.Substring(1, value.Length - 1))
                op = DataqueryOps.endswith
            ElseIf value.Trim.EndsWith("%") Then
                myList.Add(value.Substring(0, value.Length - 1))
                op = DataqueryOps.startswith
            Else
                ' Splitting on single spaces keeps empty entries. For example, "red  shirt" with
                ' two spaces gives "red", "" and "shirt", and each of these becomes its own
                ' criterion.
                myList = New List(Of String)(value.Split(New Char() {Chr(32)}))
            End If
            ' Each term becomes a separate Style_TX criterion with the same operator. So "red
            ' shirt" requires Style_TX to contain both "red" and "shirt", in either order.
            For Each v In myList
                m_DataQuery.AddCriteria(Fields.Style_TX, v, "String", op, True)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Parses the input with the same quote and % rules as SetWhere_Style_Search. Each resulting
    ''' term is then matched against UPC codes and vendor part numbers held in other tables, not
    ''' against a column of this view.
    ''' </summary>
    Public Sub SetWhere_SKUorUPCorVendorPartNum_Contains(ByVal value As String)
        Dim op As DataqueryOps
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            op = DataqueryOps.contains
            Dim myList As New List(Of String)
            value = value.Trim
            If value.Length > 1 AndAlso value.Trim.StartsWith(Chr(34)) AndAlso value.Trim.EndsWith(Chr(34)) Then
                myList.Add(value.Substring(1, value.Length - 2))
                op = DataqueryOps._Equals
            ElseIf value.Trim.StartsWith("%") Then
                myList.Add(value.Substring(1, value.Length - 1))
                op = DataqueryOps.endswith
            ElseIf value.Trim.EndsWith("%") Then
                myList.Add(value.Substring(0, value.Length - 1))
                op = DataqueryOps.startswith
            Else
                myList = New List(Of String)(value.Split(New Char() {Chr(32)}))
            End If
            ' For every term, two Item_ID IN (subquery) criteria are added inside one pair of
            ' parentheses and joined with Or. An item matches the term when either an active UPC
            ' row or an active VendorPartNo row for it matches. Groups for different terms are
            ' joined with And, so "12 34" needs an item to match both "12" and "34".
            For Each v In myList
                Dim UPCSearch As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                With UPCSearch
                    .colname = PosCommon.Fields.Item_ID
                    .op = DataqueryOps.InQuery
                    .NamedSubQuery = "Select Item_ID from UPC"
                    .StartParen = True
                    .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

                    Dim Sub_Value_Criteria As New DataQueryCriteria
                    With Sub_Value_Criteria
                        .colname = PosCommon.Fields.UPC_TX
                        .value = v
                        ' The operator chosen from the input's shape applies to the code column
                        ' inside the subquery. Item_ID itself is always tested with InQuery.
                        .op = op
                    End With
                    .NameSubQueryCriteria.Add(Sub_Value_Criteria)
                    Dim Sub_Activ_YN_Criteria As New DataQueryCriteria
                    With Sub_Activ_YN_Criteria
                        .colname = PosCommon.Fields.Activ_YN
                        .value = "Y"
                        .op = DataqueryOps._Equals
                    End With
                    .NameSubQueryCriteria.Add(Sub_Activ_YN_Criteria)
                End With
                Dim VendorPartNoSearch As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                With VendorPartNoSearch
                    .colname = PosCommon.Fields.Item_ID
                    .op = DataqueryOps.InQuery
                    .NamedSubQuery = "Select Item_ID from VendorPartNo"
                    ' EndParen on this criterion closes the group that StartParen opened on the
                    ' UPC criterion for the same term, so each term gets its own bracketed pair.
                    .EndParen = True
                    .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

                    Dim Sub_Value_Criteria As New DataQueryCriteria
                    With Sub_Value_Criteria
                        .colname = PosCommon.Fields.VendorPartNo
                        .value = v
                        .op = op
                    End With
                    .NameSubQueryCriteria.Add(Sub_Value_Criteria)
                    Dim Sub_Activ_YN_Criteria As New DataQueryCriteria
                    With Sub_Activ_YN_Criteria
                        .colname = PosCommon.Fields.Activ_YN
                        .value = "Y"
                        .op = DataqueryOps._Equals
                    End With
                    .NameSubQueryCriteria.Add(Sub_Activ_YN_Criteria)
                End With
            Next
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and a Nothing list throws at values.Count. Otherwise the values
    ''' are written straight into the IN list text. Each is wrapped in single quotes, and any single
    ''' quote inside a value is doubled. For example, {"123", "O'K"} gives '123','O''K'.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List2(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            With Criteria
                .colname = PosCommon.Fields.UPC_TX
                .op = DataqueryOps.InQuery
                Dim tmp = "'"
                Dim isFirst As Boolean = True
                For Each v As String In values
                    ' The separator is appended before every entry except the first, so no
                    ' trailing comma is left. The closing quote is added once after the loop.
                    If Not isFirst Then
                        tmp += "','"
                    End If
                    isFirst = False
                    ' A Nothing entry still keeps its place in the list and becomes the empty
                    ' quoted value '', because its separator has already been appended.
                    If v IsNot Nothing Then
                        tmp += v.Replace("'", "''")
                    End If
                Next
                tmp += "'"
                .NamedSubQuery = tmp
            End With
        End If
    End Sub

    ''' <summary>
    ''' Builds the same quoted IN list as SetWhere_UPC_TX_IN_List2, but tests PLU_TX. For example,
    ''' {"4011", "4012"} gives '4011','4012'.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IN_List2(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            With Criteria
                .colname = PosCommon.Fields.PLU_TX
                .op = DataqueryOps.InQuery
                Dim tmp = "'"
                Dim isFirst As Boolean = True
                For Each v As String In values
                    If Not isFirst Then
                        tmp += "','"
                    End If
                    isFirst = False
                    If v IsNot Nothing Then
                        tmp += v.Replace("'", "''")
                    End If
                Next
                tmp += "'"
                .NamedSubQuery = tmp
            End With
        End If
    End Sub

    ''' <summary>
    ''' Parses the input with the same quote and % rules as SetWhere_Style_Search. Each term then
    ''' forms a parenthesised group that passes when Name_TX, Style_TX or Desc_TX matches it, and
    ''' the groups for different terms are joined with And.
    ''' </summary>
    Public Sub SetWhere_NameStyleDescription_Contains(ByVal value As String)
        Dim op As DataqueryOps
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Define whether contains, equals, endswith or startswith
            op = DataqueryOps.contains
            Dim myList As New List(Of String)
            value = value.Trim
            If value.Length > 1 AndAlso value.Trim.StartsWith(Chr(34)) AndAlso value.Trim.EndsWith(Chr(34)) Then
                'We will search for the precise text the user entered without quotes
                myList.Add(value.Substring(1, value.Length - 2))
                'Change the query operator accordingly
                op = DataqueryOps._Equals
            ElseIf value.Trim.StartsWith("%") Then
                'We will search end with
                myList.Add(value.Substring(1, value.Length - 1))
                'Change the query operator accordingly
                op = DataqueryOps.endswith
            ElseIf value.Trim.EndsWith("%") Then
                'We will search start with
                myList.Add(value.Substring(0, value.Length - 1))
                'Change the query operator accordingly
                op = DataqueryOps.startswith
            Else
                ' The split keeps empty entries, so repeated spaces produce empty terms that are
                ' searched like any other term.
                myList = New List(Of String)(value.Split(New Char() {Chr(32)}))
            End If
            ' With two words such as "blue cotton", an item must match "blue" in one of the three
            ' columns and "cotton" in one of them, and the two columns need not be the same.
            For Each v In myList
                'Search Name_TX  or Style_TX or Desc_TX
                Dim NameSearch As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                With NameSearch
                    .colname = PosCommon.Fields.Name_TX
                    .value = v
                    .op = op
                    ' StartParen here and EndParen on the Desc_TX criterion bracket all three
                    ' criteria. The first two carry Or, and the closing one carries And, which
                    ' links the group to later criteria.
                    .StartParen = True
                    .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                End With
                Dim StyleSearch As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                With StyleSearch
                    .colname = PosCommon.Fields.Style_TX
                    .value = v
                    .op = op
                    .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                End With
                Dim DescSearch As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                With DescSearch
                    .colname = PosCommon.Fields.Desc_TX
                    .value = v
                    .op = op
                    .EndParen = True
                    .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
                End With
            Next
        End If
    End Sub

    ''' <summary>
    ''' The value is passed on as a string, with no numeric check or conversion. Paired with
    ''' SetWhere_Amnt_NR_LessThanOrEqualTo it gives an inclusive range. For example, "5" and "10"
    ''' keep amounts from 5 to 10 with both ends included.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThanOrEqualTo(ByVal value As String)
        With DataQuery.NewQueryCriteria
            .colname = Fields.Amnt_NR
            .value = value
            .op = DataqueryOps.GreaterThanOrEqualTo
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End With
    End Sub
    ''' <summary>
    ''' This is the upper-bound counterpart: an amount equal to value is kept.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_LessThanOrEqualTo(ByVal value As String)
        With DataQuery.NewQueryCriteria
            .colname = Fields.Amnt_NR
            .value = value
            .op = DataqueryOps.LessThanOrEqualTo
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End With
    End Sub
    Public Sub SetWhere_Inventory_In_Warehouse(ByVal WarehouseID As Integer)
        With DataQuery.NewQueryCriteria
            ' The column name here is an SQL expression that calls dbo.getinventoryinwarehouse for
            ' each row's item_id, with the warehouse number inlined as text. The row passes when
            ' that result is greater than "0". WarehouseID is an Integer, so its text contains
            ' only digits and possibly a minus sign.
            .colname = " dbo.getinventoryinwarehouse(item_id, " + WarehouseID.ToString + ") "
            .op = DataqueryOps.greaterthan
            .value = "0"
        End With
    End Sub

    ''' <summary>
    ''' An empty list adds nothing. Entries that IsNumeric rejects are dropped. The rest are
    ''' converted through Decimal and written with the invariant culture, so a period is always the
    ''' decimal separator. For example, {"5", "abc", "12"} becomes "5, 12".
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Item_IDs(ByVal Items_IDs As List(Of String))
        If Items_IDs.Count > 0 Then
            Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            With Criteria
                .colname = PosCommon.Fields.Item_ID
                .op = GalriVik.DataqueryOps.InQuery
                Dim tmp = String.Empty
                For Each r In Items_IDs
                    If IsNumeric(r) Then
                        If tmp <> String.Empty Then
                            tmp += ", "
                        End If
                        tmp += CDec(r).ToString(Globalization.CultureInfo.InvariantCulture)
                    End If
                Next
                ' When no entry is numeric, the list text becomes NULL. The criterion is still
                ' added, with a one-item IN list instead of an empty one.
                If tmp = String.Empty Then tmp = "NULL"
                .NamedSubQuery = tmp
                .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
            End With
        End If
    End Sub

    ''' <summary>
    ''' A StoreID that is Nothing, empty or only whitespace adds no criteria. Otherwise three
    ''' criteria form one bracketed group: Store_ID equals StoreID, or Store_ID is 0, or Store_ID is
    ''' null. For example, StoreID "3" keeps rows for store 3 together with rows whose Store_ID is 0
    ''' or null.
    ''' </summary>
    Public Sub SetWhere_Store_ID_OR_ALL_STORES_Equals(ByVal StoreID As String)
        If Not String.IsNullOrEmpty(StoreID) AndAlso Not String.IsNullOrEmpty(StoreID.Trim) Then
            Dim StoreSearch As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With StoreSearch
                .colname = PosCommon.Fields.Store_ID
                .value = StoreID
                .op = DataqueryOps._Equals
                .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                .StartParen = True
            End With
            Dim All_StoreSearch As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With All_StoreSearch
                .colname = PosCommon.Fields.Store_ID
                .value = 0
                .op = DataqueryOps._Equals
                .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            End With
            Dim Is_NullSearch As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With Is_NullSearch
                .colname = PosCommon.Fields.Store_ID
                ' The IS NULL test takes no value. Its EndParen closes the group that StartParen
                ' opened on the first criterion.
                .op = DataqueryOps.isnull
                .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
                .EndParen = True
            End With
        End If
    End Sub

#Region "Where Item_ID"

    ''' <summary>
    ''' Only numeric, non-zero input adds a criterion, so "0" or "0.00" leaves the query unfiltered
    ''' on Item_ID. Accepted input is converted with CDec and passed with the type name "Decimal".
    ''' For example, "12" adds Item_ID = 12.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria(Fields.Item_ID, CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, zero is accepted here, and the original string is passed rather
    ''' than a converted Decimal. For example, "0" keeps items whose Item_ID is above 0.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria(Fields.Item_ID, value, "Decimal", DataqueryOps.greaterthan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and a Nothing list throws at Count. The list is handed over as
    ''' StaticInValues with no numeric filtering, unlike SetWhere_Item_ID_IN_Item_IDs, which drops
    ''' non-numeric entries.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            With Criteria
                .colname = Fields.Item_ID
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so every call adds an IS NULL test on Item_ID. SetWhere_Item_ID_IsNotNull
    ''' works the same way with the opposite test.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria(Fields.Item_ID, String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria(Fields.Item_ID, String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub
#End Region

#Region "Name_TX"
    ''' <summary>
    ''' Adds an exact match with no trailing flag. The EqualsNoCase variant differs only by passing
    ''' True as the last AddCriteria argument, which the Contains, StartsWith and EndsWith variants
    ''' also pass.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria(Fields.Name_TX, value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria(Fields.Name_TX, value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria(Fields.Name_TX, value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria(Fields.Name_TX, value, "String", DataqueryOps.endswith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria(Fields.Name_TX, value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' QueryOption codes work as follows. "C" gives contains. "E" or an empty string gives an exact
    ''' match without the trailing True. "SW" gives starts-with and "EW" gives ends-with. "ENC"
    ''' gives an exact match with True. In Visual Basic a Nothing QueryOption equals String.Empty,
    ''' so it takes the "E" branch. Any other code, including lower-case ones, adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria(Fields.Name_TX, value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria(Fields.Name_TX, value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria(Fields.Name_TX, value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria(Fields.Name_TX, value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria(Fields.Name_TX, value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and a Nothing list throws at Count. Otherwise the given values
    ''' become a static IN list on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            With Criteria
                .colname = Fields.Name_TX
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and adds a null test on Name_TX, passing the type name "String" rather than
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria(Fields.Name_TX, String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria(Fields.Name_TX, String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

#End Region

#Region "Desc_TX"
    ''' <summary>
    ''' The Desc_TX methods follow the same rules as the Name_TX ones. Nothing or whitespace-only
    ''' input adds nothing, and only the EqualsNoCase, Contains, StartsWith and EndsWith variants
    ''' pass True.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria(Fields.Desc_TX, value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria(Fields.Desc_TX, value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria(Fields.Desc_TX, value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria(Fields.Desc_TX, value, "String", DataqueryOps.endswith, True)
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria(Fields.Desc_TX, value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same QueryOption codes as SetWhere_Name_TX, applied to Desc_TX. An unrecognised
    ''' code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria(Fields.Desc_TX, value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria(Fields.Desc_TX, value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria(Fields.Desc_TX, value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria(Fields.Desc_TX, value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria(Fields.Desc_TX, value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and a Nothing list throws at Count. Otherwise the given values
    ''' become a static IN list on Desc_TX.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            With Criteria
                .colname = Fields.Desc_TX
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_IsNull()
        m_DataQuery.AddCriteria(Fields.Desc_TX, String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria(Fields.Desc_TX, String.Empty, "String", DataqueryOps.isnotnull)
    End Sub

#End Region

#Region "Where Merchandise Hierarchy Things"

#Region "Dept_ID"
    ''' <summary>
    ''' The Dept_ID methods follow the Item_ID ones. Equals accepts only numeric, non-zero input and
    ''' converts it with CDec, so "0" adds no department filter.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria(Fields.Dept_ID, CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, and the raw string is passed. For example, "0" keeps rows whose
    ''' Dept_ID is above 0.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria(Fields.Dept_ID, value, "Decimal", DataqueryOps.greaterthan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing. The values are passed as StaticInValues without a numeric check.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            With Criteria
                .colname = Fields.Dept_ID
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria(Fields.Dept_ID, String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria(Fields.Dept_ID, String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub

#End Region

#Region "Category_ID"
    ''' <summary>
    ''' Applies the same non-zero numeric rule as SetWhere_Dept_ID_Equals to Category_ID. For
    ''' example, "4" adds Category_ID = 4, while "0" or "x" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria(Fields.Category_ID, CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any numeric input, zero included, is passed as the original string.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria(Fields.Category_ID, value, "Decimal", DataqueryOps.greaterthan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            With Criteria
                .colname = Fields.Category_ID
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria(Fields.Category_ID, String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria(Fields.Category_ID, String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub

#End Region

#Region "Sub_Category_ID"
    ''' <summary>
    ''' Applies the same non-zero numeric rule to Sub_Category_ID. Blank, non-numeric or zero input
    ''' leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria(Fields.Sub_Category_ID, CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any numeric input, zero included, is passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria(Fields.Sub_Category_ID, value, "Decimal", DataqueryOps.greaterthan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            With Criteria
                .colname = Fields.Sub_Category_ID
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria(Fields.Sub_Category_ID, String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria(Fields.Sub_Category_ID, String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub

#End Region

#Region "Where Style_TX"

    ''' <summary>
    ''' The Style_TX methods match the Name_TX ones. Equals passes no trailing flag, while Contains,
    ''' StartsWith, EndsWith and EqualsNoCase pass True. Nothing or whitespace-only input adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria(Fields.Style_TX, value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria(Fields.Style_TX, value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria(Fields.Style_TX, value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria(Fields.Style_TX, value, "String", DataqueryOps.endswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Style_TX_Equals only in the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria(Fields.Style_TX, value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

#End Region

#End Region

#End Region

End Class
