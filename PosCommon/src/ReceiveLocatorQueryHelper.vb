' Builds up search filters for receive records by appending criteria to the inherited m_DataQuery
' object, one criterion per call. Each SetWhere method is bound to one column name and one data
' type tag, "String" or "Decimal". Before adding anything, the methods check the input, so a blank
' or unusable value adds no criterion. The exception is the IsNull methods, which always add one.
' Callers can make several calls to stack criteria on different columns, or on the same column,
' onto the shared query.
Imports GalriVik

Public Class ReceiveLocatorQueryHelper
    Inherits BaseQueryHelper
#Region "Where"
    ''' <summary>
    ''' A value that is Nothing, empty or only whitespace adds no criterion. The value is checked
    ''' trimmed but passed on untrimmed, so " ab " is searched with its spaces.
    ''' </summary>
    Public Sub SetWhere_Receive_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Receive_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The pattern methods (Contains, StartsWith, EndsWith) all pass True as the last AddCriteria
    ''' argument, as EqualsNoCase does.
    ''' </summary>
    Public Sub SetWhere_Receive_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Receive_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Receive_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Receive_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Receive_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Receive_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Receive_Name_TX_Equals only by the trailing True passed to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Receive_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Receive_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a short code: "C" for Contains, "E" or empty for Equals, "SW" for
    ''' StartsWith, "EW" for EndsWith, and "ENC" for Equals with the True flag. For example, ("abc",
    ''' "SW") adds a StartsWith criterion. Any other code, such as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Receive_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Receive_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Receive_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Receive_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Receive_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Receive_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' No input check here: every call adds an IsNull criterion, with String.Empty passed as the
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Receive_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Receive_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Zero counts as no filter here. "0" or "0.00" gives CDbl 0 and adds nothing, while "12.5"
    ''' adds Equals with Decimal 12.5. Text that fails IsNumeric is skipped, so the CType conversion
    ''' only runs on numeric input.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Inventory_Receive_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, zero is accepted, so "0" adds a GreaterThan 0 criterion. The value goes to
    ''' AddCriteria as the original string, still tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory_Receive_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Inventory_Receive_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same rules as Inventory_Receive_ID: blank, non-numeric and zero values add nothing, and
    ''' other values are converted to Decimal.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Vendor_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero passes this check, and the text is passed through unconverted.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Status code values are matched as given. Only null or whitespace-only input is rejected.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Receive_Sts_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Receive_Sts_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Receive_Sts_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Receive_Sts_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes and branches as SetWhere_Receive_Name_TX, applied to
    ''' Ref_Receive_Sts_CD. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Added unconditionally on every call.
    ''' </summary>
    Public Sub SetWhere_Ref_Receive_Sts_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Receive_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' An available quantity of zero cannot be filtered with Equals, because a value of 0 is
    ''' skipped like blank input.
    ''' </summary>
    Public Sub SetWhere_AvailableInvoiceQty_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("AvailableInvoiceQty", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Matching zero itself is not possible here, but "0" does add GreaterThan 0, which selects
    ''' rows with a positive quantity.
    ''' </summary>
    Public Sub SetWhere_AvailableInvoiceQty_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("AvailableInvoiceQty", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds the IsNull test on AvailableInvoiceQty with no input and no check.
    ''' </summary>
    Public Sub SetWhere_AvailableInvoiceQty_IsNull()
        m_DataQuery.AddCriteria("AvailableInvoiceQty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

End Class
