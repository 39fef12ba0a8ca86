Imports GalriVik
Partial Public Class CostChange2QueryHelper
    Inherits BaseQueryHelper

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Limits results to items on the given purchase order. Item_ID must appear among the Item_IDs
    ''' of PO_Detail rows whose PO_ID equals PO_ID and whose Activ_YN is 'Y'. A PO_ID of zero or
    ''' below adds no criterion, so a caller can pass 0 to mean no order filter.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_PO(ByVal PO_ID As Integer)
        If PO_ID > 0 Then
            ' The outer criterion comes from DataQuery.NewQueryCriteria and is not added to any
            ' list in this method. Only the two subquery conditions are built with New and
            ' appended to its NameSubQueryCriteria.
            Dim ro As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ro.colname = "Item_ID"
            ro.op = DataqueryOps.InQuery
            ro.NamedSubQuery = "Select Item_ID from PO_Detail"

            Dim ro2 As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            ro2.colname = "PO_ID"
            ro2.op = DataqueryOps._Equals
            ro2.value = PO_ID
            ' Both nested conditions sit inside the subquery, so a PO_Detail line whose Activ_YN
            ' is not 'Y' does not bring its item into the result.
            ro.NameSubQueryCriteria.Add(ro2)

            Dim ro3 As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            ro3.colname = "Activ_YN"
            ro3.op = DataqueryOps._Equals
            ro3.value = "Y"
            ro.NameSubQueryCriteria.Add(ro3)
        End If
    End Sub
    ''' <summary>
    ''' Works the same way as SetWhere_Item_ID_IN_PO, but over Inventory_Receive_Dtl keyed by
    ''' Inventory_Receive_ID. It matches items on the active detail lines of one receipt, and a
    ''' Receive_ID of 0 or less adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Inventory_Receive_ID(ByVal Receive_ID As Integer)
        If Receive_ID > 0 Then
            Dim ro As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ro.colname = "Item_ID"
            ro.op = DataqueryOps.InQuery
            ro.NamedSubQuery = "Select Item_ID from Inventory_Receive_Dtl"

            Dim ro2 As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            ro2.colname = "Inventory_Receive_ID"
            ro2.op = DataqueryOps._Equals
            ro2.value = Receive_ID
            ro.NameSubQueryCriteria.Add(ro2)

            Dim ro3 As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            ro3.colname = "Activ_YN"
            ro3.op = DataqueryOps._Equals
            ro3.value = "Y"
            ro.NameSubQueryCriteria.Add(ro3)
        End If
    End Sub
    ''' <summary>
    ''' Adds (TransmitToScale_YN = 'Y' OR TransmitToScale_YN = 'A') as one bracketed group. The
    ''' first criterion opens the parenthesis and carries Or, and the second closes it and carries
    ''' And. Any criterion that follows is therefore joined to the group as a whole with And.
    ''' </summary>
    Public Sub SetWhere_Transmit_To_Scale_YA()
        Dim ro As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        ro.colname = "TransmitToScale_YN"
        ro.value = "Y"
        ro.op = DataqueryOps._Equals
        ' StartParen here and EndParen on ro2 enclose the pair, so their Or is kept apart from
        ' criteria added before or after this call.
        ro.StartParen = True

        ro.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

        Dim ro2 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        ro2.colname = "TransmitToScale_YN"
        ro2.value = "A"
        ro2.op = DataqueryOps._Equals
        ro2.EndParen = True

        ro2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
    End Sub

    ''' <summary>
    ''' InSearch lists part numbers separated by commas, each bare or in single quotes ('A1','O''Neil').
    ''' Each part number is bound as a value of its own, in one bracketed OR group.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_VendorPartNoInSearch(ByVal Vendor_ID As Integer, ByVal InSearch As String)
        ' The vendor and active-flag tests are written into the subquery text itself. Vendor_ID is
        ' an Integer, so only a number can reach that text. The part numbers from InSearch go in
        ' as separate criterion values.
        Dim ro As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        ro.colname = "Item_ID"
        ro.op = DataqueryOps.InQuery
        ro.NamedSubQuery = "Select Item_ID from VendorPartNo Where VendorPartNo.Vendor_ID = " & Vendor_ID & " and Activ_YN = 'Y'"
        ' The input is split first and each piece is trimmed afterward, so "'A1', B2" gives "'A1'"
        ' and "B2". Nothing checks InSearch for Nothing, so a null argument fails on Split. An
        ' empty InSearch still yields one empty piece, so the group always has at least one
        ' member.
        For Each s As String In InSearch.Split(","c)
            Dim partNo As String = s.Trim
            ' A piece is unwrapped only if it is at least two characters long and both starts and
            ' ends with a quote; doubled quotes then collapse. So "'O''Neil'" becomes O'Neil,
            ' "'A1'" becomes A1, and a bare B2 stays as is. The length test keeps a lone "'" from
            ' reaching Substring(1, -1), which would throw.
            If partNo.Length > 1 AndAlso partNo.StartsWith("'") AndAlso partNo.EndsWith("'") Then partNo = partNo.Substring(1, partNo.Length - 2).Replace("''", "'")
            Dim ro2 As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            ro2.TableName = "VendorPartNo"
            ro2.colname = "VendorPartNo"
            ro2.value = partNo
            ro2.op = DataqueryOps._Equals
            ' Only the first part number opens the parenthesis, because the list is still empty
            ' when it is checked. For "A1,B2,C3" the subquery conditions read (VendorPartNo = A1
            ' OR = B2 OR = C3). The closing parenthesis is set on the last member after the loop.
            ro2.StartParen = (ro.NameSubQueryCriteria.Count = 0)
            ' Every member carries Or, the last one included, so inside the subquery the part
            ' numbers are alternatives to one another.
            ro2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            ro.NameSubQueryCriteria.Add(ro2)
        Next
        ' Count - 1 is never negative here, because Split always returns at least one element and
        ' each element adds one criterion.
        ro.NameSubQueryCriteria(ro.NameSubQueryCriteria.Count - 1).EndParen = True
    End Sub

    ''' <summary>
    ''' Treats the text as a small search syntax over Style_TX. "Quoted text" is an exact match, a
    ''' leading % means ends with, and a trailing % means starts with. Anything else is split on
    ''' single spaces into words, each of which must be contained. Nothing or whitespace-only input
    ''' adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Style_Search(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Dim queryOp As DataqueryOps = DataqueryOps.Contains
            Dim searchList As New List(Of String)
            ' value is trimmed once here, so the later Trim calls in the tests see the same string
            ' and the Substring offsets match it.
            value = value.Trim
            ' The checks run in this order, so a quoted value wins over both % rules, and "%abc%"
            ' takes the leading-% branch and searches for values ending in "abc%". Chr(34) is the
            ' double-quote character. The Length > 1 test keeps a lone '"' from being read as an
            ' empty quoted phrase.
            If value.Length > 1 AndAlso value.Trim.StartsWith(Chr(34)) AndAlso value.Trim.EndsWith(Chr(34)) Then
                searchList.Add(value.Substring(1, value.Length - 2))
                queryOp = DataqueryOps._Equals
            ElseIf value.Trim.StartsWith("%") Then
                searchList.Add(value.Substring(1, value.Length - 1))
                queryOp = DataqueryOps.EndsWith
            ElseIf value.Trim.EndsWith("%") Then
                searchList.Add(value.Substring(0, value.Length - 1))
                queryOp = DataqueryOps.Startswith
            Else
                ' Example: "red wool" becomes two Contains criteria on Style_TX, one for "red" and
                ' one for "wool", each added by its own AddCriteria call.
                searchList = value.Split(" ").ToList
            End If
            For Each s As String In searchList
                ' The trailing True is what separates the EqualsNoCase methods in this class from
                ' the plain Equals ones. It is passed here for every operator, including the exact
                ' match of a quoted phrase.
                m_DataQuery.AddCriteria("Style_TX", s, "String", queryOp, True)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Uses the same search syntax as SetWhere_Style_Search. Here a term matches an item if it
    ''' appears in UPC_TX of an active UPC row or in VendorPartNo of an active VendorPartNo row. The
    ''' comparison uses the operator chosen from the syntax.
    ''' </summary>
    Public Sub SetWhere_SKUorUPCorVendorPartNum_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Dim queryOp As DataqueryOps = DataqueryOps.Contains
            Dim searchList As New List(Of String)
            value = value.Trim
            If value.Length > 1 AndAlso value.Trim.StartsWith(Chr(34)) AndAlso value.Trim.EndsWith(Chr(34)) Then
                searchList.Add(value.Substring(1, value.Length - 2))
                queryOp = DataqueryOps._Equals
            ElseIf value.Trim.StartsWith("%") Then
                searchList.Add(value.Substring(1, value.Length - 1))
                queryOp = DataqueryOps.EndsWith
            ElseIf value.Trim.EndsWith("%") Then
                searchList.Add(value.Substring(0, value.Length - 1))
                queryOp = DataqueryOps.Startswith
            Else
                searchList = value.Split(" ").ToList
            End If
            ' Each term produces two top-level criteria in this order. First comes Item_ID IN the
            ' UPC subquery, which opens a parenthesis and carries Or; then Item_ID IN the
            ' VendorPartNo subquery, which closes it and carries And. For "12 34" the result is
            ' (UPC or vendor part matches 12) and (UPC or vendor part matches 34), so every word
            ' must match.
            For Each s As String In searchList
                Dim ro As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
                ro.colname = "Item_ID"
                ro.op = DataqueryOps.InQuery
                ro.NamedSubQuery = "Select Item_ID from UPC"
                ro.StartParen = True

                ro.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

                Dim ro2 As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
                ro2.colname = "UPC_TX"
                ro2.value = s
                ro2.op = queryOp
                ' ro2 and ro3 belong to the UPC subquery only; the Activ_YN test here filters UPC
                ' rows, not the item row.
                ro.NameSubQueryCriteria.Add(ro2)

                Dim ro3 As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
                ro3.colname = "Activ_YN"
                ro3.value = "Y"
                ro3.op = DataqueryOps._Equals
                ro.NameSubQueryCriteria.Add(ro3)

                Dim ro5 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
                ro5.colname = "Item_ID"
                ro5.op = DataqueryOps.InQuery
                ro5.NamedSubQuery = "Select Item_ID from VendorPartNo"
                ro5.EndParen = True

                ' And on the closing criterion joins this term's group to the group built for the
                ' next term.
                ro5.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

                Dim ro4 As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
                ro4.colname = "VendorPartNo"
                ro4.value = s
                ro4.op = queryOp
                ' The same value s and operator are used for the vendor part number, so one term
                ' searches both sources alike.
                ro5.NameSubQueryCriteria.Add(ro4)

                Dim ro6 As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
                ro6.colname = "Activ_YN"
                ro6.value = "Y"
                ro6.op = DataqueryOps._Equals
                ro5.NameSubQueryCriteria.Add(ro6)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Uses the same search syntax, applied per term to three columns: Name_TX, Style_TX and
    ''' Desc_TX. They form one bracketed Or group, and the groups for successive terms are joined
    ''' with And. Example: "blue cotton" needs blue in any of the three columns and cotton in any of
    ''' them, not necessarily the same column.
    ''' </summary>
    Public Sub SetWhere_NameStyleDescription_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            Dim queryOp As DataqueryOps = DataqueryOps.Contains
            Dim searchList As New List(Of String)
            value = value.Trim
            If value.Length > 1 AndAlso value.Trim.StartsWith(Chr(34)) AndAlso value.Trim.EndsWith(Chr(34)) Then
                searchList.Add(value.Substring(1, value.Length - 2))
                queryOp = DataqueryOps._Equals
            ElseIf value.Trim.StartsWith("%") Then
                searchList.Add(value.Substring(1, value.Length - 1))
                queryOp = DataqueryOps.EndsWith
            ElseIf value.Trim.EndsWith("%") Then
                searchList.Add(value.Substring(0, value.Length - 1))
                queryOp = DataqueryOps.Startswith
            Else
                searchList = value.Split(" ").ToList
            End If
            For Each s As String In searchList
                ' The three criteria must be created in this sequence, since the opening
                ' parenthesis is on the Name_TX criterion and the closing one on Desc_TX.
                Dim ro As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
                ro.colname = "Name_TX"
                ro.value = s
                ro.op = queryOp
                ro.StartParen = True

                ro.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

                Dim ro2 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
                ro2.colname = "Style_TX"
                ro2.value = s
                ro2.op = queryOp
                ro2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

                Dim ro3 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
                ro3.colname = "Desc_TX"
                ro3.value = s
                ro3.op = queryOp
                ro3.EndParen = True

                ro3.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds the Item_ID IN list as literal text in NamedSubQuery rather than through
    ''' StaticInValues. An empty itemIds adds no criterion, and Nothing fails on Count.
    ''' </summary>
    Public Sub SetWhere_Item_ID_In_List2(ByVal itemIds As List(Of String))
        If itemIds.Count > 0 Then
            Dim ro As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ro.colname = "Item_ID"
            ro.op = DataqueryOps.InQuery
            Dim str As String = String.Empty
            For Each id As String In itemIds
                ' Non-numeric entries are skipped. Only text that IsNumeric accepts reaches CDec,
                ' and what is written into the list is the number's invariant-culture text, never
                ' the caller's original string. Example: {"12", "abc", " 7"} gives "12, 7".
                If Not IsNumeric(id) Then Continue For
                If str <> String.Empty Then str &= ", "
                str &= CDec(id).ToString(System.Globalization.CultureInfo.InvariantCulture)
            Next
            ' If every entry was skipped, the text becomes NULL, so the criterion never gets an
            ' empty list.
            If str = String.Empty Then str = "NULL"
            ro.NamedSubQuery = str
            ro.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End If
    End Sub


    ''' <summary>
    ''' A blank, non-numeric or zero value adds nothing, so "0" means no filter; otherwise CDec
    ''' converts the text and the criterion gets a decimal. The Nothing test comes first so Trim
    ''' never runs on a null, and AndAlso keeps CDbl from seeing text that IsNumeric rejected.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals form, zero is accepted, so "0" adds Item_ID &gt; 0. The original string is
    ''' passed rather than a converted number.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The caller's list is assigned to StaticInValues with no filtering or conversion. An empty
    ''' list adds nothing, and Nothing fails on Count.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ro As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ro.colname = "Item_ID"
            ro.op = DataqueryOps.InQuery
            ro.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' A null test needs no value; String.Empty only fills the value argument.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Passes no trailing True, unlike SetWhere_Name_TX_EqualsNoCase, which is otherwise identical.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the operator from a short code: "C" contains, "E" or an empty string equals without
    ''' the trailing flag, "SW" starts with, "EW" ends with, and "ENC" equals with the flag. In
    ''' Visual Basic, Nothing compares equal to an empty string, so a Nothing code also takes the
    ''' "E" branch. Any other code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as SetWhere_Item_ID_IN_List, over Name_TX; the list is assigned as given.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ro As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ro.colname = "Name_TX"
            ro.op = DataqueryOps.InQuery
            ro.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The Desc_TX methods mirror the Name_TX ones, with the same blank-value guard and the same
    ''' use of the trailing True.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX; an unknown code such as "X" leaves the query
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ro As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ro.colname = "Desc_TX"
            ro.op = DataqueryOps.InQuery
            ro.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The Style_TX methods follow the same pattern; whitespace-only input is skipped, but a
    ''' non-blank value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX; "E" and "ENC" differ only in the trailing
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ro As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ro.colname = "Style_TX"
            ro.op = DataqueryOps.InQuery
            ro.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The Size_TX methods mirror the Name_TX set, column name aside.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX; an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ro As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ro.colname = "Size_TX"
            ro.op = DataqueryOps.InQuery
            ro.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same rules as SetWhere_Item_ID_Equals: blank, non-numeric or zero text adds nothing, and
    ''' "15" becomes the decimal 15.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
            m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is allowed and the text is passed unconverted, as in SetWhere_Item_ID_GreaterThan.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Color_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The list is assigned as given; an empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ro As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ro.colname = "Color_ID"
            ro.op = DataqueryOps.InQuery
            ro.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' String.Empty only fills the value argument; the IsNull operator needs none.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Color_ID_IsNotNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same rules as the Item_ID and Color_ID Equals methods: "0" or non-numeric text adds no
    ''' Mfg_ID criterion.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0.0 Then
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts zero and passes the original text, so "0" yields Mfg_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The caller's list becomes StaticInValues unchanged; Nothing fails on Count.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ro As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ro.colname = "Mfg_ID"
            ro.op = DataqueryOps.InQuery
            ro.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds an IsNotNull test on Mfg_ID; String.Empty stands in for the unused value.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
