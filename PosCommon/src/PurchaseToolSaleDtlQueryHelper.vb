' Builds filter criteria for the Qty, Item_ID, Store_ID, Store_Name, Month and Month_Name columns
' by turning string input into AddCriteria calls on the inherited m_DataQuery. Numeric columns get
' Equals, GreaterThan and IsNull setters. Text columns get Equals, Contains, StartsWith, EndsWith,
' EqualsNoCase, an option-code dispatcher and IsNull. Each setter that passes its input checks
' makes one AddCriteria call, so criteria pile up on the shared m_DataQuery across calls. Blank or
' unusable input is skipped silently rather than raising an error.
Option Strict Off
Option Explicit On
Imports GalriVik

Public Class PurchaseToolSaleDtlQueryHelper
Inherits BaseQueryHelper
''' <summary>
''' Adds no criteria of its own; m_DataQuery comes from BaseQueryHelper.
''' </summary>
Public Sub New()
End Sub

Public Sub SetWhere_Qty_Equals(ByVal value As String)
    ' Rejects Nothing, blank or whitespace-only, non-numeric and zero input. For example, "5" adds
    ' Qty = 5 as a Decimal, while "0", " " or "abc" add nothing, so a zero quantity cannot be
    ' matched through this setter.
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
        Me.m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", DataqueryOps._Equals)
    End If
End Sub

Public Sub SetWhere_Qty_GreaterThan(ByVal value As String)
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
        ' Unlike the Equals setter, zero is accepted and the raw string is passed instead of a
        ' CDec result, so "0" adds Qty > "0".
        Me.m_DataQuery.AddCriteria("Qty", value, "Decimal", DataqueryOps.GreaterThan)
    End If
End Sub


Public Sub SetWhere_Qty_IsNull()
    ' There is no input check, so every call adds an IsNull criterion, with String.Empty passed as
    ' the value.
    Me.m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
End Sub


Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
    ' Uses the same checks as the Qty Equals setter, so an Item_ID of 0 is skipped.
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
        Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End If
End Sub

Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
    ' Zero passes here, and the value stays a string.
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
        Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End If
End Sub


Public Sub SetWhere_Item_ID_IsNull()
    ' Adds an IsNull criterion on every call.
    Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
End Sub


Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
    ' A Store_ID of 0 or non-numeric text adds nothing.
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
        Me.m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End If
End Sub

Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
    ' Passes the untouched string, zero included.
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
        Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End If
End Sub


Public Sub SetWhere_Store_ID_IsNull()
    ' Adds an IsNull criterion on every call.
    Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
End Sub


Public Sub SetWhere_Store_Name_Equals(ByVal value As String)
    ' Only Nothing and blank strings are rejected. The value itself is passed untrimmed, so "
    ' North " keeps its spaces.
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Me.m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps._Equals)
    End If
End Sub

Public Sub SetWhere_Store_Name_Contains(ByVal value As String)
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Passes the trailing True argument, as the StartsWith, EndsWith and EqualsNoCase setters
        ' do, while plain Equals omits it.
        Me.m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps.Contains, True)
    End If
End Sub

Public Sub SetWhere_Store_Name_StartsWith(ByVal value As String)
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Me.m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps.StartsWith, True)
    End If
End Sub

Public Sub SetWhere_Store_Name_EndsWith(ByVal value As String)
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Me.m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps.EndsWith, True)
    End If
End Sub

Public Sub SetWhere_Store_Name_EqualsNoCase(ByVal value As String)
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Differs from SetWhere_Store_Name_Equals only by the trailing True argument.
        Me.m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps._Equals, True)
    End If
End Sub

Public Sub SetWhere_Store_Name(ByVal value As String, ByVal QueryOption As String)
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Dispatches on a code: "C" is Contains, "E" or empty is Equals, "SW" is StartsWith, "EW"
        ' is EndsWith, and "ENC" is Equals with True. Branches are tested in order, and VB treats
        ' a Nothing string as equal to String.Empty, so Nothing or empty codes reach the "E"
        ' branch. Any unlisted code, such as "c", adds nothing.
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Store_Name", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub

Public Sub SetWhere_Store_Name_IsNull()
    ' Adds an IsNull criterion on every call, with String.Empty as the value.
    Me.m_DataQuery.AddCriteria("Store_Name", String.Empty, "String", DataqueryOps.IsNull)
End Sub


Public Sub SetWhere_Month_Equals(ByVal value As String)
    ' Uses the same checks as the other numeric Equals setters, so a Month of 0 is skipped, while
    ' "12" adds Month = 12.
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
        Me.m_DataQuery.AddCriteria("Month", CDec(value), "Decimal", DataqueryOps._Equals)
    End If
End Sub

Public Sub SetWhere_Month_GreaterThan(ByVal value As String)
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
        ' Zero is allowed here, so "0" adds Month > "0".
        Me.m_DataQuery.AddCriteria("Month", value, "Decimal", DataqueryOps.GreaterThan)
    End If
End Sub


Public Sub SetWhere_Month_IsNull()
    ' Adds an IsNull criterion on every call.
    Me.m_DataQuery.AddCriteria("Month", String.Empty, "Decimal", DataqueryOps.IsNull)
End Sub


Public Sub SetWhere_Month_Name_Equals(ByVal value As String)
    ' Rejects only Nothing and blank strings, and passes the value untrimmed.
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Me.m_DataQuery.AddCriteria("Month_Name", value, "String", DataqueryOps._Equals)
    End If
End Sub

Public Sub SetWhere_Month_Name_Contains(ByVal value As String)
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Me.m_DataQuery.AddCriteria("Month_Name", value, "String", DataqueryOps.Contains, True)
    End If
End Sub

Public Sub SetWhere_Month_Name_StartsWith(ByVal value As String)
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Me.m_DataQuery.AddCriteria("Month_Name", value, "String", DataqueryOps.StartsWith, True)
    End If
End Sub

Public Sub SetWhere_Month_Name_EndsWith(ByVal value As String)
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        Me.m_DataQuery.AddCriteria("Month_Name", value, "String", DataqueryOps.EndsWith, True)
    End If
End Sub

Public Sub SetWhere_Month_Name_EqualsNoCase(ByVal value As String)
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Uses the same Equals operator as SetWhere_Month_Name_Equals, plus the trailing True
        ' argument.
        Me.m_DataQuery.AddCriteria("Month_Name", value, "String", DataqueryOps._Equals, True)
    End If
End Sub

Public Sub SetWhere_Month_Name(ByVal value As String, ByVal QueryOption As String)
    If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
        ' Uses the same code mapping and branch order as SetWhere_Store_Name, applied to
        ' Month_Name, so an empty code also lands on the "E" branch.
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Month_Name", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Month_Name", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Month_Name", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Month_Name", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Month_Name", value, "String", DataqueryOps._Equals, True)
        End If
    End If
End Sub

Public Sub SetWhere_Month_Name_IsNull()
    ' Adds an IsNull criterion on every call.
    Me.m_DataQuery.AddCriteria("Month_Name", String.Empty, "String", DataqueryOps.IsNull)
End Sub

End Class
