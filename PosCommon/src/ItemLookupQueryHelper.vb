' Builds the WHERE filters of an item lookup query, adding one criterion per call to the query
' object m_DataQuery. Callers can combine any of the SetWhere methods. For text columns, each call
' passes one column name, a type tag and a DataqueryOps operator to AddCriteria, and skips input
' that is Nothing, empty or only whitespace, so a blank search field adds no filter. Numeric
' columns also pass their input through IsNumeric, and their Equals methods reject zero. The
' option-code variants choose the comparison from a short code, while the list and grouped
' variants fill DataQueryCriteria objects from DataQuery.NewQueryCriteria instead of calling
' AddCriteria.
Imports GalriVik

''' <summary>
''' Every method pairs a column name written as a string literal with a type tag of "String" or
''' "Decimal" and an operator. Each column literal must match the query's column spelling exactly,
''' because nothing in this class checks it.
''' </summary>
Public Class ItemLookupQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Sets up two criteria on Vendor_ID that the StartParen and EndParen flags bracket as one
    ''' group: equal to value, or null. The value is stored as the raw string, with no IsNumeric or
    ''' zero test, whereas SetWhere_Vendor_ID_Equals converts with CDec first. Input that is Nothing
    ''' or blank leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_EqualsOrNULL(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' p1 opens the bracket with StartParen and carries the _Or condition, while p2 closes
            ' it with EndParen and carries _And. If one paren flag is changed without the other,
            ' only half of the bracket is set.
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.value = value
            p1.colname = "Vendor_ID"
            p1.op = DataqueryOps._Equals
            p1.StartParen = True
            p1.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            Dim p2 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p2.colname = "Vendor_ID"
            ' p2 has no value, because the IsNull operator tests the column alone, as it does in
            ' the IsNull methods below.
            p2.op = DataqueryOps.IsNull
            p2.EndParen = True
            p2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

        End If
    End Sub

    ''' <summary>
    ''' Exact match on ItemNum. The guard trims only for the emptiness test, so AddCriteria receives
    ''' the untrimmed value: " A100 " keeps its spaces. AndAlso stops at the IsNot Nothing test, so
    ''' Trim is never called on Nothing.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the last AddCriteria
    ''' argument. Only the plain Equals calls leave that argument out.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_ItemNum_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_ItemNum_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_ItemNum_Equals only by the trailing True; the operator, column and
    ''' type tag are the same.
    ''' </summary>
    Public Sub SetWhere_ItemNum_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the comparison from QueryOption: "C" gives Contains, "E" or an empty code gives plain
    ''' Equals, "SW" gives StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with the True
    ''' flag. The first matching test adds one criterion and returns. Any other code, such as "X",
    ''' adds nothing. For example, value "AB" with "SW" fails the "C" and "E" tests and adds ItemNum
    ''' StartsWith "AB".
    ''' </summary>
    Public Sub SetWhere_ItemNum(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' VB string equality treats Nothing as an empty string, so a QueryOption of Nothing
            ' matches the empty-code test on the next branch and gets plain Equals.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            ' Or evaluates both sides rather than stopping early, but both sides are plain string
            ' comparisons with no side effects, so the result is the same as with OrElse.
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' No Return follows because this is the last branch. Any code added after it needs a
            ' Return added here first, or both branches could fire for one call.
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets ItemNum up as an IN test against the given strings. An empty list does nothing. A list
    ''' of Nothing is not checked, so values.Count raises NullReferenceException. Entries are not
    ''' trimmed or checked for blanks or duplicates here.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.colname = "ItemNum"
            p1.op = DataqueryOps.InQuery
            p1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so unlike the value methods it adds its criterion every time it is called.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IsNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ItemNum_IsNotNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Name_TX has the same text comparisons as ItemNum and the same trim-for-test-only guard, so
    ''' "Bolt " is sent with its trailing space.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code dispatch as SetWhere_ItemNum. For example, value "nut" with code "EW" fails the
    ''' "C", "E" and "SW" tests and adds Name_TX EndsWith "nut". A blank value returns before any
    ''' code is examined, so code "C" with value "" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN test on Name_TX. A zero-length list adds no criterion, and a Nothing list throws at
    ''' values.Count.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.colname = "Name_TX"
            p1.op = DataqueryOps.InQuery
            p1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Name_TX. There is no argument, so nothing is validated.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric exact match on Item_ID. The guards run in order and AndAlso stops at the first
    ''' failure, so IsNumeric screens out text such as "abc" before CDbl could throw on it. Zero is
    ''' rejected: "0" or "0.00" converts to 0 and adds nothing, so an exact search for zero is never
    ''' possible through this method.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec turns "17" into 17D before it is handed over, matching the "Decimal" type tag.
            ' The conversion follows the current culture's number format.
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, this method keeps zero: "0" passes every guard and adds Item_ID greater than
    ''' 0. The value reaches AddCriteria as the original string, and only the "Decimal" tag marks it
    ''' as numeric.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN test on Item_ID. The list stays List(Of String), so entries are not parsed or checked
    ''' here, and an entry such as "x" is not rejected.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.colname = "Item_ID"
            p1.op = DataqueryOps.InQuery
            p1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The null test on Item_ID carries the "Decimal" tag, like the other Item_ID criteria.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same numeric rule as Item_ID: inputs that are Nothing, blank, non-numeric or zero add
    ''' nothing, while "5" adds Vendor_ID equal to 5D. Calling this method and
    ''' SetWhere_Vendor_ID_GreaterThan makes two separate AddCriteria calls on the same column.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero and negative numbers pass the guards: "-1" is numeric and is handed over as the string
    ''' "-1".
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN test on Vendor_ID built from strings, as for Item_ID, with no numeric check on the
    ''' entries.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.colname = "Vendor_ID"
            p1.op = DataqueryOps.InQuery
            p1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Vendor_ID, tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Style_TX text filters use the same guard as the other text columns, so "   " trims to empty
    ''' and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch for Style_TX. For example, value "slim" with code "C" matches the first test,
    ''' adds Contains "slim" and returns without testing the other codes.
    ''' </summary>
    Public Sub SetWhere_Style_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN test on Style_TX; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.colname = "Style_TX"
            p1.op = DataqueryOps.InQuery
            p1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SizeUnit text filters. Exact Equals sends the value without the True flag, while
    ''' EqualsNoCase sends the same comparison with it.
    ''' </summary>
    Public Sub SetWhere_SizeUnit_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SizeUnit", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_SizeUnit_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SizeUnit", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_SizeUnit_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SizeUnit", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_SizeUnit_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SizeUnit", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_SizeUnit_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SizeUnit", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch for SizeUnit. For example, code "E" with value "oz" adds SizeUnit Equals "oz"
    ''' and returns before the "ENC" test is reached.
    ''' </summary>
    Public Sub SetWhere_SizeUnit(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SizeUnit", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SizeUnit", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SizeUnit", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SizeUnit", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SizeUnit", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN test on SizeUnit; entries are passed as given.
    ''' </summary>
    Public Sub SetWhere_SizeUnit_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.colname = "SizeUnit"
            p1.op = DataqueryOps.InQuery
            p1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_SizeUnit_IsNull()
        m_DataQuery.AddCriteria("SizeUnit", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_SizeUnit_IsNotNull()
        m_DataQuery.AddCriteria("SizeUnit", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Color text filters follow the same pattern, with the value passed untrimmed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Color_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Color_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Color_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Color_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Color_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch for Color. Code "ENC" with value "Red" fails every earlier test, reaches the
    ''' last one and adds Equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_Color(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN test on Color.
    ''' </summary>
    Public Sub SetWhere_Color_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.colname = "Color"
            p1.op = DataqueryOps.InQuery
            p1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Color_IsNull()
        m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Color_IsNotNull()
        m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ref_Item_CD text filters; each applies the Nothing-or-blank guard before adding.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Item_CD_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Item_CD_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Item_CD_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch for Ref_Item_CD. Codes are compared whole, so "S" or "SWX" match no test and
    ''' add nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN test on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.colname = "Ref_Item_CD"
            p1.op = DataqueryOps.InQuery
            p1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is tagged "String" and gets the full set of text comparisons. No check limits the
    ''' value to a fixed set of letters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch for Activ_YN, with the same codes and order as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN test on Activ_YN. A list of two entries yields one criterion that holds both.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.colname = "Activ_YN"
            p1.op = DataqueryOps.InQuery
            p1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' LookupSource text filters, using the same guard and the same True flag on the partial
    ''' matches.
    ''' </summary>
    Public Sub SetWhere_LookupSource_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("LookupSource", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_LookupSource_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("LookupSource", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_LookupSource_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("LookupSource", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_LookupSource_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("LookupSource", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_LookupSource_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("LookupSource", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch for LookupSource; an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_LookupSource(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("LookupSource", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("LookupSource", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("LookupSource", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("LookupSource", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("LookupSource", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN test on LookupSource.
    ''' </summary>
    Public Sub SetWhere_LookupSource_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.colname = "LookupSource"
            p1.op = DataqueryOps.InQuery
            p1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_LookupSource_IsNull()
        m_DataQuery.AddCriteria("LookupSource", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_LookupSource_IsNotNull()
        m_DataQuery.AddCriteria("LookupSource", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Category_ID numeric match with the zero rule: "3" adds Equals 3D, while "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Category_ID has no zero rule; the value is sent as a string with the
    ''' "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN test on Category_ID built from unparsed strings.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.colname = "Category_ID"
            p1.op = DataqueryOps.InQuery
            p1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Category_ID, tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Dept_ID numeric match. IsNumeric runs before CDbl so that text never reaches the conversion,
    ''' and zero adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Dept_ID accepts any numeric string, including "0".
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN test on Dept_ID; an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.colname = "Dept_ID"
            p1.op = DataqueryOps.InQuery
            p1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Category_Name_TX text filters follow the shared text pattern.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch for Category_Name_TX. A blank value returns before the code is examined.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN test on Category_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.colname = "Category_Name_TX"
            p1.op = DataqueryOps.InQuery
            p1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Dept_Name_TX text filters follow the shared text pattern.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch for Dept_Name_TX. Value "Tools" with code "SW" adds Dept_Name_TX StartsWith
    ''' "Tools".
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN test on Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.colname = "Dept_Name_TX"
            p1.op = DataqueryOps.InQuery
            p1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Because of the zero rule, this method never adds an exact match on a Current_Inventory_NR of
    ''' 0: "0" is skipped, while "12" becomes 12D. A fractional value such as "2.5" passes, since
    ''' CDec keeps decimals.
    ''' </summary>
    Public Sub SetWhere_Current_Inventory_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Current_Inventory_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Current_Inventory_NR accepts "0", so it can express a filter for values above
    ''' zero, which the Equals method above cannot.
    ''' </summary>
    Public Sub SetWhere_Current_Inventory_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Current_Inventory_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN test on Current_Inventory_NR, with the entries kept as strings.
    ''' </summary>
    Public Sub SetWhere_Current_Inventory_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim p1 As DataQueryCriteria = DataQuery.NewQueryCriteria
            p1.colname = "Current_Inventory_NR"
            p1.op = DataqueryOps.InQuery
            p1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Current_Inventory_NR_IsNull()
        m_DataQuery.AddCriteria("Current_Inventory_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Current_Inventory_NR, added whenever the method is called.
    ''' </summary>
    Public Sub SetWhere_Current_Inventory_NR_IsNotNull()
        m_DataQuery.AddCriteria("Current_Inventory_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

End Class
