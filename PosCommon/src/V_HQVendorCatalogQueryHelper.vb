''' <summary>
''' Collects filter criteria for a query over vendor catalog rows, with one public method per column
''' and comparison, each working on the m_DataQuery object inherited from GalriVik.BaseQueryHelper.
''' Callers make any number of SetWhere_ calls before the query runs, and the criteria pile up on
''' that shared object in call order. Most methods first test their text input and return without
''' touching the query when it is blank, non-numeric or not a date. Scalar comparisons go through
''' AddCriteria with a type tag of "Decimal", "String" or "DateTime". IN-list, date-range and
''' date-truncation methods instead obtain a criteria object from NewQueryCriteria and fill in its
''' fields one by one.
''' </summary>
Public Class V_HQVendorCatalogQueryHelper
    Inherits GalriVik.BaseQueryHelper
#Region " Where_<col> Methods: Add filter based on a criteria for field <Col> "
    ''' <summary>
    ''' Adds an equality filter on Vendor_Catalog_ID when the text holds a non-zero number. The
    ''' tests run left to right and AndAlso stops at the first failure, so Trim is not reached for
    ''' Nothing, and CDbl is not reached for text IsNumeric rejects. Tracing "42": the text is not
    ''' blank, IsNumeric accepts it, CDbl gives 42, which is not zero, and CDec(42) is passed on
    ''' tagged Decimal. "0" and "0.00" stop at the zero test and add nothing. "abc" stops at
    ''' IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_ID_Equals(ByVal value As String)
        ' CDbl serves only the zero test. Text that IsNumeric accepts but that lies beyond Decimal
        ' range, such as "1E30", passes this line, and CDec then raises an OverflowException.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Vendor_Catalog_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a GreaterThan filter on Vendor_Catalog_ID. This guard has no zero test, so "0" is
    ''' accepted here. The caller's original string, not a converted Decimal, is the value handed to
    ''' AddCriteria, with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Vendor_Catalog_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN-list criterion on Vendor_Catalog_ID. The object comes from NewQueryCriteria on
    ''' the DataQuery member and is filled in afterwards, rather than built through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        ' An empty list skips the block, so no criterion object is created. A list argument of
        ' Nothing throws a NullReferenceException here.
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Vendor_Catalog_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' The list is assigned as given. Its entries are not checked for being numeric or
            ' non-blank, so a list holding "5" and "x" reaches the criterion unchanged.
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Has no input, so each call passes a null test for Vendor_Catalog_ID to AddCriteria; two
    ''' calls pass two identical criteria.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_Catalog_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null counterpart, with the same empty value and Decimal tag as the null test.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_Catalog_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an equality filter on Name_TX. No fifth argument goes to AddCriteria, and that is the
    ''' only difference from SetWhere_Name_TX_EqualsNoCase. Text made only of spaces fails the Trim
    ''' test, but accepted text is passed untrimmed, so " abc " is compared with its spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains filter on Name_TX with True as the fifth AddCriteria argument, the same flag
    ''' that the StartsWith, EndsWith and EqualsNoCase variants pass. The search text is forwarded
    ''' exactly as typed.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Name_TX. It uses the same guard as Contains, so Nothing, "" and "   " all
    ''' add nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Name_TX, flagged True like the other partial matches.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Name_TX that differs from plain Equals only by the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the comparison for Name_TX from a short code: "C" gives Contains, "E" or empty gives
    ''' unflagged Equals, "SW" StartsWith, "EW" EndsWith, and "ENC" flagged Equals. Branches are
    ''' tested top to bottom and the first match wins. A code outside this set, such as "X", adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard comes before the code is read, so a blank value adds nothing whatever
        ' QueryOption holds.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list filter on Name_TX, built the same way as the numeric IN lists. The string entries
    ''' are used as they stand.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Name_TX, added on every call with the String tag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Dept_ID, using the same numeric guard as Vendor_Catalog_ID. "-3" passes, because
    ''' CDbl gives -3, which is not zero. "0" adds no filter.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Dept_ID. Zero and negative text are accepted, and the raw string goes on
    ''' tagged Decimal.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Dept_ID. An empty list creates nothing, and Nothing throws at the Count check.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Dept_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Dept_ID; it takes no input and adds a criterion each call.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Dept_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Dept_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Category_ID. "0.001" is accepted because CDbl gives a non-zero value, and CDec
    ''' keeps the fraction.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Category_ID, without the zero rule of the Equals variant.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Category_ID. The entries are not parsed here.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Category_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Vendor_Category_Name_TX. Blank or Nothing input returns without a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Vendor_Category_Name_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Vendor_Category_Name_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Vendor_Category_Name_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Vendor_Category_Name_TX. It differs from the Equals method above only in
    ''' the trailing True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Vendor_Category_Name_TX with the same code table as Name_TX. "EW" with
    ''' value "Frozen" adds a flagged EndsWith. "ew" matches no branch under the = comparisons used
    ''' here, unless the project's compare option says otherwise.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Vendor_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Vendor_Category_Name_TX, built through NewQueryCriteria with the list assigned as
    ''' given.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Vendor_Category_Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Vendor_Category_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_Category_Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Vendor_Category_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_Category_Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Sub_Category_ID. For "12", IsNumeric and the non-zero test pass, so CDec 12 is
    ''' added. For "  ", the Trim test ends the call.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Sub_Category_ID. The raw text is passed on, so "5" and "5.0" reach
    ''' AddCriteria as different strings.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Sub_Category_ID; an empty list is a no-op.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Sub_Category_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Sub_Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sub_Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Size_TX. Accepted text is forwarded with its surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Size_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Size_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Size_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Size_TX. "C" with value "12" adds a flagged Contains for "12". An
    ''' empty code adds an unflagged Equals.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Size_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Size_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Size_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Ref_Unit_CD, which is treated as a Decimal column despite the CD suffix.
    ''' Non-numeric text such as "EA" fails IsNumeric and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Ref_Unit_CD, with the raw numeric string tagged Decimal.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Ref_Unit_CD. The entries are not checked here against the Decimal column type.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Ref_Unit_CD"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Ref_Unit_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Unit_CD", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Ref_Unit_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Unit_CD", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Mfg_TX.
    ''' </summary>
    Public Sub SetWhere_Mfg_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Mfg_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Mfg_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Mfg_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Mfg_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Mfg_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Mfg_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Mfg_TX.
    ''' </summary>
    Public Sub SetWhere_Mfg_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Mfg_TX. "SW" adds a flagged StartsWith, and a code such as "LIKE"
    ''' falls through every branch.
    ''' </summary>
    Public Sub SetWhere_Mfg_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mfg_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Mfg_TX.
    ''' </summary>
    Public Sub SetWhere_Mfg_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Mfg_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Mfg_TX.
    ''' </summary>
    Public Sub SetWhere_Mfg_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Mfg_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Mfg_TX.
    ''' </summary>
    Public Sub SetWhere_Mfg_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mfg_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Image_Url_TX. The whole stored text has to equal the argument.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Image_Url_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Image_Url_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Image_Url_TX, flagged True. A suffix such as ".png" picks out rows by file
    ''' extension.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Image_Url_TX.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Image_Url_TX with the same five codes. A blank value adds nothing even
    ''' for a valid code.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Image_Url_TX.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Image_Url_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Image_Url_TX.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Image_Url_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Image_Url_TX.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Image_Url_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Creat_BY, flagged True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Creat_BY, flagged True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Creat_BY, flagged True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Creat_BY. "ENC" gives a flagged Equals and "E" an unflagged one.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Creat_BY"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an exact DateTime equality on Creat_DT. IsDate decides which text is accepted, and
    ''' CDate parses it under the current culture, so one string can give different dates under
    ''' different regional settings. No truncation flag is set here, unlike in
    ''' SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Builds a Creat_DT criterion from two strings. A blank or Nothing StartValue adds nothing,
    ''' even when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        Dim qc As GalriVik.DataQueryCriteria
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' If both strings parse, the Between branch runs. If only StartValue parses, including
            ' when EndValue is Nothing or blank, because IsDate returns False for those, the call
            ' falls back to an equality on the start. If StartValue does not parse, nothing is
            ' added.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The two dates are not reordered, so a start later than the end is stored in that
                ' order.
                qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                ' TruncDate carries the caller's flag, which is True when the call comes from the
                ' two-argument overload.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' In this fallback the start date alone becomes an equality test, and DataType is
                ' set explicitly here, which the Between branch does not do.
                qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Creat_DT with TruncDate forced to True, built through NewQueryCriteria instead
    ''' of AddCriteria. Text that IsDate rejects adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        Dim qc As GalriVik.DataQueryCriteria
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            qc = m_DataQuery.NewQueryCriteria()
            qc.colname = "Creat_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime, so there is no parsing or blank check. Passing Nothing gives
    ''' DateTime.MinValue, which VB uses for Nothing in a value type.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' LessThan on Creat_DT. The DateTime is passed as given, with no truncation flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Creat_DT, tagged DateTime.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Mod_BY, flagged True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Mod_BY, flagged True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Mod_BY, flagged True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Mod_BY, following the same first-match order as the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Mod_BY"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime equality on Mod_DT. A time part in the parsed text is kept, because no
    ''' truncation is requested here.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Forwards to the Mod_DT range overload with truncation on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mod_DT range, with the same branching as Creat_DT. Both dates parsing gives Between, only
    ''' the start parsing gives equality on the start, and a blank start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        Dim qc As GalriVik.DataQueryCriteria
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Truncated equality on Mod_DT, created through NewQueryCriteria with TruncDate set to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        Dim qc As GalriVik.DataQueryCriteria
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            qc = m_DataQuery.NewQueryCriteria()
            qc.colname = "Mod_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Mod_DT. It takes a DateTime directly, so there is nothing to validate.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' LessThan on Mod_DT. Calling it together with the GreaterThan method supplies two separate
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Activ_YN, for example "Y". Any non-blank text is accepted, not just
    ''' single letters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Activ_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Activ_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Activ_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Activ_YN. With the True flag, "y" goes through the same path as "Y".
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Activ_YN. "E" with value "N" adds an unflagged Equals for "N".
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Activ_YN. A list of "Y" and "N" becomes one InQuery criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Activ_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on the text column Dept, which is separate from the numeric Dept_ID
    ''' filters.
    ''' </summary>
    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Dept, flagged True.
    ''' </summary>
    Public Sub SetWhere_Dept_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Dept, flagged True.
    ''' </summary>
    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Dept, flagged True.
    ''' </summary>
    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Dept.
    ''' </summary>
    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Dept. A QueryOption of Nothing behaves like empty and gives an
    ''' unflagged Equals.
    ''' </summary>
    Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Dept, with text entries.
    ''' </summary>
    Public Sub SetWhere_Dept_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Dept"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Dept.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNull()
        Me.m_DataQuery.AddCriteria("Dept", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Dept.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNotNull()
        Me.m_DataQuery.AddCriteria("Dept", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on the text column Category, which is separate from Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Category, flagged True.
    ''' </summary>
    Public Sub SetWhere_Category_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Category, flagged True.
    ''' </summary>
    Public Sub SetWhere_Category_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Category, flagged True.
    ''' </summary>
    Public Sub SetWhere_Category_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Category.
    ''' </summary>
    Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Category. "C" with "Dairy" adds a flagged Contains, and "CONTAINS"
    ''' matches none of the branch codes.
    ''' </summary>
    Public Sub SetWhere_Category(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Category.
    ''' </summary>
    Public Sub SetWhere_Category_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Category"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Category.
    ''' </summary>
    Public Sub SetWhere_Category_IsNull()
        Me.m_DataQuery.AddCriteria("Category", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Category.
    ''' </summary>
    Public Sub SetWhere_Category_IsNotNull()
        Me.m_DataQuery.AddCriteria("Category", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Sub_Category text.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Sub_Category, flagged True.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Sub_Category, flagged True.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Sub_Category, flagged True.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Sub_Category.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Sub_Category, with the same five codes and no default for unknown
    ''' ones.
    ''' </summary>
    Public Sub SetWhere_Sub_Category(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Sub_Category.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Sub_Category"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Sub_Category.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_IsNull()
        Me.m_DataQuery.AddCriteria("Sub_Category", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Sub_Category.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sub_Category", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Unit_Name_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Unit_Name_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Unit_Name_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Unit_Name_TX. "SW" with "lb" adds a flagged StartsWith on "lb".
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Unit_Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Unit_Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Unit_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Unit_Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on TransmitToScale_YN, stored as text.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on TransmitToScale_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on TransmitToScale_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on TransmitToScale_YN, flagged True.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on TransmitToScale_YN.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on TransmitToScale_YN. A value of "   " is rejected by the Trim test
    ''' before the code is read.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on TransmitToScale_YN.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "TransmitToScale_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on TransmitToScale_YN.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IsNull()
        Me.m_DataQuery.AddCriteria("TransmitToScale_YN", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on TransmitToScale_YN.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("TransmitToScale_YN", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on PLU_TX. The value is text, so "0042" and "42" are different arguments.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on PLU_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on PLU_TX, flagged True. "004" would select values such as "0042" and "0049".
    ''' </summary>
    Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on PLU_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on PLU_TX.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on PLU_TX with the shared code table.
    ''' </summary>
    Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on PLU_TX. The entries keep any leading zeros because they stay strings.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "PLU_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on PLU_TX.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNull()
        Me.m_DataQuery.AddCriteria("PLU_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on PLU_TX.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("PLU_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Wrapped_Tare_Wght_NR. "0.25" passes and CDec gives 0.25, but "0" adds nothing,
    ''' so a zero tare cannot be matched through this method.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Wrapped_Tare_Wght_NR. "0" is allowed here and is passed as the string "0".
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Wrapped_Tare_Wght_NR.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Wrapped_Tare_Wght_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Wrapped_Tare_Wght_NR.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Wrapped_Tare_Wght_NR.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Unwrapped_Tare_Wght_NR with the non-zero numeric guard. "1.5" gives CDec 1.5.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Unwrapped_Tare_Wght_NR, passing the raw text.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Unwrapped_Tare_Wght_NR.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Unwrapped_Tare_Wght_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Unwrapped_Tare_Wght_NR.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Unwrapped_Tare_Wght_NR.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Ingredients_TX. It requires the whole text to match.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Ingredients_TX, flagged True. A word such as "milk" matches anywhere in the
    ''' text.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Ingredients_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Ingredients_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Ingredients_TX.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Ingredients_TX. "C" is the code for a substring search here.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Ingredients_TX.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Ingredients_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Ingredients_TX.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Ingredients_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Ingredients_TX.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ingredients_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Ingredients_ID. "7" gives CDec 7, while "0" and "seven" add nothing.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Ingredients_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Ingredients_ID.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Ingredients_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Ingredients_ID.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Ingredients_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Ingredients_ID.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Ingredients_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Ingredients_ID.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ingredients_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Shelf_Life_TX. This is a text column, so "10" is compared as text.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Shelf_Life_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Shelf_Life_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Shelf_Life_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Shelf_Life_TX.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Shelf_Life_TX, with the same branch order as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Shelf_Life_TX.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Shelf_Life_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Shelf_Life_TX.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Shelf_Life_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Shelf_Life_TX.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Shelf_Life_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Product_Life_TX.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Product_Life_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Product_Life_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Product_Life_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Product_Life_TX.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Product_Life_TX. "EW" adds a flagged EndsWith.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Product_Life_TX.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Product_Life_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Product_Life_TX.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Product_Life_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Product_Life_TX.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Product_Life_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on UPC_TX. The code is matched as text, so leading zeros count.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on UPC_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on UPC_TX, flagged True. A prefix such as "0123" selects every code beginning
    ''' with those digits.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on UPC_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on UPC_TX. A blank code, or "E", gives an exact unflagged match.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "UPC_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        Me.m_DataQuery.AddCriteria("UPC_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("UPC_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Origin_TX.
    ''' </summary>
    Public Sub SetWhere_Origin_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Origin_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Origin_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Origin_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Origin_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Origin_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Origin_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Origin_TX.
    ''' </summary>
    Public Sub SetWhere_Origin_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Origin_TX with the shared five codes.
    ''' </summary>
    Public Sub SetWhere_Origin_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Origin_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Origin_TX.
    ''' </summary>
    Public Sub SetWhere_Origin_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Origin_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Origin_TX.
    ''' </summary>
    Public Sub SetWhere_Origin_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Origin_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Origin_TX.
    ''' </summary>
    Public Sub SetWhere_Origin_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Origin_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Min_Order_Qty_NR. "6" gives CDec 6, and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Min_Order_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Min_Order_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Min_Order_Qty_NR. "0" is accepted here.
    ''' </summary>
    Public Sub SetWhere_Min_Order_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Min_Order_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Min_Order_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Min_Order_Qty_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Min_Order_Qty_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Min_Order_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Min_Order_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Min_Order_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Min_Order_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Min_Order_Qty_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Min_Order_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Order_Qty_NR with the non-zero guard. "2.5" is accepted as CDec 2.5.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Order_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Order_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Order_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Order_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Order_Qty_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Order_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Order_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Order_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Order_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Case_Qty_NR. "24" passes every test and becomes CDec 24.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Case_Qty_NR. Text such as "12" is forwarded unconverted.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Case_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Case_Qty_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Case_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Case_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Case_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Case_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Price_NR. "3.99" gives CDec 3.99. A zero price cannot be requested, because "0"
    ''' fails the CDbl test.
    ''' </summary>
    Public Sub SetWhere_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Price_NR. "0" is accepted and passed as text.
    ''' </summary>
    Public Sub SetWhere_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Price_NR. The entries are price strings used as given.
    ''' </summary>
    Public Sub SetWhere_Price_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Price_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Price_NR.
    ''' </summary>
    Public Sub SetWhere_Price_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Price_NR.
    ''' </summary>
    Public Sub SetWhere_Price_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Cost_NR with the non-zero guard. "1.20" gives CDec 1.20.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Cost_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on SuggestedMarkup_NR. "0.35" is accepted and "0" is skipped.
    ''' </summary>
    Public Sub SetWhere_SuggestedMarkup_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("SuggestedMarkup_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on SuggestedMarkup_NR.
    ''' </summary>
    Public Sub SetWhere_SuggestedMarkup_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("SuggestedMarkup_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on SuggestedMarkup_NR.
    ''' </summary>
    Public Sub SetWhere_SuggestedMarkup_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "SuggestedMarkup_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on SuggestedMarkup_NR.
    ''' </summary>
    Public Sub SetWhere_SuggestedMarkup_NR_IsNull()
        Me.m_DataQuery.AddCriteria("SuggestedMarkup_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on SuggestedMarkup_NR.
    ''' </summary>
    Public Sub SetWhere_SuggestedMarkup_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("SuggestedMarkup_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on CaseUPC text.
    ''' </summary>
    Public Sub SetWhere_CaseUPC_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on CaseUPC, flagged True.
    ''' </summary>
    Public Sub SetWhere_CaseUPC_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on CaseUPC, flagged True.
    ''' </summary>
    Public Sub SetWhere_CaseUPC_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on CaseUPC, flagged True. The last digits of a code, such as "789", select every
    ''' code ending that way.
    ''' </summary>
    Public Sub SetWhere_CaseUPC_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on CaseUPC.
    ''' </summary>
    Public Sub SetWhere_CaseUPC_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on CaseUPC, with the same code table as UPC_TX.
    ''' </summary>
    Public Sub SetWhere_CaseUPC(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("CaseUPC", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on CaseUPC.
    ''' </summary>
    Public Sub SetWhere_CaseUPC_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "CaseUPC"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on CaseUPC.
    ''' </summary>
    Public Sub SetWhere_CaseUPC_IsNull()
        Me.m_DataQuery.AddCriteria("CaseUPC", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on CaseUPC.
    ''' </summary>
    Public Sub SetWhere_CaseUPC_IsNotNull()
        Me.m_DataQuery.AddCriteria("CaseUPC", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Unit_Price_NR. "0.50" is accepted, since CDbl gives 0.5.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Unit_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Unit_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Unit_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Unit_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Unit_Price_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Unit_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Unit_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Unit_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Unit_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Unit_Cost_NR with the non-zero numeric guard.
    ''' </summary>
    Public Sub SetWhere_Unit_Cost_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Unit_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Unit_Cost_NR. A negative value such as "-1" passes IsNumeric and is
    ''' forwarded.
    ''' </summary>
    Public Sub SetWhere_Unit_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Unit_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Unit_Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Unit_Cost_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Unit_Cost_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Unit_Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Unit_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Unit_Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Unit_Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Unit_Cost_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Unit_Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Vendor_Num_TX. The value is text, so "007" stays distinct from "7".
    ''' </summary>
    Public Sub SetWhere_Vendor_Num_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Vendor_Num_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Num_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Vendor_Num_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Num_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Vendor_Num_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Num_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Vendor_Num_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Num_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Vendor_Num_TX. "SW" with "00" adds a flagged StartsWith on "00".
    ''' </summary>
    Public Sub SetWhere_Vendor_Num_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Vendor_Num_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Vendor_Num_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Num_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Vendor_Num_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Vendor_Num_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Num_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_Num_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Vendor_Num_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Num_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_Num_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Vendor_ID, which is numeric, unlike the text column Vendor_Num_TX. "15" gives
    ''' CDec 15.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Vendor_ID. The entries are strings even though the column is tagged Decimal
    ''' elsewhere.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Vendor_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime equality on Last_Puchase_DT, parsed by CDate after IsDate accepts the text.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Last_Puchase_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Forwards to the Last_Puchase_DT range overload with truncation on.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Last_Puchase_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Range on Last_Puchase_DT. Both dates valid gives Between. A valid start with a missing or
    ''' invalid end gives an equality on the start. A blank start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        Dim qc As GalriVik.DataQueryCriteria
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Last_Puchase_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Last_Puchase_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Truncated equality on Last_Puchase_DT, with TruncDate forced to True and DataType set to
    ''' DateTime.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_DT_DateTrunc(ByVal value As String)
        Dim qc As GalriVik.DataQueryCriteria
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            qc = m_DataQuery.NewQueryCriteria()
            qc.colname = "Last_Puchase_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Last_Puchase_DT, taking an already typed DateTime.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Last_Puchase_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' LessThan on Last_Puchase_DT. Pairing it with GreaterThan gives two separate criteria rather
    ''' than one Between.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Last_Puchase_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Last_Puchase_DT.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Last_Puchase_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Last_Puchase_DT.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Last_Puchase_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Last_Puchase_Qty_NR. "10" gives CDec 10, and "0" is skipped.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Last_Puchase_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Last_Puchase_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Last_Puchase_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Last_Puchase_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_Qty_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Last_Puchase_Qty_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Last_Puchase_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Last_Puchase_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Last_Puchase_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_Qty_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Last_Puchase_Qty_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Last_Puchase_Price_NR with the non-zero guard.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Last_Puchase_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Last_Puchase_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Last_Puchase_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Last_Puchase_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_Price_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Last_Puchase_Price_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Last_Puchase_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_Price_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Last_Puchase_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Last_Puchase_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Last_Puchase_Price_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Last_Puchase_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Prev_Puchase_Price_NR. "4.25" is accepted as CDec 4.25.
    ''' </summary>
    Public Sub SetWhere_Prev_Puchase_Price_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Prev_Puchase_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Prev_Puchase_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Prev_Puchase_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Prev_Puchase_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Prev_Puchase_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Prev_Puchase_Price_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Prev_Puchase_Price_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Prev_Puchase_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Prev_Puchase_Price_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Prev_Puchase_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Prev_Puchase_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Prev_Puchase_Price_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Prev_Puchase_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime equality on Puchase_Price_Start_DT, with no truncation flag.
    ''' </summary>
    Public Sub SetWhere_Puchase_Price_Start_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Puchase_Price_Start_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Forwards to the Puchase_Price_Start_DT range overload with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Puchase_Price_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Puchase_Price_Start_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Range on Puchase_Price_Start_DT, with the same three outcomes as the other date ranges:
    ''' Between, start-only equality, or nothing when the start is blank or unparseable.
    ''' </summary>
    Public Sub SetWhere_Puchase_Price_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        Dim qc As GalriVik.DataQueryCriteria
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Puchase_Price_Start_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                qc = m_DataQuery.NewQueryCriteria
                qc.colname = "Puchase_Price_Start_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Truncated equality on Puchase_Price_Start_DT, built through NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Puchase_Price_Start_DT_DateTrunc(ByVal value As String)
        Dim qc As GalriVik.DataQueryCriteria
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            qc = m_DataQuery.NewQueryCriteria()
            qc.colname = "Puchase_Price_Start_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Puchase_Price_Start_DT. A Nothing argument arrives as DateTime.MinValue.
    ''' </summary>
    Public Sub SetWhere_Puchase_Price_Start_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Puchase_Price_Start_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' LessThan on Puchase_Price_Start_DT.
    ''' </summary>
    Public Sub SetWhere_Puchase_Price_Start_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Puchase_Price_Start_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Puchase_Price_Start_DT.
    ''' </summary>
    Public Sub SetWhere_Puchase_Price_Start_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Puchase_Price_Start_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Puchase_Price_Start_DT.
    ''' </summary>
    Public Sub SetWhere_Puchase_Price_Start_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Puchase_Price_Start_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Last_Freight_Cost_NR. "0" is skipped, so a zero freight cost cannot be matched
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Last_Freight_Cost_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Last_Freight_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Last_Freight_Cost_NR. Here "0" is accepted.
    ''' </summary>
    Public Sub SetWhere_Last_Freight_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Last_Freight_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Last_Freight_Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Last_Freight_Cost_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Last_Freight_Cost_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Last_Freight_Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Last_Freight_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Last_Freight_Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Last_Freight_Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Last_Freight_Cost_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Last_Freight_Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Last_Price_Origin_TX.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Origin_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Last_Price_Origin_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Origin_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Last_Price_Origin_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Origin_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Last_Price_Origin_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Origin_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Last_Price_Origin_TX.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Origin_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Last_Price_Origin_TX with the shared code table.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Origin_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Last_Price_Origin_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Last_Price_Origin_TX.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Origin_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Last_Price_Origin_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Last_Price_Origin_TX.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Origin_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Last_Price_Origin_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Last_Price_Origin_TX.
    ''' </summary>
    Public Sub SetWhere_Last_Price_Origin_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Last_Price_Origin_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Servings_Per_Container_TX. The count is held as text, so "4" and "4.0"
    ''' differ.
    ''' </summary>
    Public Sub SetWhere_Servings_Per_Container_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Servings_Per_Container_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Servings_Per_Container_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Servings_Per_Container_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Servings_Per_Container_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Servings_Per_Container_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Servings_Per_Container_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Servings_Per_Container_TX.
    ''' </summary>
    Public Sub SetWhere_Servings_Per_Container_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Servings_Per_Container_TX.
    ''' </summary>
    Public Sub SetWhere_Servings_Per_Container_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Servings_Per_Container_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Servings_Per_Container_TX.
    ''' </summary>
    Public Sub SetWhere_Servings_Per_Container_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Servings_Per_Container_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Servings_Per_Container_TX.
    ''' </summary>
    Public Sub SetWhere_Servings_Per_Container_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Servings_Per_Container_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Servings_Per_Container_TX.
    ''' </summary>
    Public Sub SetWhere_Servings_Per_Container_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Servings_Per_Container_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Serving_Size_Description_TX.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Description_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Serving_Size_Description_TX, flagged True. A fragment such as "cup" matches
    ''' anywhere in the description.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Description_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Serving_Size_Description_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Description_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Serving_Size_Description_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Description_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Serving_Size_Description_TX.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Description_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Serving_Size_Description_TX. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Description_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Serving_Size_Description_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Serving_Size_Description_TX.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Description_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Serving_Size_Description_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Serving_Size_Description_TX.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Description_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Serving_Size_Description_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Serving_Size_Description_TX.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Description_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Serving_Size_Description_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Item_ID. "1001" gives CDec 1001, while "" and "0" add nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Item_ID. "1000" is forwarded as the string "1000".
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Item_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Parent_Item_ID with the non-zero guard, so "0" cannot serve as a value for this
    ''' filter.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Parent_Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Parent_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Parent_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Parent_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Parent_Item_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Parent_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Parent_Item_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Parent_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Parent_Item_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unflagged equality on Vendor_Category_CD, a text code column.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Vendor_Category_CD, flagged True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Vendor_Category_CD, flagged True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Vendor_Category_CD, flagged True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Vendor_Category_CD.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Vendor_Category_CD. "E" adds an unflagged Equals and "ENC" a flagged
    ''' one.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Vendor_Category_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Vendor_Category_CD.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Vendor_Category_CD"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Vendor_Category_CD.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_Category_CD", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Vendor_Category_CD.
    ''' </summary>
    Public Sub SetWhere_Vendor_Category_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_Category_CD", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Vendor_Catalog_Header_ID. "3" gives CDec 3, and non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_Header_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Vendor_Catalog_Header_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_Header_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Vendor_Catalog_Header_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_Header_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Vendor_Catalog_Header_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Vendor_Catalog_Header_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_Header_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Vendor_Catalog_Header_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_Header_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Store_Catalog_ID with the same non-zero numeric guard. "8" is accepted and "0.0"
    ''' is skipped.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Store_Catalog_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Store_Catalog_ID, passing the caller's text tagged Decimal.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Store_Catalog_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list on Store_Catalog_ID. An empty list creates no criterion, and Nothing throws at the
    ''' Count check.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        Dim qc As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Store_Catalog_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Store_Catalog_ID.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Store_Catalog_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Store_Catalog_ID.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Store_Catalog_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


End Class
