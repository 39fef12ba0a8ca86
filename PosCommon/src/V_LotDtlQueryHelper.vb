' Accumulates filter criteria for a query, one column at a time, on the query object that the
' class inherits from BaseQueryHelper. Each column has its own family of SetWhere setters, and the
' family depends on the column's type: numeric "Decimal" columns, text "String" columns, or
' "DateTime" columns. Most setters check their input first and quietly add nothing when it is
' blank or will not parse. So a caller can pass raw form fields straight in without checking which
' ones were filled. Setters are independent of each other and can be called in any order. Each
' call that gets past its checks adds one more condition to the shared query.
Imports GalriVik
Imports System.ServiceModel
Imports Newtonsoft.Json
''' <summary>
''' Holds no state of its own. Every setter writes into the query object exposed by the base class,
''' either through the m_DataQuery field or through the DataQuery property. Whatever combines the
''' conditions and runs the query lives outside this class.
''' </summary>
Public Class V_LotDtlQueryHelper
        Inherits BaseQueryHelper
    ''' <summary>
    ''' Only runs the base constructor. So m_DataQuery and DataQuery must already be usable once
    ''' BaseQueryHelper finishes; nothing here creates or replaces them.
    ''' </summary>
    Public Sub New() 
        MyBase.New
    End Sub

    ''' <summary>
    ''' The guard order matters. The Nothing test must come before value.Trim, or a Nothing input
    ''' would throw NullReferenceException. IsNumeric must pass before CDbl, or "abc" would throw
    ''' InvalidCastException. A zero value is rejected, so "0" or "0.000" adds nothing at all. An
    ''' equality filter against zero cannot be built here; IsNull or the IN list are the only other
    ''' routes this class offers.
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_Equals(ByVal value As String)
        ' Worked case: " 15 " is not blank after trimming, IsNumeric accepts the surrounding
        ' spaces, and CDbl gives 15, which is not zero. CDec then yields 15D, which is added with
        ' the "Decimal" tag.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Lot_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Differs from the Equals setter in two ways. Zero is accepted, so "0" asks for values above
    ''' zero. The value is also handed on as the original string rather than converted with CDec,
    ''' which leaves any conversion to the query object under the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Lot_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' values has no Nothing check, so passing Nothing throws NullReferenceException on Count. An
    ''' empty list adds no condition. The entries are not run through IsNumeric, even though the
    ''' other setters for this column insist on numbers.
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' Takes the criterion from MyBase.DataQuery, not from the m_DataQuery field the other
            ' setters use, and then fills it in place. Only the column name, the InQuery operator
            ' and the value list are set; no DataType is assigned, unlike the date criteria built
            ' further down.
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Lot_Dtl_ID"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Needs no input, so it always adds the condition. The "Decimal" tag matches the other setters
    ''' for Lot_Dtl_ID.
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Lot_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Lot_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Lot_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same guard chain as Lot_Dtl_ID. Negative values pass, so "-3" adds Lot_ID = -3D. Only a
    ''' value that parses to exactly zero is dropped.
    ''' </summary>
    Public Sub SetWhere_Lot_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Lot_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' No zero or sign check here, so "-1" is accepted and passed on as the text "-1" with the
    ''' "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Lot_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Lot_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The strings in values go into StaticInValues unchanged. Entries such as "7" therefore reach
    ''' a numeric column as text, and how that text is compared is up to the query object.
    ''' </summary>
    Public Sub SetWhere_Lot_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Lot_ID"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Lot_ID_IsNull()
        m_DataQuery.AddCriteria("Lot_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Lot_ID_IsNotNull()
        m_DataQuery.AddCriteria("Lot_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Fractions are allowed. "2.50" passes every check, CDbl gives 2.5, which is not zero, and
    ''' CDec stores 2.5D.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts any numeric text, including zero and negatives, and forwards it without conversion.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Same shape as the other IN-list setters: nothing is done for an empty list, and a Nothing
    ''' list fails on Count.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Item_ID"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds the null test for Item_ID, tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The text guard only rejects Nothing, empty and whitespace-only input. The untrimmed value is
    ''' what gets stored, so " A1 " is matched with its spaces. No fifth argument is passed, and
    ''' that is the only difference from EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes True as the fifth argument to AddCriteria. Contains, StartsWith, EndsWith and
    ''' EqualsNoCase all share this flag for every text column in this class.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same text guard as Equals. The operator is StartsWith and the trailing True flag is passed.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors StartsWith, with the EndsWith operator and the same True flag.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Identical to SetWhere_Scan_TX_Equals except for the trailing True argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps a short option code to one of the single-operator setters. "C" gives Contains, "E" or
    ''' empty gives Equals, "SW" gives StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with
    ''' the True flag. VB string "=" treats Nothing as equal to String.Empty, so a Nothing
    ''' QueryOption also lands on Equals.
    ''' </summary>
    Public Sub SetWhere_Scan_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Worked case: with ("ab", "SW") the tests for "C" and "E" fail, "SW" matches, and a
            ' StartsWith criterion with the True flag is added for "ab".
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty list: no condition. Nothing: NullReferenceException on Count. Entries are used as
    ''' given, with no trimming and no blank check.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Scan_TX"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Needs no input, so it always adds the condition; the "String" tag matches the other Scan_TX
    ''' setters.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_IsNull()
        m_DataQuery.AddCriteria("Scan_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Scan_TX_IsNotNull()
        m_DataQuery.AddCriteria("Scan_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero amounts cannot be matched this way. "0.00" passes IsNumeric, CDbl gives 0, and the last
    ''' test drops it, so no condition is added.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Amount_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" is accepted here, so passing it asks for amounts above zero, the case Equals refuses.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amount_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Entries are not checked for being numeric; the list goes into StaticInValues as supplied.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Amount_NR"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds the null test for Amount_NR.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_IsNull()
        m_DataQuery.AddCriteria("Amount_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Amount_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amount_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' CDbl is used only for the zero test, while the stored value comes from CDec. Text that
    ''' IsNumeric and CDbl accept but that lies beyond Decimal's range, such as "1e30", therefore
    ''' throws OverflowException at CDec instead of being skipped.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes the text on without conversion, so the range limit met by CDec in the Equals setter
    ''' does not apply here.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Qty_NR"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same numeric guard: non-numeric, blank and zero inputs are skipped silently, and "19.99" is
    ''' stored as 19.99D.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("ExtPrice", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Example: "10.5" is accepted and stored as the string "10.5" under the "Decimal" tag, with no
    ''' CDec step.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criterion on ExtPrice from the strings given.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "ExtPrice"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds the null test for ExtPrice.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IsNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ExtPrice_IsNotNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text column: there is no numeric check, so any non-blank value is accepted as-is, including
    ''' digits or leading spaces.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the shared True flag; whitespace-only input is refused.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same as the Equals setter for Creat_BY plus the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code table as the other option setters. "E", empty or Nothing give plain
    ''' Equals, "ENC" gives Equals with the flag, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Values are used unchanged; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Creat_BY"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate and CDate follow the current culture, so the same text can parse differently, or
    ''' fail, on machines with other regional settings. Unlike DateTrunc and Range, this setter sets
    ''' no TruncDate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Convenience overload that always asks for date truncation by passing True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A non-blank start is required, but the end is not pre-checked. IsDate returns False for
    ''' Nothing, so a Nothing or unparsable end falls to the single-date branch instead of throwing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both values parse, so one Between criterion is built, holding the start in value and
            ' the end in Endvalue. The order is kept as given; a start later than the end is not
            ' swapped.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim Qce As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                Qce.colname = "Creat_DT"
                Qce.value = CDate(StartValue)
                Qce.Endvalue = CDate(EndValue)
                Qce.op = DataqueryOps.Between
                Qce.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                'leave this in here to catch invalid end date value
                Dim Qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                ' Reached when only the start parses: the condition becomes equality on the start
                ' date, with the caller's TruncDate. This branch sets DataType "DateTime"; the
                ' Between branch leaves it unset. If the start does not parse either, nothing is
                ' added.
                Qc.colname = "Creat_DT"
                Qc.value = CDate(StartValue)
                Qc.op = DataqueryOps._Equals
                Qc.TruncDate = TruncDateField
                Qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same criterion as the single-date fallback of the Range setter, but TruncDate is
    ''' fixed at True whatever the caller wants, and the parsed value must be non-blank and a date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim Qb As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            Qb.colname = "Creat_DT"
            Qb.value = CDate(value)
            Qb.op = DataqueryOps._Equals
            Qb.TruncDate = True
            Qb.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than text, so there is no parsing or blank check. A Date cannot be
    ''' Nothing, so every call adds a condition, even when the caller passes an uninitialised Date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' A strict bound. Paired with GreaterThan it gives an open interval, unlike the Range setter's
    ''' Between.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Always adds the null test for Creat_DT, tagged "DateTime".
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The value goes through unchanged apart from the blank check; "  x" keeps its leading spaces.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the shared True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from the Mod_BY Equals setter only in the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table: "C", "E" or empty, "SW", "EW", "ENC". Any other code is silently ignored.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty list adds no condition; the strings are assigned unchanged.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Mod_BY"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Parsing follows the current culture, as for Creat_DT. There is no truncation, so the stored
    ''' value keeps any time part that the text carried.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument form with truncation on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Start must be non-blank. A Nothing or unparsable end sends control to the single-date
    ''' branch, and an unparsable start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' With both ends valid, one Between criterion is built, in the order supplied and with
            ' the caller's TruncDate.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim Qce As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                Qce.colname = "Mod_DT"
                Qce.value = CDate(StartValue)
                Qce.Endvalue = CDate(EndValue)
                Qce.op = DataqueryOps.Between
                Qce.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                'leave this in here to catch invalid end date value
                Dim Qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                ' Fallback when the end is invalid: equality on the start date. DataType is set to
                ' "DateTime" here but not in the Between branch.
                Qc.colname = "Mod_DT"
                Qc.value = CDate(StartValue)
                Qc.op = DataqueryOps._Equals
                Qc.TruncDate = TruncDateField
                Qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' TruncDate is always True here. That is the difference from SetWhere_Mod_DT_Equals, which
    ''' goes through AddCriteria and sets no truncation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim Qb As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            Qb.colname = "Mod_DT"
            Qb.value = CDate(value)
            Qb.op = DataqueryOps._Equals
            Qb.TruncDate = True
            Qb.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No validation because the parameter is already a Date; each call adds a condition.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict less-than on Mod_DT; any Date value is accepted.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the not-null test for Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text column: any non-blank value is stored as-is, whatever its length.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the shared True flag; blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option dispatch as elsewhere. With QueryOption Nothing, VB string comparison treats it as
    ''' empty, so plain Equals is chosen.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty list: no condition; Nothing list: NullReferenceException at Count.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Activ_YN"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The blank check trims, but the stored value is untrimmed.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the shared True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' Equals plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Example: ("Bob", "ENC") fails "C", "E" and "SW", and "EW". It then matches "ENC" and adds
    ''' Equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Strings are used unchanged; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Name_TX"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Accepts any non-blank text, unchanged.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the shared True flag.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table. The unrecognised code "e" in lower case matches no branch under a binary
    ''' string compare and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Values are used as supplied; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Desc_TX"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Any non-blank text is stored unchanged.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option dispatch as the other text columns; unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty list: no condition.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Style_TX"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text column: numeric-looking input such as "10" stays a string under the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option table; empty or Nothing means plain Equals.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entries are used as given; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Size_TX"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric guard as for the other ID columns: blank, non-numeric and zero inputs are skipped.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero and negatives are allowed, and the text goes through without conversion.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' No numeric check on the list entries.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Category_ID"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' "0" is dropped by the zero test; "12" becomes 12D.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards the raw text with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Empty list: no condition.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Sub_Category_ID"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same numeric rules; non-numeric text such as "red" is skipped silently.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts any numeric text, including zero.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Values are used as given.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Color_ID"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Color_ID_IsNotNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is rejected. Any other value that IsNumeric accepts and that fits in a Decimal is
    ''' stored through CDec.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The raw text is forwarded unchanged.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Empty list: no condition; Nothing: NullReferenceException.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Mfg_ID"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric guard with the zero test; "5" becomes 5D.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero and negatives are accepted, as text.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The strings go into StaticInValues unchanged.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Ref_Custom_ID"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Custom_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Handled as text, with no numeric check, unlike Ref_Unit_CD below, which despite the similar
    ''' suffix goes through the numeric guards.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the shared True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entries are used as given.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Ref_Item_CD"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Treated as a number: "EA" fails IsNumeric and is skipped, while "3" is stored as 3D. Zero is
    ''' rejected.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso Not CDbl(value) = 0 Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Numeric text is forwarded without conversion under the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The list entries are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Ref_Unit_CD"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text column; the value is stored untrimmed.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the shared True flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option dispatch: "C", "E" or empty, "SW", "EW", "ENC"; others add nothing.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty list: no condition.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Unit_Name_TX"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Unit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Kept as text, so "12" and "012" are different values here.
    ''' </summary>
    Public Sub SetWhere_Session_ID_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the shared True flag.
    ''' </summary>
    Public Sub SetWhere_Session_ID_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Session_ID_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Session_ID_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Session_ID_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option table; unknown codes are silently ignored.
    ''' </summary>
    Public Sub SetWhere_Session_ID_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Values are used unchanged.
    ''' </summary>
    Public Sub SetWhere_Session_ID_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "Session_ID_TX"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Session_ID_TX_IsNull()
        m_DataQuery.AddCriteria("Session_ID_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Session_ID_TX_IsNotNull()
        m_DataQuery.AddCriteria("Session_ID_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Handled as text with no numeric check, so "007" keeps its leading zeros instead of becoming
    ''' 7.
    ''' </summary>
    Public Sub SetWhere_UserNum_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the shared True flag.
    ''' </summary>
    Public Sub SetWhere_UserNum_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_UserNum_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_UserNum_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_UserNum_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option dispatch; a Nothing option means plain Equals.
    ''' </summary>
    Public Sub SetWhere_UserNum(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty list adds nothing; Nothing throws on Count.
    ''' </summary>
    Public Sub SetWhere_UserNum_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "UserNum"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_UserNum_IsNull()
        m_DataQuery.AddCriteria("UserNum", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UserNum_IsNotNull()
        m_DataQuery.AddCriteria("UserNum", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Any non-blank text is stored unchanged.
    ''' </summary>
    Public Sub SetWhere_UserName_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the shared True flag.
    ''' </summary>
    Public Sub SetWhere_UserName_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_UserName_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_UserName_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_UserName_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option table as every other text column in this class.
    ''' </summary>
    Public Sub SetWhere_UserName(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UserName", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty list: no condition; the strings are assigned as given.
    ''' </summary>
    Public Sub SetWhere_UserName_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            Qc.colname = "UserName"
            Qc.op = DataqueryOps.InQuery
            Qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds the null test for UserName.
    ''' </summary>
    Public Sub SetWhere_UserName_IsNull()
        m_DataQuery.AddCriteria("UserName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds the not-null test for UserName.
    ''' </summary>
    Public Sub SetWhere_UserName_IsNotNull()
        m_DataQuery.AddCriteria("UserName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


End Class
