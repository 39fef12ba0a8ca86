Option Strict Off
Imports GalriVik
Imports System
''' <summary>
''' Each SetWhere call that passes its checks adds one more condition to m_DataQuery, which comes
''' from BaseQueryHelper. Blank, Nothing or unparseable input is dropped without an error, so the
''' call itself does not tell the caller whether a filter was added.
''' </summary>
Public Class V_PickListDetailQueryHelper
    Inherits BaseQueryHelper

#Region " SetWhere_Methods "


#Region " Item_ID Column "
    ''' <summary>
    ''' Set the value for the Item_ID Equals WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Zero adds no condition, so "0", "0.00" or "-0" leave Item_ID unfiltered, and this method
        ' cannot search for a zero Item_ID. AndAlso stops at the first failed test. Trim is never
        ' called on Nothing, and CDbl only runs after IsNumeric accepts the text, so bad input is
        ' skipped instead of throwing.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' The value is converted to Decimal to go with the "Decimal" type name. IsNumeric and
            ' CDec both read numbers using the current culture's format.
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Item_ID GreaterThan WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' Unlike the Equals method, this one accepts zero, so "0" adds a condition.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            ' The value goes in as the caller's original string, untrimmed, rather than as the
            ' Decimal the Equals method sends.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set the values for the Item_ID IN LIST WHERE Condition
    ''' </summary>
    ''' <param name="values">in list of values</param>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds no condition. The list must not be Nothing, because Count is read
        ' without a check.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            c.colname = "Item_ID"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Set the value for the Item_ID IsNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        'Set the value for the Item_ID IsNull WHERE Condition
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set the value for the Item_ID IsNotNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        'Set the value for the Item_ID IsNotNull WHERE Condition
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Transfer_Dtl_ID Column "
    ''' <summary>
    ''' Set the value for the Transfer_Dtl_ID Equals WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Transfer_Dtl_ID_Equals(ByVal value As String)
        ' Zero and blank input add no condition, as in SetWhere_Item_ID_Equals. IsNumeric guards
        ' the CDbl call.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Transfer_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Transfer_Dtl_ID GreaterThan WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Transfer_Dtl_ID_GreaterThan(ByVal value As String)
        ' Zero is accepted here, and the untrimmed string is passed on.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Transfer_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set the values for the Transfer_Dtl_ID IN LIST WHERE Condition
    ''' </summary>
    ''' <param name="values">in list of values</param>
    Public Sub SetWhere_Transfer_Dtl_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws on Count.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            c.colname = "Transfer_Dtl_ID"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Set the value for the Transfer_Dtl_ID IsNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_IsNull()
        'Set the value for the Transfer_Dtl_ID IsNull WHERE Condition
        m_DataQuery.AddCriteria("Transfer_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set the value for the Transfer_Dtl_ID IsNotNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_IsNotNull()
        'Set the value for the Transfer_Dtl_ID IsNotNull WHERE Condition
        m_DataQuery.AddCriteria("Transfer_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Transfer_ID Column "
    ''' <summary>
    ''' Set the value for the Transfer_ID Equals WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Transfer_ID_Equals(ByVal value As String)
        ' Zero and blank input add no condition. IsNumeric is tested before CDbl so that
        ' non-numeric text is skipped.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Transfer_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Transfer_ID GreaterThan WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Transfer_ID_GreaterThan(ByVal value As String)
        ' Zero is accepted here, and the untrimmed string is passed on.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Transfer_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set the values for the Transfer_ID IN LIST WHERE Condition
    ''' </summary>
    ''' <param name="values">in list of values</param>
    Public Sub SetWhere_Transfer_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws on Count.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            c.colname = "Transfer_ID"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Set the value for the Transfer_ID IsNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_IsNull()
        'Set the value for the Transfer_ID IsNull WHERE Condition
        m_DataQuery.AddCriteria("Transfer_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set the value for the Transfer_ID IsNotNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_IsNotNull()
        'Set the value for the Transfer_ID IsNotNull WHERE Condition
        m_DataQuery.AddCriteria("Transfer_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Last_Transfer_Qty_NR Column "
    ''' <summary>
    ''' Set the value for the Last_Transfer_Qty_NR Equals WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Last_Transfer_Qty_NR_Equals(ByVal value As String)
        ' A quantity of zero adds no condition, so this method cannot find rows whose last
        ' transferred quantity is exactly zero.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Last_Transfer_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Last_Transfer_Qty_NR GreaterThan WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Last_Transfer_Qty_NR_GreaterThan(ByVal value As String)
        ' Zero is accepted here, unlike the Equals method above, and the untrimmed string is
        ' passed on.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Last_Transfer_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set the values for the Last_Transfer_Qty_NR IN LIST WHERE Condition
    ''' </summary>
    ''' <param name="values">in list of values</param>
    Public Sub SetWhere_Last_Transfer_Qty_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws on Count.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            c.colname = "Last_Transfer_Qty_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Set the value for the Last_Transfer_Qty_NR IsNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Last_Transfer_Qty_NR_IsNull()
        'Set the value for the Last_Transfer_Qty_NR IsNull WHERE Condition
        m_DataQuery.AddCriteria("Last_Transfer_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set the value for the Last_Transfer_Qty_NR IsNotNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Last_Transfer_Qty_NR_IsNotNull()
        'Set the value for the Last_Transfer_Qty_NR IsNotNull WHERE Condition
        m_DataQuery.AddCriteria("Last_Transfer_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Mod_DT Column "
    ''' <summary>
    ''' Set the value for the Mod_DT Equals WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' IsDate is checked before CDate so that unparseable text adds nothing instead of
        ' throwing. Both read dates in the current culture's format. No TruncDate setting is
        ' applied here, unlike SetWhere_Mod_DT_DateTrunc.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Mod_DT Range WHERE Condition
    ''' </summary>
    ''' <param name="StartValue">Starting value in Range to search for</param>
    ''' <param name="EndValue">Ending value in Range to search for</param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This two-argument form always passes True for TruncDateField.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Set the value for the Mod_DT Range WHERE Condition
    ''' </summary>
    ''' <param name="StartValue">Starting value in Range to search for</param>
    ''' <param name="EndValue">Ending value in Range to search for</param>
    ''' <param name="TruncDateField">Truncate Date Field</param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A Nothing, empty or whitespace-only StartValue adds nothing, even when EndValue holds a
        ' valid date.
        If (StartValue IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' A Between condition is built only when both ends parse. If EndValue is Nothing,
            ' blank or not a date, the ElseIf below matches StartValue alone. IsDate returns False
            ' for Nothing, so EndValue needs no separate null check.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                c.colname = "Mod_DT"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                ' Fallback for a single date: an Equals on StartValue with the caller's
                ' TruncDateField.
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                c.colname = "Mod_DT"
                c.value = CDate(StartValue)
                c.op = DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Mod_DT Equals WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' TruncDate is always True here, whatever the caller wants.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Mod_DT"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Mod_DT GreaterThan WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        'Set the value for the Mod_DT Greater Than WHERE Condition
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Set the value for the Mod_DT LessThan WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        'Set the value for the Mod_DT Less Than WHERE Condition
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Set the value for the Mod_DT IsNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        'Set the value for the Mod_DT IsNull WHERE Condition
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set the value for the Mod_DT IsNotNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        'Set the value for the Mod_DT IsNotNull WHERE Condition
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Activ_YN Column "
    ''' <summary>
    ''' Set the value for the Activ_YN Equals WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Whitespace-only input adds nothing. Any other value is passed untrimmed, so leading and
        ' trailing spaces stay part of the search value.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Activ_YN Contains WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Activ_YN Starts With WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Activ_YN Ends With WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Activ_YN Equals No Case WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' The trailing True is the only thing that separates this from
            ' SetWhere_Activ_YN_Equals.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Activ_YN WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <param name="QueryOption">Type of Query: C - Contains, E - Equals, SW - Starts With, EW - Ends With, ENC - Equals No Case</param>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' QueryOption is matched against "C", "E", "SW", "EW" and "ENC", and any other text
            ' adds no condition. In Visual Basic a Nothing string compares equal to String.Empty,
            ' so a Nothing or empty QueryOption takes the "E" branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' This branch is reached only for "ENC". An empty QueryOption has already been
                ' taken by the "E" branch, so the String.Empty test here never matches.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set the values for the Activ_YN IN LIST WHERE Condition
    ''' </summary>
    ''' <param name="values">in list of values</param>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws on Count.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            c.colname = "Activ_YN"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Set the value for the Activ_YN IsNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        'Set the value for the Activ_YN IsNull WHERE Condition
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set the value for the Activ_YN IsNotNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        'Set the value for the Activ_YN IsNotNull WHERE Condition
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Mod_BY Column "
    ''' <summary>
    ''' Set the value for the Mod_BY Equals WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Whitespace-only input adds nothing. A non-blank value is passed untrimmed.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Mod_BY Contains WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Mod_BY Starts With WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Mod_BY Ends With WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Mod_BY Equals No Case WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' The trailing True is the only difference from SetWhere_Mod_BY_Equals.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Mod_BY WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <param name="QueryOption">Type of Query: C - Contains, E - Equals, SW - Starts With, EW - Ends With, ENC - Equals No Case</param>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Unknown QueryOption text adds no condition. A Nothing or empty QueryOption equals
            ' String.Empty and takes the "E" branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' This branch is reached only for "ENC", because the "E" branch takes the empty
                ' option first.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set the values for the Mod_BY IN LIST WHERE Condition
    ''' </summary>
    ''' <param name="values">in list of values</param>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws on Count.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            c.colname = "Mod_BY"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Set the value for the Mod_BY IsNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        'Set the value for the Mod_BY IsNull WHERE Condition
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set the value for the Mod_BY IsNotNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        'Set the value for the Mod_BY IsNotNull WHERE Condition
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Creat_BY Column "
    ''' <summary>
    ''' Set the value for the Creat_BY Equals WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Whitespace-only input adds nothing. A non-blank value is passed untrimmed.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Creat_BY Contains WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Creat_BY Starts With WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Creat_BY Ends With WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Creat_BY Equals No Case WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' The trailing True is the only difference from SetWhere_Creat_BY_Equals.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Creat_BY WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <param name="QueryOption">Type of Query: C - Contains, E - Equals, SW - Starts With, EW - Ends With, ENC - Equals No Case</param>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Unknown QueryOption text adds no condition. A Nothing or empty QueryOption equals
            ' String.Empty and takes the "E" branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' This branch is reached only for "ENC", because the "E" branch takes the empty
                ' option first.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set the values for the Creat_BY IN LIST WHERE Condition
    ''' </summary>
    ''' <param name="values">in list of values</param>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws on Count.
        If values.Count > 0 Then
            Dim c As DataQueryCriteria = DataQuery.NewQueryCriteria
            c.colname = "Creat_BY"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Set the value for the Creat_BY IsNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        'Set the value for the Creat_BY IsNull WHERE Condition
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set the value for the Creat_BY IsNotNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        'Set the value for the Creat_BY IsNotNull WHERE Condition
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Creat_DT Column "
    ''' <summary>
    ''' Set the value for the Creat_DT Equals WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' IsDate guards CDate, so unparseable text adds nothing. Unlike
        ' SetWhere_Creat_DT_DateTrunc, no TruncDate setting is applied.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Creat_DT Range WHERE Condition
    ''' </summary>
    ''' <param name="StartValue">Starting value in Range to search for</param>
    ''' <param name="EndValue">Ending value in Range to search for</param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This two-argument form always truncates by passing True.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Set the value for the Creat_DT Range WHERE Condition
    ''' </summary>
    ''' <param name="StartValue">Starting value in Range to search for</param>
    ''' <param name="EndValue">Ending value in Range to search for</param>
    ''' <param name="TruncDateField">Truncate Date Field</param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank or Nothing StartValue adds nothing, whatever EndValue holds.
        If (StartValue IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' Between needs both ends to parse. Otherwise a valid StartValue alone falls through
            ' to the Equals branch below.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                c.colname = "Creat_DT"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                ' Fallback for a single date: Equals on StartValue with the caller's
                ' TruncDateField.
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                c.colname = "Creat_DT"
                c.value = CDate(StartValue)
                c.op = DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Creat_DT Equals WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' TruncDate is always True here.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Creat_DT"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Set the value for the Creat_DT GreaterThan WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        'Set the value for the Creat_DT Greater Than WHERE Condition
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Set the value for the Creat_DT LessThan WHERE Condition
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        'Set the value for the Creat_DT Less Than WHERE Condition
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Set the value for the Creat_DT IsNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        'Set the value for the Creat_DT IsNull WHERE Condition
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Set the value for the Creat_DT IsNotNull WHERE Condition
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        'Set the value for the Creat_DT IsNotNull WHERE Condition
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#End Region

End Class
