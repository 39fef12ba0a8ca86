' Builds the filter part of a query on columns such as Sale_Dtl_ID, Sku_TX and Trans_DT by adding
' criteria to a query object that BaseQueryHelper supplies, reached as m_DataQuery or
' MyBase.DataQuery. Callers make any number of SetWhere_ calls before the query runs. Each call
' that passes its input checks appends one criterion and returns nothing, so blank or unusable
' input adds no filter at all. Numeric columns are tagged "Decimal", text columns "String" and
' date columns "DateTime", with the operator taken from GalriVik's DataqueryOps. Simple tests go
' through AddCriteria, while IN lists, date ranges and truncated dates fill in the object that
' NewQueryCriteria returns.
Imports GalriVik

''' <summary>
''' Keeps no fields of its own: every method writes into the inherited query object, so one instance
''' collects criteria across all the calls made on it, and nothing here removes or replaces a
''' criterion once added.
''' </summary>
Public Class V_SaleDtlSuspendQueryHelper
    Inherits BaseQueryHelper
    'Query helper methods
#Region "Integer Sale_Dtl_ID"

    ''' <summary>
    ''' Adds an equality test only for a non-blank numeric string whose value is not zero, and
    ''' stores the number after converting it with CDec. Example: "42" adds Sale_Dtl_ID = 42, while
    ''' "0", "0.00", "   " and Nothing add nothing, so this method cannot be used to match a zero
    ''' id. The tests are chained with AndAlso, so value.Trim is never evaluated when value is
    ''' Nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_Equals(ByVal value As String)
        ' IsNumeric is checked before CDbl so that text such as "abc" ends the chain instead of
        ' raising an InvalidCastException. A numeric string beyond the Decimal range, such as
        ' "1E30", passes both tests, and CDec then throws an OverflowException.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Sale_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, zero is accepted here, and the original string rather than a converted number
    ''' is handed to AddCriteria under the "Decimal" tag. Example: "0" adds Sale_Dtl_ID &gt; 0 and
    ''' "-5" adds Sale_Dtl_ID &gt; -5, while "abc" or a whitespace-only string adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds one IN criterion from the whole list. An empty list adds nothing, and the list must
    ''' not be Nothing, because Count is read without a null test. The entries are not checked for
    ''' being numeric, and no DataType is set on this criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' AddCriteria takes a single value, so the IN test is built by setting colname, op and
            ' StaticInValues on the object that NewQueryCriteria returns from the base DataQuery
            ' property.
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Sale_Dtl_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Has no input to check, so every call adds a criterion; String.Empty goes in the value
    ''' argument because the operator compares against nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Calling this together with SetWhere_Sale_Dtl_ID_IsNull adds both criteria; neither method
    ''' looks for the other.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Integer Sale_ID"

    ''' <summary>
    ''' Same rules as the Sale_Dtl_ID equality method, applied to Sale_ID: "1005" becomes the
    ''' Decimal 1005, while "0" or a non-numeric string leaves the query without a Sale_ID filter.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes zero and negative numbers through, unchanged and still as text. Example: "250" adds
    ''' Sale_ID &gt; "250" tagged "Decimal", leaving the conversion of the text to whatever consumes
    ''' the criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Precondition: values must be a list object, even an empty one, because Count is read
    ''' directly; a list holding "7" and "9" yields Sale_ID IN those two values.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Sale_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Every call adds another IS NULL test on Sale_ID, so calling it twice adds two identical
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Integer Item_ID"

    ''' <summary>
    ''' Item_ID equality: the string must be non-blank, numeric and non-zero. "3.5" passes and is
    ''' stored as the Decimal 3.5, since nothing here demands a whole number despite the region
    ''' title.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts any numeric text, including "0" and fractional values, and hands the string over
    ''' unconverted with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Element values go through as given, so non-numeric entries in the list reach the IN
    ''' criterion unfiltered; only an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Item_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Item_ID; pairing it with an Item_ID equality call adds two
    ''' criteria on the same column.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "String Sku_TX"

    ''' <summary>
    ''' Exact match on Sku_TX. Blank or whitespace-only input adds nothing, but an accepted value is
    ''' passed untrimmed, so " A12" keeps its leading space even though the blank test looked at a
    ''' trimmed copy.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith each pass True as the fifth AddCriteria argument, which
    ''' plain Equals leaves out; apart from the operator, these three methods are identical.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Same input rule as Contains: Nothing, "" and "  " add nothing, and any other string is used
    ''' exactly as supplied.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from StartsWith only in the operator it sends.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Identical to SetWhere_Sku_TX_Equals except for the trailing True argument, the same flag
    ''' that the pattern methods pass.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from a short code: "C" for contains, "E" or empty for equals, "SW" for
    ''' starts-with, "EW" for ends-with, and "ENC" for equals with the True flag. Codes are compared
    ''' exactly, so "c", "sw" or any unknown code matches no branch and adds nothing, even for a
    ''' valid value.
    ''' </summary>
    Public Sub SetWhere_Sku_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' A QueryOption of Nothing compares equal to String.Empty under Visual Basic's string
            ' "=" rules, so it takes the "E" branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The SKU strings are placed in StaticInValues exactly as listed; an empty list adds no
    ''' criterion, and a Nothing list fails at Count.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Sku_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional; the empty string passed here is not a search value, so calling this does not
    ''' match rows whose Sku_TX is an empty string unless the query object treats it that way.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_IsNull()
        m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sku_TX_IsNotNull()
        m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "String Name_TX"

    ''' <summary>
    ''' Exact match on Name_TX with the string untouched; for example, "Cola" and "cola " are passed
    ''' as two different values, and only a blank or whitespace-only input is skipped.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Like the other pattern methods, this passes True as the extra AddCriteria argument; a
    ''' whitespace-only search such as "  " is refused even though it could be a meaningful
    ''' substring.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Name_TX prefix test; the value is not trimmed, so a trailing space in "Cola " becomes part
    ''' of the prefix.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Name_TX suffix test, with the same blank rule as the other text methods.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as SetWhere_Name_TX_Equals plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption in the order C, E/empty, SW, EW, ENC; the first matching test
    ''' wins, so an empty or Nothing option always means plain equals. Example: value "Cola" with
    ''' option "SW" adds a starts-with test; with option "X" nothing is added.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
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
    ''' An IN criterion over Name_TX; each list entry is matched as written, with no trimming or
    ''' case handling done here.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Name_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Every call adds the test; there is no input to validate.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Counterpart of SetWhere_Name_TX_IsNull, which adds the opposite test on the same column.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Number Qty_Sold_NR"

    ''' <summary>
    ''' Zero is excluded for Qty_Sold_NR as for every equality method on numbers, so "0" cannot
    ''' select rows whose quantity is zero; "2" adds Qty_Sold_NR = 2 and "-1" adds Qty_Sold_NR = -1.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Qty_Sold_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Here "0" is allowed, so it can be used to select quantities above zero; the value travels as
    ''' text with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' List entries are not converted to numbers before they are placed in StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Qty_Sold_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Added on every call, for example alongside a GreaterThan test on the same column.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Qty_Sold_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Number Unit_Price_NR"

    ''' <summary>
    ''' Unit_Price_NR equality: "9.99" is stored as the Decimal 9.99, which keeps the two decimal
    ''' places exactly, while "0.00" adds nothing because CDbl("0.00") is 0.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Unit_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Price threshold test that accepts zero; "0" adds Unit_Price_NR &gt; 0 with the value still a
    ''' string.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Unit_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Prices in the list are text; the IN criterion carries no DataType, unlike the criteria built
    ''' through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Unit_Price_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' No checks; the column name and "Decimal" tag are fixed.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Unit_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "String Tax_YN"

    ''' <summary>
    ''' Tax_YN exact match; any non-blank text is accepted, and nothing limits it to particular
    ''' letters.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes the True flag with CONTAINS; for example, "Y" is sent as the search text exactly as
    ''' given.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Same skip rule as the other Tax_YN text tests: Nothing and whitespace-only strings add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Tax_YN ends-with test; only the operator differs from StartsWith.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals with the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option code is tested before anything else uses it, but only after the value has passed
    ''' the blank check, so a blank value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tax_YN IN list; duplicates in the list are passed on as they are.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Tax_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Number Percent_NR"

    ''' <summary>
    ''' Percent_NR equality; "12.5" is stored as the Decimal 12.5, and "0" is skipped, so a zero
    ''' percentage cannot be selected through this method.
    ''' </summary>
    Public Sub SetWhere_Percent_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Percent_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts "0" and negatives, so "0" yields Percent_NR &gt; 0, which can act as a filter for
    ''' non-zero percentages.
    ''' </summary>
    Public Sub SetWhere_Percent_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Percent_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Entries go into StaticInValues without conversion; an empty list leaves the query untouched.
    ''' </summary>
    Public Sub SetWhere_Percent_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Percent_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds its criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Percent_NR_IsNull()
        m_DataQuery.AddCriteria("Percent_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Percent_NR_IsNotNull()
        m_DataQuery.AddCriteria("Percent_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "String Scan_TX"

    ''' <summary>
    ''' Scan_TX exact match; the value is not trimmed, so a string with a trailing newline or space
    ''' is passed with that character included.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test on Scan_TX with the True flag; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix test; same untrimmed handling as the other Scan_TX methods.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix test, identical to StartsWith apart from the operator.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the True flag, like the other NoCase methods.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Example: value "123" with option "EW" adds an ends-with test on Scan_TX; the same value with
    ''' option "" or Nothing adds a plain equality test.
    ''' </summary>
    Public Sub SetWhere_Scan_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Scan_TX, built through NewQueryCriteria because AddCriteria accepts just one
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Scan_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional; paired with IsNotNull it adds two criteria on the same column.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_IsNull()
        m_DataQuery.AddCriteria("Scan_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Scan_TX_IsNotNull()
        m_DataQuery.AddCriteria("Scan_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "String Ref_Sale_Dtl_CD"

    ''' <summary>
    ''' Ref_Sale_Dtl_CD is treated as text here, so "0042" is compared as the string "0042" and not
    ''' as a number.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes CONTAINS and the True flag; "  " is rejected by the trimmed blank check.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix test on Ref_Sale_Dtl_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix test on Ref_Sale_Dtl_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from the Equals method only in the added True argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Unknown codes add nothing. Example: option "S" matches no branch, so even a valid value
    ''' leaves Ref_Sale_Dtl_CD unfiltered; "SW" would have been needed for a starts-with test.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Values are placed in StaticInValues as strings, matching the "String" type used by this
    ''' column's other methods.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Ref_Sale_Dtl_CD"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' No input to check; every call adds the test.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "String ERRCRCT_YN"

    ''' <summary>
    ''' ERRCRCT_YN exact match on the raw text; any non-blank string is accepted.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test with the True flag; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix test on ERRCRCT_YN.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix test on ERRCRCT_YN.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the True flag.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing option behaves like "" and so gives plain equality; the codes are case-sensitive,
    ''' so "enc" adds nothing.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing; a Nothing list fails on Count.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "ERRCRCT_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Every call adds a null test on ERRCRCT_YN.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_IsNull()
        m_DataQuery.AddCriteria("ERRCRCT_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_ERRCRCT_YN_IsNotNull()
        m_DataQuery.AddCriteria("ERRCRCT_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Number Calc_Qty_Sold"

    ''' <summary>
    ''' Calc_Qty_Sold equality with the usual numeric rules: "4" adds Calc_Qty_Sold = 4, while "0"
    ''' and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Calc_Qty_Sold_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Calc_Qty_Sold", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Text is passed unconverted with the "Decimal" tag; "0.5" yields Calc_Qty_Sold &gt; 0.5.
    ''' </summary>
    Public Sub SetWhere_Calc_Qty_Sold_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Calc_Qty_Sold", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list for Calc_Qty_Sold; no numeric validation of the entries is done here.
    ''' </summary>
    Public Sub SetWhere_Calc_Qty_Sold_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Calc_Qty_Sold"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Calc_Qty_Sold_IsNull()
        m_DataQuery.AddCriteria("Calc_Qty_Sold", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Calc_Qty_Sold_IsNotNull()
        m_DataQuery.AddCriteria("Calc_Qty_Sold", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Datetime Sale_Dtl_DT"

    ''' <summary>
    ''' Requires text that IsDate accepts and converts it with CDate, which reads it using the
    ''' current culture's date format, so the same string can give different dates on machines set
    ''' to different cultures. The full value, including any time of day, goes to AddCriteria, and
    ''' no TruncDate flag is passed, unlike DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            m_DataQuery.AddCriteria("Sale_Dtl_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form forwards with TruncDateField set to True, so a range built this way
    ''' truncates by default.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Sale_Dtl_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Three outcomes: both ends valid gives a Between criterion; only the start valid gives Equals
    ''' on the start alone; a blank or unparsable start adds nothing, whatever the end holds.
    ''' EndValue may be Nothing or empty, because IsDate returns False for either, which sends the
    ''' call to the single-date branch.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                ' The Between criterion sets value, Endvalue, op and TruncDate but not DataType,
                ' whereas the single-date branch below also sets DataType to "DateTime".
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_Dtl_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_Dtl_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same input rule as Equals, but the criterion is built field by field so that TruncDate can
    ''' be forced to True and DataType set to "DateTime".
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Sale_Dtl_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime, so there is no parsing and no skip case: every call adds a criterion.
    ''' Passing Nothing gives DateTime.MinValue, so the test becomes Sale_Dtl_DT &gt;
    ''' DateTime.MinValue.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Calling GreaterThan and LessThan together bounds the column on both sides with two separate
    ''' criteria, neither of which sets TruncDate.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds its criterion on every call, with the "DateTime" tag.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_Dtl_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Integer POS_Sale_Dtl_ID"

    ''' <summary>
    ''' POS_Sale_Dtl_ID equality: a non-blank, numeric, non-zero string is converted with CDec; "17"
    ''' adds POS_Sale_Dtl_ID = 17.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero and negatives are allowed; the string goes through as written.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list for POS_Sale_Dtl_ID; the entries are not converted before use.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "POS_Sale_Dtl_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test, for example to select rows that have no POS_Sale_Dtl_ID.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_POS_Sale_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Number Old_Price_NR"

    ''' <summary>
    ''' Old_Price_NR equality; "0" is skipped, so a zero old price cannot be matched here, while
    ''' "3.25" is stored as the Decimal 3.25.
    ''' </summary>
    Public Sub SetWhere_Old_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Old_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts "0", giving Old_Price_NR &gt; 0 with the value still as text.
    ''' </summary>
    Public Sub SetWhere_Old_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Old_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' An empty list means no filter on Old_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Old_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Old_Price_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Old_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Old_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Old_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Old_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Integer Parent_POS_Sale_Dtl_ID"

    ''' <summary>
    ''' Parent_POS_Sale_Dtl_ID equality under the same rules; "1E30" passes IsNumeric and CDbl but
    ''' makes CDec throw an OverflowException.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Threshold test that accepts any numeric text, zero included.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list for Parent_POS_Sale_Dtl_ID; the values are set as given.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Parent_POS_Sale_Dtl_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test on Parent_POS_Sale_Dtl_ID, added on every call.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Integer Return_ID"

    ''' <summary>
    ''' Return_ID equality; "0" and blank input leave Return_ID unfiltered, while "88" adds
    ''' Return_ID = 88.
    ''' </summary>
    Public Sub SetWhere_Return_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Return_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Return_ID threshold; "0" adds Return_ID &gt; 0 and is not skipped, unlike in Equals.
    ''' </summary>
    Public Sub SetWhere_Return_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Return_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Precondition as for every IN method: a list object must be supplied, though it may be empty.
    ''' </summary>
    Public Sub SetWhere_Return_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Return_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Every call adds a null test on Return_ID, whatever other Return_ID criteria were added
    ''' earlier.
    ''' </summary>
    Public Sub SetWhere_Return_ID_IsNull()
        m_DataQuery.AddCriteria("Return_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Return_ID_IsNotNull()
        m_DataQuery.AddCriteria("Return_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "String Modifiers_TX"

    ''' <summary>
    ''' Modifiers_TX exact match; the value keeps any spaces it was given.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test with the True flag on Modifiers_TX.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix test on Modifiers_TX.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix test on Modifiers_TX.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Example: value "extra" with option "C" adds a contains test; the same value with "ENC" adds
    ''' equality with the True flag; with "e" nothing is added, because the codes are compared
    ''' exactly.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Modifiers_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Modifiers_TX IN list; each entry must equal a stored value as written.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Modifiers_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_IsNull()
        m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Modifiers_TX_IsNotNull()
        m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "String POS_Discountable_YN"

    ''' <summary>
    ''' POS_Discountable_YN exact match on the raw text.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test with the True flag; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix test on POS_Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix test on POS_Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the True flag.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The same code table as the other text columns; a value of "  " adds nothing even when a
    ''' valid code such as "E" is given.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on POS_Discountable_YN; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "POS_Discountable_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Every call adds the null test.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "String Food_Stamps_YN"

    ''' <summary>
    ''' Food_Stamps_YN exact match; any non-blank string is accepted as is.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test with the True flag.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix test on Food_Stamps_YN.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix test on Food_Stamps_YN.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' QueryOption Nothing gives plain equality; "SW" gives starts-with; an unlisted code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Food_Stamps_YN, with entries passed as given.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Food_Stamps_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Integer Dept_ID"

    ''' <summary>
    ''' Dept_ID equality; "5" adds Dept_ID = 5, while "0" adds nothing, so a department numbered
    ''' zero cannot be picked through this method.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Dept_ID threshold; the text is passed unconverted with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Dept_ID IN list; a list of department ids as strings is stored in StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Dept_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Every call adds the null test.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Integer Category_ID"

    ''' <summary>
    ''' Category_ID equality with the non-zero rule; "12" becomes the Decimal 12.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero, unlike the equality method above.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' An empty list leaves Category_ID unfiltered; a Nothing list fails on Count.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Category_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Integer Sub_Category_ID"

    ''' <summary>
    ''' Sub_Category_ID equality; blank, non-numeric or zero input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Threshold test; "-1" adds Sub_Category_ID &gt; -1.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Sub_Category_ID IN list, built on the object that NewQueryCriteria returns.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Sub_Category_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Every call adds the null test.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Number Cost_NR"

    ''' <summary>
    ''' Cost_NR equality; "1.50" is stored as the Decimal 1.50, and "0.0" is skipped because CDbl
    ''' gives 0.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Cost threshold; "0" is accepted and yields Cost_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Costs in the list are not parsed here.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Cost_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Added on every call.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Number Reg_Sell_Price_NR"

    ''' <summary>
    ''' Reg_Sell_Price_NR equality under the numeric rules: non-blank, numeric and not zero.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Reg_Sell_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Threshold on Reg_Sell_Price_NR; the raw string is passed.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Sell_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Reg_Sell_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Reg_Sell_Price_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Sell_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Sell_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Sell_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Number POS_Sale_NR"

    ''' <summary>
    ''' POS_Sale_NR equality; "300" adds POS_Sale_NR = 300, and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Threshold test that accepts zero and negatives.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on POS_Sale_NR; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "POS_Sale_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Every call adds the null test.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Number Dol_Sold_NR"

    ''' <summary>
    ''' Dol_Sold_NR equality; "19.95" becomes the Decimal 19.95, and zero amounts are skipped.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Dol_Sold_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" adds Dol_Sold_NR &gt; 0, which selects positive amounts; the text is passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dol_Sold_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Dol_Sold_NR.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Dol_Sold_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_IsNull()
        m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dol_Sold_NR_IsNotNull()
        m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "String Account_Tx"

    ''' <summary>
    ''' Account_Tx exact match with untrimmed input; only Nothing or whitespace-only strings are
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test with the True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix test on Account_Tx.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix test on Account_Tx.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code table as for the other text columns; the value is checked first, so a blank value adds
    ''' nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Account_Tx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Account_Tx.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Account_Tx"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Every call adds the null test.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_IsNull()
        m_DataQuery.AddCriteria("Account_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Account_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Account_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "String Creat_BY"

    ''' <summary>
    ''' Creat_BY exact match; the value keeps its case and spacing as passed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Example: value "adm" with option "SW" adds a starts-with test on Creat_BY; with option "" it
    ''' adds an exact test for "adm" instead.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Creat_BY"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Datetime Creat_DT"

    ''' <summary>
    ''' Creat_DT equality on the full parsed date and time; use DateTrunc to compare with TruncDate
    ''' set.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True before delegating.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same three outcomes as the Sale_Dtl_DT range: Between when both ends parse, Equals on the
    ''' start when only the start parses, nothing when the start is blank or unparsable.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                ' Between criterion on Creat_DT with both bounds converted by CDate.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forces TruncDate to True and sets DataType to "DateTime" on the criterion it creates.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' No validation; every call adds the criterion, and a default DateTime argument gives Creat_DT
    ''' &gt; DateTime.MinValue.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound on Creat_DT; together with GreaterThan it adds two separate criteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "String Mod_BY"

    ''' <summary>
    ''' Mod_BY exact match on the raw text.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Codes are matched exactly; "Sw" is not "SW", so it adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Mod_BY"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Every call adds the null test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Datetime Mod_DT"

    ''' <summary>
    ''' Mod_DT equality; the CDate result keeps its time of day.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards with truncation turned on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A blank start adds nothing even if EndValue is a valid date, because the start is tested
    ''' first.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                ' Between on Mod_DT; DataType is left unset here, as in the other ranges.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Truncated equality on Mod_DT; blank or unparsable text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Every call adds the test; no skip case exists for a DateTime argument.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper-bound test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "String Activ_YN"

    ''' <summary>
    ''' Activ_YN exact match; any non-blank text is accepted.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty or Nothing option gives plain equality; an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Activ_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Integer Store_ID"

    ''' <summary>
    ''' Store_ID equality; "3" adds Store_ID = 3, and "0" adds nothing, so store zero cannot be
    ''' matched here.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Threshold on Store_ID; zero is accepted.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Store_ID, for example the ids of several stores passed as strings.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Store_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Every call adds the null test.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Number Ext_Price_NR"

    ''' <summary>
    ''' Ext_Price_NR equality; "0.00" is skipped and "10.5" is stored as the Decimal 10.5.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Ext_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Threshold on Ext_Price_NR; negatives such as "-2" pass through as text.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ext_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Ext_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Ext_Price_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ext_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "String Ref_Price_CD"

    ''' <summary>
    ''' Ref_Price_CD exact match, kept as text so leading zeros are preserved.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix test on Ref_Price_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix test on Ref_Price_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code table as for the other text columns, checked only after the value passes the blank
    ''' test.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Ref_Price_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Ref_Price_CD"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Every call adds the null test.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Price_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Datetime Trans_DT"

    ''' <summary>
    ''' Trans_DT equality on the parsed date and time, without truncation.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults to truncated comparison by passing True.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Between when both strings parse, start-only Equals when the end does not, and nothing when
    ''' the start is blank or not a date.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                ' Both bounds are converted with CDate; the code does not check which bound is
                ' earlier.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Truncated equality on Trans_DT with DataType set explicitly.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Trans_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds Trans_DT &gt; value on every call, with no parsing involved.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds Trans_DT &lt; value on every call.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Trans_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "String Void_YN"

    ''' <summary>
    ''' Void_YN exact match with the raw, untrimmed text.
    ''' </summary>
    Public Sub SetWhere_Void_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test with the True flag.
    ''' </summary>
    Public Sub SetWhere_Void_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix test on Void_YN.
    ''' </summary>
    Public Sub SetWhere_Void_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix test on Void_YN.
    ''' </summary>
    Public Sub SetWhere_Void_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Void_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Example: value "N" with option "E" adds Void_YN equal to "N"; with option "ENC" it adds the
    ''' same test plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Void_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Void_YN; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Void_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Void_YN.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IsNull()
        m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Opposite of IsNull; both can be added, since neither checks for the other.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IsNotNull()
        m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
