' Turns raw string inputs, typically form fields, into filter criteria on the inherited
' m_DataQuery for the columns Item_ID, Activ_YN, Last_Ordered_Qty_NR, Mod_DT, PO_DT,
' Sales_History_NR and Histrory_Days_Setting_NR. Each region groups the methods for one column.
' Most methods check their input first and add nothing when it is blank or malformed, so a caller
' can pass every field and only the filled ones become filters. Decimal columns take Equals,
' GreaterThan and IsNull. String columns add pattern matches and a dispatcher keyed by option
' codes. Date columns add ranges and date-only matches. Every method works on the same
' m_DataQuery, and none of them clears what earlier calls set.
Imports GalriVik
Public Class V_TabletItemTotalQueryHelper
    Inherits BaseQueryHelper

#Region "Item_ID (decimal)"

    ''' <summary>Equals===
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Zero counts as no filter here. "0" or "0.00" passes IsNumeric, but CDbl gives 0, so
        ' nothing is added, while "15" adds Item_ID = 15 as a Decimal. Whitespace-only input stops
        ' at the Trim test before IsNumeric runs.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>GreaterThan >
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Unlike Equals, this accepts zero: "0" adds Item_ID > 0. The value also reaches
            ' AddCriteria as the original string rather than a converted Decimal.
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>IsNull is NULL Or Empty string ""
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        ' There is no guard, so every call adds the criterion; the value is empty because the
        ' operator compares against nothing.
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


#End Region


#Region "Activ_YN (string)"

    ''' <summary>Equals===
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Trim is used only for the emptiness test. The untrimmed value is what gets passed,
            ' so " Y" is matched with its leading space.
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>Contains %abc%
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The pattern methods and EqualsNoCase pass the trailing True to AddCriteria; plain
            ' Equals omits it.
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>StartsWith abc%
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>EndsWith %abc
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>Equals=== Should ignore alphabet case
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from SetWhere_Activ_YN_Equals only in the trailing True argument.
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a runtime code: C is contains, E or empty is exact, SW is starts
    ''' with, EW is ends with, and ENC is exact with the True flag. VB treats a Nothing code as
    ''' equal to String.Empty, so Nothing also takes the exact branch. An unrecognised code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>IsNull is NULL Or Empty string ""
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


#End Region


#Region "Last_Ordered_Qty_NR (decimal)"

    ''' <summary>Equals===
    ''' </summary>
    Public Sub SetWhere_Last_Ordered_Qty_NR_Equals(ByVal value As String)
        ' The zero rule from Item_ID applies here too: a quantity of 0 cannot be searched with
        ' this method, because "0" adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Last_Ordered_Qty_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>GreaterThan >
    ''' </summary>
    Public Sub SetWhere_Last_Ordered_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Zero is allowed here, and the string is passed unconverted, as in Item_ID
            ' GreaterThan.
            Me.m_DataQuery.AddCriteria("Last_Ordered_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>IsNull is NULL Or Empty string ""
    ''' </summary>
    Public Sub SetWhere_Last_Ordered_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Last_Ordered_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


#End Region


#Region "Mod_DT (DateTime)"

    ''' <summary> Equals===
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' IsDate runs before CType, so unparsable text adds nothing instead of throwing. The
        ' converted DateTime keeps any time part, unlike the DateTrunc method.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Mod_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary> Range (fieldframe is Date only, find value of Datetime column value) >=StartValue And <=EndValue
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload passes TruncDateField as True, so the two-argument form compares by date
        ' only.
        Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary> Range  Overload with choice to truncate the time part
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is required; an EndValue given without a start adds nothing at all.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate is False for a Nothing or blank EndValue. A start with no valid end therefore
            ' falls through to the Equals branch below instead of building Between.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim ThisCrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                With ThisCrit
                    .colname = "Mod_DT"
                    .value = CType(StartValue, DateTime)
                    .Endvalue = CType(EndValue, DateTime)
                    .op = DataqueryOps.Between
                    ' The caller's choice is stored on the criterion, so with False a start and
                    ' end that carry times are compared to the full timestamp.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                Dim ThisCrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                With ThisCrit
                    .colname = "Mod_DT"
                    .value = CType(StartValue, DateTime)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' This branch sets DataType explicitly, while the Between branch above leaves
                    ' it as NewQueryCriteria supplied it.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary> Equals need to truncate time to ignore time compare date only 
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' This behaves like the start-only branch of SetWhere_Mod_DT_Range, with TruncDate fixed
        ' to True whatever the caller wants.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim ThisCrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            With ThisCrit
                .colname = "Mod_DT"
                .value = CType(value, DateTime)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>GreaterThan>
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value as datetime)
        ' The parameter is already a DateTime, so there is no parse or blank check: every call
        ' adds the criterion, time part included.
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>IsNull is NULL Or Empty string ""
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "PO_DT (DateTime)"

    ''' <summary> Equals===
    ''' </summary>
    Public Sub SetWhere_PO_DT_Equals(ByVal value As String)
        ' Same as Mod_DT Equals: IsDate guards the conversion, and the time part is kept.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("PO_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary> Range (fieldframe is Date only, find value of Datetime column value) >=StartValue And <=EndValue
    ''' </summary>
    Public Sub SetWhere_PO_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload also defaults to truncation, matching the Mod_DT overload.
        Me.SetWhere_PO_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary> Range  Overload with choice to truncate the time part
    ''' </summary>
    Public Sub SetWhere_PO_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Same decision tree as the Mod_DT range. A valid start and end give Between, a valid
        ' start alone gives Equals, and anything else adds nothing.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim ThisCrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                With ThisCrit
                    .colname = "PO_DT"
                    .value = CType(StartValue, DateTime)
                    .Endvalue = CType(EndValue, DateTime)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                Dim ThisCrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                With ThisCrit
                    .colname = "PO_DT"
                    .value = CType(StartValue, DateTime)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary> Equals need to truncate time to ignore time compare date only 
    ''' </summary>
    Public Sub SetWhere_PO_DT_DateTrunc(ByVal value As String)
        ' Fixes TruncDate to True, so a stored PO_DT with any time of day matches a date-only
        ' input.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim ThisCrit As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
            With ThisCrit
                .colname = "PO_DT"
                .value = CType(value, DateTime)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>GreaterThan>
    ''' </summary>
    Public Sub SetWhere_PO_DT_GreaterThan(ByVal value as datetime)
        ' There is no validation; every call adds the criterion.
        Me.m_DataQuery.AddCriteria("PO_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub


    ''' <summary>IsNull is NULL Or Empty string ""
    ''' </summary>
    Public Sub SetWhere_PO_DT_IsNull()
        Me.m_DataQuery.AddCriteria("PO_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Sales_History_NR (decimal)"

    ''' <summary>Equals===
    ''' </summary>
    Public Sub SetWhere_Sales_History_NR_Equals(ByVal value As String)
        ' A zero input adds nothing here, as with the other decimal Equals methods.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Sales_History_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>GreaterThan >
    ''' </summary>
    Public Sub SetWhere_Sales_History_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Accepts zero and passes the raw string, as the other GreaterThan methods do.
            Me.m_DataQuery.AddCriteria("Sales_History_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>IsNull is NULL Or Empty string ""
    ''' </summary>
    Public Sub SetWhere_Sales_History_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Sales_History_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


#End Region


#Region "Histrory_Days_Setting_NR (string)"

    ''' <summary>Equals===
    ''' </summary>
    Public Sub SetWhere_Histrory_Days_Setting_NR_Equals(ByVal value As String)
        ' The column is typed "String" here despite its name, so comparisons follow string rules
        ' rather than numeric ones.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Histrory_Days_Setting_NR", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>Contains %abc%
    ''' </summary>
    Public Sub SetWhere_Histrory_Days_Setting_NR_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Histrory_Days_Setting_NR", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>StartsWith abc%
    ''' </summary>
    Public Sub SetWhere_Histrory_Days_Setting_NR_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Histrory_Days_Setting_NR", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>EndsWith %abc
    ''' </summary>
    Public Sub SetWhere_Histrory_Days_Setting_NR_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Histrory_Days_Setting_NR", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>Equals=== Should ignore alphabet case
    ''' </summary>
    Public Sub SetWhere_Histrory_Days_Setting_NR_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Histrory_Days_Setting_NR", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as SetWhere_Activ_YN. Nothing or empty means exact, only the code ENC
    ''' reaches the last branch, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Histrory_Days_Setting_NR(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Histrory_Days_Setting_NR", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Histrory_Days_Setting_NR", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Histrory_Days_Setting_NR", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Histrory_Days_Setting_NR", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Histrory_Days_Setting_NR", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>IsNull is NULL Or Empty string ""
    ''' </summary>
    Public Sub SetWhere_Histrory_Days_Setting_NR_IsNull()
        ' There is no guard, so each call adds an IsNull criterion.
        Me.m_DataQuery.AddCriteria("Histrory_Days_Setting_NR", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


#End Region


End Class
