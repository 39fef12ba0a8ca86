Option Explicit On

Imports System.Collections.Generic

Imports GalriVik

Partial Public Class V_ItemLocatorQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' select records where Inventory_Qty_NR = value
    ''' </summary>
    ''' <param name="value">numeric value</param>
    Public Sub SetWhere_Inventory_Qty_NR_Equals(value As String)
        ' The order of the tests matters. OrElse stops at the first true test, so the Nothing
        ' check protects the Trim call, and IsNumeric protects CDbl from an
        ' InvalidCastException. A value equal to zero, such as "0", "0.00" or "-0", also
        ' returns without a filter, so this method cannot select rows whose quantity is zero.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        ' CDec raises OverflowException for input that passes IsNumeric but exceeds the
        ' Decimal range, for example "1E30". CDbl above accepts that value, so the guard does
        ' not stop it. Both conversions read separators by the current culture.
        m_DataQuery.AddCriteria("Inventory_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' select records where Inventory_Qty_NR > value
    ''' </summary>
    ''' <param name="value">numeric value</param>
    Public Sub SetWhere_Inventory_Qty_NR_GreaterThan(value As String)
        ' Unlike the Equals filter, this guard has no zero test. "0" is passed on and asks for
        ' quantities above zero.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Return
        ' The caller's string goes to AddCriteria as given, with any surrounding spaces. It is
        ' not converted here, so only the "Decimal" type tag describes it.
        m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' select records where Inventory_Qty_NR IN (x,y,z)
    ''' </summary>
    ''' <param name="values">List(of String)</param>
    Public Sub SetWhere_Inventory_Qty_NR_IN_List(values As List(Of String))
        ' values must not be Nothing. Count is read with no earlier check, so a Nothing list
        ' raises NullReferenceException.
        If values.Count > 0 Then
            Dim m_DataQueryCriteria = DataQuery.NewQueryCriteria
            m_DataQueryCriteria.colname = "Inventory_Qty_NR"
            m_DataQueryCriteria.op = DataqueryOps.InQuery
            m_DataQueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' select records where Inventory_Qty_NR IS NULL
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_IsNull()
        ' ISNULL takes no comparison value, so none is read from the caller. The "Decimal" tag
        ' still matches the column's type.
        m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' select records where Inventory_Qty_NR IS Not NULL
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_IsNotNull()
        ' ISNOTNULL takes no comparison value. The "Decimal" tag matches the column's type.
        m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' select records where Item_Not_Discontinued_YN = value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_Discontinued_YN_Equals(value As String)
        ' Whitespace-only input such as "   " counts as empty and adds no filter. A value that
        ' passes is kept as given, so " Y" keeps its leading space and will not equal "Y"
        ' under this exact match.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' No case flag is passed, so this is the case-sensitive form. The EqualsNoCase method
        ' differs from this one only by the trailing True.
        m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' select records where Item_Not_Discontinued_YN CONTAINS value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_Discontinued_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' The trailing True is the same flag that turns EQ into EqualsNoCase. Contains,
        ' starts-with and ends-with filters therefore all ignore case. Only the plain Equals
        ' methods and the E option compare case-sensitively.
        m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' select records where Item_Not_Discontinued_YN STARTS WITH value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_Discontinued_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub

    ''' <summary>
    ''' select records where Item_Not_Discontinued_YN ENDS WITH value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_Discontinued_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' select records where Item_Not_Discontinued_YN EqualsNoCase value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_Discontinued_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' The trailing True is the only difference from the Equals method, and it makes the
        ' comparison ignore case.
        m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' select records where Item_Not_Discontinued_YN ? value (using specified query option)
    ''' </summary>
    ''' <param name="value">string value/criteria</param>
    ''' <param name="QueryOption">C = CONTAINS; E = EQUALS; ENC = EQUALS (No Case); EW = ENDS WITH; SW = STARTS WITH </param>
    Public Sub SetWhere_Discontinued_YN(value As String, QueryOption As String)
        ' The value guard runs before QueryOption is read. An empty or whitespace-only value
        ' therefore adds nothing, whatever option is passed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Select Case QueryOption
            Case "C" '//CONTAINS
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.CONTAINS, True)
            ' An empty QueryOption lands here and gives a case-sensitive equality match. So
            ' does Nothing, because Visual Basic treats a Nothing string as equal to
            ' String.Empty. Any code not listed, for example "X", falls through every Case and
            ' adds no criterion.
            Case "E", String.Empty '//EQUALS
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
            Case "SW" '//STARTS WITH
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.STARTSWITH, True)
            Case "EW" '//ENDS WITH
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ' This branch is reached only for "ENC". The String.Empty in its list never
            ' matches, because Select Case runs the first matching Case, and the E branch
            ' above already claims the empty string.
            Case "ENC", String.Empty '//EQUALS NO CASE
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub

    ''' <summary>
    ''' select records where Item_Not_Discontinued_YN IN (x,y,z)
    ''' </summary>
    ''' <param name="values">List(of String)</param>
    Public Sub SetWhere_Discontinued_YN_IN_List(values As List(Of String))
        ' values must not be Nothing, because Count is read without a check.
        If values.Count > 0 Then
            Dim m_DataQueryCriteria = DataQuery.NewQueryCriteria
            m_DataQueryCriteria.colname = "Discontinued_YN"
            m_DataQueryCriteria.op = DataqueryOps.InQuery
            m_DataQueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' select records where Item_Not_Discontinued_YN IS NULL
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IsNull()
        ' ISNULL takes no comparison value, so none is read from the caller. The "String" tag
        ' matches this text column.
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' select records where Item_Not_Discontinued_YN IS Not NULL
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IsNotNull()
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Override_Default_Transmission_Flag = 
    ''' value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_TransmitToScale_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only whitespace is tested for emptiness. The value itself is passed untrimmed and
        ' compared case-sensitively.
        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Override_Default_Transmission_Flag CONTAINS value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_TransmitToScale_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Override_Default_Transmission_Flag STARTS 
    ''' WITH value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_TransmitToScale_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Override_Default_Transmission_Flag ENDS WITH 
    ''' value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_TransmitToScale_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Override_Default_Transmission_Flag 
    ''' EqualsNoCase value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Override_Default_Transmission_Flag ? value 
    ''' (using specified query option)
    ''' </summary>
    ''' <param name="value">string value/criteria</param>
    ''' <param name="QueryOption">C = CONTAINS; E = EQUALS; ENC = EQUALS (No Case); EW = ENDS WITH; SW = STARTS WITH </param>
    Public Sub SetWhere_TransmitToScale_YN(value As String, QueryOption As String)
        ' The value guard runs before QueryOption is read, so an empty value adds nothing
        ' whatever option is passed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Select Case QueryOption
            Case "C" '//CONTAINS
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.CONTAINS, True)
            ' An empty or Nothing QueryOption lands here as a case-sensitive match. An
            ' unlisted code adds no criterion.
            Case "E", String.Empty '//EQUALS
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
            Case "SW" '//STARTS WITH
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.STARTSWITH, True)
            Case "EW" '//ENDS WITH
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ' This branch is reached only for "ENC". Its String.Empty never matches, because
            ' the E branch above is tested first.
            Case "ENC", String.Empty '//EQUALS NO CASE
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Override_Default_Transmission_Flag IN (x,y,z)
    ''' </summary>
    ''' <param name="values">List(of String)</param>
    Public Sub SetWhere_TransmitToScale_YN_IN_List(values As List(Of String))
        ' A Nothing list raises NullReferenceException at this Count test.
        If values.Count > 0 Then
            Dim m_DataQueryCriteria = DataQuery.NewQueryCriteria
            m_DataQueryCriteria.colname = "TransmitToScale_YN"
            m_DataQueryCriteria.op = DataqueryOps.InQuery
            m_DataQueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Override_Default_Transmission_Flag IS NULL
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IsNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Override_Default_Transmission_Flag IS Not 
    ''' NULL
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IsNotNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' select records where as_Tared_Amount_to_be_Calculated = value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only whitespace is tested for emptiness. The value itself is passed untrimmed and
        ' compared case-sensitively.
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' select records where as_Tared_Amount_to_be_Calculated CONTAINS value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' select records where as_Tared_Amount_to_be_Calculated STARTS WITH value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub

    ''' <summary>
    ''' select records where as_Tared_Amount_to_be_Calculated ENDS WITH value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' select records where as_Tared_Amount_to_be_Calculated EqualsNoCase value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' select records where as_Tared_Amount_to_be_Calculated ? value (using specified query 
    ''' option)
    ''' </summary>
    ''' <param name="value">string value/criteria</param>
    ''' <param name="QueryOption">C = CONTAINS; E = EQUALS; ENC = EQUALS (No Case); EW = ENDS WITH; SW = STARTS WITH </param>
    Public Sub SetWhere_CalculateQtyFromPrice_YN(value As String, QueryOption As String)
        ' The value guard runs before QueryOption is read, so an empty value adds nothing
        ' whatever option is passed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Select Case QueryOption
            Case "C" '//CONTAINS
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.CONTAINS, True)
            ' An empty or Nothing QueryOption lands here as a case-sensitive match. An
            ' unlisted code adds no criterion.
            Case "E", String.Empty '//EQUALS
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
            Case "SW" '//STARTS WITH
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.STARTSWITH, True)
            Case "EW" '//ENDS WITH
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ' This branch is reached only for "ENC". Its String.Empty is already taken by the
            ' E branch above.
            Case "ENC", String.Empty '//EQUALS NO CASE
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub

    ''' <summary>
    ''' select records where as_Tared_Amount_to_be_Calculated IN (x,y,z)
    ''' </summary>
    ''' <param name="values">List(of String)</param>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IN_List(values As List(Of String))
        ' values must not be Nothing, because Count is read without a check.
        If values.Count > 0 Then
            Dim m_DataQueryCriteria = DataQuery.NewQueryCriteria
            m_DataQueryCriteria.colname = "CalculateQtyFromPrice_YN"
            m_DataQueryCriteria.op = DataqueryOps.InQuery
            m_DataQueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' select records where as_Tared_Amount_to_be_Calculated IS NULL
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNull()
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' select records where as_Tared_Amount_to_be_Calculated IS Not NULL
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNotNull()
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' select records where as_Special_Price_to_be_Sent = value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_SendSpecialPrices_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only whitespace is tested for emptiness. The value itself is passed untrimmed and
        ' compared case-sensitively.
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' select records where as_Special_Price_to_be_Sent CONTAINS value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_SendSpecialPrices_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' select records where as_Special_Price_to_be_Sent STARTS WITH value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub

    ''' <summary>
    ''' select records where as_Special_Price_to_be_Sent ENDS WITH value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' select records where as_Special_Price_to_be_Sent EqualsNoCase value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' select records where as_Special_Price_to_be_Sent ? value (using specified query option)
    ''' </summary>
    ''' <param name="value">string value/criteria</param>
    ''' <param name="QueryOption">C = CONTAINS; E = EQUALS; ENC = EQUALS (No Case); EW = ENDS WITH; SW = STARTS WITH </param>
    Public Sub SetWhere_SendSpecialPrices_YN(value As String, QueryOption As String)
        ' The value guard runs before QueryOption is read, so an empty value adds nothing
        ' whatever option is passed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Select Case QueryOption
            Case "C" '//CONTAINS
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.CONTAINS, True)
            ' An empty or Nothing QueryOption lands here as a case-sensitive match. An
            ' unlisted code adds no criterion.
            Case "E", String.Empty '//EQUALS
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
            Case "SW" '//STARTS WITH
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.STARTSWITH, True)
            Case "EW" '//ENDS WITH
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ' This branch is reached only for "ENC". Its String.Empty is already taken by the
            ' E branch above.
            Case "ENC", String.Empty '//EQUALS NO CASE
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub

    ''' <summary>
    ''' select records where as_Special_Price_to_be_Sent IN (x,y,z)
    ''' </summary>
    ''' <param name="values">List(of String)</param>
    Public Sub SetWhere_SendSpecialPrices_YN_IN_List(values As List(Of String))
        ' A Nothing list raises NullReferenceException at this Count test.
        If values.Count > 0 Then
            Dim m_DataQueryCriteria = DataQuery.NewQueryCriteria
            m_DataQueryCriteria.colname = "SendSpecialPrices_YN"
            m_DataQueryCriteria.op = DataqueryOps.InQuery
            m_DataQueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' select records where as_Special_Price_to_be_Sent IS NULL
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' select records where as_Special_Price_to_be_Sent IS Not NULL
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IsNotNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' select records where PLU_TX = value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_PLU_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' PLU_TX is compared as text, not as a number. This exact match needs every character
        ' to agree, so "0120" and "120" are different values.
        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' select records where PLU_TX CONTAINS value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_PLU_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Because PLU_TX is text, a contains search for "12" also matches "0120" and "1299".
        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' select records where PLU_TX STARTS WITH value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_PLU_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' The prefix match is made on the stored text, so any leading zeros in the stored
        ' value must be typed to match it.
        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub

    ''' <summary>
    ''' select records where PLU_TX ENDS WITH value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_PLU_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' select records where PLU_TX EqualsNoCase value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_PLU_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' select records where PLU_TX ? value (using specified query option)
    ''' </summary>
    ''' <param name="value">string value/criteria</param>
    ''' <param name="QueryOption">C = CONTAINS; E = EQUALS; ENC = EQUALS (No Case); EW = ENDS WITH; SW = STARTS WITH </param>
    Public Sub SetWhere_PLU_TX(value As String, QueryOption As String)
        ' The value guard runs before QueryOption is read, so an empty value adds nothing
        ' whatever option is passed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Select Case QueryOption
            Case "C" '//CONTAINS
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.CONTAINS, True)
            ' An empty or Nothing QueryOption lands here as a case-sensitive match. An
            ' unlisted code adds no criterion.
            Case "E", String.Empty '//EQUALS
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
            Case "SW" '//STARTS WITH
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.STARTSWITH, True)
            Case "EW" '//ENDS WITH
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ' This branch is reached only for "ENC". Its String.Empty is already taken by the
            ' E branch above.
            Case "ENC", String.Empty '//EQUALS NO CASE
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub

    ''' <summary>
    ''' select records where PLU_TX IN (x,y,z)
    ''' </summary>
    ''' <param name="values">List(of String)</param>
    Public Sub SetWhere_PLU_TX_IN_List(values As List(Of String))
        ' values must not be Nothing, because Count is read without a check.
        If values.Count > 0 Then
            Dim m_DataQueryCriteria = DataQuery.NewQueryCriteria
            m_DataQueryCriteria.colname = "PLU_TX"
            m_DataQueryCriteria.op = DataqueryOps.InQuery
            m_DataQueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' select records where PLU_TX IS NULL
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' select records where PLU_TX IS Not NULL
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNotNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Report_Description_TX = value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_Scale_Desc_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' This is an exact, case-sensitive match on the description. Use EqualsNoCase or the
        ' ENC option to ignore case.
        m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Report_Description_TX CONTAINS value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_Scale_Desc_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' The description search ignores case, so "apple" also finds "APPLE PIE".
        m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Report_Description_TX STARTS WITH value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_Scale_Desc_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Report_Description_TX ENDS WITH value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_Scale_Desc_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Report_Description_TX EqualsNoCase value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_Scale_Desc_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Report_Description_TX ? value (using 
    ''' specified query option)
    ''' </summary>
    ''' <param name="value">string value/criteria</param>
    ''' <param name="QueryOption">C = CONTAINS; E = EQUALS; ENC = EQUALS (No Case); EW = ENDS WITH; SW = STARTS WITH </param>
    Public Sub SetWhere_Scale_Desc_TX(value As String, QueryOption As String)
        ' The value guard runs before QueryOption is read, so an empty value adds nothing
        ' whatever option is passed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Select Case QueryOption
            Case "C" '//CONTAINS
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.CONTAINS, True)
            ' An empty or Nothing QueryOption lands here as a case-sensitive match. An
            ' unlisted code adds no criterion.
            Case "E", String.Empty '//EQUALS
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
            Case "SW" '//STARTS WITH
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.STARTSWITH, True)
            Case "EW" '//ENDS WITH
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ' This branch is reached only for "ENC". Its String.Empty is already taken by the
            ' E branch above.
            Case "ENC", String.Empty '//EQUALS NO CASE
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Report_Description_TX IN (x,y,z)
    ''' </summary>
    ''' <param name="values">List(of String)</param>
    Public Sub SetWhere_Scale_Desc_TX_IN_List(values As List(Of String))
        ' A Nothing list raises NullReferenceException at this Count test.
        If values.Count > 0 Then
            Dim m_DataQueryCriteria = DataQuery.NewQueryCriteria
            m_DataQueryCriteria.colname = "Scale_Desc_TX"
            m_DataQueryCriteria.op = DataqueryOps.InQuery
            m_DataQueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Report_Description_TX IS NULL
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' select records where Scale_Sub_Department_Report_Description_TX IS Not NULL
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' select records where over_Ride_Description = value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_Override_Desc_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only whitespace is tested for emptiness. The value itself is passed untrimmed and
        ' compared case-sensitively.
        m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' select records where over_Ride_Description CONTAINS value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_Override_Desc_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' select records where over_Ride_Description STARTS WITH value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_Override_Desc_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub

    ''' <summary>
    ''' select records where over_Ride_Description ENDS WITH value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_Override_Desc_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' select records where over_Ride_Description EqualsNoCase value
    ''' </summary>
    ''' <param name="value">string value</param>
    Public Sub SetWhere_Override_Desc_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' select records where over_Ride_Description ? value (using specified query option)
    ''' </summary>
    ''' <param name="value">string value/criteria</param>
    ''' <param name="QueryOption">C = CONTAINS; E = EQUALS; ENC = EQUALS (No Case); EW = ENDS WITH; SW = STARTS WITH </param>
    Public Sub SetWhere_Override_Desc_YN(value As String, QueryOption As String)
        ' The value guard runs before QueryOption is read, so an empty value adds nothing
        ' whatever option is passed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        Select Case QueryOption
            Case "C" '//CONTAINS
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.CONTAINS, True)
            ' An empty or Nothing QueryOption lands here as a case-sensitive match. An
            ' unlisted code adds no criterion.
            Case "E", String.Empty '//EQUALS
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals)
            Case "SW" '//STARTS WITH
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.STARTSWITH, True)
            Case "EW" '//ENDS WITH
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ' This branch is reached only for "ENC". Its String.Empty is already taken by the
            ' E branch above.
            Case "ENC", String.Empty '//EQUALS NO CASE
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub

    ''' <summary>
    ''' select records where over_Ride_Description IN (x,y,z)
    ''' </summary>
    ''' <param name="values">List(of String)</param>
    Public Sub SetWhere_Override_Desc_YN_IN_List(values As List(Of String))
        ' values must not be Nothing, because Count is read without a check.
        If values.Count > 0 Then
            Dim m_DataQueryCriteria = DataQuery.NewQueryCriteria
            m_DataQueryCriteria.colname = "Override_Desc_YN"
            m_DataQueryCriteria.op = DataqueryOps.InQuery
            m_DataQueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' select records where over_Ride_Description IS NULL
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IsNull()
        m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' select records where over_Ride_Description IS Not NULL
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IsNotNull()
        m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' select records where Wrapped_Tare_Wght_NR = value
    ''' </summary>
    ''' <param name="value">numeric value</param>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(value As String)
        ' The same guard as the quantity filter applies. Nothing, blank, non-numeric and zero
        ' values all return without a filter, so a wrapped tare weight of exactly zero cannot
        ' be selected through this method.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        ' As with the quantity filter, a number beyond the Decimal range passes the guard and
        ' then raises OverflowException here.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' select records where Wrapped_Tare_Wght_NR > value
    ''' </summary>
    ''' <param name="value">numeric value</param>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(value As String)
        ' Zero is allowed here, so "0" selects weights above zero. A negative value such as
        ' "-1" is also accepted.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Return
        ' The string is handed over without conversion or trimming. Only the "Decimal" tag
        ' marks it as numeric.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

End Class
