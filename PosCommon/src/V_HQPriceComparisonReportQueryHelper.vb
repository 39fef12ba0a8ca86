' Turns filter values supplied by a caller into criteria on the query object inherited from
' BaseQueryHelper, with one region of methods per column. Numeric columns get Equals, GreaterThan,
' IN-list and null tests. Text columns also get Contains, StartsWith, EndsWith, a flagged Equals,
' and a dispatcher chosen by a short option code. Each call adds at most one criterion and returns
' nothing, so a caller combines filters by calling several setters on the same instance. Blank or
' non-numeric input is dropped silently rather than raising an error. Column names are string
' literals and must match the queried source exactly.
Option Strict On
Imports GalriVik

''' <summary>
''' Keeps no state of its own. Every method writes into the query held by the base class, through
''' m_DataQuery for AddCriteria and through DataQuery for NewQueryCriteria.
''' </summary>
Public Class V_HQPriceComparisonReportQueryHelper
    Inherits BaseQueryHelper

#Region "Item_ID"

    ''' <summary>
    ''' Adds an equality test on Item_ID. Input arrives as text so that an empty form field can be
    ''' passed straight in.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)

        ' The checks short-circuit in order, so Trim and CDbl never run on Nothing or non-numeric
        ' text. A value that converts to zero is treated as "no filter": "0" or "0.00" adds
        ' nothing, "-3" is kept, and "   " is dropped at the blank check.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Converted with CDec, so the criterion carries a Decimal value. Option Strict
            ' requires the explicit conversion.
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, this has no zero check: "0" still adds a Greater Than 0 criterion.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Passes the original string, not a converted number. Any conversion of the value is
            ' left to AddCriteria, guided by the "Decimal" type tag.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion from a list of strings. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))

        ' Count is read before anything else, so the list itself must not be Nothing, or a
        ' NullReferenceException is raised.
        If values.Count > 0 Then
            ' Fills in a criterion object obtained from NewQueryCriteria instead of calling
            ' AddCriteria, because the values are set through StaticInValues rather than passed as
            ' a single value.
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Item_ID"
            dqc.op = DataqueryOps.InQuery
            ' Hands over the caller's list as given. The strings are not checked for being numeric
            ' here, even though the column is tagged Decimal elsewhere.
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null tests need no operand, so String.Empty fills the value slot. The "Decimal" tag matches
    ''' the other Item_ID criteria.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()

        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()

        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Name_TX"
    ''' <summary>
    ''' A value is rejected only when it is Nothing or whitespace. The untrimmed original is what
    ''' gets stored, so "  abc " is matched with its spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)

        ' Trim is used only for the emptiness test; its result is discarded.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True is passed by Contains, StartsWith, EndsWith and EqualsNoCase, but
            ' not by plain Equals. That flag is the only difference between Equals and
            ' EqualsNoCase.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same column, operator and value as SetWhere_Name_TX_Equals, with the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a code: "C" Contains, "E" Equals, "SW" StartsWith, "EW" EndsWith,
    ''' "ENC" flagged Equals. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Select Case runs only the first matching Case. An empty option therefore lands on
            ' the plain Equals branch, and so does Nothing, since VB string comparison treats
            ' Nothing as empty.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ' Only the "ENC" code reaches this branch, giving the same result as
                ' SetWhere_Name_TX_EqualsNoCase.
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list pattern as Item_ID, on the text column: an empty list adds nothing and a
    ''' Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Name_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Matches rows where Name_TX is null. A blank-but-not-null name is not matched by this test.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "PLU_TX"

    ''' <summary>
    ''' PLU_TX repeats the Name_TX set of methods. Whitespace-only input is skipped, and the
    ''' untrimmed value is stored.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for PLU_TX. For example, ("4011", "SW") adds a flagged StartsWith, while ("4011",
    ''' "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing option falls into this first branch, giving the unflagged
                ' Equals.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The list's strings become the IN values for PLU_TX with no filtering of blanks or duplicates
    ''' here.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "PLU_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_PLU_TX_IsNull()

        ' The "String" tag matches this column's other criteria, even though no value is compared.
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_PLU_TX_IsNotNull()

        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "UPC_TX"
    ''' <summary>
    ''' UPC_TX follows the same text pattern. A code keeps any leading zeros because it is never
    ''' converted to a number.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for UPC_TX. The same option codes map to the same operators as for the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds no criterion. Because the value stays text, an IN list of codes compares
    ''' against UPC_TX as strings.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "UPC_TX"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on UPC_TX. Pair it with IsNotNull to separate rows with and without a code.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()

        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UPC_TX_IsNotNull()

        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Cost_NR"

    ''' <summary>
    ''' Cost_NR uses the numeric guard: a zero cost such as "0" or "0.0" adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)

        ' IsNumeric guards CDbl, so text such as "abc" is dropped rather than causing a conversion
        ' error.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' For example, "2.50" adds Cost_NR Greater Than "2.50", and "0" adds Greater Than "0". Both
    ''' are passed as strings.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The IN values stay strings, so the list goes through without the zero rule that Equals
    ''' applies.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Cost_NR"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null and not-null tests on Cost_NR need no value, so String.Empty fills the slot.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()

        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_NR_IsNotNull()

        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Selling_Price_NR"

    ''' <summary>
    ''' Equality on Selling_Price_NR. "1.99" is stored as the Decimal 1.99; "0" is treated as no
    ''' filter.
    ''' </summary>
    Public Sub SetWhere_Selling_Price_NR_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Selling_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes the caller's text unchanged, so "1.99" and "1.990" reach AddCriteria as different
    ''' strings.
    ''' </summary>
    Public Sub SetWhere_Selling_Price_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Selling_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Selling_Price_NR, built through NewQueryCriteria in the same way as the other
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Selling_Price_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Selling_Price_NR"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Selling_Price_NR_IsNull()

        m_DataQuery.AddCriteria("Selling_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Selling_Price_NR, using String.Empty as a placeholder value.
    ''' </summary>
    Public Sub SetWhere_Selling_Price_NR_IsNotNull()

        m_DataQuery.AddCriteria("Selling_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "VendorPartNo"

    ''' <summary>
    ''' VendorPartNo is handled as text, with the same whitespace guard and untrimmed storage as the
    ''' other text columns.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for VendorPartNo. ("AB-1", "C") adds a flagged Contains; ("AB-1", "") adds an
    ''' unflagged Equals.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' An option is compared as an exact string against each Case in order; an unmatched
            ' option falls through without adding anything.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' IN list on VendorPartNo. An empty list adds nothing, and a Nothing list throws when Count is
    ''' read.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "VendorPartNo"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_IsNull()

        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_VendorPartNo_IsNotNull()

        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Case_Qty_NR"

    ''' <summary>
    ''' Case_Qty_NR follows the numeric pattern: a quantity of zero is ignored by Equals, so "0"
    ''' adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan keeps zero, so "0" adds Case_Qty_NR Greater Than "0".
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Case_Qty_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Case_Qty_NR"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Case_Qty_NR, tagged "Decimal" like the column's other criteria.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IsNull()

        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Case_Qty_NR_IsNotNull()

        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Vendor_ID"

    ''' <summary>
    ''' Equality on Vendor_ID. "7" becomes the Decimal 7, while "0" and blank input add nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' No zero check here. The untouched string goes to AddCriteria with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Vendor_ID. The strings in the list are passed on without any numeric check.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Vendor_ID"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Vendor_ID_IsNull()

        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_ID_IsNotNull()

        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Store_Catalog_ID"

    ''' <summary>
    ''' Store_Catalog_ID uses the numeric Equals guard, so a zero ID adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_Catalog_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' For example, "100" adds Store_Catalog_ID Greater Than "100".
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_Catalog_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list on Store_Catalog_ID, built the same way as for the other columns: an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Store_Catalog_ID"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Store_Catalog_ID, with String.Empty as the unused value.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IsNull()

        m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_Catalog_ID_IsNotNull()

        m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Store_Catalog_Name"
    ''' <summary>
    ''' Store_Catalog_Name is the last text column and uses the same guard: input made only of
    ''' whitespace is skipped.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_Name_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Catalog_Name", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Store_Catalog_Name_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Catalog_Name", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Store_Catalog_Name_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Catalog_Name", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Store_Catalog_Name_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Catalog_Name", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Store_Catalog_Name_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Catalog_Name", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Store_Catalog_Name, with the same codes as the other text columns. Only the
    ''' first matching Case runs.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_Name(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Store_Catalog_Name", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Store_Catalog_Name", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Store_Catalog_Name", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Store_Catalog_Name", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Store_Catalog_Name", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' IN list on Store_Catalog_Name, passing the caller's list through StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_Name_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Store_Catalog_Name"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_Catalog_Name_IsNull()

        m_DataQuery.AddCriteria("Store_Catalog_Name", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Store_Catalog_Name, with String.Empty filling the value slot as in every
    ''' null test here.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_Name_IsNotNull()

        m_DataQuery.AddCriteria("Store_Catalog_Name", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
