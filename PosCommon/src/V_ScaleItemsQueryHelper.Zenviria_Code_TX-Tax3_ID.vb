' Builds WHERE-clause filters for the V_ScaleItems query one column at a time, and each method
' names its column and operator in its own name. Each text and numeric setter checks its input
' and, if it passes, hands column name, value, a type label ("String" or "Decimal") and an
' operator to m_DataQuery.AddCriteria. The null-test setters call AddCriteria with no check at
' all. Setters write to the same m_DataQuery the helper holds, so a caller builds a compound
' filter by calling several setters before the query runs. Text columns mostly get exact,
' contains, starts-with, ends-with and no-case variants plus a code-driven dispatcher, while the
' ID columns get equals and greater-than tests on numeric strings.
Imports GalriVik
Partial Public Class V_ScaleItemsQueryHelper
    Inherits BaseQueryHelper


#Region "Where"

#Region "Zenviria_Code_TX"
    ''' <summary>
    ''' Prepares an in-list criterion for Zenviria_Code_TX: a fresh DataQueryCriteria from
    ''' DataQuery.NewQueryCriteria gets the column name, the InQuery operator and the caller's list
    ''' as its static values.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list builds nothing. There is no Nothing check, so a list passed as Nothing
        ' raises NullReferenceException at .Count.
        If values.Count > 0 Then
            Dim InQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            InQC.colname = "Zenviria_Code_TX"
            InQC.op = DataqueryOps.InQuery
            InQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The value is String.Empty because a null test has no operand, and the "String" label still
    ''' goes with it. There is no guard, so every call reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX_IsNull()
        m_DataQuery.AddCriteria("Zenviria_Code_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Same shape as the IsNull setter above, differing only in the ISNOTNULL operator.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX_IsNotNull()
        m_DataQuery.AddCriteria("Zenviria_Code_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region


#Region "Discontinued_YN"
    ''' <summary>
    ''' Nothing, "" and whitespace-only input such as "   " add no criterion, so a blank search
    ''' field leaves Discontinued_YN unfiltered. The value itself is passed untrimmed, so " Y" is
    ''' compared with its leading space.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and the no-case equals all pass a trailing True to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This call differs from the Equals setter above only by the trailing True argument; the
    ''' column, value, type label and operator are the same.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from a short code: "C" contains, "E" or empty equals, "SW" starts with,
    ''' "EW" ends with, "ENC" equals with the True flag. The branches are tested top to bottom and
    ''' the first match wins.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)
        ' The blank-value guard runs before the code is read, so ("", "C") adds nothing whatever
        ' the option.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' An unrecognised code such as "X" falls through every branch, so nothing is added
            ' even though the value passed the guard.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same in-list preparation as for Zenviria_Code_TX: an empty list does nothing and a Nothing
    ''' list raises at .Count.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim InQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            InQC.colname = "Discontinued_YN"
            InQC.op = DataqueryOps.InQuery
            InQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unguarded null test on Discontinued_YN, with String.Empty standing as the operand.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IsNull()
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Discontinued_YN_IsNotNull()
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region


#Region "TransmitToScale_YN"
    ''' <summary>
    ''' Same blank guard as the other text setters. "N" passes and is sent as "N", while "  " is
    ''' dropped before AddCriteria.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match with the True flag, so "Y" would be sent with the Contains operator rather
    ''' than as an exact value.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_TransmitToScale_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_TransmitToScale_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Worked cases: ("Y", "E") and ("Y", "") both produce _Equals without the flag, ("Y", "SW")
    ''' produces StartsWith with True, and ("Y", "ENC") produces _Equals with True.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the in-list criterion for TransmitToScale_YN from the caller's list when it has at
    ''' least one entry.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim InQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            InQC.colname = "TransmitToScale_YN"
            InQC.op = DataqueryOps.InQuery
            InQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Called without arguments, so it can't be skipped by input: each call goes to AddCriteria
    ''' with the ISNULL operator.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IsNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_TransmitToScale_YN_IsNotNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region


#Region "CalculateQtyFromPrice_YN"
    ''' <summary>
    ''' Exact match on CalculateQtyFromPrice_YN once the value has non-blank content.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_CalculateQtyFromPrice_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_CalculateQtyFromPrice_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with match with the trailing True flag. A whitespace-only value is rejected by the
    ''' guard, but a value such as "Y " keeps its trailing space when passed on.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatcher as the other text columns. For example, ("Y", "EW") adds EndsWith with True,
    ''' and ("Y", "ew") matches no branch because the codes are compared as written.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prepares the in-list criterion for CalculateQtyFromPrice_YN. A list with one entry is enough
    ''' to pass the guard.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim InQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            InQC.colname = "CalculateQtyFromPrice_YN"
            InQC.op = DataqueryOps.InQuery
            InQC.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNull()
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Unguarded not-null test; the "String" type label is passed even though no value is compared.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNotNull()
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region


#Region "SendSpecialPrices_YN"
    ''' <summary>
    ''' Exact match on SendSpecialPrices_YN. Nothing short-circuits through AndAlso before
    ''' value.Trim() runs, so it can't raise here.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for SendSpecialPrices_YN: ("Y", "C") adds Contains with the True flag, and ("Y",
    ''' Nothing) adds plain _Equals.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the SendSpecialPrices_YN in-list criterion. The caller's List object itself is
    ''' assigned to StaticInValues, so later changes the caller makes to that list are visible
    ''' through it.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim InQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            InQC.colname = "SendSpecialPrices_YN"
            InQC.op = DataqueryOps.InQuery
            InQC.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_IsNotNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region


#Region "Custom"
    ''' <summary>
    ''' Exact match on the column named Custom, with the same blank-input guard as the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Custom_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Custom_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Custom_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Custom_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Custom_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Custom, following the same branch order; the blank-value guard comes first,
    ''' then the code check.
    ''' </summary>
    Public Sub SetWhere_Custom(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' In-list preparation for Custom; an empty list produces no criteria object.
    ''' </summary>
    Public Sub SetWhere_Custom_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim InQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            InQC.colname = "Custom"
            InQC.op = DataqueryOps.InQuery
            InQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Custom with String.Empty as the operand; there is no guard.
    ''' </summary>
    Public Sub SetWhere_Custom_IsNull()
        m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Custom_IsNotNull()
        m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region


#Region "Unit_Name_TX"
    ''' <summary>
    ''' Exact match on Unit_Name_TX without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals with the True flag, the same call the dispatcher makes for "ENC".
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Unit_Name_TX: ("kg", "SW") adds StartsWith with True, and ("kg", "") adds
    ''' _Equals without it.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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
    ''' Prepares the in-list criterion on Unit_Name_TX from a non-empty list.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim InQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            InQC.colname = "Unit_Name_TX"
            InQC.op = DataqueryOps.InQuery
            InQC.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Unit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Unguarded not-null test on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region


#Region "Deposit_Item_ID"
    ''' <summary>
    ''' Numeric equals needs non-blank, IsNumeric and non-zero input. "0" or "0.00" adds nothing,
    ''' "abc" stops at IsNumeric before CDbl can throw, and "15" is converted with CDec and sent as
    ''' Decimal 15.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Here the value goes through CDec, unlike the GreaterThan setter below, which passes
            ' the original string.
            m_DataQuery.AddCriteria("Deposit_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed here, so "0" adds a greater-than-zero criterion. The string is passed as
    ''' typed, with the "Decimal" label, and isn't converted first.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Deposit_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds the in-list criterion for Deposit_Item_ID from strings. The entries aren't checked
    ''' with IsNumeric the way the single-value setters are.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim InQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            InQC.colname = "Deposit_Item_ID"
            InQC.op = DataqueryOps.InQuery
            InQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on a Decimal-labelled column; the operand is still String.Empty because no value
    ''' is compared.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Deposit_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region


#Region "Tax1_ID"
    ''' <summary>
    ''' Same rule as Deposit_Item_ID: "7" is converted to Decimal 7 and added as equals, while "0"
    ''' and "-0" compare as zero through CDbl and are skipped.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Tax1_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Tax1_ID. Any IsNumeric string, zero and negatives included, is
    ''' forwarded unchanged.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' In-list preparation for Tax1_ID; an empty list does nothing.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim InQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            InQC.colname = "Tax1_ID"
            InQC.op = DataqueryOps.InQuery
            InQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unguarded null test on Tax1_ID with the "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_IsNull()
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Tax1_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region


#Region "Tax2_ID"
    ''' <summary>
    ''' Equals on Tax2_ID is skipped for zero, so "0" can't be used to select rows whose Tax2_ID is
    ''' zero.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Tax2_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Tax2_ID greater-than: "3" adds Tax2_ID &gt; "3" with the "Decimal" label, and "x3" fails
    ''' IsNumeric and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds the Tax2_ID in-list criterion whenever the list has entries.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim InQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            InQC.colname = "Tax2_ID"
            InQC.op = DataqueryOps.InQuery
            InQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Tax2_ID; the String.Empty operand is passed with the "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_IsNull()
        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Tax2_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region


#Region "Tax3_ID"
    ''' <summary>
    ''' Tax3_ID equals follows the same non-blank, numeric and non-zero checks, converting with CDec
    ''' before AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Tax3_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Tax3_ID greater-than keeps zero and passes the string unconverted.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Prepares the Tax3_ID in-list criterion from a non-empty list; a Nothing list raises at
    ''' .Count.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim InQC As DataQueryCriteria = DataQuery.NewQueryCriteria()
            InQC.colname = "Tax3_ID"
            InQC.op = DataqueryOps.InQuery
            InQC.StaticInValues = values
        End If
    End Sub

#End Region
#End Region


End Class
