' Builds the filter conditions for a customer note query by adding criteria to the query object
' held by the GalriVik.BaseQueryHelper base class. Each public method handles one column and one
' comparison, and callers may combine several calls on the same helper before the base class runs
' the query. String inputs go through guards for Nothing, blank, non-numeric or non-date text, and
' a rejected input makes the call return without adding anything. Numeric and date columns convert
' the text before adding it. Text columns pass the caller's string through untouched, including
' surrounding spaces.
Imports GalriVik

''' <summary>
''' Methods are grouped by column in the order Customer_Note_ID, Cust_ID, Item_ID, UPC_TX, Note_TX,
''' Creat_DT, Creat_BY, Mod_DT, Mod_BY, Activ_YN, Qty_NR, Expiration_DT, Recurring_YN, Item_Name_TX.
''' Each group repeats the same shape for its data type, so a change to one group's guard or
''' operator usually has to be copied into the others.
''' </summary>
Public Class CustomerNoteQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Adds an exact match on Customer_Note_ID once the text parses as a number other than zero.
    ''' For example, "42" becomes Decimal 42 and is added with _Equals. "0", "0.00", "   " and "abc"
    ''' all return without adding a criterion.
    ''' </summary>
    Public Sub SetWhere_Customer_Note_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' The Double conversion is only used for the zero test. Because AndAlso
                ' short-circuits, the conversion runs only after IsNumeric has accepted the text,
                ' so non-numeric input never reaches CType.
                If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
                    ' The criterion is stored as a Decimal rather than the caller's string, with
                    ' the "Decimal" type name passed alongside it.
                    Dim cv As Decimal = CType(value, Decimal)
                    m_DataQuery.AddCriteria("Customer_Note_ID", cv, "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals form, this keeps zero: "0" adds Customer_Note_ID &gt; 0. It also hands
    ''' AddCriteria the original string rather than a converted Decimal, leaving any conversion to
    ''' the query object, which receives the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Customer_Note_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Customer_Note_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list returns without doing anything. The list argument must not be Nothing, because
    ''' reading values.Count on Nothing raises a NullReferenceException before any guard applies.
    ''' </summary>
    Public Sub SetWhere_Customer_Note_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' The criteria object comes from the query's NewQueryCriteria through the DataQuery
            ' property, not through m_DataQuery. This method only fills in the column, the InQuery
            ' operator and the list of values.
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Customer_Note_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            ' The strings go in as they are, with no numeric check, so non-numeric entries in the
            ' list are not filtered out here.
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Takes no input; the IsNull operator alone defines the test, and String.Empty fills the value
    ''' argument that AddCriteria expects.
    ''' </summary>
    Public Sub SetWhere_Customer_Note_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Customer_Note_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite of SetWhere_Customer_Note_ID_IsNull, using the same call shape.
    ''' </summary>
    Public Sub SetWhere_Customer_Note_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Customer_Note_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same rules as the Customer_Note_ID equality filter, applied to Cust_ID. "7" adds Cust_ID = 7
    ''' as a Decimal, while "0" or blank text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Zero is treated the same as missing input, so an empty or zero customer field on
                ' a search form leaves Cust_ID unfiltered.
                If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
                    Dim cv As Decimal = CType(value, Decimal)
                    m_DataQuery.AddCriteria("Cust_ID", cv, "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The raw text goes through with the GreaterThan operator. "0" is accepted here and yields
    ''' Cust_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN filter on Cust_ID from the given strings, but only when the list has at least
    ''' one entry. Passing Nothing throws at the Count check.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Cust_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Adds a null test on Cust_ID with no value to compare.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a not-null test on Cust_ID.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Item_ID equality follows the same parse-then-skip-zero rule. For example, " 15 " passes the
    ''' trim test, IsNumeric accepts it and Decimal 15 is added, while "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
                    Dim cv As Decimal = CType(value, Decimal)
                    m_DataQuery.AddCriteria("Item_ID", cv, "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Item_ID greater-than accepts any numeric text, including zero, and passes the string itself
    ''' rather than a Decimal.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Item_ID; an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Item_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact text match on UPC_TX, called without the trailing flag that the NoCase and pattern
    ''' variants pass. Text made only of spaces is rejected, but other text keeps its spaces, so "
    ''' 0123 " is matched with the spaces in place.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("UPC_TX", cv, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Contains match on UPC_TX with the trailing True flag; the string goes to AddCriteria as
    ''' given.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("UPC_TX", cv, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on UPC_TX, passing the same trailing True flag as Contains.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("UPC_TX", cv, "String", GalriVik.DataqueryOps.Startswith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("UPC_TX", cv, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_UPC_TX_Equals only in passing True as the last AddCriteria argument,
    ''' with the same _Equals operator.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("UPC_TX", cv, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Chooses the UPC_TX operator from a short code: "C" for contains, "E" or empty for exact
    ''' equality, "SW" for starts-with, "EW" for ends-with, "ENC" for equality with the True flag.
    ''' The codes are compared case-sensitively, so "c" or "sw" match no branch and the call adds
    ''' nothing. A blank value returns before the code is examined.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Each branch returns with Exit Sub right after adding its criterion, so only one
                ' criterion is added per call even though the checks are written as separate If
                ' blocks rather than ElseIf.
                If QueryOption = "C" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("UPC_TX", cv, "String", GalriVik.DataqueryOps.Contains, True)
                    Exit Sub
                End If
                ' In Visual Basic, Nothing compares equal to String.Empty with =, so a QueryOption
                ' of Nothing also takes this plain-equality branch.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("UPC_TX", cv, "String", GalriVik.DataqueryOps._Equals)
                    Exit Sub
                End If
                If QueryOption = "SW" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("UPC_TX", cv, "String", GalriVik.DataqueryOps.Startswith, True)
                    Exit Sub
                End If
                If QueryOption = "EW" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("UPC_TX", cv, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Exit Sub
                End If
                ' Reached only when none of the earlier codes matched; "ENC" adds _Equals with the
                ' True flag, the same call that SetWhere_UPC_TX_EqualsNoCase makes.
                If QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("UPC_TX", cv, "String", GalriVik.DataqueryOps._Equals, True)
                    Exit Sub
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on UPC_TX from a non-empty list of strings; Nothing for the list raises at the
    ''' Count check.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "UPC_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Null test on UPC_TX, typed as "String".
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        Me.m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact Note_TX match without the trailing flag; Nothing or whitespace-only text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Note_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Note_TX", cv, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Note_TX, passing the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Note_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Note_TX", cv, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on Note_TX.
    ''' </summary>
    Public Sub SetWhere_Note_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Note_TX", cv, "String", GalriVik.DataqueryOps.Startswith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on Note_TX.
    ''' </summary>
    Public Sub SetWhere_Note_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Note_TX", cv, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' _Equals on Note_TX with the True flag, which is the only difference from
    ''' SetWhere_Note_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Note_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Note_TX", cv, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Note_TX version of the option-code dispatcher. "SW" with "abc" adds a starts-with criterion,
    ''' "ENC" adds flagged equality, and an unrecognised code such as "X" falls through every branch
    ''' and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Note_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Note_TX", cv, "String", GalriVik.DataqueryOps.Contains, True)
                    Exit Sub
                End If
                ' An empty code or Nothing lands here, so callers that omit the option get exact
                ' equality without the flag.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Note_TX", cv, "String", GalriVik.DataqueryOps._Equals)
                    Exit Sub
                End If
                If QueryOption = "SW" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Note_TX", cv, "String", GalriVik.DataqueryOps.Startswith, True)
                    Exit Sub
                End If
                If QueryOption = "EW" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Note_TX", cv, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Exit Sub
                End If
                If QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Note_TX", cv, "String", GalriVik.DataqueryOps._Equals, True)
                    Exit Sub
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Note_TX; skipped when the list is empty.
    ''' </summary>
    Public Sub SetWhere_Note_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Note_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Null test on Note_TX.
    ''' </summary>
    Public Sub SetWhere_Note_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Note_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Note_TX.
    ''' </summary>
    Public Sub SetWhere_Note_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Note_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Creat_DT after IsDate accepts the text; the parsed DateTime is what gets
    ''' stored. The time part of the parsed value stays in, and TruncDate is not set by this path.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' IsDate uses the current culture's date rules, and the CType conversion below
                ' uses the same rules, so whatever passes this check converts without error.
                If IsDate(value) = True Then
                    Dim cv As DateTime = CType(value, DateTime)
                    m_DataQuery.AddCriteria("Creat_DT", cv, "DateTime", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Two-argument form; it forwards to the three-argument overload with TruncDateField set to
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Filters Creat_DT by a start date and an optional end date. When both parse, the result is a
    ''' Between criterion. When only the start parses, because the end is Nothing, blank or not a
    ''' date, the result is an equality on the start. A blank or unparseable start adds nothing,
    ''' even if the end is a valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim) Then
                ' IsDate returns False for Nothing, so a missing EndValue drops through to the
                ' ElseIf single-date branch instead of failing.
                If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
                    Dim criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    criteria.colname = "Creat_DT"
                    ' The start goes in value and the end in Endvalue. The code does not check
                    ' their order, so a start later than the end is passed through as given.
                    criteria.value = CType(StartValue, DateTime)
                    criteria.Endvalue = CType(EndValue, DateTime)
                    criteria.op = GalriVik.DataqueryOps.Between
                    criteria.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) = True Then
                    Dim criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    criteria.colname = "Creat_DT"
                    criteria.value = CType(StartValue, DateTime)
                    criteria.op = GalriVik.DataqueryOps._Equals
                    criteria.TruncDate = TruncDateField
                    ' This branch sets DataType to "DateTime" on the criteria; the Between branch
                    ' above leaves DataType unset.
                    criteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Creat_DT with TruncDate always True, equivalent to calling the range method with
    ''' only a start value and the default truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) = True Then
                    Dim criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    criteria.colname = "Creat_DT"
                    criteria.value = CType(value, DateTime)
                    criteria.op = GalriVik.DataqueryOps._Equals
                    criteria.TruncDate = True
                    criteria.DataType = "DateTime"

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes an already-typed DateTime, so no parsing or blank check applies; every call adds a
    ''' criterion, including one for DateTime.MinValue.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict less-than on Creat_DT; pairing it with SetWhere_Creat_DT_GreaterThan gives an open
    ''' interval without truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on Creat_DT, typed as "DateTime".
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Creat_BY with the caller's string unchanged.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Creat_BY", cv, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Creat_BY", cv, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Creat_BY", cv, "String", GalriVik.DataqueryOps.Startswith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Creat_BY", cv, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Flagged equality on Creat_BY, matching the "ENC" branch of SetWhere_Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Creat_BY", cv, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Option-code dispatcher for Creat_BY, with the same codes and fall-through rules as the
    ''' UPC_TX and Note_TX versions. The value is checked first, so ("", "C") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Creat_BY", cv, "String", GalriVik.DataqueryOps.Contains, True)
                    Exit Sub
                End If
                ' Plain equality is also the result for an empty or Nothing code.
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Creat_BY", cv, "String", GalriVik.DataqueryOps._Equals)
                    Exit Sub
                End If
                If QueryOption = "SW" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Creat_BY", cv, "String", GalriVik.DataqueryOps.Startswith, True)
                    Exit Sub
                End If
                If QueryOption = "EW" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Creat_BY", cv, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Exit Sub
                End If
                If QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Creat_BY", cv, "String", GalriVik.DataqueryOps._Equals, True)
                    Exit Sub
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Creat_BY; requires a non-Nothing list and ignores an empty one.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Creat_BY"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact DateTime match on Mod_DT after IsDate accepts the text; non-date text such as "soon"
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) = True Then
                    Dim cv As DateTime = CType(value, DateTime)
                    m_DataQuery.AddCriteria("Mod_DT", cv, "DateTime", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Defaults truncation to True and forwards to the three-argument Mod_DT range overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Mod_DT range. Both bounds valid gives Between, only the start valid gives equality on the
    ''' start, and a blank or invalid start gives nothing regardless of the end.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim) Then
                ' Both IsDate calls run before any conversion, so the CType calls inside this
                ' branch see only text that has already been accepted as a date.
                If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
                    Dim criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    criteria.colname = "Mod_DT"
                    criteria.value = CType(StartValue, DateTime)
                    criteria.Endvalue = CType(EndValue, DateTime)
                    criteria.op = GalriVik.DataqueryOps.Between
                    criteria.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) = True Then
                    Dim criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    criteria.colname = "Mod_DT"
                    criteria.value = CType(StartValue, DateTime)
                    criteria.op = GalriVik.DataqueryOps._Equals
                    criteria.TruncDate = TruncDateField
                    criteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Mod_DT with truncation forced on and the type set to "DateTime".
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) = True Then
                    Dim criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    criteria.colname = "Mod_DT"
                    criteria.value = CType(value, DateTime)
                    criteria.op = GalriVik.DataqueryOps._Equals
                    criteria.TruncDate = True
                    criteria.DataType = "DateTime"

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Typed greater-than on Mod_DT with no guard; the DateTime argument cannot be Nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Typed less-than on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact Mod_BY match; whitespace-only input is ignored, but otherwise the text is not trimmed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Mod_BY", cv, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Mod_BY", cv, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Mod_BY", cv, "String", GalriVik.DataqueryOps.Startswith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Mod_BY", cv, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Flagged equality on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Mod_BY", cv, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mod_BY dispatcher. For example, ("abc", "EW") adds an ends-with criterion and returns, while
    ''' ("abc", "ew") matches no branch because the comparison is case-sensitive.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Mod_BY", cv, "String", GalriVik.DataqueryOps.Contains, True)
                    Exit Sub
                End If
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Mod_BY", cv, "String", GalriVik.DataqueryOps._Equals)
                    Exit Sub
                End If
                If QueryOption = "SW" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Mod_BY", cv, "String", GalriVik.DataqueryOps.Startswith, True)
                    Exit Sub
                End If
                If QueryOption = "EW" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Mod_BY", cv, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Exit Sub
                End If
                If QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Mod_BY", cv, "String", GalriVik.DataqueryOps._Equals, True)
                    Exit Sub
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Mod_BY from a non-empty list.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Mod_BY"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Activ_YN; the column is handled as text, so "Y" and " Y" are passed as
    ''' different values.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Activ_YN", cv, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Activ_YN, built the same way as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Activ_YN", cv, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Activ_YN", cv, "String", GalriVik.DataqueryOps.Startswith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Activ_YN", cv, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Flagged equality on Activ_YN; of the single-operator methods, only this one and the pattern
    ''' methods pass True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Activ_YN", cv, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Activ_YN dispatcher, using the same code table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Activ_YN", cv, "String", GalriVik.DataqueryOps.Contains, True)
                    Exit Sub
                End If
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Activ_YN", cv, "String", GalriVik.DataqueryOps._Equals)
                    Exit Sub
                End If
                If QueryOption = "SW" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Activ_YN", cv, "String", GalriVik.DataqueryOps.Startswith, True)
                    Exit Sub
                End If
                If QueryOption = "EW" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Activ_YN", cv, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Exit Sub
                End If
                If QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Activ_YN", cv, "String", GalriVik.DataqueryOps._Equals, True)
                    Exit Sub
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Activ_YN, for example a list holding "Y" and "N"; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Activ_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact Qty_NR match stored as a Decimal. "2.5" becomes 2.5D, while "0" is treated like
    ''' missing input and adds nothing, so this method cannot express a quantity of zero.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Same short-circuit guard as the ID columns: the Double conversion runs only
                ' after IsNumeric succeeds, and its only use is the zero test.
                If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
                    Dim cv As Decimal = CType(value, Decimal)
                    m_DataQuery.AddCriteria("Qty_NR", cv, "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Qty_NR with the raw numeric text. "0" is accepted and adds Qty_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Qty_NR from strings; the entries are not checked to be numeric.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Qty_NR"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Qty_NR, typed "Decimal".
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact DateTime match on Expiration_DT, with no truncation set on this path.
    ''' </summary>
    Public Sub SetWhere_Expiration_DT_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) = True Then
                    Dim cv As DateTime = CType(value, DateTime)
                    m_DataQuery.AddCriteria("Expiration_DT", cv, "DateTime", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Two-argument Expiration_DT range that turns truncation on by default.
    ''' </summary>
    Public Sub SetWhere_Expiration_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Expiration_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Expiration_DT range with the same three outcomes as the other date columns: Between,
    ''' equality on the start, or nothing.
    ''' </summary>
    Public Sub SetWhere_Expiration_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim) Then
                ' The end value is never trimmed or null-checked directly; IsDate is the only test
                ' applied to it.
                If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
                    Dim criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    criteria.colname = "Expiration_DT"
                    criteria.value = CType(StartValue, DateTime)
                    criteria.Endvalue = CType(EndValue, DateTime)
                    criteria.op = GalriVik.DataqueryOps.Between
                    criteria.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) = True Then
                    Dim criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    criteria.colname = "Expiration_DT"
                    criteria.value = CType(StartValue, DateTime)
                    criteria.op = GalriVik.DataqueryOps._Equals
                    criteria.TruncDate = TruncDateField
                    criteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Expiration_DT equality with truncation always on.
    ''' </summary>
    Public Sub SetWhere_Expiration_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) = True Then
                    Dim criteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    criteria.colname = "Expiration_DT"
                    criteria.value = CType(value, DateTime)
                    criteria.op = GalriVik.DataqueryOps._Equals
                    criteria.TruncDate = True
                    criteria.DataType = "DateTime"

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Typed greater-than on Expiration_DT; no parsing, so every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Expiration_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Expiration_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Typed less-than on Expiration_DT.
    ''' </summary>
    Public Sub SetWhere_Expiration_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Expiration_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on Expiration_DT.
    ''' </summary>
    Public Sub SetWhere_Expiration_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Expiration_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Expiration_DT.
    ''' </summary>
    Public Sub SetWhere_Expiration_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Expiration_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Recurring_YN as text.
    ''' </summary>
    Public Sub SetWhere_Recurring_YN_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Recurring_YN", cv, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Recurring_YN.
    ''' </summary>
    Public Sub SetWhere_Recurring_YN_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Recurring_YN", cv, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on Recurring_YN.
    ''' </summary>
    Public Sub SetWhere_Recurring_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Recurring_YN", cv, "String", GalriVik.DataqueryOps.Startswith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on Recurring_YN.
    ''' </summary>
    Public Sub SetWhere_Recurring_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Recurring_YN", cv, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Flagged equality on Recurring_YN.
    ''' </summary>
    Public Sub SetWhere_Recurring_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Recurring_YN", cv, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Recurring_YN dispatcher; one criterion at most per call, picked by the first matching code.
    ''' </summary>
    Public Sub SetWhere_Recurring_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Recurring_YN", cv, "String", GalriVik.DataqueryOps.Contains, True)
                    Exit Sub
                End If
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Recurring_YN", cv, "String", GalriVik.DataqueryOps._Equals)
                    Exit Sub
                End If
                If QueryOption = "SW" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Recurring_YN", cv, "String", GalriVik.DataqueryOps.Startswith, True)
                    Exit Sub
                End If
                If QueryOption = "EW" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Recurring_YN", cv, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Exit Sub
                End If
                If QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Recurring_YN", cv, "String", GalriVik.DataqueryOps._Equals, True)
                    Exit Sub
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Recurring_YN; an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Recurring_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Recurring_YN"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Null test on Recurring_YN.
    ''' </summary>
    Public Sub SetWhere_Recurring_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Recurring_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Recurring_YN.
    ''' </summary>
    Public Sub SetWhere_Recurring_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Recurring_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact Item_Name_TX match without the flag.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Item_Name_TX", cv, "String", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Contains match on Item_Name_TX; "bolt" is passed as typed, and the query object decides how
    ''' the pattern is formed.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Item_Name_TX", cv, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Item_Name_TX", cv, "String", GalriVik.DataqueryOps.Startswith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Item_Name_TX", cv, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Flagged equality on Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Dim cv As String = value
                m_DataQuery.AddCriteria("Item_Name_TX", cv, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Item_Name_TX dispatcher. Codes "C", "E" or empty, "SW", "EW" and "ENC" each add one
    ''' criterion; any other code adds none.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Item_Name_TX", cv, "String", GalriVik.DataqueryOps.Contains, True)
                    Exit Sub
                End If
                If QueryOption = "E" Or QueryOption = String.Empty Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Item_Name_TX", cv, "String", GalriVik.DataqueryOps._Equals)
                    Exit Sub
                End If
                If QueryOption = "SW" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Item_Name_TX", cv, "String", GalriVik.DataqueryOps.Startswith, True)
                    Exit Sub
                End If
                If QueryOption = "EW" Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Item_Name_TX", cv, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Exit Sub
                End If
                If QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Dim cv As String = value
                    m_DataQuery.AddCriteria("Item_Name_TX", cv, "String", GalriVik.DataqueryOps._Equals, True)
                    Exit Sub
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Item_Name_TX; the list must be non-Nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Item_Name_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Null test on Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class 'CustomerNoteQueryHelper
