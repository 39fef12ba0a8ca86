' Builds filter conditions for an inventory lookup by turning loosely typed caller input into
' column criteria on the shared query object m_DataQuery. Each public method covers one column and
' one comparison, and all of them write into that same query object. Numeric and date inputs
' arrive as strings and are checked with IsNumeric or IsDate before conversion; blank or
' unparsable input adds nothing instead of raising an error. Text columns also get a single entry
' point that picks the comparison from a short option code, and date columns get range overloads
' that can ask for date truncation.
Option Explicit On
Option Strict On

Imports GalriVik
''' <summary>
''' Relies on m_DataQuery, which is not declared in this class, so every method here assumes the
''' base class has created it before any SetWhere call.
''' </summary>
Public Class V_InventoryLiteQueryHelper
    Inherits BaseQueryHelper 

#Region " Where Clauses "

    ''' <summary>
    ''' Exact match on Qty_Available_NR. Nothing, blank or non-numeric text adds no filter; valid
    ''' text is converted with CDec so the criterion carries a Decimal, e.g. "12.50" becomes 12.5D.
    ''' </summary>
    Public Sub SetWhere_Qty_Available_NR_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                ' Zero counts as "no filter" here, not as a value to match: "0" and "0.00" both
                ' convert to 0 and return, so this method can never produce Qty_Available_NR = 0.
                If CDbl(value) = 0d Then
                    Exit Sub
                End If
                m_DataQuery.AddCriteria("Qty_Available_NR", CDec(value), "Decimal", DataQueryOps._Equals)
            End If
        End If
    End Sub  

    ''' <summary>
    ''' Strict greater-than bound. Zero is accepted here, unlike in the Equals method, so "0" keeps
    ''' only rows above zero. The original string, not a converted Decimal, is passed along with the
    ''' "Decimal" type tag.
    ''' </summary>
    Public Sub SetWhere_Qty_Available_NR_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Qty_Available_NR", value, "Decimal", DataQueryOps.GreaterThan)
            End If
        End If
    End Sub    

    ''' <summary>
    ''' IN condition over the given strings. values must not be Nothing, because Count is read
    ''' without a check. An empty list returns without building any criterion.
    ''' </summary>
    Public Sub SetWhere_Qty_Available_NR_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Qty_Available_NR"
            qc.op = DataQueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub  

    ''' <summary>
    ''' Matches rows where Qty_Available_NR is null. It takes no input, so there is nothing to
    ''' validate.
    ''' </summary>
    Public Sub SetWhere_Qty_Available_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_Available_NR", String.Empty, "Decimal", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Opposite of IsNull: keeps only rows where Qty_Available_NR has a value.
    ''' </summary>
    Public Sub SetWhere_Qty_Available_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_Available_NR", String.Empty, "Decimal", DataQueryOps.IsNotNull )
    End Sub    

    ''' <summary>
    ''' Same pattern as the quantity filter: only a non-zero numeric string adds Location_ID =
    ''' value, so "0", "" or "abc" leave the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Location_ID_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                ' An exact zero returns before AddCriteria. For example, "0.0" converts to 0 and
                ' is skipped, while "7" goes on and becomes 7D.
                If CDbl(value) = 0d Then
                    Exit Sub
                End If
                m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", DataQueryOps._Equals)
            End If
        End If
    End Sub  

    ''' <summary>
    ''' IsNumeric is the only gate. The untrimmed input string goes to AddCriteria, so "5" yields a
    ''' Location_ID greater-than-5 condition.
    ''' </summary>
    Public Sub SetWhere_Location_ID_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Location_ID", value, "Decimal", DataQueryOps.GreaterThan)
            End If
        End If
    End Sub    

    ''' <summary>
    ''' IN filter on Location_ID that uses the caller's strings as given. Unlike the single-value
    ''' methods, the items are not checked with IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Location_ID"
            qc.op = DataQueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub  

    ''' <summary>
    ''' Null check on Location_ID; the "Decimal" tag matches the one the other Location_ID filters
    ''' use.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Keeps rows that have a Location_ID.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataQueryOps.IsNotNull )
    End Sub    

    ''' <summary>
    ''' Exact match on Item_ID with the usual guards: not blank, numeric, and not zero. "42" becomes
    ''' 42D and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                If CDbl(value) = 0d Then
                    Exit Sub
                End If
                m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataQueryOps._Equals)
            End If
        End If
    End Sub  

    ''' <summary>
    ''' Item_ID lower bound, exclusive. A zero bound is allowed here even though Equals ignores
    ''' zero.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataQueryOps.GreaterThan)
            End If
        End If
    End Sub    

    ''' <summary>
    ''' IN filter on Item_ID. The list must be non-Nothing, and an empty list builds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Item_ID"
            qc.op = DataQueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub  

    ''' <summary>
    ''' Selects rows with no Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Selects rows that have an Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataQueryOps.IsNotNull )
    End Sub    

    ''' <summary>
    ''' Exact match on Total_Cost_NR. Fractional input works because CDec keeps the decimals, so
    ''' "19.99" becomes 19.99D. Zero, blank or non-numeric input adds no filter.
    ''' </summary>
    Public Sub SetWhere_Total_Cost_NR_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                ' Because of this early exit, a total cost of exactly zero cannot be searched
                ' through Equals; CDbl("0.00") is 0 and returns here.
                If CDbl(value) = 0d Then
                    Exit Sub
                End If
                m_DataQuery.AddCriteria("Total_Cost_NR", CDec(value), "Decimal", DataQueryOps._Equals)
            End If
        End If
    End Sub  

    ''' <summary>
    ''' Exclusive lower bound on Total_Cost_NR. For example, "100" keeps costs above 100, and "0"
    ''' keeps every positive cost.
    ''' </summary>
    Public Sub SetWhere_Total_Cost_NR_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Total_Cost_NR", value, "Decimal", DataQueryOps.GreaterThan)
            End If
        End If
    End Sub    

    ''' <summary>
    ''' IN filter on Total_Cost_NR over the caller's strings, with no numeric check on the items.
    ''' </summary>
    Public Sub SetWhere_Total_Cost_NR_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Total_Cost_NR"
            qc.op = DataQueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub  

    ''' <summary>
    ''' Rows whose Total_Cost_NR is null.
    ''' </summary>
    Public Sub SetWhere_Total_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Total_Cost_NR", String.Empty, "Decimal", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Rows whose Total_Cost_NR is not null.
    ''' </summary>
    Public Sub SetWhere_Total_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Total_Cost_NR", String.Empty, "Decimal", DataQueryOps.IsNotNull )
    End Sub    

    ''' <summary>
    ''' Exact match on First_Receive_DT. Blank input returns early, text that IsDate rejects adds
    ''' nothing, and accepted text is parsed by CDate under the current culture. Unlike the
    ''' DateTrunc variant, it sets no TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_First_Receive_DT_Equals(value As String)

        If value Is nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End if

        If IsDate(value) Then
            m_DataQuery.AddCriteria("First_Receive_DT", CDate(value), "DateTime", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument overload that always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_First_Receive_DT_Range(StartValue As String,EndValue As String)
        SetWhere_First_Receive_DT_Range(StartValue,EndValue,True)
    End Sub


    ''' <summary>
    ''' Between condition when both ends parse as dates. StartValue is required: a blank start
    ''' returns even if EndValue is a valid date. If only the start parses, the method falls back to
    ''' an equality on the start date.
    ''' </summary>
    Public Sub SetWhere_First_Receive_DT_Range(StartValue As String,EndValue As String,TruncDateField As Boolean)

        If StartValue Is nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Exit Sub
        End If

        ' IsDate(Nothing) returns False, so a Nothing EndValue goes to the Else branch instead of
        ' throwing.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria()

                .colname = "First_Receive_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataQueryOps.Between
                ' Truncation follows the caller's flag, which the two-argument overload sets to
                ' True.
                .TruncDate = TruncDateField

            End With
        Else

            ' Reached when EndValue is missing or unparsable. The start date alone still yields an
            ' equality criterion, with the same TruncDate choice and an explicit "DateTime" type.
            If IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "First_Receive_DT"
                    .value = CDate(StartValue)
                    .op = DataQueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub    

    ''' <summary>
    ''' Equality on First_Receive_DT with TruncDate forced to True. Otherwise it matches the Range
    ''' fallback with truncation on. Blank or non-date text adds nothing.
    ''' </summary>
    Public Sub SetWhere_First_Receive_DT_DateTrunc(value As String)

        If value Is nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If

        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "First_Receive_DT"
                .value = CDate(value)
                .op = DataQueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime directly, so there is no parsing and no blank check. Passing Nothing in VB
    ''' gives DateTime.MinValue as the bound.
    ''' </summary>
    Public Sub SetWhere_First_Receive_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("First_Receive_DT", value, "DateTime", DataQueryOps.GreaterThan)
    End Sub    

    ''' <summary>
    ''' Exclusive upper bound on First_Receive_DT. Like GreaterThan, it accepts any DateTime without
    ''' validation.
    ''' </summary>
    Public Sub SetWhere_First_Receive_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("First_Receive_DT", value, "DateTime", DataQueryOps.LessThan)
    End Sub    

    ''' <summary>
    ''' Rows with no First_Receive_DT.
    ''' </summary>
    Public Sub SetWhere_First_Receive_DT_IsNull()
        m_DataQuery.AddCriteria("First_Receive_DT", String.Empty, "DateTime", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Rows that have a First_Receive_DT.
    ''' </summary>
    Public Sub SetWhere_First_Receive_DT_IsNotNull()
        m_DataQuery.AddCriteria("First_Receive_DT", String.Empty, "DateTime", DataQueryOps.IsNotNull )
    End Sub    

    ''' <summary>
    ''' Exact match on Last_Receive_DT after a blank check and an IsDate check. CDate reads the text
    ''' with the current culture's date rules.
    ''' </summary>
    Public Sub SetWhere_Last_Receive_DT_Equals(value As String)

        If value Is nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End if

        If IsDate(value) Then
            m_DataQuery.AddCriteria("Last_Receive_DT", CDate(value), "DateTime", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Convenience overload that sets date truncation to True.
    ''' </summary>
    Public Sub SetWhere_Last_Receive_DT_Range(StartValue As String,EndValue As String)
        SetWhere_Last_Receive_DT_Range(StartValue,EndValue,True)
    End Sub


    ''' <summary>
    ''' Between on Last_Receive_DT when both strings are dates. A blank StartValue ends the call
    ''' regardless of EndValue, and an unparsable EndValue turns the call into an equality on
    ''' StartValue.
    ''' </summary>
    Public Sub SetWhere_Last_Receive_DT_Range(StartValue As String,EndValue As String,TruncDateField As Boolean)

        If StartValue Is nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Exit Sub
        End If

        ' Both ends must pass IsDate to form a range. Checking only the start here would let
        ' CDate(EndValue) throw on bad text.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria()

                .colname = "Last_Receive_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataQueryOps.Between
                .TruncDate = TruncDateField

            End With
        Else

            ' Fallback when EndValue fails IsDate. StartValue still has to parse, or nothing is
            ' built.
            If IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Last_Receive_DT"
                    .value = CDate(StartValue)
                    .op = DataQueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub    

    ''' <summary>
    ''' Equality on Last_Receive_DT with TruncDate always True, for callers that pass a single date
    ''' string.
    ''' </summary>
    Public Sub SetWhere_Last_Receive_DT_DateTrunc(value As String)

        If value Is nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If

        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Last_Receive_DT"
                .value = CDate(value)
                .op = DataQueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Exclusive lower bound on Last_Receive_DT from an already typed DateTime. No blank or parse
    ''' handling applies.
    ''' </summary>
    Public Sub SetWhere_Last_Receive_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Last_Receive_DT", value, "DateTime", DataQueryOps.GreaterThan)
    End Sub    

    ''' <summary>
    ''' Exclusive upper bound on Last_Receive_DT. Combine it with GreaterThan for an open interval
    ''' without truncation.
    ''' </summary>
    Public Sub SetWhere_Last_Receive_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Last_Receive_DT", value, "DateTime", DataQueryOps.LessThan)
    End Sub    

    ''' <summary>
    ''' Rows missing Last_Receive_DT.
    ''' </summary>
    Public Sub SetWhere_Last_Receive_DT_IsNull()
        m_DataQuery.AddCriteria("Last_Receive_DT", String.Empty, "DateTime", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Rows that have Last_Receive_DT set.
    ''' </summary>
    Public Sub SetWhere_Last_Receive_DT_IsNotNull()
        m_DataQuery.AddCriteria("Last_Receive_DT", String.Empty, "DateTime", DataQueryOps.IsNotNull )
    End Sub    

    ''' <summary>
    ''' Exact match on Product_Exp_DT. Nothing or whitespace returns, and text that IsDate rejects
    ''' is ignored without an error.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Equals(value As String)

        If value Is nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End if

        If IsDate(value) Then
            m_DataQuery.AddCriteria("Product_Exp_DT", CDate(value), "DateTime", DataQueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Overload that asks for truncated comparison by passing True.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(StartValue As String,EndValue As String)
        SetWhere_Product_Exp_DT_Range(StartValue,EndValue,True)
    End Sub


    ''' <summary>
    ''' Range filter on Product_Exp_DT. It needs a non-blank StartValue. With both ends valid it
    ''' uses Between; with only the start valid it uses an equality on the start.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(StartValue As String,EndValue As String,TruncDateField As Boolean)

        If StartValue Is nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Exit Sub
        End If

        ' The same two-date test as the other range methods. The order of the AndAlso operands
        ' does not change the result, since both must be True.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria()

                .colname = "Product_Exp_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataQueryOps.Between
                .TruncDate = TruncDateField

            End With
        Else

            ' Single-date fallback for Product_Exp_DT. It sets DataType to "DateTime", as the
            ' DateTrunc method does.
            If IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Product_Exp_DT"
                    .value = CDate(StartValue)
                    .op = DataQueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub    

    ''' <summary>
    ''' Equality on Product_Exp_DT with TruncDate fixed to True. Invalid or blank input adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_DateTrunc(value As String)

        If value Is nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If

        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Product_Exp_DT"
                .value = CDate(value)
                .op = DataQueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Product_Exp_DT later than the given DateTime, exclusive.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataQueryOps.GreaterThan)
    End Sub    

    ''' <summary>
    ''' Product_Exp_DT earlier than the given DateTime, exclusive.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataQueryOps.LessThan)
    End Sub    

    ''' <summary>
    ''' Rows with no Product_Exp_DT.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_IsNull()
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Rows that have a Product_Exp_DT.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_IsNotNull()
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", DataQueryOps.IsNotNull )
    End Sub    

    ''' <summary>
    ''' Exact text match on Location_Name_TX. The whitespace check uses Trim, but the untrimmed
    ''' value goes into the criterion, so " A1 " is compared with its spaces.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps._Equals)
        End If
    End Sub    

    ''' <summary>
    ''' Substring match. It passes the trailing True argument that the EqualsNoCase method also
    ''' passes, which Equals does not.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Contains(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps.Contains,True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Location_Name_TX, with the same trailing True flag as Contains.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_StartsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps.StartsWith,True)
        End If
    End Sub    

    ''' <summary>
    ''' Suffix match on Location_Name_TX, with the same trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_EndsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps.EndsWith,True)
        End If
    End Sub    

    ''' <summary>
    ''' Equality that differs from Equals only by the trailing True argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps._Equals,True)
        End If
    End Sub    

    ''' <summary>
    ''' Chooses the comparison from QueryOption: "C" for Contains, "E" or empty for Equals without
    ''' the flag, "SW" for StartsWith, "EW" for EndsWith, "ENC" for Equals with the flag. Any other
    ''' code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX(value As String,QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        ' With VB string equality, a Nothing QueryOption compares equal to String.Empty, so
        ' Nothing lands in the "E" branch.
        If QueryOption = "C" then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps.Contains,True)
        ElseIf QueryOption = "E" OrElse QueryOption = String.Empty then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps._Equals)
        ElseIf QueryOption = "SW" then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps.StartsWith,True)
        ElseIf QueryOption = "EW" then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps.EndsWith,True)
        ElseIf QueryOption = "ENC" OrElse QueryOption = String.Empty then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps._Equals,True)
        End If
    End Sub    

    ''' <summary>
    ''' IN filter on Location_Name_TX. Names are passed as given, without trimming, and an empty
    ''' list builds nothing.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Location_Name_TX"
            qc.op = DataQueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub  

    ''' <summary>
    ''' Rows with a null Location_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Rows where Location_Name_TX is not null.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", DataQueryOps.IsNotNull )
    End Sub    

    ''' <summary>
    ''' Exact match on Warehouse_ID. It is numeric-only and skips zero, so "3" adds Warehouse_ID =
    ''' 3D and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                If CDbl(value) = 0d Then
                    Exit Sub
                End If
                m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataQueryOps._Equals)
            End If
        End If
    End Sub  

    ''' <summary>
    ''' Exclusive lower bound on Warehouse_ID, passed as the original string. Zero is accepted.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataQueryOps.GreaterThan)
            End If
        End If
    End Sub    

    ''' <summary>
    ''' IN filter on Warehouse_ID. It requires a non-Nothing list and does no numeric validation of
    ''' the items.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Warehouse_ID"
            qc.op = DataQueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub  

    ''' <summary>
    ''' Rows without a Warehouse_ID.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Rows with a Warehouse_ID.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataQueryOps.IsNotNull )
    End Sub    

    ''' <summary>
    ''' Exact text match on Warehouse_Name_TX. Blank input is ignored, and non-blank input is passed
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataQueryOps._Equals)
        End If
    End Sub    

    ''' <summary>
    ''' Substring search on Warehouse_Name_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataQueryOps.Contains,True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix search on Warehouse_Name_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataQueryOps.StartsWith,True)
        End If
    End Sub    

    ''' <summary>
    ''' Suffix search on Warehouse_Name_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataQueryOps.EndsWith,True)
        End If
    End Sub    

    ''' <summary>
    ''' Equality on Warehouse_Name_TX with the trailing True flag that plain Equals omits.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataQueryOps._Equals,True)
        End If
    End Sub    

    ''' <summary>
    ''' Option-code dispatcher for Warehouse_Name_TX. The codes and branches are the same as for the
    ''' location name, and a blank value returns before QueryOption is read.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(value As String,QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        ' The branches are tested in order, and the first match wins. For example, "SW" fails the
        ' "C" and "E" tests and then adds a StartsWith criterion.
        If QueryOption = "C" then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataQueryOps.Contains,True)
        ElseIf QueryOption = "E" OrElse QueryOption = String.Empty then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataQueryOps._Equals)
        ElseIf QueryOption = "SW" then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataQueryOps.StartsWith,True)
        ElseIf QueryOption = "EW" then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataQueryOps.EndsWith,True)
        ElseIf QueryOption = "ENC" OrElse QueryOption = String.Empty then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataQueryOps._Equals,True)
        End If
    End Sub    

    ''' <summary>
    ''' IN filter on Warehouse_Name_TX. An empty list does nothing, and a Nothing list fails when
    ''' Count is read.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Warehouse_Name_TX"
            qc.op = DataQueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub  

    ''' <summary>
    ''' Rows with a null Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Rows where Warehouse_Name_TX is present.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataQueryOps.IsNotNull )
    End Sub    

    ''' <summary>
    ''' Exact match on Dept_ID. Text must pass IsNumeric and be non-zero, so "12" becomes 12D and
    ''' "0.0" is dropped.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                ' Same zero rule as the other ID filters: a department ID of zero is never added
                ' as an equality condition.
                If CDbl(value) = 0d Then
                    Exit Sub
                End If
                m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataQueryOps._Equals)
            End If
        End If
    End Sub  

    ''' <summary>
    ''' Exclusive lower bound on Dept_ID. "0" keeps every positive ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataQueryOps.GreaterThan)
            End If
        End If
    End Sub    

    ''' <summary>
    ''' IN filter on Dept_ID using the caller's strings as given.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Dept_ID"
            qc.op = DataQueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub  

    ''' <summary>
    ''' Rows with no Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Rows with a Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataQueryOps.IsNotNull )
    End Sub    

    ''' <summary>
    ''' Exact match on Dept_Name_TX. Leading and trailing spaces in value are kept.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataQueryOps._Equals)
        End If
    End Sub    

    ''' <summary>
    ''' Substring match on Dept_Name_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Contains(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataQueryOps.Contains,True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Dept_Name_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_StartsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataQueryOps.StartsWith,True)
        End If
    End Sub    

    ''' <summary>
    ''' Suffix match on Dept_Name_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_EndsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataQueryOps.EndsWith,True)
        End If
    End Sub    

    ''' <summary>
    ''' Equality on Dept_Name_TX with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataQueryOps._Equals,True)
        End If
    End Sub    

    ''' <summary>
    ''' Code-driven filter on Dept_Name_TX. For example, ("Produce", "C") adds Contains, ("Produce",
    ''' "") adds plain Equals, and ("Produce", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX(value As String,QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If QueryOption = "C" then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataQueryOps.Contains,True)
        ElseIf QueryOption = "E" OrElse QueryOption = String.Empty then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataQueryOps._Equals)
        ElseIf QueryOption = "SW" then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataQueryOps.StartsWith,True)
        ElseIf QueryOption = "EW" then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataQueryOps.EndsWith,True)
        ElseIf QueryOption = "ENC" OrElse QueryOption = String.Empty then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataQueryOps._Equals,True)
        End If
    End Sub    

    ''' <summary>
    ''' IN filter on Dept_Name_TX. The list must be non-Nothing, and an empty list builds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Dept_Name_TX"
            qc.op = DataQueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub  

    ''' <summary>
    ''' Rows with a null Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Rows where Dept_Name_TX is not null.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataQueryOps.IsNotNull )
    End Sub    

    ''' <summary>
    ''' Exact match on Category_ID. Blank, non-numeric and zero input add no criterion, and
    ''' otherwise CDec gives the Decimal value.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                If CDbl(value) = 0d Then
                    Exit Sub
                End If
                m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataQueryOps._Equals)
            End If
        End If
    End Sub  

    ''' <summary>
    ''' Exclusive lower bound on Category_ID. The raw string is passed with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataQueryOps.GreaterThan)
            End If
        End If
    End Sub    

    ''' <summary>
    ''' IN filter on Category_ID over the caller's strings.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Category_ID"
            qc.op = DataQueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub  

    ''' <summary>
    ''' Rows with no Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Rows with a Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataQueryOps.IsNotNull )
    End Sub    

    ''' <summary>
    ''' Exact match on Category_Name_TX, skipped for Nothing or whitespace-only input.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataQueryOps._Equals)
        End If
    End Sub    

    ''' <summary>
    ''' Substring match on Category_Name_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Contains(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataQueryOps.Contains,True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Category_Name_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_StartsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataQueryOps.StartsWith,True)
        End If
    End Sub    

    ''' <summary>
    ''' Suffix match on Category_Name_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_EndsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataQueryOps.EndsWith,True)
        End If
    End Sub    

    ''' <summary>
    ''' Equality on Category_Name_TX with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_EqualsNoCase(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataQueryOps._Equals,True)
        End If
    End Sub    

    ''' <summary>
    ''' Option-code dispatcher for Category_Name_TX, with the same codes as the other name columns.
    ''' Unrecognised codes leave the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX(value As String,QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If QueryOption = "C" then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataQueryOps.Contains,True)
        ElseIf QueryOption = "E" OrElse QueryOption = String.Empty then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataQueryOps._Equals)
        ElseIf QueryOption = "SW" then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataQueryOps.StartsWith,True)
        ElseIf QueryOption = "EW" then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataQueryOps.EndsWith,True)
        ElseIf QueryOption = "ENC" OrElse QueryOption = String.Empty then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataQueryOps._Equals,True)
        End If
    End Sub    

    ''' <summary>
    ''' IN filter on Category_Name_TX. Nothing happens for an empty list.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Category_Name_TX"
            qc.op = DataQueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub  

    ''' <summary>
    ''' Rows with a null Category_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Rows where Category_Name_TX is present.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataQueryOps.IsNotNull )
    End Sub    

    ''' <summary>
    ''' Exact match on Sub_Category_ID. It uses the same three guards as every ID Equals method: not
    ''' blank, numeric, and non-zero.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                If CDbl(value) = 0d Then
                    Exit Sub
                End If
                m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataQueryOps._Equals)
            End If
        End If
    End Sub  

    ''' <summary>
    ''' Exclusive lower bound on Sub_Category_ID. Zero is permitted as the bound.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataQueryOps.GreaterThan)
            End If
        End If
    End Sub    

    ''' <summary>
    ''' IN filter on Sub_Category_ID. A Nothing list fails at Count, and an empty one builds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Sub_Category_ID"
            qc.op = DataQueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub  

    ''' <summary>
    ''' Rows with no Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Rows with a Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataQueryOps.IsNotNull )
    End Sub    

    ''' <summary>
    ''' Exact match on Sub_Category_Name_TX. The value is passed untrimmed once it is known not to
    ''' be blank.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataQueryOps._Equals)
        End If
    End Sub    

    ''' <summary>
    ''' Substring match on Sub_Category_Name_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_Contains(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataQueryOps.Contains,True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Sub_Category_Name_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_StartsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) then
            m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataQueryOps.StartsWith,True)
        End If
    End Sub    

    ''' <summary>
    ''' Suffix match on Sub_Category_Name_TX, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_EndsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataQueryOps.EndsWith,True)
        End If
    End Sub    

    ''' <summary>
    ''' Equality on Sub_Category_Name_TX with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_EqualsNoCase(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataQueryOps._Equals,True)
        End If
    End Sub    

    ''' <summary>
    ''' Option-code dispatcher for Sub_Category_Name_TX. "C", "E"/empty, "SW", "EW" and "ENC" map to
    ''' the same operations as for the other name columns.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX(value As String,QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If

        If QueryOption = "C" then
            m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataQueryOps.Contains,True)
        ElseIf QueryOption = "E" OrElse QueryOption = String.Empty then
            m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataQueryOps._Equals)
        ElseIf QueryOption = "SW" then
            m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataQueryOps.StartsWith,True)
        ElseIf QueryOption = "EW" then
            m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataQueryOps.EndsWith,True)
        ElseIf QueryOption = "ENC" OrElse QueryOption = String.Empty then
            m_DataQuery.AddCriteria("Sub_Category_Name_TX", value, "String", DataQueryOps._Equals,True)
        End If
    End Sub    

    ''' <summary>
    ''' IN filter on Sub_Category_Name_TX, which needs a non-Nothing list.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Sub_Category_Name_TX"
            qc.op = DataQueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub  

    ''' <summary>
    ''' Rows with a null Sub_Category_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_Name_TX", String.Empty, "String", DataQueryOps.IsNull )
    End Sub    

    ''' <summary>
    ''' Rows where Sub_Category_Name_TX is not null.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_Name_TX", String.Empty, "String", DataQueryOps.IsNotNull )
    End Sub    


#End Region  

End Class
