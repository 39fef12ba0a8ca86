' Builds filter criteria for production records by turning caller-supplied strings, string lists
' and dates into criteria on the m_DataQuery object inherited from GalriVik.BaseQueryHelper. Each
' public SetWhere_ method targets one column and one operator. The methods that take a single
' value first screen out Nothing and blank input, so an empty search field adds no filter, while
' the IsNull and IsNotNull methods always add their criterion. Numeric columns are checked with
' IsNumeric, date columns with IsDate, and text columns pass the string through unchanged. Calls
' only add criteria, so callers combine filters by calling several methods, and nothing here
' clears or replaces what earlier calls added.
Option Explicit On
Option Strict On

Imports GalriVik

''' <summary>
''' Every column region follows one of two templates. Numeric columns get Equals, GreaterThan,
''' IN_List, IsNull and IsNotNull. Text columns get Equals, Contains, StartsWith, EndsWith,
''' EqualsNoCase, a code-driven dispatcher, IN_List, IsNull and IsNotNull. The Production_DT region
''' has its own date methods. All state lives in the inherited m_DataQuery (or DataQuery), so one
''' helper instance accumulates the criteria for one query.
''' </summary>
Public Class V_ProductionQueryHelper
    Inherits GalriVik.BaseQueryHelper



#Region "Filter by Invoice_ID"

    ''' <summary>
    ''' Retrieve records WHERE Invoice_ID = value
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
        ' The guard runs left to right and short-circuits, so Trim is never called on Nothing and
        ' CDbl only sees text that IsNumeric accepted. A zero value is treated as "no filter". For
        ' example, "0" or "0.00" adds nothing, "abc" adds nothing, and "42" adds Invoice_ID = 42.
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) AndAlso _
           IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec turns the already-validated text into a Decimal before it is stored, so the
            ' criterion carries a number rather than the caller's string; the "Decimal" argument
            ' labels the value's type for the query object.
            m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    ''' <summary>
    ''' Retrieve records WHERE Invoice_ID > value
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)
        ' Unlike the Equals guard there is no zero test here, so "0" and negative text such as
        ' "-5" both add a criterion. Blank, Nothing and non-numeric input add nothing.
        If value IsNot Nothing AndAlso _
                  Not String.IsNullOrEmpty(value.Trim) AndAlso _
                  IsNumeric(value) Then

            ' The original string is passed as the value, not a CDec result, alongside the
            ' "Decimal" type label. Any surrounding spaces the caller typed, such as " 7",
            ' therefore travel with it.
            m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Invoice_ID IN List of Integer
    ''' </summary>
    ''' <param name="values">List of [INTEGER] Values</param>
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds no criterion. The list's elements are not checked for being numeric
        ' or non-blank, and a Nothing list fails with a NullReferenceException at Count because
        ' there is no Nothing test first.
        If values.Count > 0 Then
            ' The criterion is created through DataQuery.NewQueryCriteria and then filled in field
            ' by field rather than through AddCriteria. Only the column, the InQuery operator and
            ' the value list are set; no DataType is assigned here.
            With DataQuery.NewQueryCriteria
                .colname = "Invoice_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Invoice_ID is Null
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNull()
        ' There is no guard, so every call adds a criterion, and calling it twice adds it twice.
        ' String.Empty only fills the value slot, because a null test compares against nothing.
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Invoice_ID is NOT Null
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNotNull()
        ' This is the mirror of the IsNull method. It adds an IsNotNull criterion on every call
        ' with an empty placeholder value.
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Filter by InvoiceNo_TX"
    ''' <summary>
    ''' Whitespace-only input is rejected by the Trim test, but the value itself is stored
    ''' untrimmed. For example, " A100 " passes and is compared with its spaces. No fifth argument
    ''' is given to AddCriteria here, unlike the pattern operators below.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
    ''' argument, while the plain Equals method omits it; that flag is the only thing separating
    ''' EqualsNoCase from Equals.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_InvoiceNo_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_InvoiceNo_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub
    ''' <summary>
    ''' This shares the Equals operator and the same guard; the only difference is the trailing True
    ''' handed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' A single entry point for callers that carry the match mode as a code: "C" for Contains, "E"
    ''' or empty for Equals, "SW" for StartsWith, "EW" for EndsWith and "ENC" for equals with the
    ''' True flag. Any other code, including lower-case "c", matches no branch and adds nothing,
    ''' even though value passed its guard.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
        Not String.IsNullOrEmpty(value.Trim) Then

            ' VB string equality treats Nothing as an empty string, so a QueryOption of Nothing
            ' fails this test and is then caught by the String.Empty check in the next branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                ' This branch is reached for "E", for an empty code and for a Nothing code. It
                ' stores a plain equality without the True flag.
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)


            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' Because an empty QueryOption was already taken by the "E" branch above, in
                ' practice only the literal "ENC" arrives here.
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retrieves records WHERE InvoiceNo_TX IN List of values
    ''' </summary>
    ''' <param name="values">List of [STRING] Values</param>
    Public Sub SetWhere_InvoiceNo_TX_IN_List(ByVal values As List(Of String))
        ' Text lists are handled exactly as the numeric ones: a non-empty list is stored as given,
        ' an empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "InvoiceNo_TX"
                .op = GalriVik.DataqueryOps.InQuery

                .StaticInValues = values
            End With

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE InvoiceNo_TX is Null
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IsNull()
        ' The IsNull and IsNotNull pair for text columns differs from the numeric pair only in the
        ' "String" type label passed alongside the empty value.
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE InvoiceNo_TX is NOT Null
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IsNotNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "Filter by Item_ID"
    ''' <summary>
    ''' Retrieve records WHERE Item_ID = value
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' This uses the same screen as the other ID Equals methods. For example, "3.0" passes
        ' IsNumeric, CDbl gives 3, which is non-zero, and CDec stores 3. An input of "0" is
        ' silently skipped rather than matching rows with Item_ID 0.
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) AndAlso _
           IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    ''' <summary>
    ''' Retrieve records WHERE Item_ID > value
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' Zero and negative numbers are allowed here, so this is the method that can express
        ' "Item_ID > 0".
        If value IsNot Nothing AndAlso _
                  Not String.IsNullOrEmpty(value.Trim) AndAlso _
                  IsNumeric(value) Then

            ' As with the other GreaterThan methods, the caller's text is stored as-is with a
            ' "Decimal" label rather than being converted first.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Item_ID IN List of Integer
    ''' </summary>
    ''' <param name="values">List of [INTEGER] Values</param>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' No duplicate removal happens, so a list such as "5", "5" is stored with both entries.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Item_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Item_ID is Null
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        ' This adds a null test on Item_ID on every call; the empty string is only a placeholder
        ' for the value that null tests do not use.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Item_ID is NOT Null
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Filter by Qty_NR"
    ''' <summary>
    ''' Retrieve records WHERE Qty_NR = value
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        ' Because CDbl(value) <> 0 is required, a quantity of exactly zero cannot be matched
        ' through this method. For example, "0" adds nothing, while an IN list containing "0" does
        ' reach the query.
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) AndAlso _
           IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    ''' <summary>
    ''' Retrieve records WHERE Qty_NR > value
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        ' Zero passes this guard, so a call with "0" adds Qty_NR > 0. Decimal text such as "2.5"
        ' is also accepted by IsNumeric.
        If value IsNot Nothing AndAlso _
                  Not String.IsNullOrEmpty(value.Trim) AndAlso _
                  IsNumeric(value) Then

            m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Qty_NR IN List of values
    ''' </summary>
    ''' <param name="values">List of [NUMERIC] Values</param>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))
        ' The element type is not enforced, so text that is not a number reaches the criterion
        ' unchanged.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Qty_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Qty_NR is Null
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Qty_NR is NOT Null
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Filter by Item_Name_TX"
    ''' <summary>
    ''' Item names are matched against the untrimmed input; only an all-blank value is rejected, and
    ''' Nothing is caught before Trim is called.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    ''' <summary>
    ''' The True argument distinguishes this pattern search from the plain Equals method, which
    ''' omits it.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Item_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Item_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Item_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' The dispatcher mirrors the one for InvoiceNo_TX. For example, ("Widget", "SW") adds
    ''' StartsWith, ("Widget", "") adds plain Equals, and ("Widget", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
        Not String.IsNullOrEmpty(value.Trim) Then

            ' The codes are compared as exact strings with "=", so callers must send the
            ' upper-case codes listed in the branches.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)


            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' An empty QueryOption has already matched the second branch, so only "ENC"
                ' reaches this line.
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retrieves records WHERE Item_Name_TX IN List of values
    ''' </summary>
    ''' <param name="values">List of [STRING] Values</param>
    Public Sub SetWhere_Item_Name_TX_IN_List(ByVal values As List(Of String))
        ' The list is stored via DataQuery.NewQueryCriteria, the same path as every other IN_List
        ' method, with no DataType assigned.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Item_Name_TX"
                .op = GalriVik.DataqueryOps.InQuery

                .StaticInValues = values
            End With

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Item_Name_TX is Null
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Item_Name_TX is NOT Null
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "Filter by Cust_Name_TX"
    ''' <summary>
    ''' Customer names follow the text template. Blank or Nothing input is ignored, and anything
    ''' else is stored exactly as typed, including its spaces.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Cust_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    ''' <summary>
    ''' This is a substring match with the True flag. A one-character value such as "a" still passes
    ''' the guard and adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Cust_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Cust_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Cust_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Cust_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Cust_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Cust_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Cust_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' This maps a match-mode code to one of five AddCriteria calls. When value is blank, the code
    ''' is never looked at and nothing is added.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
        Not String.IsNullOrEmpty(value.Trim) Then

            ' If several branches could apply, the earliest wins, because the ElseIf chain stops
            ' at the first match.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cust_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Cust_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Cust_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Cust_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)


            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' This branch runs only for "ENC", since the String.Empty alternative was consumed
                ' by the earlier "E" branch.
                m_DataQuery.AddCriteria("Cust_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retrieves records WHERE Cust_Name_TX IN List of values
    ''' </summary>
    ''' <param name="values">List of [STRING] Values</param>
    Public Sub SetWhere_Cust_Name_TX_IN_List(ByVal values As List(Of String))
        ' Entries in the list are not trimmed or checked for blanks, so an element of "" is stored
        ' along with the rest.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Cust_Name_TX"
                .op = GalriVik.DataqueryOps.InQuery

                .StaticInValues = values
            End With

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Cust_Name_TX is Null
    ''' </summary>
    Public Sub SetWhere_Cust_Name_TX_IsNull()
        ' There is no guard: each call appends another null test for Cust_Name_TX.
        m_DataQuery.AddCriteria("Cust_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Cust_Name_TX is NOT Null
    ''' </summary>
    Public Sub SetWhere_Cust_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Cust_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "Filter by Cust_ID"
    ''' <summary>
    ''' Retrieve records WHERE Cust_ID = value
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' The customer ID filter skips zero and non-numeric input. For example, "17" becomes
        ' Cust_ID = 17, while "" or "0" leaves the query unfiltered on this column.
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) AndAlso _
           IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    ''' <summary>
    ''' Retrieve records WHERE Cust_ID > value
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        ' This accepts any numeric text including zero, so "0" yields Cust_ID > 0.
        If value IsNot Nothing AndAlso _
                  Not String.IsNullOrEmpty(value.Trim) AndAlso _
                  IsNumeric(value) Then

            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Cust_ID IN List of Integer
    ''' </summary>
    ''' <param name="values">List of [INTEGER] Values</param>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        ' Callers pass ID strings; the list is stored without conversion even though the column is
        ' numeric.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Cust_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Cust_ID is Null
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Cust_ID is NOT Null
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Filter by Production_DT"
    ''' <summary>
    ''' A date equality filter that needs both non-blank text and a successful IsDate check. Text
    ''' that IsDate rejects is dropped without an error, and no criterion is added.
    ''' </summary>
    Public Sub SetWhere_Production_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' IsDate and CDate both parse with the current culture, so the same text can be
            ' accepted and mean a different day on machines with different regional settings.
            If IsDate(value) Then
                ' CDate is safe to call here because IsDate has just accepted the same string; the
                ' stored value is a Date, labelled "DateTime".
                m_DataQuery.AddCriteria("Production_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' This two-argument form always passes True for TruncDateField, so callers who do not say
    ''' otherwise get the TruncDate behaviour.
    ''' </summary>
    Public Sub SetWhere_Production_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Production_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Only StartValue is required to be non-blank. EndValue is not tested for Nothing because
    ''' IsDate(Nothing) simply returns False, which sends the call to the start-only branch.
    ''' </summary>
    Public Sub SetWhere_Production_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' Both ends must parse for a Between criterion. No check orders them, so a start later
            ' than the end is stored as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                ' The range is built through NewQueryCriteria because AddCriteria, as used in this
                ' class, takes a single value and the range needs both value and Endvalue.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Production_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    ' The Between criterion sets no DataType, whereas the single-date branch below
                    ' sets "DateTime" explicitly.
                    .op = GalriVik.DataqueryOps.Between
                    ' The caller's TruncDateField is carried onto the criterion; the two-argument
                    ' overload passes True.
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then
                'Only the start date is valid: match that date

                With m_DataQuery.NewQueryCriteria
                    ' With a valid start and an empty or unparsable end, the range collapses to an
                    ' equality on the start date. With a blank start, even a valid end adds
                    ' nothing.
                    .colname = "Production_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' DataType is assigned here by hand because this criterion is built field by
                    ' field rather than through AddCriteria, which receives the type as an
                    ' argument.
                    .DataType = "DateTime"
                End With

            End If
        End If

    End Sub
    ''' <summary>
    ''' This produces the same criterion as the start-only branch of the range method with
    ''' TruncDateField True: an equality on Production_DT with TruncDate set.
    ''' </summary>
    Public Sub SetWhere_Production_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Production_DT"
                    .value = CDate(value)
                    .op = GalriVik.DataqueryOps._Equals
                    ' Unlike SetWhere_Production_DT_Equals, which goes through AddCriteria, this
                    ' path sets TruncDate, so the two "equals" methods build different criteria
                    ' for the same input.
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' This takes a Date rather than text, so there is no parsing or blank check. Every call adds a
    ''' criterion, including one for Date's default value.
    ''' </summary>
    Public Sub SetWhere_Production_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Production_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' This is the counterpart of GreaterThan. Calling both gives an open range on Production_DT
    ''' without using Between or TruncDate.
    ''' </summary>
    Public Sub SetWhere_Production_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Production_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' The date null tests use the "DateTime" label with an empty placeholder value, like the
    ''' numeric and text versions.
    ''' </summary>
    Public Sub SetWhere_Production_DT_IsNull()
        m_DataQuery.AddCriteria("Production_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' There is no guard; each call appends another IsNotNull criterion on Production_DT.
    ''' </summary>
    Public Sub SetWhere_Production_DT_IsNotNull()
        m_DataQuery.AddCriteria("Production_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Filter by Category_ID"
    ''' <summary>
    ''' Retrieve records WHERE Category_ID = value
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        ' The category ID Equals keeps the non-zero rule. For example, "12" adds Category_ID = 12,
        ' and "0" adds nothing.
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) AndAlso _
           IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    ''' <summary>
    ''' Retrieve records WHERE Category_ID > value
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        ' This has no zero rule, unlike Equals. "0" adds Category_ID > 0, and non-numeric text
        ' adds nothing.
        If value IsNot Nothing AndAlso _
                  Not String.IsNullOrEmpty(value.Trim) AndAlso _
                  IsNumeric(value) Then

            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Category_ID IN List of Integer
    ''' </summary>
    ''' <param name="values">List of [INTEGER] Values</param>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        ' An empty list leaves the query untouched rather than adding an IN test that could match
        ' no rows.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Category_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Category_ID is Null
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        ' The empty string passed as the value is ignored by the null test; only the column, type
        ' label and operator matter.
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Category_ID is NOT Null
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Filter by Customer_Notes_TX"
    ''' <summary>
    ''' Notes follow the text template. The guard rejects only Nothing and whitespace-only strings,
    ''' so very long notes are passed through unchanged.
    ''' </summary>
    Public Sub SetWhere_Customer_Notes_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Customer_Notes_TX", value, "String", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    ''' <summary>
    ''' A Contains search with the True flag is how partial note text is matched; plain Equals would
    ''' need the whole stored text.
    ''' </summary>
    Public Sub SetWhere_Customer_Notes_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Customer_Notes_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Customer_Notes_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Customer_Notes_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Customer_Notes_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Customer_Notes_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Customer_Notes_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Customer_Notes_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' This follows the same code table as the other text dispatchers. "C" is checked first, so
    ''' ("rush", "C") adds Contains, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Customer_Notes_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
        Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Customer_Notes_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Customer_Notes_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Customer_Notes_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Customer_Notes_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)


            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Customer_Notes_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retrieves records WHERE Customer_Notes_TX IN List of values
    ''' </summary>
    ''' <param name="values">List of [STRING] Values</param>
    Public Sub SetWhere_Customer_Notes_TX_IN_List(ByVal values As List(Of String))
        ' Each element is stored as an exact value for the InQuery operator; no pattern or flag is
        ' applied to list entries.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Customer_Notes_TX"
                .op = GalriVik.DataqueryOps.InQuery

                .StaticInValues = values
            End With

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Customer_Notes_TX is Null
    ''' </summary>
    Public Sub SetWhere_Customer_Notes_TX_IsNull()
        m_DataQuery.AddCriteria("Customer_Notes_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Customer_Notes_TX is NOT Null
    ''' </summary>
    Public Sub SetWhere_Customer_Notes_TX_IsNotNull()
        m_DataQuery.AddCriteria("Customer_Notes_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region
#Region "Filter by Item_Notes_TX"
    ''' <summary>
    ''' This is an exact match on Item_Notes_TX with no fifth argument, which is the only thing
    ''' distinguishing it from EqualsNoCase below.
    ''' </summary>
    Public Sub SetWhere_Item_Notes_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Item_Notes_TX", value, "String", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    Public Sub SetWhere_Item_Notes_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Item_Notes_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Item_Notes_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Item_Notes_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Item_Notes_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Item_Notes_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Item_Notes_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Item_Notes_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' The dispatcher falls through silently on an unrecognised QueryOption, so a mistyped code
    ''' leaves the column unfiltered rather than failing.
    ''' </summary>
    Public Sub SetWhere_Item_Notes_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
        Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Notes_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Item_Notes_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Item_Notes_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Item_Notes_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)


            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Item_Notes_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retrieves records WHERE Item_Notes_TX IN List of values
    ''' </summary>
    ''' <param name="values">List of [STRING] Values</param>
    Public Sub SetWhere_Item_Notes_TX_IN_List(ByVal values As List(Of String))
        ' Only a Count greater than zero creates the criterion; a Nothing list throws before that
        ' test can run.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Item_Notes_TX"
                .op = GalriVik.DataqueryOps.InQuery

                .StaticInValues = values
            End With

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Item_Notes_TX is Null
    ''' </summary>
    Public Sub SetWhere_Item_Notes_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Notes_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Item_Notes_TX is NOT Null
    ''' </summary>
    Public Sub SetWhere_Item_Notes_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Notes_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region "Filter by Category_Name_TX"
    ''' <summary>
    ''' Category names are compared against the exact, untrimmed caller text.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    Public Sub SetWhere_Category_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Category_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Category_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' The same five codes apply here. Empty or Nothing QueryOption gives a plain equality because
    ''' string "=" treats Nothing as empty.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
        Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)


            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retrieves records WHERE Category_Name_TX IN List of values
    ''' </summary>
    ''' <param name="values">List of [STRING] Values</param>
    Public Sub SetWhere_Category_Name_TX_IN_List(ByVal values As List(Of String))
        ' This builds the InQuery criterion for category names in the same way as every other
        ' IN_List method in this class.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Category_Name_TX"
                .op = GalriVik.DataqueryOps.InQuery

                .StaticInValues = values
            End With

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Category_Name_TX is Null
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Category_Name_TX is NOT Null
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region
#Region "Filter by UPC_TX"
    ''' <summary>
    ''' UPC values are handled as text, so leading zeros in input such as "0012" are kept rather
    ''' than lost to numeric conversion.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    ''' <summary>
    ''' Partial UPC searches go through Contains with the True flag; the value is not checked for
    ''' being all digits.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' For example, ("0012", "SW") adds a StartsWith criterion, ("0012", "E") adds Equals, and
    ''' ("0012", "ENC") adds Equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
        Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)


            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retrieves records WHERE UPC_TX IN List of values
    ''' </summary>
    ''' <param name="values">List of [STRING] Values</param>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
        ' The UPC list keeps each string exactly as supplied, so "12" and "0012" remain distinct
        ' entries.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "UPC_TX"
                .op = GalriVik.DataqueryOps.InQuery

                .StaticInValues = values
            End With

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE UPC_TX is Null
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE UPC_TX is NOT Null
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region
#Region "Filter by Invoice_Dtl_ID"
    ''' <summary>
    ''' Retrieve records WHERE Invoice_Dtl_ID = value
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_Equals(ByVal value As String)
        ' The detail-line ID filter uses the shared numeric rule: it needs non-blank text that
        ' IsNumeric accepts and that is not zero, and it stores the CDec result.
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) AndAlso _
           IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Invoice_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    ''' <summary>
    ''' Retrieve records WHERE Invoice_Dtl_ID > value
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_GreaterThan(ByVal value As String)
        ' Any numeric text passes, including zero and negatives; the stored value is the original
        ' string.
        If value IsNot Nothing AndAlso _
                  Not String.IsNullOrEmpty(value.Trim) AndAlso _
                  IsNumeric(value) Then

            m_DataQuery.AddCriteria("Invoice_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Invoice_Dtl_ID IN List of Integer
    ''' </summary>
    ''' <param name="values">List of [INTEGER] Values</param>
    Public Sub SetWhere_Invoice_Dtl_ID_IN_List(ByVal values As List(Of String))
        ' There is no per-element check, so the list may hold text that is not an ID.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Invoice_Dtl_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Invoice_Dtl_ID is Null
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Invoice_Dtl_ID is NOT Null
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Filter by Option_Values_Tx"
    ''' <summary>
    ''' Option values are matched as plain text; only Nothing and blank input are skipped.
    ''' </summary>
    Public Sub SetWhere_Option_Values_Tx_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Option_Values_Tx", value, "String", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    Public Sub SetWhere_Option_Values_Tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Option_Values_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Option_Values_Tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Option_Values_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Option_Values_Tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Option_Values_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Option_Values_Tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Option_Values_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' The ElseIf order means "E" and empty share one branch, and "ENC" is the only way to reach
    ''' the flagged equality.
    ''' </summary>
    Public Sub SetWhere_Option_Values_Tx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
        Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Option_Values_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Option_Values_Tx", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Option_Values_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Option_Values_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)


            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Option_Values_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retrieves records WHERE Option_Values_Tx IN List of values
    ''' </summary>
    ''' <param name="values">List of [STRING] Values</param>
    Public Sub SetWhere_Option_Values_Tx_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a non-empty one becomes a single InQuery criterion holding
        ' every entry.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Option_Values_Tx"
                .op = GalriVik.DataqueryOps.InQuery

                .StaticInValues = values
            End With

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Option_Values_Tx is Null
    ''' </summary>
    Public Sub SetWhere_Option_Values_Tx_IsNull()
        m_DataQuery.AddCriteria("Option_Values_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Option_Values_Tx is NOT Null
    ''' </summary>
    Public Sub SetWhere_Option_Values_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Option_Values_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region
#Region "Filter by Ref_Invoice_Sts_CD"
    ''' <summary>
    ''' Status codes use the full text template even though the column holds codes. Equals without
    ''' the flag is the exact form.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    Public Sub SetWhere_Ref_Invoice_Sts_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Ref_Invoice_Sts_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Ref_Invoice_Sts_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Ref_Invoice_Sts_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' A caller wanting an exact status-code match can pass "E" or an empty code; both land on the
    ''' unflagged equality.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
        Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)


            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retrieves records WHERE Ref_Invoice_Sts_CD IN List of values
    ''' </summary>
    ''' <param name="values">List of [STRING] Values</param>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_IN_List(ByVal values As List(Of String))
        ' This is useful for matching several status codes at once. Each entry is stored as given,
        ' with no trimming.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Ref_Invoice_Sts_CD"
                .op = GalriVik.DataqueryOps.InQuery

                .StaticInValues = values
            End With

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Ref_Invoice_Sts_CD is Null
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Ref_Invoice_Sts_CD is NOT Null
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region
#Region "Filter by Ref_Invoice_Status_Name"
    ''' <summary>
    ''' Status names follow the same untrimmed, blank-rejecting rule as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Status_Name_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Invoice_Status_Name", value, "String", GalriVik.DataqueryOps._Equals)

        End If
    End Sub
    Public Sub SetWhere_Ref_Invoice_Status_Name_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Invoice_Status_Name", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub
    Public Sub SetWhere_Ref_Invoice_Status_Name_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Invoice_Status_Name", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Ref_Invoice_Status_Name_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Invoice_Status_Name", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub
    Public Sub SetWhere_Ref_Invoice_Status_Name_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Ref_Invoice_Status_Name", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' For example, ("Open", "EW") adds EndsWith, ("Open", "ENC") adds the flagged equality, and
    ''' ("", "C") adds nothing because value fails the guard before the code is read.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Status_Name(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
        Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Invoice_Status_Name", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Ref_Invoice_Status_Name", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Ref_Invoice_Status_Name", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Ref_Invoice_Status_Name", value, "String", GalriVik.DataqueryOps.EndsWith, True)


            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Invoice_Status_Name", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retrieves records WHERE Ref_Invoice_Status_Name IN List of values
    ''' </summary>
    ''' <param name="values">List of [STRING] Values</param>
    Public Sub SetWhere_Ref_Invoice_Status_Name_IN_List(ByVal values As List(Of String))
        ' This is the last IN_List method, built like the rest: DataQuery.NewQueryCriteria with
        ' column, InQuery and the caller's list, and no DataType.
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Ref_Invoice_Status_Name"
                .op = GalriVik.DataqueryOps.InQuery

                .StaticInValues = values
            End With

        End If
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Ref_Invoice_Status_Name is Null
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Status_Name_IsNull()
        m_DataQuery.AddCriteria("Ref_Invoice_Status_Name", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Retrieves records WHERE Ref_Invoice_Status_Name is NOT Null
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Status_Name_IsNotNull()
        ' As with every IsNotNull method here, this is unconditional, so repeated calls stack
        ' identical criteria.
        m_DataQuery.AddCriteria("Ref_Invoice_Status_Name", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

#End Region

End Class
