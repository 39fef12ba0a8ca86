' Builds the filter part of a query on the scale-items view by adding criteria, one column at a
' time, to the query object inherited from BaseQueryHelper. Most setters check their input and
' then make one AddCriteria call on m_DataQuery. The list setters instead configure an object
' obtained from DataQuery.NewQueryCriteria. A caller can invoke several setters on the same
' helper, and each successful call contributes its own criterion. Text columns share one set of
' variants: exact, contains, starts-with, ends-with and a no-case equality form, plus a dispatcher
' driven by an option code. The two ID columns instead go through numeric checks before a
' criterion is added.
Imports GalriVik

Partial Public Class V_ScaleItemsWithAllPricesQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' The Trim in the guard below only decides whether to skip. The value actually passed on is
    ''' the caller's original string, so " A " reaches the query with its spaces.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX_Equals(ByVal value As String)
        ' Nothing is tested first, and OrElse stops evaluation there, so Trim is never called on
        ' Nothing. Whitespace-only input such as "   " trims to empty and returns without adding a
        ' criterion.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' This call and the one in EqualsNoCase use the same column and the same _Equals operator.
        ' The only difference is that this call leaves off the fifth argument, so that setting
        ' stays with the four-argument form of AddCriteria.
        MyBase.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Wraps the value in no wildcard characters. The CONTAINS operator alone carries the kind of
    ''' match, and the True flag is passed as in the other partial-match setters.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps.CONTAINS, True)
    End Sub
    ''' <summary>
    ''' Same guard and call shape as Contains, with only the operator changed to STARTSWITH.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub
    ''' <summary>
    ''' Same guard and call shape as Contains, with only the operator changed to ENDSWITH.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub
    ''' <summary>
    ''' Produces the same column and operator as Equals above, but adds the trailing True.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Maps a short option code to one of the five single-value setters' calls: "C" contains, "E"
    ''' exact, "SW" starts-with, "EW" ends-with and "ENC" no-case equality. Each code is compared as
    ''' a whole string, so a code with extra spaces such as "SW " matches no branch.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX(ByVal value As String, ByVal QueryOption As String)
        ' The blank check runs before the option is looked at, so a blank value adds nothing
        ' whatever code comes with it.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            MyBase.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            MyBase.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            MyBase.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            MyBase.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            MyBase.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws NullReferenceException at the Count check. An empty list adds nothing.
    ''' Unlike the single-value setters, the entries are neither trimmed nor checked for blanks.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' No AddCriteria call follows, and nothing is returned to the caller. The filter
            ' therefore depends on the link NewQueryCriteria keeps between the query and the
            ' object it hands back. This line reaches the query through the DataQuery property
            ' rather than the m_DataQuery field.
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Zenviria_Code_TX"
            crit.op = DataqueryOps.InQuery
            ' The caller's list is handed over as is, and no value type such as "String" is given
            ' for the entries.
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and has no guard, so every call reaches AddCriteria. String.Empty fills the
    ''' value slot, because a null test compares against no operand.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Zenviria_Code_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same shape as IsNull, with the ISNOTNULL operator.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Zenviria_Code_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' The same rules as the Zenviria_Code_TX group apply. Blank values are ignored, and Equals
    ''' alone omits the trailing True.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)
        ' Example: passing "Y" adds Discontinued_YN _Equals "Y". Passing "" or " " returns at the
        ' guard and adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)
        ' The value is not limited to single letters here. Any non-blank text is passed to
        ' CONTAINS unchanged.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.CONTAINS, True)
    End Sub
    Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)
        ' The blank guard and the True flag work exactly as in the starts-with setter of the first
        ' column group.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub
    Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)
        ' Calling this after StartsWith on the same column makes a second AddCriteria call, so
        ' both criteria are requested.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub
    Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)
        ' Shares the _Equals operator with Discontinued_YN_Equals and differs only in the trailing
        ' True.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' The same option codes as SetWhere_Zenviria_Code_TX apply. Unknown codes add nothing, and
    ''' Nothing or empty selects plain EQUALS.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)
        ' Example: ("N", "SW") skips the "C" and "E" tests, reaches the third branch and adds a
        ' STARTSWITH criterion with True. ("N", "X") reaches no branch.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            MyBase.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            MyBase.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            MyBase.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            MyBase.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            MyBase.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Discontinued_YN_IN_List(ByVal values As List(Of String))
        ' Example: a list holding "Y" and "N" sets up one InQuery criterion over both values. A
        ' list holding only " " still sets up a criterion, because entries are not checked for
        ' blanks.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Discontinued_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unlike the value setters, nothing here can cause an early return.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IsNull()
        MyBase.m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Discontinued_YN_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' The same rules as the Zenviria_Code_TX group apply. Blank values are ignored, and Equals
    ''' alone omits the trailing True.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Equals(ByVal value As String)
        ' A value with surrounding spaces, such as " Y ", passes the guard and is sent with the
        ' spaces kept, which an exact match may then not find.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_Contains(ByVal value As String)
        ' Unchanged from the other text columns apart from the column name passed to AddCriteria.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.CONTAINS, True)
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_StartsWith(ByVal value As String)
        ' Keeps the True flag used by every partial-match setter.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_EndsWith(ByVal value As String)
        ' Keeps the True flag used by every partial-match setter.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(ByVal value As String)
        ' The EqualsNoCase form for this column. It sends the same operator as plain Equals, plus
        ' True.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' The same option codes as SetWhere_Zenviria_Code_TX apply. Unknown codes add nothing, and
    ''' Nothing or empty selects plain EQUALS.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked before QueryOption, so the option code is never inspected for blank
        ' input.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' Example: ("1", "C") adds a CONTAINS criterion on TransmitToScale_YN with True, then
        ' skips every later branch because this is an If/ElseIf chain.
        If QueryOption = "C" Then
            MyBase.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            MyBase.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            MyBase.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            MyBase.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            MyBase.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_IN_List(ByVal values As List(Of String))
        ' Only the list length is tested, so a list holding one empty string still produces an
        ' InQuery criterion.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "TransmitToScale_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The IsNull and IsNotNull setters for this column take no arguments and so cannot be skipped
    ''' by the blank guard.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IsNull()
        MyBase.m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' The same rules as the Zenviria_Code_TX group apply. Blank values are ignored, and Equals
    ''' alone omits the trailing True.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Equals(ByVal value As String)
        ' Example: " Y" trims to "Y", so it is not blank and passes the guard, but " Y" with its
        ' leading space is what AddCriteria receives.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Contains(ByVal value As String)
        ' Contains, StartsWith and EndsWith differ from each other only in the DataqueryOps value.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.CONTAINS, True)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EndsWith(ByVal value As String)
        ' Uses ENDSWITH with True, the same shape as the other two partial-match setters.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase(ByVal value As String)
        ' The trailing True is the only difference from CalculateQtyFromPrice_YN_Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' The same option codes as SetWhere_Zenviria_Code_TX apply. Unknown codes add nothing, and
    ''' Nothing or empty selects plain EQUALS.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN(ByVal value As String, ByVal QueryOption As String)
        ' Same ordering as the other dispatchers: the value guard first, then the option code.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            MyBase.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            MyBase.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            MyBase.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            MyBase.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            MyBase.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IN_List(ByVal values As List(Of String))
        ' The criterion object is configured field by field: colname, then op, then
        ' StaticInValues. No AddCriteria call is made here.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "CalculateQtyFromPrice_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' ISNULL is sent with the "String" type, the same type the value setters use for this column.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNull()
        MyBase.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' The same rules as the Zenviria_Code_TX group apply. Blank values are ignored, and Equals
    ''' alone omits the trailing True.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_Equals(ByVal value As String)
        ' Like every Equals setter for a text column, this one calls AddCriteria with four
        ' arguments.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_Contains(ByVal value As String)
        ' The value is passed as given, including any characters inside it. Only the check for
        ' blank input is done here.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.CONTAINS, True)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(ByVal value As String)
        ' Same operator as SendSpecialPrices_YN_Equals, with the trailing True added.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' The same option codes as SetWhere_Zenviria_Code_TX apply. Unknown codes add nothing, and
    ''' Nothing or empty selects plain EQUALS.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN(ByVal value As String, ByVal QueryOption As String)
        ' Example: ("Y", Nothing) passes the value guard. VB then compares the Nothing option as
        ' empty, so the "E" branch adds an exact criterion without True.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            MyBase.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            MyBase.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            MyBase.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            MyBase.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Reached only with the exact code "ENC". Other spellings match no branch and add
            ' nothing.
            MyBase.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_IN_List(ByVal values As List(Of String))
        ' Unlike the single-value setters, a Nothing argument is not guarded here, because Count
        ' is read at once.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "SendSpecialPrices_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Passes String.Empty in the value slot, as every null test in this class does.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
        MyBase.m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' The same rules as the Zenviria_Code_TX group apply. Blank values are ignored, and Equals
    ''' alone omits the trailing True.
    ''' </summary>
    Public Sub SetWhere_Custom_Equals(ByVal value As String)
        ' Example: passing "abc" adds Custom _Equals "abc". The column name "Custom" is used
        ' exactly as written here.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Custom_Contains(ByVal value As String)
        ' Follows the shared partial-match pattern: blank input returns, otherwise there is one
        ' AddCriteria call with True.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.CONTAINS, True)
    End Sub
    Public Sub SetWhere_Custom_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub
    Public Sub SetWhere_Custom_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub
    Public Sub SetWhere_Custom_EqualsNoCase(ByVal value As String)
        ' The no-case form of Custom_Equals. It differs from Custom_Equals only in the trailing
        ' True.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' The same option codes as SetWhere_Zenviria_Code_TX apply. Unknown codes add nothing, and
    ''' Nothing or empty selects plain EQUALS.
    ''' </summary>
    Public Sub SetWhere_Custom(ByVal value As String, ByVal QueryOption As String)
        ' Blank values return before the option code is compared.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            MyBase.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            MyBase.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            MyBase.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            MyBase.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            MyBase.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Custom_IN_List(ByVal values As List(Of String))
        ' Example: a list of three codes produces one InQuery criterion over all three, not three
        ' separate criteria.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Custom"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Each call makes its own AddCriteria call, whatever other setters have already run.
    ''' </summary>
    Public Sub SetWhere_Custom_IsNull()
        MyBase.m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Custom_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' The same rules as the Zenviria_Code_TX group apply. Blank values are ignored, and Equals
    ''' alone omits the trailing True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        ' Example: "kg" adds Unit_Name_TX _Equals "kg" without True. "kg" passed to EqualsNoCase
        ' differs only by that flag.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        ' Example: "g" passed to this setter asks for names containing "g", with the True flag
        ' added.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
    End Sub
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        MyBase.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' The same option codes as SetWhere_Zenviria_Code_TX apply. Unknown codes add nothing, and
    ''' Nothing or empty selects plain EQUALS.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The option codes are matched exactly as written. An unmatched code leaves the query as
        ' it was.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If QueryOption = "C" Then
            MyBase.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            MyBase.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            MyBase.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            MyBase.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            MyBase.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))
        ' The entries go in as strings with no per-entry checks, matching the text type of this
        ' column.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Unit_Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Uses the "String" type for this column's null test.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Unlike the text setters, this one converts the value: it must look numeric and must not be
    ''' zero before anything is added.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        ' A non-numeric string such as "abc" fails IsNumeric and is skipped without an exception.
        If IsNumeric(value) Then
            ' Example: "12" gives CDbl 12, which is not 0, so a Decimal 12 is added with the type
            ' "Decimal". "0" or "0.00" gives 0 and adds nothing, so ID zero cannot be filtered by
            ' equality. A numeric string larger than Decimal can hold passes the zero test, but
            ' CDec then throws OverflowException.
            If CDbl(value) <> 0 Then MyBase.m_DataQuery.AddCriteria("Deposit_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, this setter has no zero test and no CDec conversion. The raw string goes to
    ''' AddCriteria tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) Then
            ' Example: "0" adds a GreaterThan criterion with the value "0". " 5" keeps its leading
            ' space, because only the guard trims.
            MyBase.m_DataQuery.AddCriteria("Deposit_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Deposit_Item_ID_IN_List(ByVal values As List(Of String))
        ' The list entries are not run through IsNumeric, so text entries reach the criterion
        ' unchanged.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Deposit_Item_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The null tests here pass the type "Decimal" but still use String.Empty as the value
    ''' placeholder.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IsNull()
        MyBase.m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Same shape as the Deposit_Item_ID null test, with the ISNOTNULL operator.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Uses the same numeric path as Deposit_Item_ID_Equals: first the blank guard, then IsNumeric,
    ''' then the zero test.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) Then
            ' Example: "-3" gives CDbl -3, which is not 0, so a Decimal -3 is added. Negative
            ' values are not filtered out; only zero is.
            If CDbl(value) <> 0 Then MyBase.m_DataQuery.AddCriteria("Tax1_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' No zero test here. For example, "0" adds Tax1_ID greater than "0", and "-1" is accepted as
    ''' well.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return
        If IsNumeric(value) Then
            MyBase.m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Tax1_ID_IN_List(ByVal values As List(Of String))
        ' Only the list length is checked, the same rule as the other list setters. Entries are
        ' not converted to numbers.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Tax1_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
End Class
