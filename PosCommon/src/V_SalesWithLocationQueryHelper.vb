''' <summary>
''' Builds the filter conditions for queries over a sales data set that includes item, department,
''' vendor, store and warehouse location columns. Each public method adds one condition on one named
''' column to the inherited query object. Most do this through m_DataQuery.AddCriteria; the list,
''' range and date-truncation methods instead fill in a criteria object obtained from
''' NewQueryCriteria. Callers make any number of SetWhere calls on one instance, and all of them
''' write into that same inherited query state. Methods that take strings validate first: blank,
''' non-numeric or non-date input returns without adding anything. Methods that take typed Decimal
''' or Date values, the null tests and the fixed Y/N tests add their condition with no check.
''' </summary>
Public Class V_SalesWithLocationQueryHelper
    Inherits GalriVik.BaseQueryHelper


    ''' <summary>
    ''' Adds Item_ID = value only when value is non-blank text that IsNumeric accepts; any other
    ''' input returns without touching the query. The text is converted with CDec, so the criterion
    ''' carries a Decimal; for example "42" becomes 42D and is tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' AndAlso short-circuits, so value.Trim is never reached when value is Nothing. The Trim
        ' also means whitespace-only text such as "   " is rejected before IsNumeric sees it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' CDbl(value) = Nothing compares against the Double default, 0. So "0" or "0.00" exits
            ' here and no Item_ID filter is added at all. Of the Item_ID methods, only this Equals
            ' one skips zero; NotEquals and the range methods still accept it.
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same numeric gate as the Equals method, but tests for blanks with
    ''' IsNullOrWhiteSpace, which turns away the same blank inputs. Zero is not filtered out here,
    ''' so "0" does produce an Item_ID &lt;&gt; 0 criterion.
    ''' </summary>
    Public Sub SetWhere_Item_ID_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Validates with IsNumeric like the other string overloads, but passes the original string to
    ''' AddCriteria instead of a CDec result, still tagged "Decimal". The value argument is
    ''' therefore the caller's text, e.g. "10", not the Decimal 10.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Typed Decimal overload with no validation and no zero check, so every call adds Item_ID
    ''' &gt;= value, including a value of 0.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Unconditional, like the other typed overloads: the caller must already hold a Decimal, so
    ''' there is no text to reject here.
    ''' </summary>
    Public Sub SetWhere_Item_ID_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds Item_ID &lt;= value on every call; pairing it with the GreaterThanOrEqualTo method
    ''' gives an inclusive range.
    ''' </summary>
    Public Sub SetWhere_Item_ID_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read before anything else. The strings in the
    ''' list go into StaticInValues as given, with no IsNumeric check on each entry, unlike the
    ''' single-value Item_ID methods.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            ' This path skips AddCriteria. It asks Me.DataQuery.NewQueryCriteria for a criteria
            ' object and sets the column, operator and list field by field, where the other
            ' methods go through m_DataQuery.
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Item_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input. String.Empty fills the value argument because there is nothing to compare;
    ''' the IsNull operator and the "Decimal" tag complete the call.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Counterpart of SetWhere_Item_ID_IsNull, with the same String.Empty placeholder and the
    ''' IsNotNull operator.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text columns skip the numeric check: any non-blank string is accepted. The original value is
    ''' passed, not the trimmed one, so " AB1" keeps its leading space in the criterion.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Rejects Nothing, empty and whitespace-only input, then adds SKU_TX &lt;&gt; value with no
    ''' trailing flag.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Passes True as a fifth argument to AddCriteria, as the StartsWith, EndsWith and EqualsNoCase
    ''' variants do; the plain Equals and NotEquals calls leave it out.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same blank check as Equals; adds a StartsWith criterion on SKU_TX with the trailing True
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same shape as StartsWith, using the EndsWith operator on SKU_TX.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_SKU_TX_Equals only by the trailing True argument; the operator is
    ''' still _Equals.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks one of the fixed SKU_TX operators from a short option code: "C" contains, "E" or empty
    ''' equals, "SW" starts-with, "EW" ends-with, "ENC" equals with the True flag. A code outside
    ''' these adds nothing. The blank-value test comes first, so a blank value adds nothing whatever
    ''' the code.
    ''' </summary>
    Public Sub SetWhere_SKU_TX(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' An empty option lands here, and so does a Nothing option, because VB string
                ' comparison treats Nothing as equal to String.Empty. Both give the plain equals
                ' call without the True flag.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                ' The "ENC" code produces the same call as SetWhere_SKU_TX_EqualsNoCase.
                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' The list is assigned as given. Entries are not trimmed or checked, so a blank string inside
    ''' a non-empty list is kept.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "SKU_TX"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on SKU_TX; String.Empty only fills the value position.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_IsNull()
        m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an IsNotNull test on SKU_TX, with no input to validate.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_IsNotNull()
        m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is skipped here as in the other numeric Equals methods. Asking for ExtPrice = 0 through
    ''' this method adds no filter, while the typed GreaterThanOrEqualTo and LessThanOrEqualTo
    ''' methods both accept 0.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' For example "0.0" parses to 0 and leaves the method here, while "0.01" continues and
            ' becomes 0.01D.
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("ExtPrice", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts any numeric text, zero included, and converts it with CDec before adding ExtPrice
    ''' &lt;&gt; value.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("ExtPrice", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' The string passed the IsNumeric check but is handed to AddCriteria unconverted, tagged
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_ExtPrice_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Typed overload; every call adds ExtPrice &gt;= value, with no check.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Adds a strict upper bound on ExtPrice; a call with 0 still adds ExtPrice &lt; 0.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Inclusive upper bound on ExtPrice, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Builds an InQuery criterion on ExtPrice from the caller's strings, which are not converted
    ''' to Decimal here. A Nothing list fails on the Count read.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "ExtPrice"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' String.Empty stands in for the value that a null test does not need.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IsNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirror of the IsNull method for ExtPrice, using the IsNotNull operator.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IsNotNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equals on Reg_Sell_Price_NR. Non-numeric text, blank text and anything that parses
    ''' to 0 all return without a criterion.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The comparison is against the Double default of 0, so "0" exits while "-1" continues
            ' and becomes -1D.
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Reg_Sell_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' No zero exclusion here: "0" yields Reg_Sell_Price_NR &lt;&gt; 0.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Sell_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Checked with IsNumeric, then forwarded as the raw string with the "Decimal" tag rather than
    ''' as a converted number.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Sell_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Lower bound, inclusive, added on every call.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Reg_Sell_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Reg_Sell_Price_NR, with no validation since the argument is already a
    ''' Decimal.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Reg_Sell_Price_NR", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Inclusive upper bound; together with the GreaterThanOrEqualTo method it brackets a price
    ''' band.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Reg_Sell_Price_NR", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Hands the caller's list to StaticInValues unchanged; an empty list adds nothing because of
    ''' the Count guard.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Reg_Sell_Price_NR"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Reg_Sell_Price_NR; the String.Empty argument carries no value.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Sell_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Reg_Sell_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Sell_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Tax_YN with whatever non-blank text is given. The value is not restricted to
    ''' "Y" or "N" here; the Is_Y and Is_N methods supply those fixed values.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Whitespace-only or Nothing input is ignored; otherwise adds Tax_YN &lt;&gt; value without
    ''' the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Tax_YN with the trailing True flag, following the pattern of the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Needs no input and always adds Tax_YN = "Y" through the plain equals call, which is the same
    ''' call SetWhere_Tax_YN_Equals("Y") makes.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Is_Y()
        m_DataQuery.AddCriteria("Tax_YN", "Y", "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Fixed-literal counterpart adding Tax_YN = "N", the same call SetWhere_Tax_YN_Equals("N")
    ''' makes.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Is_N()
        m_DataQuery.AddCriteria("Tax_YN", "N", "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' StartsWith on Tax_YN, guarded by the usual non-blank check.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Tax_YN, passing the untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Tax_YN with the trailing True flag, which is the only difference from
    ''' SetWhere_Tax_YN_Equals.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Tax_YN using the same codes as the other text columns: "C", "E",
    ''' "SW", "EW" and "ENC". An empty or Nothing code selects plain equals, and any other code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Empty and Nothing codes both take this branch, giving the call without the True
                ' flag.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' InQuery on Tax_YN; the list might be {"Y","N"}, and its entries are not validated.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Tax_YN"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Tax_YN, separate from Is_N: a null column value and the literal "N" are
    ''' different criteria.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equals on Dept_ID, which is separate from the text Dept column further down. Blank,
    ''' non-numeric and zero inputs add nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' A zero Dept_ID cannot be requested through this method; "0" exits here before
            ' AddCriteria.
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Converts with CDec and adds Dept_ID &lt;&gt; value; zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' The raw numeric string goes to AddCriteria with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Inclusive lower bound on Dept_ID, with no input check.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Inclusive upper bound on Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Dept_ID list filter. The entries are strings and are not checked with IsNumeric the way the
    ''' single-value methods check theirs.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Dept_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equals on Category_ID, following the same gate: non-blank, IsNumeric, and non-zero
    ''' after CDbl.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' "0" and "00" both compare equal to 0 here and return early.
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds Category_ID &lt;&gt; CDec(value) for any numeric text, zero included.
    ''' </summary>
    Public Sub SetWhere_Category_ID_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' IsNumeric-checked text is forwarded without conversion.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Typed inclusive lower bound on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Typed strict upper bound on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Typed inclusive upper bound on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Category_ID InQuery built through NewQueryCriteria; a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Category_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equals on Sub_Category_ID, which is separate from the text SubCategory column. Zero
    ''' and non-numeric input add no criterion.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The early exit on 0 applies before CDec, so no criterion is built for a zero
            ' identifier.
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Non-blank numeric text becomes a Decimal and is added with NotEqual.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Sub_Category_ID greater-than, passing the text rather than a Decimal.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Inclusive lower bound on Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Inclusive upper bound on Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Sub_Category_ID list, assigned as given once the list is known to have at least one entry.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Sub_Category_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Account_Tx. Leading and trailing spaces in value are kept, because only the
    ''' blank check trims.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Skips Nothing and whitespace-only text, otherwise adds Account_Tx &lt;&gt; value.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Account_Tx with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' StartsWith on Account_Tx; "AB" and "ab" reach AddCriteria unchanged, whatever the flag then
    ''' does with them.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Account_Tx with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Account_Tx plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches an Account_Tx filter by option code. The value is checked once before the Select,
    ''' so each branch can call AddCriteria without testing it again.
    ''' </summary>
    Public Sub SetWhere_Account_Tx(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' The default branch for an empty or Nothing option code: plain equals.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                ' "ENC" gives equals with the True flag, matching
                ' SetWhere_Account_Tx_EqualsNoCase.
                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Account_Tx InQuery, assigned from the caller's list without trimming.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Account_Tx"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Null test on Account_Tx.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_IsNull()
        m_DataQuery.AddCriteria("Account_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Not-null test on Account_Tx.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Account_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Text equals on the Dept column, distinct from the numeric Dept_ID methods above; no numeric
    ''' check applies.
    ''' </summary>
    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Text not-equals on Dept, ignoring blank input.
    ''' </summary>
    Public Sub SetWhere_Dept_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Dept with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Dept.
    ''' </summary>
    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Dept.
    ''' </summary>
    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Dept with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Dept. For example SetWhere_Dept("Produce", "SW") adds a
    ''' StartsWith criterion with the True flag, while the code "X" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Empty or Nothing codes select plain equals.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Dept InQuery; an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Dept_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Dept"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Dept.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Dept.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNotNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact text match on Category, independent of the numeric Category_ID filters.
    ''' </summary>
    Public Sub SetWhere_Category_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Category not-equals for any non-blank text.
    ''' </summary>
    Public Sub SetWhere_Category_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Category with the True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Category.
    ''' </summary>
    Public Sub SetWhere_Category_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Category.
    ''' </summary>
    Public Sub SetWhere_Category_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Category with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Category option-code dispatcher. An unknown code falls through the Select with no Case Else,
    ''' so the call is silently a no-op.
    ''' </summary>
    Public Sub SetWhere_Category(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Plain equals, taken for "E", empty or Nothing.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Category InQuery from the caller's list.
    ''' </summary>
    Public Sub SetWhere_Category_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Category"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Category.
    ''' </summary>
    Public Sub SetWhere_Category_IsNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Category.
    ''' </summary>
    Public Sub SetWhere_Category_IsNotNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on SubCategory, the text column paired with the numeric Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' SubCategory not-equals; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_SubCategory_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on SubCategory.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on SubCategory.
    ''' </summary>
    Public Sub SetWhere_SubCategory_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on SubCategory.
    ''' </summary>
    Public Sub SetWhere_SubCategory_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals with the True flag on SubCategory.
    ''' </summary>
    Public Sub SetWhere_SubCategory_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' SubCategory option-code dispatcher, using the same five codes as the other text columns.
    ''' </summary>
    Public Sub SetWhere_SubCategory(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Empty or Nothing option selects plain equals.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' SubCategory InQuery; entries are not deduplicated or trimmed here.
    ''' </summary>
    Public Sub SetWhere_SubCategory_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "SubCategory"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on SubCategory.
    ''' </summary>
    Public Sub SetWhere_SubCategory_IsNull()
        m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on SubCategory.
    ''' </summary>
    Public Sub SetWhere_SubCategory_IsNotNull()
        m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equals on Store_ID. A caller passing "0" gets no store filter at all, not a filter
    ''' for store zero.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The zero test runs through CDbl, so "0.000" is caught as well as "0".
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Store_ID not-equals with CDec conversion; zero is accepted.
    ''' </summary>
    Public Sub SetWhere_Store_ID_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Store_ID greater-than, forwarding the validated text.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Inclusive lower bound on Store_ID.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Store_ID.
    ''' </summary>
    Public Sub SetWhere_Store_ID_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Inclusive upper bound on Store_ID.
    ''' </summary>
    Public Sub SetWhere_Store_ID_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Store_ID InQuery. A typical call passes store numbers as strings, e.g. {"1","4"}, which are
    ''' used as given.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Store_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Store_ID.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Store_ID.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Void_YN with the caller's text. The Is_Y and Is_N methods below add the fixed
    ''' literals instead.
    ''' </summary>
    Public Sub SetWhere_Void_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Void_YN not-equals; SetWhere_Void_YN_NotEquals("Y") adds Void_YN &lt;&gt; "Y".
    ''' </summary>
    Public Sub SetWhere_Void_YN_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Void_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Void_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Always adds Void_YN = "Y", the same call SetWhere_Void_YN_Equals("Y") would make.
    ''' </summary>
    Public Sub SetWhere_Void_YN_Is_Y()
        m_DataQuery.AddCriteria("Void_YN", "Y", "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Always adds Void_YN = "N", with no input and no validation.
    ''' </summary>
    Public Sub SetWhere_Void_YN_Is_N()
        m_DataQuery.AddCriteria("Void_YN", "N", "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' StartsWith on Void_YN.
    ''' </summary>
    Public Sub SetWhere_Void_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Void_YN.
    ''' </summary>
    Public Sub SetWhere_Void_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Void_YN with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Void_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Void_YN option-code dispatcher; a blank value ends the call before the code is examined.
    ''' </summary>
    Public Sub SetWhere_Void_YN(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' "E", empty and Nothing codes give plain equals here.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Void_YN InQuery from the caller's strings.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Void_YN"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Void_YN, a separate condition from Is_N.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IsNull()
        m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Void_YN.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IsNotNull()
        m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equals on Vendor_ID with the usual gate, so zero, blank and non-numeric text are
    ''' ignored.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Exits for any text whose Double value is 0.
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Vendor_ID not-equals after CDec conversion.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Vendor_ID greater-than, passing the raw string tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Inclusive lower bound on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Inclusive upper bound on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Vendor_ID InQuery; a Nothing list raises on Count before any criterion is made.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Vendor_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Vendor_Name_TX using the untrimmed caller text.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Vendor_Name_TX not-equals.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Vendor_Name_TX with the True flag, e.g. a partial name typed into a search box.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Vendor_Name_TX with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Vendor_Name_TX option-code dispatcher with the shared codes "C", "E", "SW", "EW" and "ENC".
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Empty or Nothing code selects plain equals.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Vendor_Name_TX InQuery from the caller's list.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Vendor_Name_TX"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Style_TX not-equals; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Style_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Style_TX option-code dispatcher; unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Plain equals for "E", empty or Nothing.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Style_TX InQuery.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Style_TX"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Size_TX. Values such as "10" are treated as text here; no numeric conversion
    ''' happens on this column.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Size_TX not-equals.
    ''' </summary>
    Public Sub SetWhere_Size_TX_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Size_TX with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Size_TX option-code dispatcher.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Empty or Nothing code selects plain equals.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Size_TX InQuery, entries kept as strings.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Size_TX"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unit_Name_TX not-equals.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Unit_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Unit_Name_TX option-code dispatcher following the same routing as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' "E", empty or Nothing code gives plain equals.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Unit_Name_TX InQuery.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Unit_Name_TX"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Name_TX not-equals.
    ''' </summary>
    Public Sub SetWhere_Name_TX_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Name_TX with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Name_TX option-code dispatcher; SetWhere_Name_TX("soda", "C") adds a Contains criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Plain equals for "E", empty or Nothing.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Name_TX InQuery.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Name_TX"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equals on Color_ID, which is separate from the ColorName text column. Zero, blank
    ''' and non-numeric input are skipped.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' A Color_ID of 0 cannot be matched through this method, because zero returns here.
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Color_ID not-equals with CDec conversion, zero allowed.
    ''' </summary>
    Public Sub SetWhere_Color_ID_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Color_ID greater-than, forwarding the validated text.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Color_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Inclusive lower bound on Color_ID.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Color_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Color_ID.
    ''' </summary>
    Public Sub SetWhere_Color_ID_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Color_ID", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Inclusive upper bound on Color_ID.
    ''' </summary>
    Public Sub SetWhere_Color_ID_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Color_ID", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Color_ID InQuery; entries are not checked with IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Color_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Color_ID.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Color_ID.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNotNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equals on Mfg_ID with the zero early-exit.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' For "0" this returns before AddCriteria; for "7" it continues and adds Mfg_ID = 7D.
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Mfg_ID not-equals.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Mfg_ID greater-than with the raw string.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Inclusive lower bound on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Inclusive upper bound on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Mfg_ID InQuery.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Mfg_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on ColorName.
    ''' </summary>
    Public Sub SetWhere_ColorName_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ColorName", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' ColorName not-equals.
    ''' </summary>
    Public Sub SetWhere_ColorName_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("ColorName", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on ColorName.
    ''' </summary>
    Public Sub SetWhere_ColorName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ColorName", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on ColorName.
    ''' </summary>
    Public Sub SetWhere_ColorName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ColorName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on ColorName.
    ''' </summary>
    Public Sub SetWhere_ColorName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ColorName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on ColorName with the True flag.
    ''' </summary>
    Public Sub SetWhere_ColorName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ColorName", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' ColorName option-code dispatcher.
    ''' </summary>
    Public Sub SetWhere_ColorName(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("ColorName", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Empty or Nothing code selects plain equals.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("ColorName", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("ColorName", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("ColorName", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("ColorName", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' ColorName InQuery.
    ''' </summary>
    Public Sub SetWhere_ColorName_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "ColorName"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on ColorName.
    ''' </summary>
    Public Sub SetWhere_ColorName_IsNull()
        m_DataQuery.AddCriteria("ColorName", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on ColorName.
    ''' </summary>
    Public Sub SetWhere_ColorName_IsNotNull()
        m_DataQuery.AddCriteria("ColorName", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equals on Qty. A request for Qty = 0 adds nothing here, so callers that need it must
    ''' combine the typed GreaterThanOrEqualTo(0) and LessThanOrEqualTo(0) methods.
    ''' </summary>
    Public Sub SetWhere_Qty_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Negative quantities such as "-2" pass this test and become -2D; only an exact 0
            ' exits.
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Qty not-equals, where "0" gives Qty &lt;&gt; 0.
    ''' </summary>
    Public Sub SetWhere_Qty_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Qty greater-than; "0" is forwarded as the text "0", giving a positive-quantity filter.
    ''' </summary>
    Public Sub SetWhere_Qty_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Inclusive lower bound on Qty.
    ''' </summary>
    Public Sub SetWhere_Qty_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Qty; passing 0 selects negative quantities.
    ''' </summary>
    Public Sub SetWhere_Qty_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Qty", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Inclusive upper bound on Qty.
    ''' </summary>
    Public Sub SetWhere_Qty_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Qty", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Qty InQuery from string entries.
    ''' </summary>
    Public Sub SetWhere_Qty_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Qty"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Qty.
    ''' </summary>
    Public Sub SetWhere_Qty_IsNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Qty.
    ''' </summary>
    Public Sub SetWhere_Qty_IsNotNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Accepts only text that IsDate recognises; CDate then converts it using the current culture's
    ''' date rules, so the same string can parse differently under different regional settings. No
    ''' TruncDate is set, unlike SetWhere_Sale_DT_DateTrunc, so any time part of the parsed value
    ''' takes part in the comparison.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sale_DT not-equals with the same IsDate gate and CDate conversion.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Convenience overload that always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Three outcomes, depending on which inputs parse. A start and an end that are both dates give
    ''' a Between criterion from start to end. A start date with a missing or non-date end gives an
    ''' equals criterion on the start alone. A blank or non-date start adds nothing, whatever the
    ''' end holds.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' The outer test only rules out blanks, so IsDate is applied here; a start such as
            ' "abc" fails both this branch and the ElseIf and adds nothing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                ' Filled in field by field because Between needs both value and Endvalue, and the
                ' AddCriteria calls in this class pass only one value.
                Dim criteria2 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()

                criteria2.colname = "Sale_DT"
                ' Start and end are not reordered, so an end earlier than the start is passed
                ' through exactly as given.
                criteria2.value = CDate(StartValue)
                criteria2.Endvalue = CDate(EndValue)
                criteria2.op = GalriVik.DataqueryOps.Between
                ' TruncDate carries the caller's flag; through the two-argument overload it is
                ' always True.
                criteria2.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then

                ' With only a usable start, the range reduces to an equals test on that start
                ' value, truncated according to TruncDateField.
                Dim criteria3 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()

                criteria3.colname = "Sale_DT"
                criteria3.value = CDate(StartValue)
                criteria3.op = GalriVik.DataqueryOps._Equals
                criteria3.TruncDate = TruncDateField
                ' The DataType is set explicitly on this criterion, as it is in
                ' SetWhere_Sale_DT_DateTrunc.
                criteria3.DataType = "DateTime"

            End If
        End If

    End Sub

    ''' <summary>
    ''' Equivalent to the start-only branch of the range method with TruncDateField fixed to True:
    ''' one _Equals criterion on Sale_DT with TruncDate set. Blank or non-date text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then


            ' Built through NewQueryCriteria so that TruncDate can be set, which the AddCriteria
            ' calls in this class do not pass.
            Dim criteria1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()

            criteria1.colname = "Sale_DT"
            criteria1.value = CDate(value)
            criteria1.op = GalriVik.DataqueryOps._Equals
            criteria1.TruncDate = True
            criteria1.DataType = "DateTime"


        End If
    End Sub

    ''' <summary>
    ''' Typed Date overload with no validation. A Date left at its default, Date.MinValue, still
    ''' produces a criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Sale_DT, with no TruncDate applied.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Sale_DT; String.Empty fills the value slot even though the tag is "DateTime".
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Sale_DT.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on the Custom column.
    ''' </summary>
    Public Sub SetWhere_Custom_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Custom not-equals.
    ''' </summary>
    Public Sub SetWhere_Custom_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Custom.
    ''' </summary>
    Public Sub SetWhere_Custom_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Custom.
    ''' </summary>
    Public Sub SetWhere_Custom_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Custom.
    ''' </summary>
    Public Sub SetWhere_Custom_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Custom with the True flag.
    ''' </summary>
    Public Sub SetWhere_Custom_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Custom option-code dispatcher.
    ''' </summary>
    Public Sub SetWhere_Custom(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Empty or Nothing code selects plain equals.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Custom InQuery.
    ''' </summary>
    Public Sub SetWhere_Custom_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Custom"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Custom.
    ''' </summary>
    Public Sub SetWhere_Custom_IsNull()
        m_DataQuery.AddCriteria("Custom", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Custom.
    ''' </summary>
    Public Sub SetWhere_Custom_IsNotNull()
        m_DataQuery.AddCriteria("Custom", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equals on Cost_Nr. A zero cost cannot be matched here, because "0" exits before
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Cost_Nr_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The check works on the Double value, so "0.00" is caught as well as "0".
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Cost_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Cost_Nr not-equals.
    ''' </summary>
    Public Sub SetWhere_Cost_Nr_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cost_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Cost_Nr greater-than with the raw validated string.
    ''' </summary>
    Public Sub SetWhere_Cost_Nr_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cost_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Inclusive lower bound on Cost_Nr.
    ''' </summary>
    Public Sub SetWhere_Cost_Nr_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Cost_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Cost_Nr.
    ''' </summary>
    Public Sub SetWhere_Cost_Nr_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Cost_Nr", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Inclusive upper bound on Cost_Nr.
    ''' </summary>
    Public Sub SetWhere_Cost_Nr_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Cost_Nr", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Cost_Nr InQuery.
    ''' </summary>
    Public Sub SetWhere_Cost_Nr_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Cost_Nr"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Cost_Nr, which is distinct from a zero cost.
    ''' </summary>
    Public Sub SetWhere_Cost_Nr_IsNull()
        m_DataQuery.AddCriteria("Cost_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Cost_Nr.
    ''' </summary>
    Public Sub SetWhere_Cost_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Cost_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Ref_Item_CD, treated as text even when the code looks numeric.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Ref_Item_CD not-equals.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Ref_Item_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Ref_Item_CD option-code dispatcher.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Empty or Nothing code gives plain equals.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Ref_Item_CD InQuery.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Ref_Item_CD"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on exclude_from_report_yn with the caller's text.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' exclude_from_report_yn not-equals; NotEquals("Y") keeps rows whose value differs from "Y".
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on exclude_from_report_yn.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Always adds exclude_from_report_yn = "Y", the same call as Equals("Y").
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_Is_Y()
        m_DataQuery.AddCriteria("exclude_from_report_yn", "Y", "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Always adds exclude_from_report_yn = "N". Rows where the column is null are not matched by
    ''' this literal test; SetWhere_exclude_from_report_yn_IsNull targets those.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_Is_N()
        m_DataQuery.AddCriteria("exclude_from_report_yn", "N", "String", GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' StartsWith on exclude_from_report_yn.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on exclude_from_report_yn.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on exclude_from_report_yn with the True flag.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' exclude_from_report_yn option-code dispatcher.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Empty or Nothing code gives plain equals.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' exclude_from_report_yn InQuery.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "exclude_from_report_yn"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on exclude_from_report_yn.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_IsNull()
        m_DataQuery.AddCriteria("exclude_from_report_yn", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on exclude_from_report_yn.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_IsNotNull()
        m_DataQuery.AddCriteria("exclude_from_report_yn", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Date equals on Sale_Dtl_DT, a separate column from Sale_DT. IsDate gates the input and CDate
    ''' converts it with the current culture, with no truncation requested.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Sale_Dtl_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sale_Dtl_DT not-equals under the same gate.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Sale_Dtl_DT", CDate(value), "DateTime", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub


    ''' <summary>
    ''' Range overload that defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Sale_Dtl_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same three-way logic as the Sale_DT range method, applied to Sale_Dtl_DT: both dates give
    ''' Between, a start date alone gives equals, and a missing or non-date start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' EndValue is only tested with IsDate, never trimmed or checked for Nothing first.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                ' Between needs the separate Endvalue field, so the criterion is filled in by
                ' hand.
                Dim criteria2 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()

                criteria2.colname = "Sale_Dtl_DT"
                criteria2.value = CDate(StartValue)
                ' The end is used as given; with truncation the end value's time part is subject
                ' to TruncDate like the start.
                criteria2.Endvalue = CDate(EndValue)
                criteria2.op = GalriVik.DataqueryOps.Between
                criteria2.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then

                ' Start-only fallback: equals on the start value, truncated per the flag, with
                ' DataType set explicitly.
                Dim criteria3 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()

                criteria3.colname = "Sale_Dtl_DT"
                criteria3.value = CDate(StartValue)
                criteria3.op = GalriVik.DataqueryOps._Equals
                criteria3.TruncDate = TruncDateField
                criteria3.DataType = "DateTime"

            End If
        End If

    End Sub

    ''' <summary>
    ''' One truncated equals criterion on Sale_Dtl_DT; non-date text is ignored.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then


            ' NewQueryCriteria is used so that TruncDate can be set to True.
            Dim criteria1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()

            criteria1.colname = "Sale_Dtl_DT"
            criteria1.value = CDate(value)
            criteria1.op = GalriVik.DataqueryOps._Equals
            criteria1.TruncDate = True
            criteria1.DataType = "DateTime"


        End If
    End Sub

    ''' <summary>
    ''' Typed strict lower bound on Sale_Dtl_DT, without truncation or validation.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Typed strict upper bound on Sale_Dtl_DT.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Sale_Dtl_DT.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Sale_Dtl_DT.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equals on Inventory_Qty_NR. As with Qty, "0" returns without a criterion, so an
    ''' exact zero-stock match goes through the typed bound methods instead.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Exits for 0 only; "-5" continues and becomes -5D.
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Inventory_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Inventory_Qty_NR not-equals; "0" is accepted here.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Inventory_Qty_NR greater-than, with the text forwarded unconverted.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Inclusive lower bound on Inventory_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Inventory_Qty_NR; 0 selects negative stock.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Inclusive upper bound on Inventory_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Inventory_Qty_NR InQuery.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Inventory_Qty_NR"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Inventory_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Inventory_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equals on Reg_Num_NR with the usual zero early-exit.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' A register number of 0 is indistinguishable here from "no filter": both add nothing.
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Reg_Num_NR not-equals.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Reg_Num_NR greater-than with the raw string.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Inclusive lower bound on Reg_Num_NR.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Reg_Num_NR.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Inclusive upper bound on Reg_Num_NR.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Reg_Num_NR InQuery.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Reg_Num_NR"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Reg_Num_NR.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Reg_Num_NR.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equals on Ref_Cust_Group_ID; zero, blank and non-numeric text are skipped.
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Returns early when the text's Double value is 0.
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Ref_Cust_Group_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Ref_Cust_Group_ID not-equals.
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Cust_Group_ID", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Ref_Cust_Group_ID greater-than, forwarding the text.
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Cust_Group_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Inclusive lower bound on Ref_Cust_Group_ID.
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Ref_Cust_Group_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Ref_Cust_Group_ID.
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Ref_Cust_Group_ID", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Inclusive upper bound on Ref_Cust_Group_ID.
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Ref_Cust_Group_ID", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Ref_Cust_Group_ID InQuery.
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Ref_Cust_Group_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Ref_Cust_Group_ID.
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Cust_Group_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Ref_Cust_Group_ID.
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Cust_Group_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Cust_Group_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Cust_Group_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Cust_Group_Name_TX not-equals.
    ''' </summary>
    Public Sub SetWhere_Cust_Group_Name_TX_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Cust_Group_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Cust_Group_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Cust_Group_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Cust_Group_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Cust_Group_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Cust_Group_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Cust_Group_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Cust_Group_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Cust_Group_Name_TX option-code dispatcher.
    ''' </summary>
    Public Sub SetWhere_Cust_Group_Name_TX(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Empty or Nothing code gives plain equals.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Cust_Group_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Cust_Group_Name_TX InQuery.
    ''' </summary>
    Public Sub SetWhere_Cust_Group_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Cust_Group_Name_TX"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Cust_Group_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Cust_Group_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Cust_Group_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Cust_Group_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Cust_Group_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Cust_Group_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equals on Lines; "0" exits early and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Lines_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' For "3" the check passes and Lines = 3D is added.
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Lines", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Lines not-equals.
    ''' </summary>
    Public Sub SetWhere_Lines_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Lines", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Lines greater-than with the raw string.
    ''' </summary>
    Public Sub SetWhere_Lines_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Lines", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Inclusive lower bound on Lines.
    ''' </summary>
    Public Sub SetWhere_Lines_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Lines", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Lines.
    ''' </summary>
    Public Sub SetWhere_Lines_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Lines", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Inclusive upper bound on Lines.
    ''' </summary>
    Public Sub SetWhere_Lines_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Lines", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Lines InQuery.
    ''' </summary>
    Public Sub SetWhere_Lines_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Lines"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Lines.
    ''' </summary>
    Public Sub SetWhere_Lines_IsNull()
        m_DataQuery.AddCriteria("Lines", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Lines.
    ''' </summary>
    Public Sub SetWhere_Lines_IsNotNull()
        m_DataQuery.AddCriteria("Lines", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Modifiers_TX.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Modifiers_TX not-equals.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Modifiers_TX, the usual way to find one modifier inside longer text.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Modifiers_TX.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Modifiers_TX.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Modifiers_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Modifiers_TX option-code dispatcher.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Empty or Nothing code gives plain equals.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Modifiers_TX InQuery.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Modifiers_TX"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Modifiers_TX.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_IsNull()
        m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Modifiers_TX.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_IsNotNull()
        m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equals on Warehouse_Location, a Decimal column unlike the text Location_Name_TX
    ''' below. Zero and non-numeric input add nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' A location value of 0 exits here, so this method cannot select it.
            If CDbl(value) = Nothing Then Exit Sub
            m_DataQuery.AddCriteria("Warehouse_Location", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Warehouse_Location not-equals, zero allowed.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_Location", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Warehouse_Location greater-than with the validated text.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_Location", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Inclusive lower bound on Warehouse_Location.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_GreaterThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Warehouse_Location", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Strict upper bound on Warehouse_Location.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_LessThan(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Warehouse_Location", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Inclusive upper bound on Warehouse_Location.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_LessThanOrEqualTo(ByVal value As Decimal)
        m_DataQuery.AddCriteria("Warehouse_Location", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Warehouse_Location InQuery from string entries.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Warehouse_Location"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Warehouse_Location.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Location", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Warehouse_Location.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Location", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Location_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Location_Name_TX not-equals.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Location_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Location_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Location_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Location_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Location_Name_TX option-code dispatcher.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Empty or Nothing code gives plain equals.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Location_Name_TX InQuery.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Location_Name_TX"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Location_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Location_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Warehouse_Name_TX not-equals.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_NotEquals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals on Warehouse_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Warehouse_Name_TX option-code dispatcher, the last of the text columns with the same five
    ''' codes.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Select Case QueryOption

                Case "C"

                    m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

                ' Empty or Nothing code gives plain equals.
                Case "E", String.Empty

                    m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

                Case "SW"

                    m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

                Case "EW"

                    m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

                Case "ENC", String.Empty

                    m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Warehouse_Name_TX InQuery; an empty list adds nothing, and a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then ' Make sure there is none empty set
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            criteria1.colname = "Warehouse_Name_TX"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
