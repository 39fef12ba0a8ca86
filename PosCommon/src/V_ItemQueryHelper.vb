' Adds WHERE criteria for item queries to the DataQuery held by the base class, one public
' SetWhere_ method per filter. Top-level criteria come from DataQuery.NewQueryCriteria and are
' never attached anywhere in this file. Subquery filters build inner criteria with New and attach
' them to the outer criterion's NameSubQueryCriteria. OR groups are built from consecutive
' criteria: StartParen is set on the first, EndParen on the last, and DataQueryCriteriaCondition
' on each one. Most methods leave the query unchanged when the input is blank or the list is
' empty. The free-text searches split the input into tokens and add one criterion or group per
' token.
Imports GalriVik
Imports System.Globalization
Imports System.Text

Partial Public Class V_ItemQueryHelper
    Inherits BaseQueryHelper

    Public Sub New()
        MyBase.New()
    End Sub


#Region "Where method SearchByUPC"
    ''' <summary>
    ''' Equals
    ''' </summary>
    Public Sub SetWhere_SKUorUPC_Equals(ByVal value As String)
        ' Blank or Nothing input adds nothing. The trim is used only for this test, so the
        ' untrimmed value is what gets compared; " 123" is matched as " 123".
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else

            ' Adds Item_ID IN (Select Item_ID from UPC …) with two nested conditions: UPC_TX
            ' equals the input, and the UPC row's Activ_YN is "Y".
            Dim c7 As DataQueryCriteria = DataQuery.NewQueryCriteria
            c7.colname = "Item_ID"
            c7.op = DataqueryOps.InQuery
            c7.NamedSubQuery = "Select Item_ID from UPC"

            Dim c11 As New DataQueryCriteria
            c11.colname = "UPC_TX"
            c11.value = value
            c11.op = DataqueryOps._Equals

            c7.NameSubQueryCriteria.Add(c11)

            Dim c8 As New DataQueryCriteria
            c8.colname = "Activ_YN"
            c8.value = "Y"
            c8.op = DataqueryOps._Equals

            c7.NameSubQueryCriteria.Add(c8)
        End If
    End Sub

    ''' <summary>
    ''' Matches items whose active UPC equals either the input or the input with an "x-" prefix.
    ''' </summary>
    Public Sub SetWhere_SKUorUPC_EqualsforInActiv(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else

            Dim c7 As DataQueryCriteria = DataQuery.NewQueryCriteria
            c7.colname = "Item_ID"
            c7.op = DataqueryOps.InQuery
            c7.NamedSubQuery = "Select Item_ID from UPC"
            ' StartParen here and EndParen on c77 bracket the two IN tests, and _Or joins them, so
            ' an item qualifies through either UPC form. c77 leaves its own condition unset.
            c7.StartParen = True

            c7.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

            Dim c11 As New DataQueryCriteria
            c11.colname = "UPC_TX"
            c11.value = value
            c11.op = DataqueryOps._Equals

            c7.NameSubQueryCriteria.Add(c11)

            Dim c8 As New DataQueryCriteria
            c8.colname = "Activ_YN"
            c8.value = "Y"
            c8.op = DataqueryOps._Equals

            c7.NameSubQueryCriteria.Add(c8)


            Dim c77 As DataQueryCriteria = DataQuery.NewQueryCriteria
            c77.colname = "Item_ID"
            c77.op = DataqueryOps.InQuery
            c77.NamedSubQuery = "Select Item_ID from UPC"
            c77.EndParen = True

            Dim c111 As New DataQueryCriteria
            c111.colname = "UPC_TX"
            ' Input "123" is compared as "x-123". ForceCase is set only on this prefixed form, not
            ' on the plain one above.
            c111.value = "x-" & value
            c111.op = DataqueryOps._Equals
            c111.ForceCase = True

            c77.NameSubQueryCriteria.Add(c111)

            Dim c88 As New DataQueryCriteria
            c88.colname = "Activ_YN"
            c88.value = "Y"
            c88.op = DataqueryOps._Equals

            c77.NameSubQueryCriteria.Add(c88)
        End If
    End Sub

#End Region
#Region "Where method SearchByPromo"

    ''' <summary>
    ''' NotInQuery keeps items that have no active Price row for the given promo. With PromoID 5,
    ''' any item with an active Price row where Promo_ID = 5 is excluded.
    ''' </summary>
    Public Sub SetWhere_ItemID_NotIN_Promo(ByVal PromoID As Integer)

        Dim c7 As DataQueryCriteria = DataQuery.NewQueryCriteria
        c7.colname = "Item_ID"
        c7.op = DataqueryOps.NotInQuery
        c7.NamedSubQuery = "Select Item_ID from Price"

        Dim c11 As New DataQueryCriteria
        c11.colname = "Promo_ID"
        c11.op = DataqueryOps._Equals
        c11.value = PromoID

        c7.NameSubQueryCriteria.Add(c11)

        Dim c8 As New DataQueryCriteria
        c8.colname = "Activ_YN"
        c8.op = DataqueryOps._Equals
        c8.value = "Y"

        c7.NameSubQueryCriteria.Add(c8)

    End Sub

#End Region
#Region "Where method SearchbyVendor"

    ''' <summary>
    ''' Has no guard on Vendor_ID, so 0 or a negative ID still adds the subquery.
    ''' SetWhere_Item_ID_IN_VendorPartNo below adds nothing in that case.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_DefaultVendorPartNo(ByVal Vendor_ID As Integer, ByVal Default_YN As Boolean)

        Dim c7 As DataQueryCriteria = DataQuery.NewQueryCriteria
        c7.colname = "Item_ID"
        c7.op = DataqueryOps.InQuery
        c7.NamedSubQuery = "Select Item_ID from VendorPartNo"

        Dim c11 As New DataQueryCriteria
        c11.colname = "Vendor_ID"
        c11.op = DataqueryOps._Equals
        c11.value = Vendor_ID

        c7.NameSubQueryCriteria.Add(c11)
        
        ' When Default_YN is False, no Default_Vendor_YN criterion is added at all, so any active
        ' VendorPartNo row for the vendor qualifies, whether it is the default vendor or not.
        If Default_YN Then
            Dim c77 As New DataQueryCriteria
            c77.colname = "Default_Vendor_YN"
            c77.op = DataqueryOps._Equals
            c77.value = "Y"
            c7.NameSubQueryCriteria.Add(c77)
        End If

        Dim c8 As New DataQueryCriteria
        c8.colname = "Activ_YN"
        c8.op = DataqueryOps._Equals
        c8.value = "Y"

        c7.NameSubQueryCriteria.Add(c8)

    End Sub

    ''' <summary>
    ''' SearchbyVendor del
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_VendorPartNo(ByVal Vendor_ID As Integer, ByVal Default_YN As Boolean)
        ' Builds the same criteria as SetWhere_Item_ID_IN_DefaultVendorPartNo, but only for a
        ' positive Vendor_ID. A Vendor_ID of 0 or less leaves the query untouched.
        If Vendor_ID > 0 Then
            Dim c7 As DataQueryCriteria = DataQuery.NewQueryCriteria
            c7.colname = "Item_ID"
            c7.op = DataqueryOps.InQuery
            c7.NamedSubQuery = "Select Item_ID from VendorPartNo"

            Dim c11 As New DataQueryCriteria
            c11.colname = "Vendor_ID"
            c11.op = DataqueryOps._Equals
            c11.value = Vendor_ID

            c7.NameSubQueryCriteria.Add(c11)

            If Default_YN Then
                Dim c77 As New DataQueryCriteria
                c77.colname = "Default_Vendor_YN"
                c77.op = DataqueryOps._Equals
                c77.value = "Y"
                c7.NameSubQueryCriteria.Add(c77)
            End If

            Dim c8 As New DataQueryCriteria
            c8.colname = "Activ_YN"
            c8.op = DataqueryOps._Equals
            c8.value = "Y"

            c7.NameSubQueryCriteria.Add(c8)
        End If
    End Sub

    ''' <summary>
    ''' SearchbyVendor
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_VendorPartNum(ByVal Vendor_ID As Integer, ByVal VendorPartNo As String)
        ' Needs a positive vendor and a non-empty part number. VB's <> treats a Nothing string as
        ' equal to String.Empty, so a Nothing part number is skipped as well. And does not
        ' short-circuit, so both sides are always evaluated.
        If Vendor_ID > 0 And VendorPartNo <> String.Empty Then
            Dim c7 As DataQueryCriteria = DataQuery.NewQueryCriteria
            c7.colname = "Item_ID"
            c7.op = DataqueryOps.InQuery
            c7.NamedSubQuery = "Select Item_ID from VendorPartNo"

            Dim c11 As New DataQueryCriteria
            c11.colname = "Vendor_ID"
            c11.op = DataqueryOps._Equals
            c11.value = Vendor_ID

            c7.NameSubQueryCriteria.Add(c11)

            Dim c77 As New DataQueryCriteria
            c77.colname = "VendorPartNo"
            c77.op = DataqueryOps._Equals
            c77.value = VendorPartNo

            c7.NameSubQueryCriteria.Add(c77)

            Dim c8 As New DataQueryCriteria
            c8.colname = "Activ_YN"
            c8.op = DataqueryOps._Equals
            c8.value = "Y"

            c7.NameSubQueryCriteria.Add(c8)
        End If
    End Sub

    ''' <summary>
    ''' vendorNos must not be Nothing, because Count is read before anything else. An empty list
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_VendorPartNos(ByVal vendorNos As List(Of String))

        If vendorNos.Count > 0 Then

            Dim c7 As DataQueryCriteria = DataQuery.NewQueryCriteria
            c7.colname = "Item_ID"
            c7.op = DataqueryOps.InQuery
            c7.NamedSubQuery = "Select Item_ID from VendorPartNo "

            Dim c8 As New DataQueryCriteria
            c8.colname = "Activ_YN"
            c8.op = DataqueryOps._Equals
            c8.value = "Y"

            c7.NameSubQueryCriteria.Add(c8)

            ' The IN list is embedded in colname. For ["A1","B'2"], nos becomes ",'A1','B''2'".
            ' Remove then drops the leading comma, and colname ends as "VendorPartNo in
            ' ('A1','B''2') and 1", which the _Equals against value 1 completes. Apostrophes are
            ' doubled so each part number stays inside its literal, and a Nothing item becomes ''.
            Dim c77 As New DataQueryCriteria
            Dim nos As New StringBuilder
            For Each item In vendorNos
                nos.Append(",'" + If(item, String.Empty).Replace("'", "''") + "'")
            Next item
            ' Count > 0 guarantees at least one ",'…'" chunk was appended, so the leading comma is
            ' always present here.
            nos.Remove(0, 1)
            c77.colname = "VendorPartNo in (" + nos.ToString + ") and 1"
            c77.op = DataqueryOps._Equals
            c77.value = 1

            c7.NameSubQueryCriteria.Add(c77)

        End If


    End Sub

#End Region

#Region "Where method SearchByTransmitToScale"
    ''' <summary>
    ''' Builds the group (TransmitToScale_YN = "Y" OR TransmitToScale_YN = "A"). The closing
    ''' criterion carries _And toward whatever criterion follows.
    ''' </summary>
    Public Sub SetWhere_Transmit_To_Scale_YA()
        Dim c77 As DataQueryCriteria = DataQuery.NewQueryCriteria
        c77.colname = "TransmitToScale_YN"
        c77.value = "Y"
        c77.op = DataqueryOps._Equals
        c77.StartParen = True
        c77.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        Dim c78 As DataQueryCriteria = DataQuery.NewQueryCriteria
        c78.colname = "TransmitToScale_YN"
        c78.value = "A"
        c78.op = DataqueryOps._Equals
        c78.EndParen = True
        c78.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
    End Sub
    ''' <summary>
    ''' Replaces SelectStr with v_item_store, so calling this changes the query's source as well as
    ''' its filter.
    ''' </summary>
    Public Sub SetWhere_PriceStoreIdEquals(ByVal value As String)
        DataQuery.SelectStr = "Select * from v_item_store"
        Dim oquerycriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
        oquerycriteria.colname = "Store_ID"
        oquerycriteria.op = DataqueryOps._Equals
        oquerycriteria.value = value
        oquerycriteria.StartParen = True
        oquerycriteria.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

        ' Along with the requested store, rows whose Store_ID is 0 are also let into the group.
        ' Activ_YN = "Y" is the third criterion and closes the parenthesis.
        Dim c811 As DataQueryCriteria = DataQuery.NewQueryCriteria
        c811.colname = "Store_ID"
        c811.op = DataqueryOps._Equals
        c811.value = 0
        c811.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

        Dim c8 As DataQueryCriteria = DataQuery.NewQueryCriteria
        c8.colname = "Activ_YN"
        c8.op = DataqueryOps._Equals
        c8.value = "Y"
        c8.EndParen = True

    End Sub
#End Region


    ''' <summary>
    ''' Parses the input in one of four ways, then adds one Style_TX criterion per resulting value.
    ''' </summary>
    Public Sub SetWhere_Style_Search(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else
            Dim _Op As DataqueryOps = DataqueryOps.Contains
            Dim vals As New List(Of String)
            value = value.Trim
            ' A quoted input such as "\"blue jean\"" becomes the single exact value blue jean with
            ' _Equals. The Length > 1 test stops a lone quote character from counting as an
            ' opening and closing pair.
            If value.Length > 1 AndAlso value.Trim.StartsWith("""") AndAlso value.Trim.EndsWith("""") Then
                vals.Add(value.Substring(1, value.Length - 2))
                _Op = DataqueryOps._Equals
            ElseIf value.Trim.StartsWith("%") Then
                vals.Add(value.Substring(1, value.Length - 1))
                _Op = DataqueryOps.EndsWith
            ElseIf value.Trim.EndsWith("%") Then
                vals.Add(value.Substring(0, value.Length - 1))
                _Op = DataqueryOps.Startswith
            Else
                ' Otherwise the input is split on single spaces, and each piece is searched with
                ' Contains. "red  shoe" (two spaces) yields "red", "", "shoe".
                vals = value.Split(" ").ToList
            End If

            For Each item As String In vals
                ' The trailing True is the same flag that separates the NoCase methods from the
                ' plain _Equals ones.
                m_DataQuery.AddCriteria("Style_TX", item, "String", _Op, True)
            Next


        End If
    End Sub

    ''' <summary>
    ''' Uses the same four-way input parsing as SetWhere_Style_Search. Each value is then matched
    ''' against active UPC_TX or active VendorPartNo rows.
    ''' </summary>
    Public Sub SetWhere_SKUorUPCorVendorPartNum_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else
            Dim _Op As DataqueryOps = DataqueryOps.Contains
            Dim vals As New List(Of String)
            value = value.Trim
            If value.Length > 1 AndAlso value.Trim.StartsWith("""") AndAlso value.Trim.EndsWith("""") Then
                vals.Add(value.Substring(1, value.Length - 2))
                _Op = DataqueryOps._Equals
            ElseIf value.Trim.StartsWith("%") Then
                vals.Add(value.Substring(1, value.Length - 1))
                _Op = DataqueryOps.EndsWith
            ElseIf value.Trim.EndsWith("%") Then
                vals.Add(value.Substring(0, value.Length - 1))
                _Op = DataqueryOps.Startswith
            Else
                vals = value.Split(" ").ToList
            End If

            ' Each token gets its own parenthesized pair of subqueries joined by _Or, and c747's
            ' _And ties it to the next token's group. So "12 ab" requires an item to match "12" by
            ' UPC or part number, and also to match "ab" by UPC or part number.
            For Each item As String In vals


                Dim c7 As DataQueryCriteria = DataQuery.NewQueryCriteria
                c7.colname = "Item_ID"
                c7.op = DataqueryOps.InQuery
                c7.NamedSubQuery = "Select Item_ID from UPC"
                c7.StartParen = True
                c7.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

                Dim c11 As New DataQueryCriteria
                c11.colname = "UPC_TX"
                c11.value = item
                c11.op = _Op

                c7.NameSubQueryCriteria.Add(c11)

                Dim c8 As New DataQueryCriteria
                c8.colname = "Activ_YN"
                c8.value = "Y"
                c8.op = DataqueryOps._Equals

                c7.NameSubQueryCriteria.Add(c8)


                Dim c747 As DataQueryCriteria = DataQuery.NewQueryCriteria
                c747.colname = "Item_ID"
                c747.op = DataqueryOps.InQuery
                c747.NamedSubQuery = "Select Item_ID from VendorPartNo"
                c747.EndParen = True
                c747.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

                Dim c117 As New DataQueryCriteria
                c117.colname = "VendorPartNo"
                c117.value = item
                c117.op = _Op

                c747.NameSubQueryCriteria.Add(c117)

                Dim c87 As New DataQueryCriteria
                c87.colname = "Activ_YN"
                c87.value = "Y"
                c87.op = DataqueryOps._Equals

                c747.NameSubQueryCriteria.Add(c87)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Uses the same input parsing as the other searches. Each token must match Name_TX, Style_TX
    ''' or Desc_TX, and every token's group must hold.
    ''' </summary>
    Public Sub SetWhere_NameStyleDescription_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else
            Dim _Op As DataqueryOps = DataqueryOps.Contains
            Dim vals As New List(Of String)
            value = value.Trim
            If value.Length > 1 AndAlso value.Trim.StartsWith("""") AndAlso value.Trim.EndsWith("""") Then
                vals.Add(value.Substring(1, value.Length - 2))
                _Op = DataqueryOps._Equals
            ElseIf value.Trim.StartsWith("%") Then
                vals.Add(value.Substring(1, value.Length - 1))
                _Op = DataqueryOps.EndsWith
            ElseIf value.Trim.EndsWith("%") Then
                vals.Add(value.Substring(0, value.Length - 1))
                _Op = DataqueryOps.Startswith
            Else
                vals = value.Split(" ").ToList
            End If

            For Each item As String In vals

                ' c2 opens the group with _Or, c3 continues it with _Or, and c33 closes it with
                ' _And toward the next token. "red shoe" thus becomes (Name~red OR Style~red OR
                ' Desc~red) AND (Name~shoe OR …).
                Dim c2 As DataQueryCriteria = DataQuery.NewQueryCriteria
                c2.colname = "Name_TX"
                c2.value = item
                c2.op = _Op
                c2.StartParen = True
                c2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

                Dim c3 As DataQueryCriteria = DataQuery.NewQueryCriteria
                c3.colname = "Style_TX"
                c3.value = item
                c3.op = _Op
                c3.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

                Dim c33 As DataQueryCriteria = DataQuery.NewQueryCriteria
                c33.colname = "Desc_TX"
                c33.value = item
                c33.op = _Op
                c33.EndParen = True
                c33.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
            Next

        End If
    End Sub

    ''' <summary>
    ''' Normalizes an ID with invariant-culture number rules, so only a formatted decimal reaches
    ''' the IN list and never the raw text. " 42 " gives "42", and "1,234.50" gives "1234.50"
    ''' because decimal keeps its scale. Text that is not a number throws FormatException, and
    ''' Nothing becomes "" and throws too.
    ''' </summary>
    Private Shared Function FormatItemIdValue(ByVal item As String) As String
        Dim number As Decimal = Decimal.Parse(If(item, String.Empty).Trim, NumberStyles.Number, CultureInfo.InvariantCulture)
        Return number.ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Here NamedSubQuery holds a comma-separated literal list instead of a SELECT. ["7", " 12"]
    ''' becomes "7, 12". An empty list adds nothing, and the list itself must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim c7 As DataQueryCriteria = DataQuery.NewQueryCriteria
            c7.colname = "Item_ID"
            c7.op = DataqueryOps.InQuery

            Dim subquery As String = String.Empty

            For Each item As String In values

                If subquery <> String.Empty Then
                    subquery += ", "
                End If

                subquery += FormatItemIdValue(item)
            Next


            c7.NamedSubQuery = subquery
        End If

    End Sub
    ''' <summary>
    ''' Uses the same literal-list construction as SetWhere_Item_ID_IN_List2, applied to
    ''' Parent_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IN_List2(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim c7 As DataQueryCriteria = DataQuery.NewQueryCriteria
            c7.colname = "Parent_Item_ID"
            c7.op = DataqueryOps.InQuery

            Dim subquery As String = String.Empty

            For Each item As String In values

                If subquery <> String.Empty Then
                    subquery += ", "
                End If

                subquery += FormatItemIdValue(item)
            Next


            c7.NamedSubQuery = subquery
        End If

    End Sub

    ''' <summary>
    ''' Builds a list of quoted literals with apostrophes doubled. ["a'b","c"] becomes "'a''b',
    ''' 'c'", and Nothing entries become ''.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List2(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim c7 As DataQueryCriteria = DataQuery.NewQueryCriteria
            c7.colname = "UPC_TX"
            c7.op = DataqueryOps.InQuery

            Dim subquery As String = String.Empty

            For Each item As String In values

                If subquery <> String.Empty Then
                    subquery += ", "
                End If

                subquery += "'" + If(item, String.Empty).Replace("'", "''") + "'"
            Next


            c7.NamedSubQuery = subquery
        End If

    End Sub

    ''' <summary>
    ''' Uses the same list construction as SetWhere_Item_ID_IN_List2, with an explicit _And to the
    ''' next criterion.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Item_IDs(ByVal Items_IDs As List(Of String))

        If Items_IDs.Count > 0 Then

            Dim c7 As DataQueryCriteria = DataQuery.NewQueryCriteria
            c7.colname = "Item_ID"
            c7.op = DataqueryOps.InQuery

            Dim subquery As String = String.Empty

            For Each item As String In Items_IDs

                If subquery <> String.Empty Then
                    subquery += ", "
                End If

                subquery += FormatItemIdValue(item)
            Next


            c7.NamedSubQuery = subquery
            c7.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        Else
            ' An empty list still adds Item_ID = 0 instead of adding nothing. The query therefore
            ' stays filtered rather than falling back to no Item_ID condition.
            Dim c7 As DataQueryCriteria = DataQuery.NewQueryCriteria
            c7.colname = "Item_ID"
            c7.op = DataqueryOps._Equals
            c7.value = 0
            c7.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End If


    End Sub

    ''' <summary>
    ''' Builds the group (Invatron_Code_TX = "BC" OR Invatron_Code_TX = "LB").
    ''' </summary>
    Public Sub SetWhere_Invatron_Code_TX_Equals_BC_Or_LB()

        Dim c2 As DataQueryCriteria = DataQuery.NewQueryCriteria
        c2.colname = "Invatron_Code_TX"
        c2.value = "BC"
        c2.op = DataqueryOps._Equals
        c2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        c2.StartParen = True

        Dim c3 As DataQueryCriteria = DataQuery.NewQueryCriteria
        c3.colname = "Invatron_Code_TX"
        c3.value = "LB"
        c3.op = DataqueryOps._Equals
        c3.EndParen = True
    End Sub

    ''' <summary>
    ''' Builds the group (PLU_TX = value OR Parent_Item_ID = value1). There is no blank check, so
    ''' both criteria are added for any arguments.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Equals_Or_Parent_ID_Equals(ByVal value As String, ByVal value1 As Integer)

        Dim c2 As DataQueryCriteria = DataQuery.NewQueryCriteria
        c2.colname = "PLU_TX"
        c2.value = value
        c2.op = DataqueryOps._Equals
        c2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        c2.StartParen = True

        Dim c6 As DataQueryCriteria = DataQuery.NewQueryCriteria
        c6.colname = "Parent_Item_ID"
        c6.value = value1
        c6.op = DataqueryOps._Equals
        c6.EndParen = True
    End Sub

    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Skips blank, non-numeric and zero input. OrElse stops before CDbl when IsNumeric fails,
        ' and both IsNumeric and CDec follow the current culture.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then

        Else
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then

        Else

            ' Unlike SetWhere_Item_ID_Equals, zero is accepted here, and the text is passed as-is
            ' with type "Decimal" instead of being converted.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The list is assigned to StaticInValues instead of being formatted here, unlike the List2
    ''' methods. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim c2 As DataQueryCriteria = DataQuery.NewQueryCriteria
            c2.colname = "Item_ID"
            c2.op = DataqueryOps.InQuery
            c2.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Item_ID_IsNull()
        ' Passes String.Empty as the value, because the comparison is IsNull.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        ' Passes String.Empty as the value, because the comparison is IsNotNull.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Name_TX_Equals only by the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' QueryOption codes are "C" for contains, "E" or empty for exact, "SW" for starts-with, "EW"
    ''' for ends-with, and "ENC" for exact with the True flag. A Nothing QueryOption equals
    ''' String.Empty under VB's =, so it takes the exact branch. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Hands the list to StaticInValues unchanged. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim c2 As DataQueryCriteria = DataQuery.NewQueryCriteria
            c2.colname = "Name_TX"
            c2.op = DataqueryOps.InQuery
            c2.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Desc_TX_Equals only by the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then

        Else
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


End Class
