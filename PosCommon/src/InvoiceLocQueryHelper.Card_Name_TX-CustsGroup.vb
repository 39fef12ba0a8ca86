' Turns caller-supplied filter values for five text columns (Card_Name_TX, Card_TX, ShipVia,
' Terms_Name_TX, CustsGroup) into criteria on the inherited m_DataQuery. Each column gets the same
' set of setters: one that picks the operator from a short option code, a list setter, and null
' and not-null setters. Every column except Card_Name_TX also has one setter per fixed operator.
' The value-taking setters return without touching m_DataQuery on Nothing, empty or
' whitespace-only input, so a caller can pass every search field and only filled ones reach
' AddCriteria.
#Region "Imports"
Imports System
Imports GalriVik
#End Region

#Region "InvoiceLocQueryHelper"
''' <summary>
'''  Search query helper for InvoiceLoc entity.
''' </summary>
Partial Public Class InvoiceLocQueryHelper
    Inherits BaseQueryHelper

#Region "Setting Search Where conditions for Card_Name_TX"
    ''' <summary>
    ''' Picks the operator from QueryOption: "C" is Contains, "E" or "" is plain _Equals, "SW" is
    ''' StartsWith, "EW" is EndsWith and "ENC" is _Equals with the trailing True argument. Any other
    ''' code, such as "X", falls through every branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Trim is used only for the blank test; the untrimmed value is what gets passed on, so "
        ' Visa " is searched with its spaces while "   " returns here. OrElse short-circuits, so
        ' Trim is never called on Nothing.
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Reached for "E" and for an empty option, because the branches are tested in order.
            ' Since VB string "=" treats Nothing as an empty string, a Nothing option also lands
            ' here. This is the only branch in the method that omits the trailing True argument.
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Differs from the "E" branch only by the trailing True. This matches the pairing of
            ' the _Equals and _EqualsNoCase fixed setters on the other columns.
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws NullReferenceException at Count, and an empty list builds nothing.
    ''' Entries are not checked for blanks the way the single-value setters check their input, so an
    ''' empty string in the list is kept as a value.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim dQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dQC.colname = "Card_Name_TX"
            dQC.op = DataqueryOps.InQuery
            dQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no value, so there is no input guard. String.Empty only fills the value argument; the
    ''' IsNull operator carries the test.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Card_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Card_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Setting Search Where conditions for Card_TX"
    ''' <summary>
    ''' Card_TX's fixed-operator setters share the same blank guard as the option setter. Each one
    ''' is equivalent to SetWhere_Card_TX with one option code; this one matches "E".
    ''' </summary>
    Public Sub SetWhere_Card_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Equivalent to SetWhere_Card_TX with option "C", including the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Card_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Card_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Card_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Identical to _Equals except for the trailing True, which makes it the same call that option
    ''' "ENC" produces.
    ''' </summary>
    Public Sub SetWhere_Card_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Uses the same option codes, branch order and handling of empty or Nothing options as
    ''' SetWhere_Card_Name_TX, but targets Card_TX.
    ''' </summary>
    Public Sub SetWhere_Card_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same contract as the Card_Name_TX list setter: Nothing throws at Count, an empty list does
    ''' nothing, and entries are not filtered.
    ''' </summary>
    Public Sub SetWhere_Card_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim dQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dQC.colname = "Card_TX"
            dQC.op = DataqueryOps.InQuery
            dQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Needs no value, so no guard; String.Empty fills the value slot of AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Card_TX_IsNull()
        m_DataQuery.AddCriteria("Card_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Card_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Setting Search Where conditions for ShipVia"
    ''' <summary>
    ''' The five fixed ShipVia setters map one-to-one onto option codes of SetWhere_ShipVia. Equals
    ''' is "E", Contains is "C", StartsWith is "SW", EndsWith is "EW" and EqualsNoCase is "ENC".
    ''' They suit callers that already know the operator.
    ''' </summary>
    Public Sub SetWhere_ShipVia_Equals(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_ShipVia_Contains(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_ShipVia_StartsWith(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_ShipVia_EndsWith(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_ShipVia_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches on the same codes as the other option setters. A blank value returns before
    ''' QueryOption is looked at, so a bad code with a blank value is never noticed.
    ''' </summary>
    Public Sub SetWhere_ShipVia(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ShipVia", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' ShipVia list entries stay as strings with no numeric or blank check, matching the "String"
    ''' type the other ShipVia setters pass.
    ''' </summary>
    Public Sub SetWhere_ShipVia_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim dQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dQC.colname = "ShipVia"
            dQC.op = DataqueryOps.InQuery
            dQC.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_ShipVia_IsNull()
        m_DataQuery.AddCriteria("ShipVia", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ShipVia_IsNotNull()
        m_DataQuery.AddCriteria("ShipVia", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Setting Search Where conditions for Terms_Name_TX"
    ''' <summary>
    ''' Terms_Name_TX follows the same pattern as Card_TX and ShipVia: blank input returns early,
    ''' and the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Terms_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Terms_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Terms_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Terms_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Same call as option "ENC" on SetWhere_Terms_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Terms_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same dispatch as the other option setters. An empty or Nothing QueryOption gives plain
    ''' _Equals without the trailing True, not the "ENC" form.
    ''' </summary>
    Public Sub SetWhere_Terms_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws at Count, and an empty list does nothing.
    ''' </summary>
    Public Sub SetWhere_Terms_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim dQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dQC.colname = "Terms_Name_TX"
            dQC.op = DataqueryOps.InQuery
            dQC.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Terms_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Terms_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Terms_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Terms_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Setting Search Where conditions for CustsGroup"
    ''' <summary>
    ''' CustsGroup is compared as a "String" column like the others, so a value such as "12" is
    ''' matched as text, not as a number.
    ''' </summary>
    Public Sub SetWhere_CustsGroup_Equals(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_CustsGroup_Contains(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_CustsGroup_StartsWith(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_CustsGroup_EndsWith(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_CustsGroup_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same option dispatch as the other columns. For example, ("Retail", "SW") adds StartsWith
    ''' with the trailing True, while ("Retail", "E") adds _Equals without it.
    ''' </summary>
    Public Sub SetWhere_CustsGroup(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("CustsGroup", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws at Count, and an empty list builds nothing.
    ''' </summary>
    Public Sub SetWhere_CustsGroup_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim dQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dQC.colname = "CustsGroup"
            dQC.op = DataqueryOps.InQuery
            dQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no value; the String.Empty argument only fills the value slot.
    ''' </summary>
    Public Sub SetWhere_CustsGroup_IsNull()
        m_DataQuery.AddCriteria("CustsGroup", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_CustsGroup_IsNotNull()
        m_DataQuery.AddCriteria("CustsGroup", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
#End Region
