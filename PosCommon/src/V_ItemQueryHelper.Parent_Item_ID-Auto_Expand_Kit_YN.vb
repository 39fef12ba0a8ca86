' Adds WHERE-style filter criteria for three item columns to the shared m_DataQuery inherited from
' BaseQueryHelper: Parent_Item_ID is sent as "Decimal", and the two _YN flag columns are sent as
' "String". Each call adds at most one criterion, and criteria pile up on the same query, so a
' caller can combine several filters before the query runs. Blank, whitespace-only or Nothing
' input adds no criterion, so raw form input can be passed straight in. The IsNull and IsNotNull
' methods take no input and add their criterion on every call.
Imports GalriVik

Partial Public Class V_ItemQueryHelper
    Inherits BaseQueryHelper

#Region "Query Where Condition Methods"


#Region "          Parent_Item_ID          "
    ''' <summary>
    ''' Only non-blank text that passes IsNumeric is used, and it is converted with CDec before
    ''' being handed over. For example, "12" adds Parent_Item_ID = 12, while "abc" or "   " adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' A zero value counts as no filter: "0" or "0.00" gives CDbl 0, so no criterion is
            ' added.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Parent_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, this passes the original text without converting it and does not skip zero,
    ''' so "0" adds Parent_Item_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Parent_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Works through NewQueryCriteria instead of AddCriteria, setting the column, the InQuery
    ''' operator and the caller's own list object. An empty list sets nothing. Count is read before
    ''' anything else, so values must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Parent_Item_ID"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No value applies to a null test, so String.Empty fills the value argument. The "Decimal"
    ''' type label still matches the other Parent_Item_ID criteria.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Parent_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "          Show_Description_On_Invoice_YN          "
    ''' <summary>
    ''' The blank check trims the value, but the value is passed on untrimmed, so " Y" is sent with
    ''' its leading space.
    ''' </summary>
    Public Sub SetWhere_Show_Description_On_Invoice_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass a trailing True argument that plain Equals leaves
    ''' out.
    ''' </summary>
    Public Sub SetWhere_Show_Description_On_Invoice_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Show_Description_On_Invoice_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Show_Description_On_Invoice_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as the Equals method. The only difference is the trailing
    ''' True argument.
    ''' </summary>
    Public Sub SetWhere_Show_Description_On_Invoice_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' QueryOption selects the operator: "C" for Contains, "E" for Equals, "SW" for StartsWith,
    ''' "EW" for EndsWith, "ENC" for Equals with True. An empty option matches the "E" branch first,
    ''' so it gives plain Equals. An unlisted code such as "X" adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Show_Description_On_Invoice_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the Parent_Item_ID list method. The list's strings become the InQuery values
    ''' for this column, with no blank or numeric check.
    ''' </summary>
    Public Sub SetWhere_Show_Description_On_Invoice_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Show_Description_On_Invoice_YN"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' String.Empty fills the unused value argument. Repeated calls add repeated criteria.
    ''' </summary>
    Public Sub SetWhere_Show_Description_On_Invoice_YN_IsNull()
        m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Show_Description_On_Invoice_YN_IsNotNull()
        m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "          Auto_Expand_Kit_YN          "
    ''' <summary>
    ''' The Auto_Expand_Kit_YN methods follow the Show_Description_On_Invoice_YN methods one for
    ''' one, differing only in the column name.
    ''' </summary>
    Public Sub SetWhere_Auto_Expand_Kit_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Auto_Expand_Kit_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Auto_Expand_Kit_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Auto_Expand_Kit_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Auto_Expand_Kit_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Auto_Expand_Kit_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Auto_Expand_Kit_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Auto_Expand_Kit_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Auto_Expand_Kit_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Auto_Expand_Kit_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatch works as for Show_Description_On_Invoice_YN. For example, value "Y" with option
    ''' "SW" adds StartsWith "Y" with True, and value "Y" with option "" adds plain Equals "Y".
    ''' </summary>
    Public Sub SetWhere_Auto_Expand_Kit_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Auto_Expand_Kit_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Auto_Expand_Kit_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Auto_Expand_Kit_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Auto_Expand_Kit_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Auto_Expand_Kit_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list leaves the new criteria object with no column or operator set by this method.
    ''' </summary>
    Public Sub SetWhere_Auto_Expand_Kit_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dqc.colname = "Auto_Expand_Kit_YN"
            dqc.op = DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input, so each call adds a criterion with String.Empty as the value.
    ''' </summary>
    Public Sub SetWhere_Auto_Expand_Kit_YN_IsNull()
        m_DataQuery.AddCriteria("Auto_Expand_Kit_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Auto_Expand_Kit_YN_IsNotNull()
        m_DataQuery.AddCriteria("Auto_Expand_Kit_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region

End Class
