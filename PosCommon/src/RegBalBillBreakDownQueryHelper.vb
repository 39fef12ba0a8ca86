' Adds filter criteria for bill breakdown rows to the inherited m_DataQuery, with every public
' method tied to a single column and a single operator, so callers build a filter by calling
' several setters in turn on one helper instance. Numeric columns get an Equals, GreaterThan and
' IsNull trio; text columns get Equals, Contains, StartsWith, EndsWith, EqualsNoCase, an IsNull
' test and a dispatcher that picks one of those operators from a short code; date columns get
' Equals, Range, DateTrunc, GreaterThan and IsNull. Most setters hand their values to AddCriteria,
' while the date Range and DateTrunc setters fill the object returned by NewQueryCriteria field by
' field. Nothing here reads, replaces or removes a criterion once it is added.
Option Infer On

''' <summary>
''' Builds filters for bill breakdown rows by adding criteria to m_DataQuery, which is inherited
''' from GalriVik.BaseQueryHelper. Each call appends one criterion or none. Guarded setters
''' silently skip null, whitespace-only or unparseable input, so raw form fields can be passed
''' without checking them first.
''' </summary>
Public Class RegBalBillBreakDownQueryHelper : Inherits GalriVik.BaseQueryHelper

    Public Sub SetWhere_Bill_Breakdown_ID_Equals(value As String)
        ' AndAlso short-circuits, so Trim runs only when value is not Nothing, and a blank or
        ' all-space string stops here without adding anything.
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            ' Zero counts as no filter: "0" or "0.00" passes IsNumeric, but CDbl gives 0, so
            ' nothing is added and a zero ID cannot be selected through this setter.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' The criterion holds a converted Decimal, so "15" becomes 15D, labelled
                ' "Decimal".
                m_DataQuery.AddCriteria("Bill_Breakdown_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals form, there is no zero check, so "0" adds Bill_Breakdown_ID &gt; 0. The
    ''' value is passed on as the original string rather than through CDec, and only the "Decimal"
    ''' label gives its type.
    ''' </summary>
    Public Sub SetWhere_Bill_Breakdown_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Bill_Breakdown_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Has no input and no guard, so every call adds a null test. String.Empty fills the value
    ''' argument, and the IsNull operator with the "Decimal" label describes the test.
    ''' </summary>
    Public Sub SetWhere_Bill_Breakdown_ID_IsNull()
        m_DataQuery.AddCriteria("Bill_Breakdown_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Uses the same guard chain as the Bill_Breakdown_ID setters, so "7" adds Reg_Bal_ID = 7D,
    ''' while "0", "", "abc" or Nothing add nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_ID_Equals(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Reg_Bal_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts zero and negative numbers, so "-1" passes IsNumeric and adds Reg_Bal_ID &gt; "-1",
    ''' still as the raw string.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Reg_Bal_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always adds a criterion, whatever filters were set before it.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' A zero count cannot be matched here, because the &lt;&gt; 0 test drops "0". Only the
    ''' GreaterThan and IsNull forms still add a criterion for such input.
    ''' </summary>
    Public Sub SetWhere_One_NR_Equals(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("One_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only the numeric check guards this path, so fractions such as "2.5" are accepted and passed
    ''' on unchanged.
    ''' </summary>
    Public Sub SetWhere_One_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("One_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test with no value check, the same way as the other IsNull setters.
    ''' </summary>
    Public Sub SetWhere_One_NR_IsNull()
        m_DataQuery.AddCriteria("One_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' For example, "3" gives CDbl 3, which is not zero, so CDec 3 adds Two_NR = 3D, labelled
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_Two_NR_Equals(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Two_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes the text unconverted, so "4.0" stays "4.0" in the criterion rather than becoming 4D.
    ''' </summary>
    Public Sub SetWhere_Two_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Two_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_Two_NR_IsNull()
        m_DataQuery.AddCriteria("Two_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same rules as the other numeric Equals setters: the input must be non-blank, numeric and
    ''' non-zero before CDec runs.
    ''' </summary>
    Public Sub SetWhere_Five_Nr_Equals(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Five_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Zero is allowed here, which makes "0" a way to ask for Five_Nr greater than zero.
    ''' </summary>
    Public Sub SetWhere_Five_Nr_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Five_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_Five_Nr_IsNull()
        m_DataQuery.AddCriteria("Five_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Numeric text that is non-zero after CDbl, such as "1.5", is converted with CDec and stored
    ''' as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Ten_Nr_Equals(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Ten_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blank or non-numeric text is ignored, and any other text goes into the criterion as given.
    ''' </summary>
    Public Sub SetWhere_Ten_Nr_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Ten_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_Ten_Nr_IsNull()
        m_DataQuery.AddCriteria("Ten_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' "-2" passes every guard here, since only exact zero is rejected, and it becomes -2D.
    ''' </summary>
    Public Sub SetWhere_Twenty_NR_Equals(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Twenty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Goes through the same string pass-through path as the other GreaterThan setters.
    ''' </summary>
    Public Sub SetWhere_Twenty_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Twenty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_Twenty_NR_IsNull()
        m_DataQuery.AddCriteria("Twenty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Fifty_NR is added only for numeric text that does not evaluate to zero.
    ''' </summary>
    Public Sub SetWhere_Fifty_NR_Equals(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Fifty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' No conversion happens here; the "Decimal" label travels with the raw text.
    ''' </summary>
    Public Sub SetWhere_Fifty_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Fifty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_Fifty_NR_IsNull()
        m_DataQuery.AddCriteria("Fifty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' "100" adds Hundred_NR = 100D, while "0" and "" add nothing.
    ''' </summary>
    Public Sub SetWhere_Hundred_NR_Equals(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Hundred_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts any numeric text, zero included.
    ''' </summary>
    Public Sub SetWhere_Hundred_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Hundred_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_Hundred_NR_IsNull()
        m_DataQuery.AddCriteria("Hundred_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Loose_Coins_NR follows the same guard rules: not Nothing, not blank, numeric, not zero.
    ''' </summary>
    Public Sub SetWhere_Loose_Coins_NR_Equals(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Loose_Coins_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes the raw numeric text on with the GreaterThan operator.
    ''' </summary>
    Public Sub SetWhere_Loose_Coins_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Loose_Coins_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_Loose_Coins_NR_IsNull()
        m_DataQuery.AddCriteria("Loose_Coins_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Rolled_Coins_NR equality uses a CDec-converted value and skips zero.
    ''' </summary>
    Public Sub SetWhere_Rolled_Coins_NR_Equals(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Rolled_Coins_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' No zero filter applies here, unlike the matching Equals setter.
    ''' </summary>
    Public Sub SetWhere_Rolled_Coins_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Rolled_Coins_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_Rolled_Coins_NR_IsNull()
        m_DataQuery.AddCriteria("Rolled_Coins_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Other_NR equality uses the same rules as every numeric Equals setter in the class.
    ''' </summary>
    Public Sub SetWhere_Other_NR_Equals(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Other_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Numeric text goes into the criterion unconverted.
    ''' </summary>
    Public Sub SetWhere_Other_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Other_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a null test on Other_NR every time it is called.
    ''' </summary>
    Public Sub SetWhere_Other_NR_IsNull()
        m_DataQuery.AddCriteria("Other_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Text setters reject only Nothing and blank strings. The value itself is not trimmed, so "
    ''' Main " is matched with its spaces. This form leaves out the trailing True that EqualsNoCase
    ''' passes.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes the trailing True, the same flag that is the only difference between EqualsNoCase and
    ''' Equals. Contains, StartsWith and EndsWith all pass it.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Passes the same True flag as the other pattern setters.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Identical to SetWhere_Name_TX_Equals except for the trailing True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps a short code to one of the operator forms above: "C" to Contains, "E" to Equals, "SW"
    ''' to StartsWith, "EW" to EndsWith and "ENC" to Equals with the True flag. Any other code, such
    ''' as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the "String" label rather than "Decimal", with the same empty value argument as the
    ''' numeric null tests.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IsDate and CDate parse with the current culture's date settings, so the same text can parse
    ''' differently depending on machine configuration. This path sets no TruncDate, and a date-only
    ''' string parses to midnight, so the full parsed value is compared; the DateTrunc setter covers
    ''' the truncated form.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField True, so callers that leave out
    ''' the flag get TruncDate set on the criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Only StartValue decides whether anything happens, so a blank or missing start adds nothing
    ''' even when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate(Nothing) returns False, so a missing or unparseable end drops to the
            ' single-date branch instead of throwing. Start and end are not compared, and are
            ' stored in the order given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The criterion is filled in place on the object that NewQueryCriteria returns,
                ' and nothing is passed back to m_DataQuery after the With block, unlike the
                ' AddCriteria paths.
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
    ''' Sets the same fields that SetWhere_Creat_DT_Range(value, "") would: equality on the parsed
    ''' date, TruncDate True and the "DateTime" label.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(value)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes a typed Date, so there is no parsing and no guard. Passing Nothing gives the default
    ''' Date value, which is still added as the bound.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds a null test on Creat_DT with the "DateTime" label, whatever else has been set.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Matches Creat_BY exactly with the untrimmed value, without the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Blank input is skipped, and non-blank text goes to Contains with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The trailing True is the only difference from SetWhere_Creat_BY_Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same code table as SetWhere_Name_TX, so an empty or Nothing code gives plain Equals
    ''' and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always adds the Creat_BY null test, labelled "String".
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The parsed value, time part included, is used with no TruncDate set; unparseable text adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form sets TruncDate True by forwarding the flag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Needs a non-blank StartValue. EndValue decides only between the Between and Equals branches.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both strings must parse for Between, and the end goes into Endvalue.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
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
    ''' A shortcut for equality on Mod_DT with TruncDate forced to True, whatever the caller wants.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(value)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Not guarded, so every call adds a GreaterThan bound, even when the value is the default
    ''' Date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds the Mod_DT null test on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Only Nothing and blank text are filtered out, and the value goes through as written.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Mod_BY passes the True flag, like the other pattern forms.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Follows the same dispatch rules as the other text dispatchers: "C", "E" or empty, "SW",
    ''' "EW", "ENC".
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Mod_BY with no input check.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Default_YN uses the general text setters, so any non-blank text is accepted, not just
    ''' particular letters.
    ''' </summary>
    Public Sub SetWhere_Default_YN_Equals(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_YN", value, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any non-blank fragment and passes it with the True flag.
    ''' </summary>
    Public Sub SetWhere_Default_YN_Contains(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_YN", value, GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Default_YN_StartsWith(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_YN", value, GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Default_YN_EndsWith(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_YN", value, GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality with the trailing True, unlike the plain Equals above.
    ''' </summary>
    Public Sub SetWhere_Default_YN_EqualsNoCase(value As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_YN", value, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same mapping from code to operator as the other dispatchers, and an unrecognised code leaves
    ''' the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Default_YN(value As String, QueryOption As String)
        If value IsNot Nothing Andalso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Default_YN", value, GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Default_YN", value, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Default_YN", value, GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Default_YN", value, GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Default_YN", value, DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the Default_YN null test on every call, labelled "String".
    ''' </summary>
    Public Sub SetWhere_Default_YN_IsNull()
        m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


End Class
