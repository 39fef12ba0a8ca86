' Builds the filter conditions for one query, one column at a time. Each public method takes the
' caller's input and checks it. It then either calls AddCriteria on the inherited query object, or
' takes a criterion from NewQueryCriteria and sets its column name, operator and values. Numeric
' columns are tagged "Decimal", date columns "DateTime" and text columns "String", and every
' column also gets IsNull and IsNotNull methods that take no input. Input that fails a check is
' ignored without error, so a blank value adds no criterion for that column. The methods share
' nothing but the inherited query, need no call order, and each call makes at most one AddCriteria
' or NewQueryCriteria call.
Imports GalriVik
''' <summary>
''' m_DataQuery and DataQuery both come from BaseQueryHelper. The IN_List methods reach the query
''' through DataQuery; every other method here uses m_DataQuery.
''' </summary>
Public Class V_PosJournalDetailLocatorQueryHelper
    Inherits BaseQueryHelper

#Region "Generated Where Clause Code"
    ''' <summary>
    ''' The checks run left to right and stop at the first failure. The IsNot Nothing test must come
    ''' first because value.Trim on Nothing throws NullReferenceException. The trimmed copy only
    ''' feeds the blank test, so the untrimmed string reaches IsNumeric and CDec. Zero means no
    ''' filter: "0" or "0.00" passes IsNumeric, but CDbl gives 0, so nothing is added. "42" becomes
    ''' the Decimal 42 and "-7" becomes -7.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec can still fail after every check has passed. "1E30" is numeric and nonzero as a
            ' Double but is outside the Decimal range, so CDec throws OverflowException here
            ' instead of the input being skipped.
            Me.m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals there is no zero test, so "0" does add a greater-than criterion on Sale_ID.
    ''' The only checks are null, blank and IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The value is handed over as the original string, for example "10", rather than
            ' converted with CDec as the Equals path does. The "Decimal" tag is the only type
            ' information attached.
            Me.m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The list is not checked for Nothing, so a Nothing list throws NullReferenceException at
    ''' values.Count. An empty list adds nothing. The entries are not run through IsNumeric or CDec,
    ''' so non-numeric strings reach StaticInValues as given.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' NewQueryCriteria is used instead of AddCriteria because an InQuery criterion needs
            ' the StaticInValues list. AddCriteria is only ever given a single value in this
            ' class.
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Sale_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and runs no checks, so each call reaches AddCriteria with String.Empty in the
    ''' value position and the "Decimal" tag for the column.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same unconditional call as IsNull but with IsNotNull. Calling both for one column passes two
    ''' opposite criteria to the query.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same guard chain as Sale_ID. Input "store" stops at IsNumeric, "3" becomes the Decimal 3,
    ''' and "0" is dropped by the CDbl zero test.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' No zero guard here, so "0" yields a Store_ID greater-than criterion that carries the string
    ''' "0" unconverted.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' With two entries such as "1" and "2", one InQuery criterion is created holding both. With
    ''' Count 0 no criterion is created at all.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Store_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds its criterion without looking at earlier Equals or IN_List calls on Store_ID, so the
    ''' caller decides which combinations make sense.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' A fractional input such as "1001.5" is numeric and nonzero, so CDec turns it into 1001.5 and
    ''' it is compared as a Decimal.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' IsNumeric is the only content check, so "-3" is accepted and passed on as the string "-3".
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Duplicates are kept. A list of "5" and "5" goes into StaticInValues with both entries, and
    ''' order is preserved as the caller built it.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "POS_Sale_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull criterion on POS_Sale_NR, tagged "Decimal" like the other numeric
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        Me.m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The zero test uses CDbl but the stored value uses CDec. For "0.0000001", CDbl is nonzero, so
    ''' the criterion is added with that small Decimal rather than being treated as zero.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts anything IsNumeric accepts, including zero and negatives, and forwards the raw text
    ''' to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Only Count is tested, so a list containing one blank string still counts as non-empty and
    ''' produces an InQuery criterion.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Reg_Num_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No argument and no checks; each call produces an IsNull criterion for Reg_Num_NR.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' "12" becomes the Decimal 12. "abc", "", "   " and Nothing are all dropped before any
    ''' conversion, and "0" is dropped by the zero test.
    ''' </summary>
    Public Sub SetWhere_User_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on User_ID with the raw string. Passing "0" is accepted here even though the
    ''' matching Equals method ignores zero.
    ''' </summary>
    Public Sub SetWhere_User_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("User_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds one InQuery criterion for User_ID from the caller's list. The list must not be
    ''' Nothing, because Count is read without a guard.
    ''' </summary>
    Public Sub SetWhere_User_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "User_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on User_ID.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNull()
        Me.m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional IsNotNull on User_ID.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Cust_ID follows the numeric Equals pattern. "-0" parses to zero under CDbl and is skipped
    ''' like "0".
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than with no conversion. The untrimmed input, spaces included, is what reaches
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Same InQuery construction as the other ID columns. Values are stored as strings, not
    ''' Decimals.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Cust_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds an IsNull test on Cust_ID whatever else has been set.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Only strings that IsDate accepts get through. The parsed Date goes to AddCriteria with the
    ''' "DateTime" tag, and unlike DateTrunc below no TruncDate flag is set on the criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Convenience overload that forwards with TruncDateField True, so callers who omit the flag
    ''' get TruncDate True on whichever criterion the three-argument overload builds.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Three outcomes from the two strings. If both parse, one Between criterion runs from
    ''' StartValue to EndValue. If only the start parses (end blank, Nothing or unparseable), an
    ''' Equals criterion is made on the start. If the start is blank or Nothing, nothing is added,
    ''' even when EndValue is a valid date. Start and end are never compared, so a start later than
    ''' the end is passed through as given.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' StartValue is null-checked before Trim for the same reason as in the Equals methods.
        ' EndValue needs no such guard because IsDate(Nothing) returns False instead of throwing.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' NewQueryCriteria is needed here because a Between criterion carries two values,
                ' value and Endvalue, plus the TruncDate flag, which a single AddCriteria call in
                ' this class does not supply.
                Dim criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Sale_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            Else
                ' Fallback when EndValue is missing or not a date. The range collapses to an
                ' Equals test on the start, with the same TruncDate flag and an explicit
                ' "DateTime" DataType.
                If IsDate(StartValue) Then
                    Dim criteria = Me.m_DataQuery.NewQueryCriteria
                    criteria.colname = "Sale_DT"
                    criteria.value = CDate(StartValue)
                    criteria.op = DataqueryOps._Equals
                    criteria.TruncDate = TruncDateField
                    criteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the same criterion as the Range fallback, with TruncDate forced to True. It differs
    ''' from Sale_DT_Equals by carrying that flag and by being built through NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim criteria = Me.m_DataQuery.NewQueryCriteria
            criteria.colname = "Sale_DT"
            criteria.value = CDate(value)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date, not a String, so there is no parsing or blank check and every call adds a
    ''' criterion. A Date cannot be Nothing: passing Nothing in VB gives Date.MinValue, which is
    ''' still added.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(value As Date)
        Me.m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Same unconditional behaviour as GreaterThan with the LessThan operator. Calling both gives
    ''' two separate criteria on Sale_DT, not one Between criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_LessThan(value As Date)
        Me.m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' No input; each call adds an IsNull test on Sale_DT with the "DateTime" tag.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' No input; each call adds an IsNotNull test on Sale_DT.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Trans_DT exact-match filter. Unparseable text such as "soon" is dropped, and a parsed value
    ''' is sent without TruncDate.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same decision as Sale_DT_Range. Both dates valid gives Between, only the start valid gives
    ''' Equals on the start, and a blank start gives nothing. EndValue alone never creates a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both strings must pass IsDate for the Between branch. If EndValue is Nothing, IsDate
            ' returns False and control falls to the Else.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Trans_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            Else
                ' Reached when EndValue is not a date. The Equals criterion keeps the caller's
                ' TruncDate choice and sets DataType "DateTime" itself.
                If IsDate(StartValue) Then
                    Dim criteria = Me.m_DataQuery.NewQueryCriteria
                    criteria.colname = "Trans_DT"
                    criteria.value = CDate(StartValue)
                    criteria.op = DataqueryOps._Equals
                    criteria.TruncDate = TruncDateField
                    criteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Trans_DT Equals with TruncDate always True. Use Trans_DT_Equals when no TruncDate flag
    ''' should be set.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim criteria = Me.m_DataQuery.NewQueryCriteria
            criteria.colname = "Trans_DT"
            criteria.value = CDate(value)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Unconditional greater-than on Trans_DT; the Date arrives already typed, so nothing can fail
    ''' to parse.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_GreaterThan(value As Date)
        Me.m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Unconditional less-than on Trans_DT; combine with GreaterThan for two independent bounds.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_LessThan(value As Date)
        Me.m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' No-input IsNull on Trans_DT.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Trans_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text columns have only the null and blank tests. "  " is dropped, but a non-blank value is
    ''' passed untrimmed, so " Y" is sent with its leading space. No trailing flag is given to
    ''' AddCriteria here.
    ''' </summary>
    Public Sub SetWhere_Void_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes the trailing True that the plain Equals call omits. The Contains, StartsWith,
    ''' EndsWith and EqualsNoCase methods all pass it.
    ''' </summary>
    Public Sub SetWhere_Void_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Void_YN, with the trailing True and the untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Void_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Void_YN, same guard and trailing True.
    ''' </summary>
    Public Sub SetWhere_Void_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as Void_YN_Equals; the only difference in the call is the
    ''' trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Void_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Single entry point that picks the operator from a short code, after the usual null and blank
    ''' guard on value. A code that matches none of the tests, such as "X", adds nothing and raises
    ''' no error.
    ''' </summary>
    Public Sub SetWhere_Void_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The tests run in order and only the first match runs: "C" is Contains, "E" is
            ' Equals, "SW" is StartsWith, "EW" is EndsWith and "ENC" is Equals with True.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Void_YN from the caller's list. The strings are stored as given, including any
    ''' spaces, with no blank check on individual entries.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Void_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No-input IsNull test on Void_YN with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' No-input IsNotNull test on Void_YN.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Sale_Activ_YN. Nothing and whitespace-only input add nothing, and "N" is
    ''' passed as "N".
    ''' </summary>
    Public Sub SetWhere_Sale_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sale_Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Sale_Activ_YN; the trailing True is included, as in every non-Equals text
    ''' operator here.
    ''' </summary>
    Public Sub SetWhere_Sale_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sale_Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Sale_Activ_YN; the value keeps any surrounding spaces the caller supplied.
    ''' </summary>
    Public Sub SetWhere_Sale_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sale_Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Sale_Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Sale_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sale_Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator as Equals but with the trailing True, which is the whole difference between
    ''' the two methods.
    ''' </summary>
    Public Sub SetWhere_Sale_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sale_Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatch by code. With QueryOption "SW" and value "A", one StartsWith criterion is added;
    ''' with QueryOption "Q", none is.
    ''' </summary>
    Public Sub SetWhere_Sale_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Sale_Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Sale_Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Sale_Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Sale_Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Sale_Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' One InQuery criterion for Sale_Activ_YN, or none when the list is empty.
    ''' </summary>
    Public Sub SetWhere_Sale_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Sale_Activ_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Sale_Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Sale_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Sale_Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sale_Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Numeric Equals for Sale_Dtl_ID. "8" becomes 8D, and "0" is treated as no filter because of
    ''' the CDbl zero test.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than with the raw string. Zero is allowed, unlike the Equals method above.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Sale_Dtl_ID. Entries are not checked as numbers, so the list contents are the
    ''' caller's responsibility.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Sale_Dtl_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No-input IsNull test on Sale_Dtl_ID.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_Dtl_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Because zero is skipped, Equals cannot search Dol_Sold_NR for exactly 0. "19.99" is
    ''' converted to the Decimal 19.99.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Dol_Sold_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Dol_Sold_NR. "0" is accepted, so this method can request amounts above zero
    ''' even though Equals ignores zero.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Dol_Sold_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds the InQuery criterion for Dol_Sold_NR; an empty list leaves the query untouched.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Dol_Sold_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds an IsNull test on Dol_Sold_NR unconditionally.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dol_Sold_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Qty_Sold_NR Equals. "-1" is numeric and nonzero, so a negative quantity is filtered on as
    ''' -1.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Qty_Sold_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Qty_Sold_NR passes the text unchanged; "2.5" stays "2.5".
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Qty_Sold_NR from the given strings.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Qty_Sold_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No-input IsNull test on Qty_Sold_NR.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Qty_Sold_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Name_TX with the untrimmed value. The only rejection is Nothing or
    ''' whitespace-only text.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Name_TX. With value "ab", one Contains criterion carrying "ab" and the trailing
    ''' True is added.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Name_TX, same guard.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Name_TX, same guard.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven filter on Name_TX. Value blank means nothing is added whatever the code;
    ''' otherwise the first matching code in the chain picks the operator.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Name_TX. Each list entry is kept exactly as given.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Name_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on ERRCRCT_YN with no trailing flag.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on ERRCRCT_YN with trailing True.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on ERRCRCT_YN with trailing True.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on ERRCRCT_YN with trailing True.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on ERRCRCT_YN.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch as the other text columns; an unrecognised code silently adds no criterion.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on ERRCRCT_YN; an empty list does nothing and a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "ERRCRCT_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on ERRCRCT_YN.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_IsNull()
        Me.m_DataQuery.AddCriteria("ERRCRCT_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_ERRCRCT_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("ERRCRCT_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sale_Dtl_DT exact match. Any string IsDate accepts is converted with CDate, and no TruncDate
    ''' flag is set.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Sale_Dtl_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True and forwards.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Sale_Dtl_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Between when both strings are dates, Equals on the start when only the start is, nothing
    ''' when the start is blank or Nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A blank EndValue fails IsDate, which moves the call to the Else branch rather than
            ' building an open-ended range.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria
                criteria.colname = "Sale_Dtl_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            Else
                ' Single-date fallback with the caller's TruncDate flag and DataType "DateTime".
                If IsDate(StartValue) Then
                    Dim criteria = Me.m_DataQuery.NewQueryCriteria
                    criteria.colname = "Sale_Dtl_DT"
                    criteria.value = CDate(StartValue)
                    criteria.op = DataqueryOps._Equals
                    criteria.TruncDate = TruncDateField
                    criteria.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as the Range fallback with TruncDate fixed at True.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim criteria = Me.m_DataQuery.NewQueryCriteria
            criteria.colname = "Sale_Dtl_DT"
            criteria.value = CDate(value)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Date-typed greater-than on Sale_Dtl_DT; added on every call.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_GreaterThan(value As Date)
        Me.m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Date-typed less-than on Sale_Dtl_DT; added on every call.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_LessThan(value As Date)
        Me.m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' No-input IsNull test on Sale_Dtl_DT.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_Dtl_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Sale_Dtl_Activ_YN without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sale_Dtl_Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Sale_Dtl_Activ_YN with trailing True.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sale_Dtl_Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Sale_Dtl_Activ_YN with trailing True.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sale_Dtl_Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Sale_Dtl_Activ_YN with trailing True.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sale_Dtl_Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sale_Dtl_Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch. For value "Y" with QueryOption "EW", one EndsWith criterion is added; with
    ''' QueryOption "" the plain Equals is used.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Sale_Dtl_Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Sale_Dtl_Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Sale_Dtl_Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Sale_Dtl_Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Sale_Dtl_Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Sale_Dtl_Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Sale_Dtl_Activ_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Sale_Dtl_Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Sale_Dtl_Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_Dtl_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sale_Dtl_Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Ref_Sale_Dtl_CD is filtered as text, so "007" is compared as the string "007", not as the
    ''' number 7.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Ref_Sale_Dtl_CD with trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Ref_Sale_Dtl_CD; a prefix like "0" keeps its leading zero because nothing is
    ''' converted.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Ref_Sale_Dtl_CD with trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Ref_Sale_Dtl_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Ref_Sale_Dtl_CD; codes are matched in the order C, E or empty, SW, EW,
    ''' ENC.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Ref_Sale_Dtl_CD with the strings as given.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Ref_Sale_Dtl_CD"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Ref_Sale_Dtl_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Tax_YN, untrimmed value, no trailing flag.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Tax_YN with trailing True.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Tax_YN with trailing True.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Tax_YN with trailing True.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Tax_YN; a blank value adds nothing even if a valid code is given.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Tax_YN; for example "Y" and "N" together in one criterion.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Tax_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Sku_TX. A SKU typed with a trailing space keeps it, which can make an exact
    ''' match differ from what the user intended.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Sku_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Sku_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Sku_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Sku_TX.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Sku_TX; Nothing as the code falls to the plain Equals branch.
    ''' </summary>
    Public Sub SetWhere_Sku_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Sku_TX with caller-supplied strings.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Sku_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Sku_TX.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sku_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sub_Category_ID Equals; "0" is skipped, and "14" is converted to 14D.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Sub_Category_ID, raw text, zero allowed.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Sub_Category_ID; strings are not validated as numbers.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Sub_Category_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Modifiers_TX; only blank input is rejected.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Modifiers_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Modifiers_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Modifiers_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Modifiers_TX.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Modifiers_TX.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Modifiers_TX.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Modifiers_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Modifiers_TX.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Modifiers_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Ext_Price_NR Equals. "12.50" becomes 12.5 as a Decimal; a zero price cannot be searched for
    ''' here because zero is skipped.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Ext_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Ext_Price_NR; "0" is allowed and sent as text.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Ext_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Ext_Price_NR; prices in the list stay as strings such as "1.00".
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Ext_Price_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Ext_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ext_Price_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Unit_Price_NR Equals with the CDbl zero test and CDec conversion.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Unit_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Unit_Price_NR with the untrimmed raw string.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Unit_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Unit_Price_NR; an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Unit_Price_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Unit_Price_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Unit_Price_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Tax1_ID Equals; "2" becomes 2D, "0" is skipped, and "x" fails IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Tax1_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Tax1_ID, zero allowed.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Tax1_ID.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Tax1_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Tax1_ID.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax1_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Tax2_ID Equals with the same zero rule as Tax1_ID.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Tax2_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Tax2_ID, raw text.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Tax2_ID.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Tax2_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Tax2_ID.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax2_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Tax3_ID Equals; nonzero numeric text only.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Tax3_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Tax3_ID.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Tax3_ID.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Tax3_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Tax3_ID.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax3_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Tax4_ID Equals; nonzero numeric text only.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Tax4_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Tax4_ID.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Tax4_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Tax4_ID.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Tax4_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Tax4_ID.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax4_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Tax5_ID Equals; nonzero numeric text only.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Tax5_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Tax5_ID.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Tax5_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Tax5_ID.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Tax5_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Tax5_ID.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax5_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Tax6_ID Equals; nonzero numeric text only.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Tax6_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Tax6_ID.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Tax6_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Tax6_ID.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Tax6_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Tax6_ID.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax6_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Cost_NR Equals. "3.75" becomes 3.75D; a zero cost is treated as no filter.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Cost_NR; "0" passes and is sent as "0".
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Cost_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cost_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Old_Price_NR Equals with the zero skip and CDec conversion.
    ''' </summary>
    Public Sub SetWhere_Old_Price_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Old_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Old_Price_NR with raw text.
    ''' </summary>
    Public Sub SetWhere_Old_Price_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Old_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Old_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Old_Price_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Old_Price_NR"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Old_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Old_Price_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Old_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Old_Price_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Old_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Item_ID Equals; "500" becomes 500D.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Item_ID; "0" allowed.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Item_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Despite its _CD suffix, Ref_Unit_CD is handled as a numeric column. Text like "A1" fails
    ''' IsNumeric and is dropped, and "0" is skipped.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Ref_Unit_CD, numeric text only, sent unconverted.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Ref_Unit_CD; unlike Equals, non-numeric entries are not filtered out.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Ref_Unit_CD"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Ref_Unit_CD with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Style_TX with the untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Style_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Style_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Style_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Style_TX; an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Style_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Style_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Mfg_ID Equals; nonzero numeric text converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Mfg_ID, raw text.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Mfg_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Size_TX is text, so "10" and "10.0" are different values to this filter.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Size_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Size_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Size_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Size_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Size_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Cust_Info_TX; blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Cust_Info_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Cust_Info_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Cust_Info_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Cust_Info_TX.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Cust_Info_TX.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Cust_Info_TX.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Cust_Info_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Cust_Info_TX.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_Info_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_Info_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cust_Info_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Location_No_Inventory_TX with the untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Location_No_Inventory_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Location_No_Inventory_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Location_No_Inventory_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Location_No_Inventory_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Location_No_Inventory_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Location_No_Inventory_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Location_No_Inventory_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Location_No_Inventory_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Location_No_Inventory_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Location_No_Inventory_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Location_No_Inventory_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Location_No_Inventory_TX.
    ''' </summary>
    Public Sub SetWhere_Location_No_Inventory_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Location_No_Inventory_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Location_No_Inventory_TX.
    ''' </summary>
    Public Sub SetWhere_Location_No_Inventory_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Location_No_Inventory_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Location_No_Inventory_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Location_No_Inventory_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Location_No_Inventory_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Location_No_Inventory_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Location_No_Inventory_TX.
    ''' </summary>
    Public Sub SetWhere_Location_No_Inventory_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Location_No_Inventory_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Location_No_Inventory_TX.
    ''' </summary>
    Public Sub SetWhere_Location_No_Inventory_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Location_No_Inventory_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Location_No_Inventory_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Location_No_Inventory_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Vendor_ID Equals; "0" skipped, other numeric text converted.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Vendor_ID, zero allowed.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Vendor_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Category_ID Equals; nonzero numeric text only.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Category_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Dept_ID Equals; nonzero numeric text only.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Dept_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Store_Number_TX is a text column, unlike Store_ID, so "007" keeps its leading zeros and is
    ''' not compared as 7.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Store_Number_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Store_Number_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Store_Number_TX with trailing True.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Store_Number_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Store_Number_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Store_Number_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Store_Number_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Store_Number_TX.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Store_Number_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_Number_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Store_Number_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Suspended_YN without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Suspended_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Suspended_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Suspended_YN with trailing True.
    ''' </summary>
    Public Sub SetWhere_Suspended_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Suspended_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Suspended_YN with trailing True.
    ''' </summary>
    Public Sub SetWhere_Suspended_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Suspended_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Suspended_YN with trailing True.
    ''' </summary>
    Public Sub SetWhere_Suspended_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Suspended_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Suspended_YN.
    ''' </summary>
    Public Sub SetWhere_Suspended_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Suspended_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Suspended_YN.
    ''' </summary>
    Public Sub SetWhere_Suspended_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Suspended_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Suspended_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Suspended_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Suspended_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Suspended_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Suspended_YN.
    ''' </summary>
    Public Sub SetWhere_Suspended_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Suspended_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Suspended_YN.
    ''' </summary>
    Public Sub SetWhere_Suspended_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Suspended_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Suspended_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Suspended_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Suspend_Sale_Status_CD; the status code is passed as text, untrimmed.
    ''' </summary>
    Public Sub SetWhere_Suspend_Sale_Status_CD_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Suspend_Sale_Status_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Suspend_Sale_Status_CD with trailing True.
    ''' </summary>
    Public Sub SetWhere_Suspend_Sale_Status_CD_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Suspend_Sale_Status_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Suspend_Sale_Status_CD with trailing True.
    ''' </summary>
    Public Sub SetWhere_Suspend_Sale_Status_CD_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Suspend_Sale_Status_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Suspend_Sale_Status_CD with trailing True.
    ''' </summary>
    Public Sub SetWhere_Suspend_Sale_Status_CD_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Suspend_Sale_Status_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Suspend_Sale_Status_CD.
    ''' </summary>
    Public Sub SetWhere_Suspend_Sale_Status_CD_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Suspend_Sale_Status_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Suspend_Sale_Status_CD.
    ''' </summary>
    Public Sub SetWhere_Suspend_Sale_Status_CD(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Suspend_Sale_Status_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Suspend_Sale_Status_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Suspend_Sale_Status_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Suspend_Sale_Status_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Suspend_Sale_Status_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Suspend_Sale_Status_CD; several status codes can be matched with one criterion.
    ''' </summary>
    Public Sub SetWhere_Suspend_Sale_Status_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Suspend_Sale_Status_CD"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Suspend_Sale_Status_CD.
    ''' </summary>
    Public Sub SetWhere_Suspend_Sale_Status_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Suspend_Sale_Status_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Suspend_Sale_Status_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Suspend_Sale_Status_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Cust_Name with the untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Cust_Name with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Cust_Name with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Cust_Name with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Cust_Name.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Cust_Name.
    ''' </summary>
    Public Sub SetWhere_Cust_Name(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Cust_Name.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Cust_Name"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Cust_Name.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_Name", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_Name_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cust_Name", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Cust_Street_Address.
    ''' </summary>
    Public Sub SetWhere_Cust_Street_Address_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Street_Address", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Cust_Street_Address with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_Street_Address_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Street_Address", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Cust_Street_Address with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_Street_Address_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Street_Address", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Cust_Street_Address with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_Street_Address_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Street_Address", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Cust_Street_Address.
    ''' </summary>
    Public Sub SetWhere_Cust_Street_Address_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Street_Address", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Cust_Street_Address.
    ''' </summary>
    Public Sub SetWhere_Cust_Street_Address(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Cust_Street_Address", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_Street_Address", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Cust_Street_Address", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Cust_Street_Address", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_Street_Address", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Cust_Street_Address.
    ''' </summary>
    Public Sub SetWhere_Cust_Street_Address_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Cust_Street_Address"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Cust_Street_Address.
    ''' </summary>
    Public Sub SetWhere_Cust_Street_Address_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_Street_Address", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_Street_Address_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cust_Street_Address", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Cust_City.
    ''' </summary>
    Public Sub SetWhere_Cust_City_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_City", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Cust_City with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_City_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_City", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Cust_City with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_City_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_City", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Cust_City with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_City_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_City", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Cust_City.
    ''' </summary>
    Public Sub SetWhere_Cust_City_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_City", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Cust_City.
    ''' </summary>
    Public Sub SetWhere_Cust_City(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Cust_City", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_City", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Cust_City", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Cust_City", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_City", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Cust_City.
    ''' </summary>
    Public Sub SetWhere_Cust_City_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Cust_City"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Cust_City.
    ''' </summary>
    Public Sub SetWhere_Cust_City_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_City", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_City_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cust_City", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Cust_State.
    ''' </summary>
    Public Sub SetWhere_Cust_State_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_State", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Cust_State with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_State_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_State", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Cust_State with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_State_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_State", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Cust_State with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_State_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_State", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Cust_State.
    ''' </summary>
    Public Sub SetWhere_Cust_State_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_State", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Cust_State.
    ''' </summary>
    Public Sub SetWhere_Cust_State(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Cust_State", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_State", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Cust_State", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Cust_State", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_State", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Cust_State.
    ''' </summary>
    Public Sub SetWhere_Cust_State_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Cust_State"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Cust_State.
    ''' </summary>
    Public Sub SetWhere_Cust_State_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_State", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_State_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cust_State", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Cust_Zip is text, so "0123" keeps its leading zero.
    ''' </summary>
    Public Sub SetWhere_Cust_Zip_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Zip", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Cust_Zip with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_Zip_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Zip", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Cust_Zip; a prefix such as "01" matches as text.
    ''' </summary>
    Public Sub SetWhere_Cust_Zip_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Zip", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Cust_Zip with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_Zip_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Zip", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Cust_Zip.
    ''' </summary>
    Public Sub SetWhere_Cust_Zip_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Zip", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Cust_Zip.
    ''' </summary>
    Public Sub SetWhere_Cust_Zip(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Cust_Zip", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_Zip", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Cust_Zip", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Cust_Zip", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_Zip", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Cust_Zip.
    ''' </summary>
    Public Sub SetWhere_Cust_Zip_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Cust_Zip"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Cust_Zip.
    ''' </summary>
    Public Sub SetWhere_Cust_Zip_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_Zip", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_Zip_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cust_Zip", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Cust_Phone. The value is not normalised, so separators typed by the caller
    ''' stay in the compared text.
    ''' </summary>
    Public Sub SetWhere_Cust_Phone_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Phone", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Cust_Phone with trailing True; a fragment like "12" is passed as is.
    ''' </summary>
    Public Sub SetWhere_Cust_Phone_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Phone", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Cust_Phone with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_Phone_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Phone", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Cust_Phone with trailing True.
    ''' </summary>
    Public Sub SetWhere_Cust_Phone_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Phone", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with trailing True on Cust_Phone.
    ''' </summary>
    Public Sub SetWhere_Cust_Phone_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_Phone", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch for Cust_Phone; the same code table applies as for every other text column in
    ''' this class.
    ''' </summary>
    Public Sub SetWhere_Cust_Phone(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Cust_Phone", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_Phone", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Cust_Phone", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Cust_Phone", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_Phone", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery on Cust_Phone.
    ''' </summary>
    Public Sub SetWhere_Cust_Phone_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria = Me.DataQuery.NewQueryCriteria
            criteria.colname = "Cust_Phone"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull on Cust_Phone.
    ''' </summary>
    Public Sub SetWhere_Cust_Phone_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_Phone", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional IsNotNull on Cust_Phone, the last column this class can filter on.
    ''' </summary>
    Public Sub SetWhere_Cust_Phone_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cust_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

End Class
