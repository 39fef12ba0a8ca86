' Builds the WHERE filters for an item-locator search by adding criteria to the inherited
' DataQuery. Each public SetWhere method adds one filter, so a caller combines filters by calling
' several of them on the same instance. Simple column tests go through m_DataQuery.AddCriteria.
' Tests on related tables are criteria on Item_ID whose op is InQuery or NotInQuery, with the
' inner SELECT in NamedSubQuery and its conditions attached through NameSubQueryCriteria.
' Alternatives are grouped with StartParen on the first criterion and EndParen on the last, and in
' most groups the first carries _Or and the last _And. Most text filters add nothing for a null or
' blank value, most ID filters add nothing for an ID of zero or less, and only
' SetWhere_PriceStoreIdEquals assigns DataQuery.SelectStr.
Partial Public Class V_ItemLocatorQueryHelper
    Inherits GalriVik.BaseQueryHelper

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Adds one parenthesised group: Item_ID in the active UPC rows whose UPC_TX equals value, OR
    ''' Item_ID in the active VendorPartNo rows whose VendorPartNo equals value. No SKU column is
    ''' tested here. The blank check trims, but the criteria receive the input untrimmed.
    ''' </summary>
    Public Sub SetWhere_SKUorUPCorVendorPartNum_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The criterion comes from DataQuery.NewQueryCriteria and is only configured
            ' afterwards; it is never returned or attached here. The subquery conditions below are
            ' built with New and attached through NameSubQueryCriteria.Add.
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Item_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.NamedSubQuery = "Select Item_ID from UPC"
            ' StartParen here and EndParen on crit2 enclose both tests so the _Or joins only them.
            ' The _And on crit2 then links the whole group to any criterion added after it.
            crit.StartParen = True
            crit.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
            Dim subcrit As New GalriVik.DataQueryCriteria
            subcrit.colname = "UPC_TX"
            subcrit.value = value
            subcrit.op = GalriVik.DataqueryOps._Equals
            crit.NameSubQueryCriteria.Add(subcrit)
            Dim subcrit2 As New GalriVik.DataQueryCriteria
            ' Requiring Activ_YN = 'Y' inside the subquery keeps inactive UPC rows from matching.
            subcrit2.colname = "Activ_YN"
            subcrit2.value = "Y"
            subcrit2.op = GalriVik.DataqueryOps._Equals
            crit.NameSubQueryCriteria.Add(subcrit2)

            ' The VendorPartNo subquery mirrors the UPC one, and its EndParen closes the group
            ' that crit opened.
            Dim crit2 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit2.colname = "Item_ID"
            crit2.op = GalriVik.DataqueryOps.InQuery
            crit2.NamedSubQuery = "Select Item_ID from VendorPartNo"
            crit2.EndParen = True
            crit2.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
            Dim subcrit3 As New GalriVik.DataQueryCriteria
            subcrit3.colname = "VendorPartNo"
            subcrit3.value = value
            subcrit3.op = GalriVik.DataqueryOps._Equals
            crit2.NameSubQueryCriteria.Add(subcrit3)
            Dim subcrit4 As New GalriVik.DataQueryCriteria
            subcrit4.colname = "Activ_YN"
            subcrit4.value = "Y"
            subcrit4.op = GalriVik.DataqueryOps._Equals
            crit2.NameSubQueryCriteria.Add(subcrit4)
        End If
    End Sub

    ''' <summary>
    ''' Builds the same UPC-or-vendor-part group as the Equals version, but parses the input first.
    ''' A quoted value becomes one exact match, a leading % becomes one EndsWith, and a trailing %
    ''' becomes one StartsWith. Anything else is split into words, and each word gets its own
    ''' Contains group.
    ''' </summary>
    Public Sub SetWhere_SKUorUPCorVendorPartNum_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Dim dataQueryOps As GalriVik.DataqueryOps = GalriVik.DataqueryOps.Contains
            Dim ListOfValue As New List(Of String)
            ' Trimming before the tests means " 12% " is handled as "12%".
            value = value.Trim
            ' The length check keeps a lone double quote, which both starts and ends with a quote,
            ' from reaching a Substring with negative length; it falls through to the split
            ' instead. Example: "AB 12" in quotes becomes AB 12 compared with _Equals.
            If value.Length > 1 AndAlso value.Trim.StartsWith("""") AndAlso value.Trim.EndsWith("""") Then
                ListOfValue.Add(value.Substring(1, value.Length - 2))
                dataQueryOps = GalriVik.DataqueryOps._Equals
            ElseIf value.Trim.StartsWith("%") Then
                ListOfValue.Add(value.Substring(1, value.Length - 1))
                dataQueryOps = GalriVik.DataqueryOps.EndsWith
            ElseIf value.Trim.EndsWith("%") Then
                ListOfValue.Add(value.Substring(0, value.Length - 1))
                dataQueryOps = GalriVik.DataqueryOps.StartsWith
            Else
                ' Splitting on a single space keeps empty entries. "red  shirt" with two spaces
                ' yields "red", "" and "shirt", and each of the three gets a group.
                ListOfValue = value.Split(CChar(" ")).ToList
            End If
            ' Each word produces two criteria from NewQueryCriteria. Three words give three
            ' parenthesised groups, each ending in _And.
            For Each item In ListOfValue
                Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
                crit.colname = "Item_ID"
                crit.op = GalriVik.DataqueryOps.InQuery
                crit.NamedSubQuery = "Select Item_ID from UPC"
                crit.StartParen = True
                crit.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
                Dim subcrit1 As New GalriVik.DataQueryCriteria
                subcrit1.colname = "UPC_TX"
                subcrit1.value = item
                subcrit1.op = dataQueryOps
                crit.NameSubQueryCriteria.Add(subcrit1)
                Dim subcrit2 As New GalriVik.DataQueryCriteria
                subcrit2.colname = "Activ_YN"
                subcrit2.value = "Y"
                subcrit2.op = GalriVik.DataqueryOps._Equals
                crit.NameSubQueryCriteria.Add(subcrit2)


                Dim crit2 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
                crit2.colname = "Item_ID"
                crit2.op = GalriVik.DataqueryOps.InQuery
                crit2.NamedSubQuery = "Select Item_ID from VendorPartNo"
                crit2.EndParen = True
                crit2.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
                Dim subcrit3 As New GalriVik.DataQueryCriteria
                subcrit3.colname = "VendorPartNo"
                subcrit3.value = item
                subcrit3.op = dataQueryOps
                crit2.NameSubQueryCriteria.Add(subcrit3)
                Dim subcrit4 As New GalriVik.DataQueryCriteria
                subcrit4.colname = "Activ_YN"
                subcrit4.value = "Y"
                subcrit4.op = GalriVik.DataqueryOps._Equals
                crit2.NameSubQueryCriteria.Add(subcrit4)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Excludes items that have an active Price row for the promotion, as Item_ID NOT IN (Price
    ''' rows with Promo_ID = PromoID and Activ_YN = 'Y'). There is no guard on the ID, so a PromoID
    ''' of 0 still adds the criterion.
    ''' </summary>
    Public Sub SetWhere_ItemID_NotIN_Promo(ByVal PromoID As Integer)
        Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        crit.colname = "Item_ID"
        crit.op = GalriVik.DataqueryOps.NotInQuery
        crit.NamedSubQuery = "Select Item_ID from Price"
        Dim subcrit As New GalriVik.DataQueryCriteria
        subcrit.colname = "Promo_ID"
        subcrit.op = GalriVik.DataqueryOps._Equals
        subcrit.value = PromoID
        crit.NameSubQueryCriteria.Add(subcrit)

        Dim subcrit2 As New GalriVik.DataQueryCriteria
        subcrit2.colname = "Activ_YN"
        subcrit2.op = GalriVik.DataqueryOps._Equals
        subcrit2.value = "Y"
        crit.NameSubQueryCriteria.Add(subcrit2)

    End Sub

    ''' <summary>
    ''' Limits items to those with an active VendorPartNo row for Vendor_ID; when Default_YN is
    ''' True, the row must also have Default_Vendor_YN = 'Y'. A Vendor_ID of zero or less adds
    ''' nothing. The subStartParen, subMiddleParen and subEndParen names set no parentheses; the
    ''' conditions are simply added in order.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Vendor_ID(ByVal Vendor_ID As Integer, ByVal Default_YN As Boolean)
        If Vendor_ID > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Item_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.NamedSubQuery = "Select Item_ID from VendorPartNo"
            Dim subStartParen As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            subStartParen.colname = "Vendor_ID"
            subStartParen.op = GalriVik.DataqueryOps._Equals
            subStartParen.value = Vendor_ID
            crit.NameSubQueryCriteria.Add(subStartParen)
            If Default_YN Then
                Dim subMiddleParen As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
                subMiddleParen.colname = "Default_Vendor_YN"
                subMiddleParen.op = GalriVik.DataqueryOps._Equals
                subMiddleParen.value = "Y"
                crit.NameSubQueryCriteria.Add(subMiddleParen)
            End If
            Dim subEndParen As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            subEndParen.colname = "Activ_YN"
            subEndParen.op = GalriVik.DataqueryOps._Equals
            subEndParen.value = "Y"
            crit.NameSubQueryCriteria.Add(subEndParen)
        End If
    End Sub
    ''' <summary>
    ''' Works like the vendor filter, but the VendorPartNo row must also match value exactly. Only
    ''' Vendor_ID is required to be above zero; value is not checked for null or blank.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_VendorPartNo(ByVal Vendor_ID As Integer, ByVal value As String)
        If Vendor_ID > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Item_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.NamedSubQuery = "Select Item_ID from VendorPartNo"
            Dim subStartParen As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            subStartParen.colname = "Vendor_ID"
            subStartParen.op = GalriVik.DataqueryOps._Equals
            subStartParen.value = Vendor_ID
            crit.NameSubQueryCriteria.Add(subStartParen)
            Dim subMiddleParen As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            subMiddleParen.colname = "VendorPartNo"
            subMiddleParen.op = GalriVik.DataqueryOps._Equals
            subMiddleParen.value = value
            crit.NameSubQueryCriteria.Add(subMiddleParen)
            Dim subEndParen As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            subEndParen.colname = "Activ_YN"
            subEndParen.op = GalriVik.DataqueryOps._Equals
            subEndParen.value = "Y"
            crit.NameSubQueryCriteria.Add(subEndParen)
        End If
    End Sub


    ''' <summary>
    ''' Keeps items that appear on active Inventory_Receive_Dtl rows for the given
    ''' Inventory_Receive_ID. An ID of zero or less adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Receive(ByVal Receive_ID As Integer)
        If Receive_ID > 0 Then

            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Item_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.NamedSubQuery = "Select Item_ID from Inventory_Receive_Dtl"
            Dim subStartParen As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            subStartParen.colname = "Inventory_Receive_ID"
            subStartParen.op = GalriVik.DataqueryOps._Equals
            subStartParen.value = Receive_ID
            crit.NameSubQueryCriteria.Add(subStartParen)
            Dim subEndParen As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            subEndParen.colname = "Activ_YN"
            subEndParen.op = GalriVik.DataqueryOps._Equals
            subEndParen.value = "Y"
            crit.NameSubQueryCriteria.Add(subEndParen)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same pattern to active PO_Detail rows matched on PO_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_PO(ByVal PO_ID As Integer)
        If PO_ID > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Item_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.NamedSubQuery = "Select Item_ID from PO_Detail"
            Dim subStartParen As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            subStartParen.colname = "PO_ID"
            subStartParen.op = GalriVik.DataqueryOps._Equals
            subStartParen.value = PO_ID
            crit.NameSubQueryCriteria.Add(subStartParen)
            Dim subEndParen As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            subEndParen.colname = "Activ_YN"
            subEndParen.op = GalriVik.DataqueryOps._Equals
            subEndParen.value = "Y"
            crit.NameSubQueryCriteria.Add(subEndParen)
        End If
    End Sub
    ''' <summary>
    ''' Applies the same pattern to active Invoice_Dtl rows matched on Invoice_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Invoice(ByVal Invoice_ID As Integer)
        If Invoice_ID > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Item_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.NamedSubQuery = "Select Item_ID from Invoice_Dtl"
            Dim subStartParen As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            subStartParen.colname = "Invoice_ID"
            subStartParen.op = GalriVik.DataqueryOps._Equals
            subStartParen.value = Invoice_ID
            crit.NameSubQueryCriteria.Add(subStartParen)
            Dim subEndParen As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            subEndParen.colname = "Activ_YN"
            subEndParen.op = GalriVik.DataqueryOps._Equals
            subEndParen.value = "Y"
            crit.NameSubQueryCriteria.Add(subEndParen)
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and adds the group (TransmitToScale_YN = 'Y' OR TransmitToScale_YN = 'A').
    ''' The _And on crit2 joins the group to later criteria.
    ''' </summary>
    Public Sub SetWhere_Transmit_To_Scale_YA()
        Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        crit.colname = "TransmitToScale_YN"
        crit.value = "Y"
        crit.op = GalriVik.DataqueryOps._Equals
        crit.StartParen = True
        crit.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or

        Dim crit2 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        crit2.colname = "TransmitToScale_YN"
        crit2.value = "A"
        crit2.op = GalriVik.DataqueryOps._Equals
        crit2.EndParen = True


        crit2.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And

    End Sub

    ''' <summary>
    ''' Parses quotes and % as SetWhere_SKUorUPCorVendorPartNum_Contains does, but each word becomes
    ''' a direct group (Name_TX OR Style_TX OR Desc_TX) without subqueries. Example: "blue cotton"
    ''' adds two groups, each closed by a criterion carrying _And.
    ''' </summary>
    Public Sub SetWhere_NameStyleDescription_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Dim dataQueryOps As GalriVik.DataqueryOps = GalriVik.DataqueryOps.Contains
            Dim ListOfValue As New List(Of String)
            value = value.Trim
            If value.Length > 1 AndAlso value.Trim.StartsWith("""") AndAlso value.Trim.EndsWith("""") Then
                ListOfValue.Add(value.Substring(1, value.Length - 2))
                dataQueryOps = GalriVik.DataqueryOps._Equals
            ElseIf value.Trim.StartsWith("%") Then
                ListOfValue.Add(value.Substring(1, value.Length - 1))
                dataQueryOps = GalriVik.DataqueryOps.EndsWith
            ElseIf value.Trim.EndsWith("%") Then
                ListOfValue.Add(value.Substring(0, value.Length - 1))
                dataQueryOps = GalriVik.DataqueryOps.StartsWith
            Else
                ListOfValue = value.Split(CChar(" ")).ToList
            End If
            For Each item In ListOfValue
                Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
                crit.colname = "Name_TX"
                crit.value = item
                crit.op = dataQueryOps
                crit.StartParen = True
                crit.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
                ' crit1 has neither StartParen nor EndParen, so it sits inside the group that crit
                ' opens and crit2 closes.
                Dim crit1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
                crit1.colname = "Style_TX"
                crit1.value = item
                crit1.op = dataQueryOps
                crit1.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
                Dim crit2 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
                crit2.colname = "Desc_TX"
                crit2.value = item
                crit2.op = dataQueryOps
                crit2.EndParen = True
                crit2.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
            Next
        End If
    End Sub
    ''' <summary>
    ''' Searches five places in one parenthesised OR group: Name_TX, Style_TX and Desc_TX directly,
    ''' then UPC_TX and VendorPartNo through active-row subqueries on Item_ID. The value is neither
    ''' trimmed nor split, and % or quotes get no special meaning, so the whole input is matched as
    ''' one piece.
    ''' </summary>
    Public Sub SetWhere_SKUorUPCorVendorPartNumorNameStyleDescription_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Name_TX"
            crit.value = value
            crit.op = GalriVik.DataqueryOps.Contains
            crit.StartParen = True
            crit.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
            Dim crit1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit1.colname = "Style_TX"
            crit1.value = value
            crit1.op = GalriVik.DataqueryOps.Contains
            crit1.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
            Dim crit2 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit2.colname = "Desc_TX"
            crit2.value = value
            crit2.op = GalriVik.DataqueryOps.Contains
            ' The _Or here continues the chain into the UPC subquery; only crit4 at the end
            ' carries _And and EndParen.
            crit2.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
            Dim crit3 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit3.colname = "Item_ID"
            crit3.op = GalriVik.DataqueryOps.InQuery
            crit3.NamedSubQuery = "Select Item_ID from UPC"
            crit3.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
            Dim subcrit As New GalriVik.DataQueryCriteria
            subcrit.colname = "UPC_TX"
            subcrit.value = value
            subcrit.op = GalriVik.DataqueryOps.Contains
            crit3.NameSubQueryCriteria.Add(subcrit)
            Dim subcrit2 As New GalriVik.DataQueryCriteria
            subcrit2.colname = "Activ_YN"
            subcrit2.value = "Y"
            subcrit2.op = GalriVik.DataqueryOps._Equals
            crit3.NameSubQueryCriteria.Add(subcrit2)


            Dim crit4 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit4.colname = "Item_ID"
            crit4.op = GalriVik.DataqueryOps.InQuery
            crit4.NamedSubQuery = "Select Item_ID from VendorPartNo"
            crit4.EndParen = True
            crit4.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
            Dim subcrit3 As New GalriVik.DataQueryCriteria
            subcrit3.colname = "VendorPartNo"
            subcrit3.value = value
            subcrit3.op = GalriVik.DataqueryOps.Contains
            crit4.NameSubQueryCriteria.Add(subcrit3)
            Dim subcrit4 As New GalriVik.DataQueryCriteria
            subcrit4.colname = "Activ_YN"
            subcrit4.value = "Y"
            subcrit4.op = GalriVik.DataqueryOps._Equals
            crit4.NameSubQueryCriteria.Add(subcrit4)
        End If
    End Sub
    ''' <summary>
    ''' Switches the select to v_item_locator_store and keeps rows whose Store_ID equals value, is
    ''' 0, or is null, as one parenthesised group. value is not checked, so a null or blank value
    ''' still adds the group.
    ''' </summary>
    Public Sub SetWhere_PriceStoreIdEquals(ByVal value As String)
        Dim queryString As String
        queryString = "Select * from v_item_locator_store"

        ' Add the store ID 
        DataQuery.SelectStr = queryString
        Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        crit.colname = "Store_ID"
        crit.op = GalriVik.DataqueryOps._Equals
        crit.value = value
        crit.StartParen = True
        crit.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or

        'Add 0 store ID as well
        Dim crit0 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        crit0.colname = "Store_ID"
        crit0.op = GalriVik.DataqueryOps._Equals
        crit0.value = 0
        ' EndParen is False so the group stays open and the IsNull test on crit2 falls inside it.
        crit0.EndParen = False
        crit0.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or

        'Add null as well
        Dim crit2 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        crit2.colname = "Store_ID"
        crit2.op = GalriVik.DataqueryOps.IsNull
        crit2.EndParen = True

    End Sub

    ''' <summary>
    ''' Parses value as the other Contains searches do. It then adds one Style_TX criterion per
    ''' resulting word through AddCriteria with the extra True argument, without any parentheses.
    ''' </summary>
    Public Sub SetWhere_Style_Search(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Dim dataQueryOps As GalriVik.DataqueryOps = GalriVik.DataqueryOps.Contains
            Dim ListOfValue As New List(Of String)
            value = value.Trim
            If value.Length > 1 AndAlso value.Trim.StartsWith("""") AndAlso value.Trim.EndsWith("""") Then
                ListOfValue.Add(value.Substring(1, value.Length - 2))
                dataQueryOps = GalriVik.DataqueryOps._Equals
            ElseIf value.Trim.StartsWith("%") Then
                ListOfValue.Add(value.Substring(1, value.Length - 1))
                dataQueryOps = GalriVik.DataqueryOps.EndsWith
            ElseIf value.Trim.EndsWith("%") Then
                ListOfValue.Add(value.Substring(0, value.Length - 1))
                dataQueryOps = GalriVik.DataqueryOps.StartsWith
            Else
                ListOfValue = value.Split(CChar(" ")).ToList
            End If
            For Each item In ListOfValue
                m_DataQuery.AddCriteria("Style_TX", item, "String", dataQueryOps, True)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Keeps items that have a V_Warehouse_Inventory row for the warehouse whose Inventory is
    ''' greater than "0"; the bound is passed as a string. No Activ_YN test is made here.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Warehouse_ID(ByVal Warehouse_ID As Integer)
        If Warehouse_ID > 0 Then

            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Item_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.NamedSubQuery = "Select Item_ID from V_Warehouse_Inventory"
            Dim subStartParen As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            subStartParen.colname = "Warehouse_ID"
            subStartParen.op = GalriVik.DataqueryOps._Equals
            subStartParen.value = Warehouse_ID
            crit.NameSubQueryCriteria.Add(subStartParen)
            Dim subEndParen As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            subEndParen.colname = "Inventory"
            subEndParen.op = GalriVik.DataqueryOps.GreaterThan
            subEndParen.value = "0"
            crit.NameSubQueryCriteria.Add(subEndParen)
        End If
    End Sub

    ''' <summary>
    ''' Builds the whole subquery as text instead of using NameSubQueryCriteria. Each ID is wrapped
    ''' in single quotes with embedded quotes doubled, and the IDs are joined by commas. {"3",
    ''' "O'x"} gives "... in ('3','O''x') and Activ_YN = 'Y'". An empty list adds nothing, and a
    ''' Nothing list raises NullReferenceException at Count.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Option_Value_ID(ByVal Option_Value_IDs As List(Of String))
        If Option_Value_IDs.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Item_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            Dim Value As String = String.Empty
            For Each item In Option_Value_IDs
                ' Comparing with String.Empty separates the first entry from the rest, so commas
                ' go only between entries.
                If Value <> String.Empty Then
                    Value = Value & ","
                End If
                ' A Nothing entry becomes '' because VB concatenation treats Nothing as an empty
                ' string.
                Value = Value & "'" & If(item Is Nothing, item, item.Replace("'", "''")) & "'"
            Next
            crit.NamedSubQuery = "Select Item_ID from Item_Options where Options_Value_ID in (" & Value & ") and Activ_YN = 'Y'"
        End If
    End Sub

    ''' <summary>
    ''' Uses an expression in place of a column name: dbo.getinventoryinwarehouse applied to item_id
    ''' and the warehouse must be greater than "0". Warehouse_ID is an Integer already checked above
    ''' zero, so the text spliced in is digits only.
    ''' </summary>
    Public Sub SetWhere_Inventory_In_Warehouse(ByVal Warehouse_ID As Integer)
        If Warehouse_ID > 0 Then

            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = " dbo.getinventoryinwarehouse(item_id, " & Warehouse_ID.ToString & ") "
            crit.op = GalriVik.DataqueryOps.GreaterThan
            crit.value = "0"
        End If
    End Sub
    ''' <summary>
    ''' Unlike SetWhere_Item_ID_IN_List, this stores a quoted list of the values in NamedSubQuery
    ''' instead of StaticInValues. Values are separated by a comma and a space, with embedded single
    ''' quotes doubled: {"5","O'N"} gives "'5', 'O''N'". An empty list adds nothing, and a Nothing
    ''' list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Item_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            Dim tempValues As String = String.Empty
            For Each value In values
                If tempValues <> String.Empty Then
                    tempValues = tempValues & ", "
                End If
                tempValues = tempValues & "'" & If(value Is Nothing, value, value.Replace("'", "''")) & "'"
            Next
            crit.NamedSubQuery = tempValues
        End If
    End Sub

    ''' <summary>
    ''' Keeps items with an active Price row whose Ref_Price_CD is SLPRC or OTSSP and whose
    ''' Start_Time_DT and End_Time_DT both fall between value and the current time, with TruncDate
    ''' set. The row's Item_ID must also be not null. The Ref_Price_CD test is written into the
    ''' subquery text, and the remaining tests come from NameSubQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_PriceChange_IN_DT(ByVal value As Date)
        Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        crit.colname = "Item_ID"
        crit.op = GalriVik.DataqueryOps.InQuery
        crit.NamedSubQuery = "Select Item_ID from Price where Ref_Price_CD in ('SLPRC','OTSSP') and "
        Dim crit1 As New GalriVik.DataQueryCriteria
        crit1.colname = "Start_Time_DT"
        crit1.op = GalriVik.DataqueryOps.Between
        crit1.value = value
        ' Now is read separately for crit1 and crit2, so the two upper bounds can differ by the
        ' time between the reads.
        crit1.Endvalue = Now
        crit1.TruncDate = True
        crit.NameSubQueryCriteria.Add(crit1)

        Dim crit2 As New GalriVik.DataQueryCriteria
        crit2.colname = "End_Time_DT"
        crit2.op = GalriVik.DataqueryOps.Between
        crit2.value = value
        crit2.Endvalue = Now
        crit2.TruncDate = True
        crit.NameSubQueryCriteria.Add(crit2)

        Dim crit3 As New GalriVik.DataQueryCriteria
        crit3.colname = "Item_ID"
        crit3.op = GalriVik.DataqueryOps.IsNotNull
        crit3.value = ""
        crit.NameSubQueryCriteria.Add(crit3)

        Dim crit4 As New GalriVik.DataQueryCriteria
        crit4.colname = "Activ_YN"
        crit4.op = GalriVik.DataqueryOps._Equals
        crit4.value = "Y"
        crit.NameSubQueryCriteria.Add(crit4)
    End Sub
    ''' <summary>
    ''' Requires value to be non-blank, numeric and not zero, so "0" or "0.00" adds nothing; the
    ''' value is then passed as a Decimal. A numeric string beyond Decimal's range, such as "1E30",
    ''' passes IsNumeric and CDbl but makes CDec throw OverflowException.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Unlike the Equals filter, this allows zero and passes the string as given, with "Decimal"
    ''' naming its type.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Passes the caller's list as StaticInValues for an IN test on Item_ID. An empty list adds
    ''' nothing, and a Nothing list throws NullReferenceException at Count.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Item_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull and IsNotNull take no value, so String.Empty fills the value argument.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith pass True as the fifth AddCriteria argument, while plain
    ''' Equals does not.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Name_TX_Equals only by passing True as the fifth AddCriteria argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the operator from a code: "C" is Contains, "E" or empty is Equals, "SW" is StartsWith,
    ''' "EW" is EndsWith, and "ENC" is Equals with the True flag. Any other code adds nothing. An
    ''' empty or Nothing code takes the "E" branch, because VB string comparison treats Nothing as
    ''' empty and that branch is tested first.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same StaticInValues IN test as SetWhere_Item_ID_IN_List, but to Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Name_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The Desc_TX filters mirror the Name_TX ones: null or blank values add nothing, and Contains
    ''' and StartsWith pass the True flag while Equals does not.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

End Class
