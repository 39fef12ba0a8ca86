Imports GalriVik

''' <summary>
''' Provides helper methods to set Where clauses for the Shipment data query.
''' </summary>
Public Class ShipmentsQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Shipment_ID
    ''' </summary>
    Public Sub SetWhere_Shipment_ID_Equals(ByVal value As String)
        ' IsNumeric and CDbl follow the current culture, so a group or decimal separator, as in
        ' "1,000", is read according to the session's settings.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Zero means no filter. "0", "0.00" and "-0" all pass IsNumeric but add no criterion,
            ' so this method can never select rows whose value is zero. Negative numbers are
            ' accepted.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' CDec can overflow where CDbl does not. "1E30" passes IsNumeric and the zero
                ' test, but it exceeds the Decimal limit of about 7.9E28, so CDec throws
                ' OverflowException here.
                m_DataQuery.AddCriteria("Shipment_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Shipment_ID
    ''' </summary>
    Public Sub SetWhere_Shipment_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlike Equals, zero is allowed, so "0" adds a filter for values above zero.
            If IsNumeric(value) Then
                ' The string is passed as received, untrimmed and unconverted, with the type name
                ' "Decimal". Equals passes a converted Decimal instead.
                m_DataQuery.AddCriteria("Shipment_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Shipment_ID
    ''' </summary>
    Public Sub SetWhere_Shipment_ID_IsNull()
        ' This method takes no input and always adds the criterion, unlike the Equals and
        ' GreaterThan forms, which can add nothing.
        m_DataQuery.AddCriteria("Shipment_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Invoice_ID
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same zero rule as Shipment_ID: a zero value adds no criterion.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' Same overflow limit: a numeric string beyond the Decimal range throws in CDec.
                m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Invoice_ID
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Zero is accepted here, and the raw string is passed without conversion.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Invoice_ID
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Total_Charge_NR
    ''' </summary>
    Public Sub SetWhere_Total_Charge_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A zero charge adds no criterion, so Equals cannot search for zero charges.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' Amounts beyond the Decimal range throw OverflowException in CDec.
                m_DataQuery.AddCriteria("Total_Charge_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Total_Charge_NR
    ''' </summary>
    Public Sub SetWhere_Total_Charge_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Zero is accepted here, so "0" selects charges above zero. The raw string is passed.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Total_Charge_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Total_Charge_NR
    ''' </summary>
    Public Sub SetWhere_Total_Charge_NR_IsNull()
        m_DataQuery.AddCriteria("Total_Charge_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Track_TX
    ''' </summary>
    Public Sub SetWhere_Track_TX_Equals(ByVal value As String)
        ' Trim is used only for the emptiness test. A whitespace-only value adds nothing, but any
        ' other value is passed with its leading and trailing spaces intact.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This call omits the trailing True that the pattern forms and EqualsNoCase pass.
            m_DataQuery.AddCriteria("Track_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Track_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True is the only difference between these calls and the matching Equals
            ' form. Contains, StartsWith, EndsWith and EqualsNoCase all pass it.
            m_DataQuery.AddCriteria("Track_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Track_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Track_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Track_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Track_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Same as SetWhere_Track_TX_Equals except for the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Track_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Track_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Track_TX
    ''' with custom query options
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">E(Equals)|C(Contains)|EW(EndsWith)|SW(StartsWith)|ENC(EqualsNoCase)</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Track_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only the exact codes C, E, SW, EW and ENC are matched. Any other code, such as a
            ' misspelled one, falls through every branch and adds no criterion, with no error
            ' raised.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Track_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Track_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Track_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Track_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Track_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Track_TX
    ''' </summary>
    Public Sub SetWhere_Track_TX_IsNull()
        ' This method takes no input and always adds the criterion.
        m_DataQuery.AddCriteria("Track_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Total_Weight_NR
    ''' </summary>
    Public Sub SetWhere_Total_Weight_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A zero weight adds no criterion.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' Weights beyond the Decimal range throw OverflowException in CDec.
                m_DataQuery.AddCriteria("Total_Weight_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Total_Weight_NR
    ''' </summary>
    Public Sub SetWhere_Total_Weight_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Zero is accepted here, and the raw string is passed.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Total_Weight_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Total_Weight_NR
    ''' </summary>
    Public Sub SetWhere_Total_Weight_NR_IsNull()
        m_DataQuery.AddCriteria("Total_Weight_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Ship_ID_TX
    ''' </summary>
    Public Sub SetWhere_Ship_ID_TX_Equals(ByVal value As String)
        ' A whitespace-only value adds nothing. Otherwise the value is passed untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_ID_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ship_ID_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_ID_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Ship_ID_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_ID_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Ship_ID_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_ID_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from Equals only in the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ship_ID_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_ID_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Ship_ID_TX
    ''' with custom query options
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">E(Equals)|C(Contains)|EW(EndsWith)|SW(StartsWith)|ENC(EqualsNoCase)</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ship_ID_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same dispatch as SetWhere_Track_TX: unknown codes add nothing, and an empty or
            ' Nothing option takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ship_ID_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ship_ID_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ship_ID_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ship_ID_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ship_ID_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Ship_ID_TX
    ''' </summary>
    Public Sub SetWhere_Ship_ID_TX_IsNull()
        m_DataQuery.AddCriteria("Ship_ID_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Void_Ind_TX
    ''' </summary>
    Public Sub SetWhere_Void_Ind_TX_Equals(ByVal value As String)
        ' A whitespace-only value adds nothing, and the value is passed untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_Ind_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Void_Ind_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_Ind_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Void_Ind_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_Ind_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Void_Ind_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_Ind_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Void_Ind_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_Ind_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Void_Ind_TX
    ''' with custom query options
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">E(Equals)|C(Contains)|EW(EndsWith)|SW(StartsWith)|ENC(EqualsNoCase)</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Void_Ind_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same dispatch as SetWhere_Track_TX: unknown codes add nothing, and an empty or
            ' Nothing option takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Void_Ind_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Void_Ind_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Void_Ind_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Void_Ind_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Void_Ind_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Void_Ind_TX
    ''' </summary>
    Public Sub SetWhere_Void_Ind_TX_IsNull()
        m_DataQuery.AddCriteria("Void_Ind_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Ref_No_TX
    ''' </summary>
    Public Sub SetWhere_Ref_No_TX_Equals(ByVal value As String)
        ' A whitespace-only value adds nothing, and the value is passed untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_No_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ref_No_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_No_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_No_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_No_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_No_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_No_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_No_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_No_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Ref_No_TX
    ''' with custom query options
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">E(Equals)|C(Contains)|EW(EndsWith)|SW(StartsWith)|ENC(EqualsNoCase)</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_No_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same dispatch as SetWhere_Track_TX: unknown codes add nothing, and an empty or
            ' Nothing option takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_No_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_No_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_No_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_No_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_No_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Ref_No_TX
    ''' </summary>
    Public Sub SetWhere_Ref_No_TX_IsNull()
        m_DataQuery.AddCriteria("Ref_No_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Packages_NR
    ''' </summary>
    Public Sub SetWhere_Packages_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A package count of zero adds no criterion. A fractional value such as "1.5" is
            ' accepted and compared as a Decimal.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' Counts beyond the Decimal range throw OverflowException in CDec.
                m_DataQuery.AddCriteria("Packages_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Packages_NR
    ''' </summary>
    Public Sub SetWhere_Packages_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Zero is accepted here, so "0" selects counts above zero. The raw string is passed.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Packages_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Packages_NR
    ''' </summary>
    Public Sub SetWhere_Packages_NR_IsNull()
        m_DataQuery.AddCriteria("Packages_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Master_Ship_ID_TX
    ''' </summary>
    Public Sub SetWhere_Master_Ship_ID_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Master_Ship_ID_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Master_Ship_ID_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Master_Ship_ID_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Master_Ship_ID_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Master_Ship_ID_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Master_Ship_ID_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Master_Ship_ID_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Master_Ship_ID_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Master_Ship_ID_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Master_Ship_ID_TX
    ''' with custom query options
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">E(Equals)|C(Contains)|EW(EndsWith)|SW(StartsWith)|ENC(EqualsNoCase)</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Master_Ship_ID_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same dispatch as SetWhere_Track_TX: unknown codes add nothing, and an empty or
            ' Nothing option takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Master_Ship_ID_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Master_Ship_ID_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Master_Ship_ID_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Master_Ship_ID_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Master_Ship_ID_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Master_Ship_ID_TX
    ''' </summary>
    Public Sub SetWhere_Master_Ship_ID_TX_IsNull()
        m_DataQuery.AddCriteria("Master_Ship_ID_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Package_Charge_NR
    ''' </summary>
    Public Sub SetWhere_Package_Charge_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A zero package charge adds no criterion.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' Values beyond the Decimal range throw OverflowException in CDec.
                m_DataQuery.AddCriteria("Package_Charge_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Package_Charge_NR
    ''' </summary>
    Public Sub SetWhere_Package_Charge_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Zero is accepted here, and the raw string is passed.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Package_Charge_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Package_Charge_NR
    ''' </summary>
    Public Sub SetWhere_Package_Charge_NR_IsNull()
        m_DataQuery.AddCriteria("Package_Charge_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Package_Weight_NR
    ''' </summary>
    Public Sub SetWhere_Package_Weight_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A zero package weight adds no criterion.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' Values beyond the Decimal range throw OverflowException in CDec.
                m_DataQuery.AddCriteria("Package_Weight_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Package_Weight_NR
    ''' </summary>
    Public Sub SetWhere_Package_Weight_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Zero is accepted here, and the raw string is passed.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Package_Weight_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Package_Weight_NR
    ''' </summary>
    Public Sub SetWhere_Package_Weight_NR_IsNull()
        m_DataQuery.AddCriteria("Package_Weight_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Ref_Ship_CD
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ref_Ship_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Ref_Ship_CD
    ''' with custom query options
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">E(Equals)|C(Contains)|EW(EndsWith)|SW(StartsWith)|ENC(EqualsNoCase)</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Ship_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same dispatch as SetWhere_Track_TX: unknown codes add nothing, and an empty or
            ' Nothing option takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Ref_Ship_CD
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Ship_CD", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Web_Link_ID
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A zero Web_Link_ID adds no criterion.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Web_Link_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Web_Link_ID
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Zero is accepted here, and the raw string is passed.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Web_Link_ID
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Creat_DT
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' IsDate and CDate follow the current culture, so the day and month order of an
            ' all-numeric date string depends on the session's settings.
            If IsDate(value) Then
                ' This path goes through AddCriteria and sets no TruncDate. CDate keeps any time
                ' of day, and a date-only string gives midnight.
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets a date range Where clause in the data query
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload always passes True for TruncDateField. Call the three-argument form with
        ' False to keep TruncDate off.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Sets a date range Where clause in the data query
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The start value governs everything: a missing or blank start adds nothing, even when a
        ' valid end value is supplied.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' The BETWEEN form needs both ends to parse as dates. An end value that is Nothing,
            ' blank or not a date drops to the single-date branch, so the start is matched for
            ' equality rather than used as an open lower bound.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qCrit.colname = "Creat_DT"
                qCrit.value = CDate(StartValue)
                ' Both ends are stored as given. Nothing checks that the start comes before the
                ' end, and they are never swapped.
                qCrit.Endvalue = CDate(EndValue)
                qCrit.op = DataqueryOps.BETWEEN
                qCrit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qCrit.colname = "Creat_DT"
                qCrit.value = CDate(StartValue)
                qCrit.op = DataqueryOps._Equals
                qCrit.TruncDate = TruncDateField
                qCrit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Creat_DT
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' This builds the criterion directly so that TruncDate can be set. It matches the
                ' single-date branch of SetWhere_Creat_DT_Range when that is called with
                ' TruncDateField True.
                Dim qCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qCrit.colname = "Creat_DT"
                qCrit.value = CDate(value)
                qCrit.op = DataqueryOps._Equals
                qCrit.TruncDate = True
                qCrit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Creat_DT
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        ' The DateTime is not checked, so a default value, DateTime.MinValue, still adds a
        ' criterion.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Creat_DT
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' This method takes no input and always adds the criterion.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Creat_BY
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Creat_BY
    ''' with custom query options
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">E(Equals)|C(Contains)|EW(EndsWith)|SW(StartsWith)|ENC(EqualsNoCase)</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same dispatch as SetWhere_Track_TX: unknown codes add nothing, and an empty or
            ' Nothing option takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Creat_BY
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Mod_DT
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' IsDate and CDate follow the current culture, so the day and month order depends on
            ' the session's settings.
            If IsDate(value) Then
                ' No TruncDate is set here. Use SetWhere_Mod_DT_DateTrunc to compare on the date
                ' alone.
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets a date range Where clause in the data query
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload always passes True for TruncDateField.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Sets a date range Where clause in the data query
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank or missing start adds nothing, whatever the end value is.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Same rule as the Creat_DT range: both ends must be dates for BETWEEN. Otherwise a
            ' valid start alone becomes an equality criterion.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qCrit.colname = "Mod_DT"
                qCrit.value = CDate(StartValue)
                qCrit.Endvalue = CDate(EndValue)
                qCrit.op = DataqueryOps.BETWEEN
                qCrit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qCrit.colname = "Mod_DT"
                qCrit.value = CDate(StartValue)
                qCrit.op = DataqueryOps._Equals
                qCrit.TruncDate = TruncDateField
                qCrit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Mod_DT
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' This builds the criterion directly so that TruncDate can be set to True, as
                ' AddCriteria here is given no such option.
                Dim qCrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qCrit.colname = "Mod_DT"
                qCrit.value = CDate(value)
                qCrit.op = DataqueryOps._Equals
                qCrit.TruncDate = True
                qCrit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Mod_DT
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        ' The DateTime is not checked, so DateTime.MinValue still adds a criterion.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Mod_DT
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        ' This method takes no input and always adds the criterion.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Mod_BY
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Mod_BY
    ''' with custom query options
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">E(Equals)|C(Contains)|EW(EndsWith)|SW(StartsWith)|ENC(EqualsNoCase)</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same dispatch as SetWhere_Track_TX: unknown codes add nothing, and an empty or
            ' Nothing option takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Mod_BY
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Activ_YN
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' A whitespace-only value adds nothing. A padded value such as " Y" is passed with its
        ' space.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Activ_YN
    ''' with custom query options
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">E(Equals)|C(Contains)|EW(EndsWith)|SW(StartsWith)|ENC(EqualsNoCase)</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same dispatch as SetWhere_Track_TX: unknown codes add nothing, and an empty or
            ' Nothing option takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Activ_YN
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Invoice_Web_Link_ID
    ''' </summary>
    Public Sub SetWhere_Invoice_Web_Link_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A zero Invoice_Web_Link_ID adds no criterion.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Invoice_Web_Link_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Invoice_Web_Link_ID
    ''' </summary>
    Public Sub SetWhere_Invoice_Web_Link_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Zero is accepted here, and the raw string is passed.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Invoice_Web_Link_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Invoice_Web_Link_ID
    ''' </summary>
    Public Sub SetWhere_Invoice_Web_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_Web_Link_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Web_Ship_CD
    ''' </summary>
    Public Sub SetWhere_Web_Ship_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Web_Ship_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Ship_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Ship_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Ship_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Web_Ship_CD
    ''' with custom query options
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">E(Equals)|C(Contains)|EW(EndsWith)|SW(StartsWith)|ENC(EqualsNoCase)</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Web_Ship_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same dispatch as SetWhere_Track_TX: unknown codes add nothing, and an empty or
            ' Nothing option takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Ship_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where clause in the data query for the column Web_Ship_CD
    ''' </summary>
    Public Sub SetWhere_Web_Ship_CD_IsNull()
        m_DataQuery.AddCriteria("Web_Ship_CD", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

End Class
