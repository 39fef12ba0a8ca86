' Turns caller-supplied filter values into criteria on the query object inherited from
' BaseQueryHelper, with one group of methods per invoice column: ship-to name, ship-to address ID,
' status, header message, address text, city, state, zip and country. Most string columns get
' fixed-operator setters, a dispatcher that picks the operator from a short option code, an
' IN-list setter, and null / not-null setters; the country column has only the fixed-operator
' setters. Text setters skip Nothing, empty or whitespace-only input without touching the query,
' so callers can pass raw form fields unchecked. The address ID is the only column tagged
' "Decimal"; every other column is tagged "String".
Option Strict Off
Option Explicit On

Imports GalriVik
Imports System
Imports System.Collections.Generic
Imports System.Data.OleDb


Partial Public Class InvoiceQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' Maps QueryOption to an operator: "C" is Contains, "E" or empty is Equals, "SW" is
    ''' StartsWith, "EW" is EndsWith, and "ENC" is Equals with the extra True argument. A code
    ''' outside this set adds no criterion. VB string equality treats Nothing as empty, so a Nothing
    ''' QueryOption also takes the "E" branch. For example, value "Acme" with "SW" adds a StartsWith
    ''' criterion on Ship_To_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            ' The trimmed copy is used only for this emptiness test. AddCriteria receives the
            ' untrimmed value, so " Acme " keeps its spaces in the criterion.
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets up an IN criterion from raw strings; an empty list leaves the query untouched. values
    ''' must not be Nothing, because Count is read before anything else. No AddCriteria call is made
    ''' here; the method only fills in the column, operator and value list on the object returned by
    ''' DataQuery.NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Ship_To_Name_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull needs no operand, so String.Empty fills the value slot. There is no input to
    ''' validate, so the criterion is always added.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Ship_To_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ship_To_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ship_To_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Adds an equality test on the numeric address ID only when value passes IsNumeric; text such
    ''' as "abc" is ignored. For example, "00042" is converted with CDec to 42 and stored with the
    ''' "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) = True Then
                    ' Zero means "no filter". Input such as "0" or "0.00" passes IsNumeric, CDbl
                    ' turns it into 0, and the empty branch runs, so nothing is added.
                    If CDbl(value) = 0 Then

                    Else
                        Me.m_DataQuery.AddCriteria("Ship_To_Address_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, zero is not excluded here: "0" produces a greater-than-zero test.
    ''' The operand also goes to AddCriteria as the original string, not a converted Decimal,
    ''' although it carries the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) = True Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Address_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' The list items stay strings, and none is checked with IsNumeric, unlike the single-value
    ''' address ID setters. For example, {"12", "15"} is stored as given.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Ship_To_Address_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The empty operand is paired with the same "Decimal" tag that the other address ID setters
    ''' use, so every criterion on this column carries one type tag.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Ship_To_Address_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null counterpart of the setter above. It runs unconditionally and has the same empty
    ''' operand and "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ship_To_Address_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Each of the Status single-operator setters makes the same guarded call that SetWhere_Status
    ''' makes for one option code. This one matches the "E" code and passes no trailing True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Status_Equals(ByVal value As String)
        ' AndAlso short-circuits, so value.Trim() is never evaluated on Nothing. The nested Ifs in
        ' the dispatchers give the same guard in two steps.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Matches the "C" code of SetWhere_Status, including the trailing True argument passed to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Status_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches the "SW" code. For example, "Pa" adds a StartsWith criterion on Status with value
    ''' "Pa".
    ''' </summary>
    Public Sub SetWhere_Status_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches the "EW" code; the value is passed untrimmed, like in every other text setter.
    ''' </summary>
    Public Sub SetWhere_Status_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches the "ENC" code. It differs from SetWhere_Status_Equals only by the extra True
    ''' argument passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Status_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Follows the same dispatch rules as SetWhere_Ship_To_Name_TX. For example, value "Open" with
    ''' QueryOption "X" adds nothing, while QueryOption "" gives the same call as
    ''' SetWhere_Status_Equals("Open").
    ''' </summary>
    Public Sub SetWhere_Status(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion on Status. For example, {"Open", "Paid"} becomes the static IN
    ''' values, and an empty list creates no criteria object at all.
    ''' </summary>
    Public Sub SetWhere_Status_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Status"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Both Status null checks run without any guard, so each call adds its criterion whatever
    ''' state the query is in.
    ''' </summary>
    Public Sub SetWhere_Status_IsNull()
        Me.m_DataQuery.AddCriteria("Status", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null counterpart of SetWhere_Status_IsNull; it uses the same empty operand and "String"
    ''' tag.
    ''' </summary>
    Public Sub SetWhere_Status_IsNotNull()
        Me.m_DataQuery.AddCriteria("Status", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The header message setters repeat the Status pattern on Invoice_Header_Message_TX. Input of
    ''' only spaces, such as "   ", trims to empty and is skipped.
    ''' </summary>
    Public Sub SetWhere_Invoice_Header_Message_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains test on the message text; this corresponds to the "C" code of
    ''' SetWhere_Invoice_Header_Message_TX.
    ''' </summary>
    Public Sub SetWhere_Invoice_Header_Message_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix test that corresponds to the "SW" code. The prefix keeps any leading spaces the
    ''' caller supplied.
    ''' </summary>
    Public Sub SetWhere_Invoice_Header_Message_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix test that corresponds to the "EW" code. Trailing spaces in value are not trimmed
    ''' before matching.
    ''' </summary>
    Public Sub SetWhere_Invoice_Header_Message_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Corresponds to the "ENC" code: an Equals operator plus the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Invoice_Header_Message_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same option-code dispatch as the other text columns. For example, "Thank you" with "C" adds
    ''' a Contains criterion, and an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Invoice_Header_Message_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Invoice_Header_Message_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list form for the header message column. A Nothing list throws on the Count read instead
    ''' of being skipped.
    ''' </summary>
    Public Sub SetWhere_Invoice_Header_Message_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Invoice_Header_Message_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the header message. Calling it together with
    ''' SetWhere_Invoice_Header_Message_TX_IsNotNull adds both criteria, because neither method
    ''' checks for the other.
    ''' </summary>
    Public Sub SetWhere_Invoice_Header_Message_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Invoice_Header_Message_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Invoice_Header_Message_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Invoice_Header_Message_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The address text setters follow the same pattern on Ship_To_Address_TX. Equals is the only
    ''' one of the five that calls AddCriteria without the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring test on the street address; for example, "Main" adds a Contains criterion carrying
    ''' the True argument.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix test on the street address, matching the "SW" code of the dispatcher below.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix test on the street address, matching the "EW" code.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals with the extra True argument, matching the "ENC" code.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatches on QueryOption exactly as SetWhere_Ship_To_Name_TX does. The guard runs first, so
    ''' a blank value is ignored whatever code is given.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list form for Ship_To_Address_TX; the caller's list is assigned to StaticInValues as
    ''' given.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Ship_To_Address_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the street address, added unconditionally with an empty operand.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Ship_To_Address_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the street address, the counterpart of the method above.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ship_To_Address_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The city setters apply the same guarded single-operator pattern to Ship_To_City_TX. Equals
    ''' passes no trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on the city. For example, "ville" would add one criterion carrying the True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on the city, corresponding to the "SW" code.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on the city, corresponding to the "EW" code.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the extra True argument on the city, corresponding to the "ENC" code.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' City dispatcher. For example, value "Austin" with QueryOption Nothing is handled like "E",
    ''' because Nothing compares equal to String.Empty.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list form for the city column. Only a non-empty list leads to a NewQueryCriteria call.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Ship_To_City_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the city column.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Ship_To_City_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the city column.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ship_To_City_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The state setters repeat the pattern on Ship_To_State_TX. A value such as " TX" keeps its
    ''' leading space in the criterion.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on the state, with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on the state, corresponding to the "SW" code.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on the state, corresponding to the "EW" code.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the extra True argument on the state, corresponding to the "ENC" code.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' State dispatcher; the codes are compared exactly, so lowercase "c" matches no branch and
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list form for the state column, for example {"TX", "OK"}.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Ship_To_State_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the state column.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Ship_To_State_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the state column.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ship_To_State_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The zip setters treat Ship_To_Zip_TX as text, so "02134" is stored as given and keeps its
    ''' leading zero; no IsNumeric check is applied here.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on the zip. For example, "213" matches anywhere within the stored text.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on the zip. For example, "021" selects zip codes that begin with those
    ''' characters.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on the zip, corresponding to the "EW" code.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the extra True argument on the zip, corresponding to the "ENC" code.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Zip dispatcher, with the same codes and the same silent no-op for an unrecognised code.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list form for the zip column, also kept as strings.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Ship_To_Zip_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the zip column.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Ship_To_Zip_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the zip column.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ship_To_Zip_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The country column has only these five fixed-operator setters, so an option code, an IN list
    ''' or a null check on Ship_To_Country_TX cannot be set from here.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on the country, with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on the country; the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on the country, following the same guard as the other text setters.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the extra True argument on the country. Blank input is skipped, as in every
    ''' other text setter.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


End Class
