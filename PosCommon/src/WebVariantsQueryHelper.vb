' Builds WHERE filters for a query over web variant rows. Each public method takes raw text, a
' list or a Date from a caller, checks it, and hands one criterion for one column to the
' m_DataQuery object inherited from BaseQueryHelper. It does this either through AddCriteria or by
' filling in a DataQueryCriteria obtained from NewQueryCriteria. Numeric ID and order columns are
' tagged "Decimal", text columns "String", and the two audit date columns "DateTime". Null, empty
' or whitespace-only input makes the text-taking methods return without adding anything, so a
' caller can pass every search field straight through and only the filled ones narrow the result.
Imports GalriVik

''' <summary>
''' Holds no fields of its own. Every method writes into m_DataQuery or a criteria object taken from
''' NewQueryCriteria, so a caller makes several SetWhere calls on one instance and the filters pile
''' up there. No method here removes or replaces an earlier criterion.
''' </summary>
Public Class WebVariantsQueryHelper
Inherits BaseQueryHelper

#Region "Methods"
#Region "WHERE"
#Region "COLUMN Web_Variant_ID"
#Region "EQUAL"
     ''' <summary>
     ''' Adds an exact-match filter on Web_Variant_ID from text, but only for a non-zero number.
     ''' Null, blank, non-numeric or zero input adds nothing, so zero acts as "no filter". Example:
     ''' "42" passes every test and adds Web_Variant_ID = 42D, while "0" and "0.00" both give CDbl 0
     ''' and are skipped.
     ''' </summary>
     Sub SetWhere_Web_Variant_ID_Equals(ByVal value As String)
        ' This test has to come before the Trim call below, because Trim on Nothing would throw a
        ' NullReferenceException.
        If (value Is Nothing) Then
            Exit Sub
        End If
        ' Whitespace-only text counts as empty. IsNumeric and CDec still see the untrimmed string,
        ' not the trimmed one.
        If Not String.IsNullOrEmpty(value.Trim()) Then
            ' Guards the conversions below: non-numeric text such as "abc" would make CDbl throw
            ' an InvalidCastException, so it is dropped here instead.
            If IsNumeric(value) Then
                ' The zero test is done on a Double, so "-0", "0.0" and "0" are all treated as
                ' zero and skipped.
                If Not CDbl(value) = 0 Then
                    ' CDec turns the text into a Decimal to match the "Decimal" tag. A numeric
                    ' string whose value lies beyond the Decimal range passes IsNumeric and the
                    ' zero test, but makes CDec throw an OverflowException.
                    m_DataQuery.AddCriteria("Web_Variant_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End If

    End Sub
#End Region
#Region "GREATERTHAN"
     ''' <summary>
     ''' Adds a greater-than filter on Web_Variant_ID. Unlike the equality filter, zero is allowed,
     ''' so "0" adds Web_Variant_ID &gt; 0. The value reaches AddCriteria as the caller's string,
     ''' with only the "Decimal" tag describing it: "5.50" stays "5.50" rather than becoming 5.5D.
     ''' </summary>
     Sub SetWhere_Web_Variant_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            ' Non-numeric text is dropped silently rather than raising an error, so a mistyped
            ' bound simply leaves the column unfiltered.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Web_Variant_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If


    End Sub
#End Region
#Region "IN LIST"
     ''' <summary>
     ''' Builds an IN filter on Web_Variant_ID by filling a criteria object from
     ''' DataQuery.NewQueryCriteria rather than calling AddCriteria. The list entries are neither
     ''' checked nor converted, and an empty list adds nothing. Unlike the single-value methods
     ''' there is no Nothing check, so a Nothing list makes values.Count throw a
     ''' NullReferenceException.
     ''' </summary>
     Sub SetWhere_Web_Variant_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            ' No DataType is set on this criterion, whereas the AddCriteria calls for the same
            ' column pass "Decimal".
            Dim cri As DataQueryCriteria = DataQuery.NewQueryCriteria
            cri.colname = "Web_Variant_ID"
            cri.op = DataqueryOps.InQuery
            cri.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Adds a filter for rows whose Web_Variant_ID is null. String.Empty only fills the value slot
     ''' of AddCriteria; no caller value is involved.
     ''' </summary>
     Sub SetWhere_Web_Variant_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Variant_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Adds a filter for rows whose Web_Variant_ID holds a value, using the same String.Empty
     ''' placeholder as the IsNull filter.
     ''' </summary>
     Sub SetWhere_Web_Variant_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Variant_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub
#End Region
#End Region
#Region "COLUMN Web_Variant_Parent_Item_ID"
#Region "EQUAL"
     ''' <summary>
     ''' Same rules as the Web_Variant_ID equality filter: zero, blank, Nothing or non-numeric text
     ''' adds nothing, and "7" adds Web_Variant_Parent_Item_ID = 7D.
     ''' </summary>
     Sub SetWhere_Web_Variant_Parent_Item_ID_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                ' Because zero is skipped, this method can never select rows whose parent item ID
                ' is 0. The greater-than and IN list methods both accept "0".
                If Not CDbl(value) = 0 Then
                    m_DataQuery.AddCriteria("Web_Variant_Parent_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End If

    End Sub
#End Region
#Region "GREATERTHAN"
     ''' <summary>
     ''' Greater-than filter on the parent item ID. The numeric text is passed on as the caller
     ''' wrote it, with no zero test and no Decimal conversion.
     ''' </summary>
     Sub SetWhere_Web_Variant_Parent_Item_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Web_Variant_Parent_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If


    End Sub
#End Region
#Region "IN LIST"
     ''' <summary>
     ''' IN filter on the parent item ID, built the same way as the Web_Variant_ID list filter, with
     ''' the values left as strings and an empty list ignored.
     ''' </summary>
     Sub SetWhere_Web_Variant_Parent_Item_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cri As DataQueryCriteria = DataQuery.NewQueryCriteria
            cri.colname = "Web_Variant_Parent_Item_ID"
            cri.op = DataqueryOps.InQuery
            cri.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on the parent item ID. It always adds a criterion, because there is no input to
     ''' validate.
     ''' </summary>
     Sub SetWhere_Web_Variant_Parent_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Variant_Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on the parent item ID, with String.Empty as the unused value.
     ''' </summary>
     Sub SetWhere_Web_Variant_Parent_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Variant_Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub
#End Region
#End Region
#Region "COLUMN Ref_Variant_Type_CD"
#Region "EQUAL"
     ''' <summary>
     ''' Adds an exact-match text filter on Ref_Variant_Type_CD. Text columns get no type or zero
     ''' check, so any non-blank string, including "0", is passed on.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Type_CD_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            ' The original string is passed, not the trimmed one, so "AB " and "AB" produce
            ' different criteria values.
            m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps._Equals)
        End If

    End Sub
#End Region
#Region "CONTAINS"
     ''' <summary>
     ''' Adds a substring filter. The trailing True goes with every CONTAINS, Startswith and
     ''' EndsWith call in this class and with the EqualsNoCase variants, but never with the plain
     ''' Equals calls.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Type_CD_Contains(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If

    End Sub
#End Region
#Region "STARTSWITH"
     ''' <summary>
     ''' Prefix filter on Ref_Variant_Type_CD. It follows the same null and blank rules as the other
     ''' text filters and also passes the trailing True.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Type_CD_StartsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub
#End Region
#Region "ENDSWITH"
     ''' <summary>
     ''' Suffix filter on Ref_Variant_Type_CD. Blank or Nothing input adds nothing.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Type_CD_EndsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
#End Region
#Region "NOCASE"
     ''' <summary>
     ''' Differs from SetWhere_Ref_Variant_Type_CD_Equals only by the trailing True argument. Both
     ''' use DataqueryOps._Equals.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Type_CD_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            ' This _Equals-with-True pairing is the same one the QueryOption method below chooses
            ' for the "ENC" code.
            m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
#End Region
#Region "QueryOption"
     ''' <summary>
     ''' Chooses the match kind from a short option code: "C" contains, "E" or empty exact, "SW"
     ''' starts with, "EW" ends with, "ENC" exact with the extra True. Under the default Option
     ''' Compare Binary the codes are case-sensitive, so "sw" or an unknown code such as "X" matches
     ''' no branch and adds nothing. Example: ("RED", "SW") skips the first two tests and adds a
     ''' Startswith criterion on "RED".
     ''' </summary>
     Sub SetWhere_Ref_Variant_Type_CD(ByVal value As String, QueryOption As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.CONTAINS, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Reached for "E", an empty option or Nothing, since VB string equality treats
                ' Nothing as empty. This plain exact match is therefore what a caller gets when it
                ' names no option.
                m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" arrives here, because an empty or Nothing option has already been
                ' matched by the "E" test above.
                m_DataQuery.AddCriteria("Ref_Variant_Type_CD", value, "String", DataqueryOps._Equals, True)

            End If
        End If

    End Sub
#End Region
#Region "IN LIST"
     ''' <summary>
     ''' IN filter on the type code. The list is attached as given, with no trimming or blank
     ''' removal per entry.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Type_CD_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cri As DataQueryCriteria = DataQuery.NewQueryCriteria
            cri.colname = "Ref_Variant_Type_CD"
            cri.op = DataqueryOps.InQuery
            cri.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on Ref_Variant_Type_CD, tagged "String" like the other filters on this column.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Variant_Type_CD", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on Ref_Variant_Type_CD.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Variant_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region
#End Region
#Region "COLUMN Web_Variant_Image_ID"
#Region "EQUAL"
     ''' <summary>
     ''' Exact-match filter on Web_Variant_Image_ID with the same non-zero numeric rule as the other
     ''' ID columns. Example: "3" adds 3D, while "0" or "x" adds nothing.
     ''' </summary>
     Sub SetWhere_Web_Variant_Image_ID_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                ' A zero image ID is read as "no filter", so rows with image ID 0 can only be
                ' reached through the greater-than or IN list methods.
                If Not CDbl(value) = 0 Then
                    m_DataQuery.AddCriteria("Web_Variant_Image_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End If

    End Sub
#End Region
#Region "GREATERTHAN"
     ''' <summary>
     ''' Greater-than filter on the image ID. Zero is allowed, and the text is passed without
     ''' conversion.
     ''' </summary>
     Sub SetWhere_Web_Variant_Image_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Web_Variant_Image_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If


    End Sub
#End Region
#Region "IN LIST"
     ''' <summary>
     ''' IN filter on the image ID. Entries are not checked for being numeric, unlike the
     ''' single-value methods.
     ''' </summary>
     Sub SetWhere_Web_Variant_Image_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cri As DataQueryCriteria = DataQuery.NewQueryCriteria
            cri.colname = "Web_Variant_Image_ID"
            cri.op = DataqueryOps.InQuery
            cri.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on Web_Variant_Image_ID.
     ''' </summary>
     Sub SetWhere_Web_Variant_Image_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Variant_Image_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on Web_Variant_Image_ID.
     ''' </summary>
     Sub SetWhere_Web_Variant_Image_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Variant_Image_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub
#End Region
#End Region
#Region "COLUMN Web_Variant_Option_TX"
#Region "EQUAL"
     ''' <summary>
     ''' Exact-match text filter on Web_Variant_Option_TX, without the trailing True that
     ''' EqualsNoCase passes. Blank input adds nothing, so no call to this method can search for an
     ''' empty option text; use IsNull for missing values.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option_TX_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub
#End Region
#Region "CONTAINS"
     ''' <summary>
     ''' Substring filter on the option text, passing the trailing True.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option_TX_Contains(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If

    End Sub
#End Region
#Region "STARTSWITH"
     ''' <summary>
     ''' Prefix filter on the option text. Leading spaces in the value are kept, because only the
     ''' blank test trims.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option_TX_StartsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub
#End Region
#Region "ENDSWITH"
     ''' <summary>
     ''' Suffix filter on the option text, with the same Nothing and blank guards.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option_TX_EndsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
#End Region
#Region "NOCASE"
     ''' <summary>
     ''' Exact match on the option text that differs from the Equals method only in the trailing
     ''' True.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option_TX_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
#End Region
#Region "QueryOption"
     ''' <summary>
     ''' Dispatches on the option code exactly as the Ref_Variant_Type_CD version does. Example:
     ''' ("Large", "C") adds CONTAINS "Large", while ("Large", "c") adds nothing. The value is
     ''' checked for blank before the code, so a blank value with any code adds nothing.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option_TX(ByVal value As String, QueryOption As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps.CONTAINS, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Variant_Option_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If

    End Sub
#End Region
#Region "IN LIST"
     ''' <summary>
     ''' IN filter on the option text, built from NewQueryCriteria with no data type set. A Nothing
     ''' list throws on Count.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cri As DataQueryCriteria = DataQuery.NewQueryCriteria
            cri.colname = "Web_Variant_Option_TX"
            cri.op = DataqueryOps.InQuery
            cri.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on Web_Variant_Option_TX.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option_TX_IsNull()
        m_DataQuery.AddCriteria("Web_Variant_Option_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on Web_Variant_Option_TX.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option_TX_IsNotNull()
        m_DataQuery.AddCriteria("Web_Variant_Option_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region
#End Region
#Region "COLUMN Web_Variant_Order_NR"
#Region "EQUAL"
     ''' <summary>
     ''' Exact-match filter on Web_Variant_Order_NR. Zero means "no filter", and fractional text
     ''' such as "2.5" is kept as 2.5D rather than rounded.
     ''' </summary>
     Sub SetWhere_Web_Variant_Order_NR_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                ' Because of this test, an order number of exactly 0 cannot be selected here, even
                ' though it is a valid number.
                If Not CDbl(value) = 0 Then
                    m_DataQuery.AddCriteria("Web_Variant_Order_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End If

    End Sub
#End Region
#Region "GREATERTHAN"
     ''' <summary>
     ''' Greater-than filter on the order number. "0" is accepted and adds Web_Variant_Order_NR &gt;
     ''' 0 with the value still a string.
     ''' </summary>
     Sub SetWhere_Web_Variant_Order_NR_GreaterThan(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Web_Variant_Order_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If


    End Sub
#End Region
#Region "IN LIST"
     ''' <summary>
     ''' IN filter on the order number with the entries left as strings.
     ''' </summary>
     Sub SetWhere_Web_Variant_Order_NR_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cri As DataQueryCriteria = DataQuery.NewQueryCriteria
            cri.colname = "Web_Variant_Order_NR"
            cri.op = DataqueryOps.InQuery
            cri.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on Web_Variant_Order_NR.
     ''' </summary>
     Sub SetWhere_Web_Variant_Order_NR_IsNull()
        m_DataQuery.AddCriteria("Web_Variant_Order_NR", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on Web_Variant_Order_NR.
     ''' </summary>
     Sub SetWhere_Web_Variant_Order_NR_IsNotNull()
        m_DataQuery.AddCriteria("Web_Variant_Order_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub
#End Region
#End Region
#Region "COLUMN Creat_DT"
#Region "EQUALS"
    ''' <summary>
    ''' Adds an exact date filter on Creat_DT. IsDate and CDate read the text using the current
    ''' culture, so the same string can parse differently under different regional settings. Text
    ''' that is not a date adds nothing, and no TruncDate flag is set, unlike the DateTrunc and
    ''' Range methods.
    ''' </summary>
    Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
#End Region
#Region "BETWEEN"
     ''' <summary>
     ''' Two-argument form that passes True for TruncDateField, so callers that omit the flag get
     ''' TruncDate set to True.
     ''' </summary>
     Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
     ''' <summary>
     ''' Chooses between a BETWEEN criterion and a single-date equality. If both dates parse, it
     ''' adds BETWEEN start and end. If only the start parses, because the end is missing or
     ''' invalid, it falls back to _Equals on the start. If the start is invalid or blank, it adds
     ''' nothing, whatever the end holds. EndValue needs no Nothing check, because IsDate(Nothing)
     ''' returns False.
     ''' </summary>
     Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (StartValue Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' The start and end are not compared, so a start later than the end is passed on in
            ' the order given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                '' this code builds data query criteria for the range
                Dim cri As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                cri.colname = "Creat_DT"
                ' CDate cannot fail here, because IsDate has just accepted the same text under the
                ' same culture.
                cri.value = CDate(StartValue)
                cri.Endvalue = CDate(EndValue)
                cri.op = DataqueryOps.BETWEEN
                ' This branch sets no DataType, whereas the single-date branch below sets
                ' "DateTime".
                cri.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                '' this code builds data query criteria for the equals
                Dim cri As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                cri.colname = "Creat_DT"
                ' Only the start value is used. Any text in EndValue that did not parse is ignored
                ' without notice.
                cri.value = CDate(StartValue)
                cri.op = DataqueryOps._Equals
                cri.TruncDate = TruncDateField
                cri.DataType = "DateTime"
            End If
        End If

    End Sub
#End Region
#Region "TruncDate"
     ''' <summary>
     ''' Builds the same criterion as the single-date branch of the range method with TruncDateField
     ''' fixed to True: _Equals on Creat_DT with TruncDate set and DataType "DateTime". Nothing,
     ''' blank or non-date text adds nothing.
     ''' </summary>
     Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim cri As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                cri.colname = "Creat_DT"
                cri.value = CDate(value)
                cri.op = DataqueryOps._Equals
                cri.TruncDate = True
                cri.DataType = "DateTime"
            End If
        End If
    End Sub
#End Region
#Region "GREATERTHAN"
     ''' <summary>
     ''' Takes a Date that is already typed, so there is no parsing and no empty check. Every call
     ''' adds a criterion, including one for the default Date value, Date.MinValue, if the caller
     ''' never set it.
     ''' </summary>
     Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
#End Region
#Region "LESSTHAN"
     ''' <summary>
     ''' Less-than counterpart of the greater-than filter. Calling both gives an open range on
     ''' Creat_DT with no TruncDate flag.
     ''' </summary>
     Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on Creat_DT, tagged "DateTime" with String.Empty as the unused value.
     ''' </summary>
     Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on Creat_DT.
     ''' </summary>
     Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "COLUMN Creat_BY"
#Region "EQUAL"
     ''' <summary>
     ''' Exact-match filter on Creat_BY, without the trailing True. Blank input adds nothing.
     ''' </summary>
     Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub
#End Region
#Region "CONTAINS"
     ''' <summary>
     ''' Substring filter on Creat_BY, passing the trailing True.
     ''' </summary>
     Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If

    End Sub
#End Region
#Region "STARTSWITH"
     ''' <summary>
     ''' Prefix filter on Creat_BY.
     ''' </summary>
     Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub
#End Region
#Region "ENDSWITH"
     ''' <summary>
     ''' Suffix filter on Creat_BY.
     ''' </summary>
     Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
#End Region
#Region "NOCASE"
     ''' <summary>
     ''' Exact match on Creat_BY with the trailing True.
     ''' </summary>
     Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
#End Region
#Region "QueryOption"
     ''' <summary>
     ''' Same option-code dispatch as the other text columns. Example: ("adm", "EW") adds EndsWith
     ''' "adm", and ("adm", Nothing) adds a plain exact match.
     ''' </summary>
     Sub SetWhere_Creat_BY(ByVal value As String, QueryOption As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

            End If
        End If

    End Sub
#End Region
#Region "IN LIST"
     ''' <summary>
     ''' IN filter on Creat_BY. An empty list adds nothing and a Nothing list throws.
     ''' </summary>
     Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cri As DataQueryCriteria = DataQuery.NewQueryCriteria
            cri.colname = "Creat_BY"
            cri.op = DataqueryOps.InQuery
            cri.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on Creat_BY.
     ''' </summary>
     Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on Creat_BY.
     ''' </summary>
     Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region
#End Region
#Region "COLUMN Mod_DT"
#Region "EQUALS"
    ''' <summary>
    ''' Mirrors SetWhere_Creat_DT_Equals for Mod_DT: a culture-dependent parse, no TruncDate flag,
    ''' and nothing added for non-date text.
    ''' </summary>
    Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
#End Region
#Region "BETWEEN"
     ''' <summary>
     ''' Two-argument form that defaults TruncDateField to True for Mod_DT.
     ''' </summary>
     Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
     ''' <summary>
     ''' Same branching as the Creat_DT range. Example: a valid start with an empty end adds _Equals
     ''' on Mod_DT with DataType "DateTime", while a blank start adds nothing even if the end is
     ''' valid.
     ''' </summary>
     Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (StartValue Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' AndAlso skips the end test once the start fails, and the Nothing check above only
            ' covers StartValue.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                '' this code builds data query criteria for the range
                Dim cri As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                cri.colname = "Mod_DT"
                cri.value = CDate(StartValue)
                cri.Endvalue = CDate(EndValue)
                cri.op = DataqueryOps.BETWEEN
                ' As in the Creat_DT range, this BETWEEN branch leaves DataType unset.
                cri.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                '' this code builds data query criteria for the equals
                Dim cri As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                cri.colname = "Mod_DT"
                cri.value = CDate(StartValue)
                cri.op = DataqueryOps._Equals
                cri.TruncDate = TruncDateField
                cri.DataType = "DateTime"
            End If
        End If

    End Sub
#End Region
#Region "TruncDate"
     ''' <summary>
     ''' Truncated-date equality on Mod_DT with TruncDate fixed to True, the same as the single-date
     ''' range branch.
     ''' </summary>
     Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim cri As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                cri.colname = "Mod_DT"
                cri.value = CDate(value)
                cri.op = DataqueryOps._Equals
                cri.TruncDate = True
                cri.DataType = "DateTime"
            End If
        End If
    End Sub
#End Region
#Region "GREATERTHAN"
     ''' <summary>
     ''' Greater-than filter on Mod_DT from a typed Date. Every call adds a criterion, because there
     ''' is nothing to validate.
     ''' </summary>
     Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
#End Region
#Region "LESSTHAN"
     ''' <summary>
     ''' Less-than filter on Mod_DT. Paired with GreaterThan, it bounds the date on both sides
     ''' without truncation.
     ''' </summary>
     Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on Mod_DT.
     ''' </summary>
     Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on Mod_DT.
     ''' </summary>
     Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "COLUMN Mod_BY"
#Region "EQUAL"
     ''' <summary>
     ''' Exact-match filter on Mod_BY with the usual Nothing and blank guards.
     ''' </summary>
     Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub
#End Region
#Region "CONTAINS"
     ''' <summary>
     ''' Substring filter on Mod_BY with the trailing True.
     ''' </summary>
     Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If

    End Sub
#End Region
#Region "STARTSWITH"
     ''' <summary>
     ''' Prefix filter on Mod_BY.
     ''' </summary>
     Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub
#End Region
#Region "ENDSWITH"
     ''' <summary>
     ''' Suffix filter on Mod_BY.
     ''' </summary>
     Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
#End Region
#Region "NOCASE"
     ''' <summary>
     ''' Exact match on Mod_BY with the trailing True.
     ''' </summary>
     Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
#End Region
#Region "QueryOption"
     ''' <summary>
     ''' Option-code dispatch for Mod_BY. Codes are matched exactly, so a code with extra spaces,
     ''' such as "C ", adds nothing.
     ''' </summary>
     Sub SetWhere_Mod_BY(ByVal value As String, QueryOption As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

            End If
        End If

    End Sub
#End Region
#Region "IN LIST"
     ''' <summary>
     ''' IN filter on Mod_BY, with the list attached unmodified.
     ''' </summary>
     Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cri As DataQueryCriteria = DataQuery.NewQueryCriteria
            cri.colname = "Mod_BY"
            cri.op = DataqueryOps.InQuery
            cri.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on Mod_BY.
     ''' </summary>
     Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on Mod_BY.
     ''' </summary>
     Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region
#End Region
#Region "COLUMN Activ_YN"
#Region "EQUAL"
     ''' <summary>
     ''' Exact-match filter on Activ_YN. The value is not limited to any set of letters, so any
     ''' non-blank string is passed on.
     ''' </summary>
     Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub
#End Region
#Region "CONTAINS"
     ''' <summary>
     ''' Substring filter on Activ_YN with the trailing True.
     ''' </summary>
     Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If

    End Sub
#End Region
#Region "STARTSWITH"
     ''' <summary>
     ''' Prefix filter on Activ_YN.
     ''' </summary>
     Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub
#End Region
#Region "ENDSWITH"
     ''' <summary>
     ''' Suffix filter on Activ_YN.
     ''' </summary>
     Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
#End Region
#Region "NOCASE"
     ''' <summary>
     ''' Exact match on Activ_YN with the trailing True, so callers can pass the value in whatever
     ''' case they hold it with the same extra argument as the NOCASE methods elsewhere.
     ''' </summary>
     Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
#End Region
#Region "QueryOption"
     ''' <summary>
     ''' Option-code dispatch for Activ_YN, following the same branch order as the other text
     ''' columns.
     ''' </summary>
     Sub SetWhere_Activ_YN(ByVal value As String, QueryOption As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

            End If
        End If

    End Sub
#End Region
#Region "IN LIST"
     ''' <summary>
     ''' IN filter on Activ_YN, useful for matching several flag values in one criterion.
     ''' </summary>
     Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cri As DataQueryCriteria = DataQuery.NewQueryCriteria
            cri.colname = "Activ_YN"
            cri.op = DataqueryOps.InQuery
            cri.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on Activ_YN.
     ''' </summary>
     Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on Activ_YN.
     ''' </summary>
     Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region
#End Region
#Region "COLUMN Web_Variant_Child_Item_ID"
#Region "EQUAL"
     ''' <summary>
     ''' Exact-match filter on Web_Variant_Child_Item_ID with the non-zero numeric rule. Example:
     ''' "15" adds 15D, while "0" adds nothing.
     ''' </summary>
     Sub SetWhere_Web_Variant_Child_Item_ID_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                ' Zero is skipped, so a child item ID of 0 is reachable only through the
                ' greater-than or list filters.
                If Not CDbl(value) = 0 Then
                    m_DataQuery.AddCriteria("Web_Variant_Child_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End If

    End Sub
#End Region
#Region "GREATERTHAN"
     ''' <summary>
     ''' Greater-than filter on the child item ID, passing the numeric text unconverted.
     ''' </summary>
     Sub SetWhere_Web_Variant_Child_Item_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Web_Variant_Child_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If


    End Sub
#End Region
#Region "IN LIST"
     ''' <summary>
     ''' IN filter on the child item ID with unchecked string entries.
     ''' </summary>
     Sub SetWhere_Web_Variant_Child_Item_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cri As DataQueryCriteria = DataQuery.NewQueryCriteria
            cri.colname = "Web_Variant_Child_Item_ID"
            cri.op = DataqueryOps.InQuery
            cri.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on Web_Variant_Child_Item_ID.
     ''' </summary>
     Sub SetWhere_Web_Variant_Child_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Variant_Child_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on Web_Variant_Child_Item_ID.
     ''' </summary>
     Sub SetWhere_Web_Variant_Child_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Variant_Child_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub
#End Region
#End Region
#Region "COLUMN Ref_Variant_Option2_Type_CD"
#Region "EQUAL"
     ''' <summary>
     ''' Exact-match filter on Ref_Variant_Option2_Type_CD, following the rules of the first
     ''' type-code column.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option2_Type_CD_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps._Equals)
        End If

    End Sub
#End Region
#Region "CONTAINS"
     ''' <summary>
     ''' Substring filter on the second option type code.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option2_Type_CD_Contains(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If

    End Sub
#End Region
#Region "STARTSWITH"
     ''' <summary>
     ''' Prefix filter on the second option type code.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option2_Type_CD_StartsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub
#End Region
#Region "ENDSWITH"
     ''' <summary>
     ''' Suffix filter on the second option type code.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option2_Type_CD_EndsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
#End Region
#Region "NOCASE"
     ''' <summary>
     ''' Exact match with the trailing True on the second option type code.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option2_Type_CD_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
#End Region
#Region "QueryOption"
     ''' <summary>
     ''' Option-code dispatch for the second option type code. A blank value is rejected before the
     ''' code is looked at.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option2_Type_CD(ByVal value As String, QueryOption As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps.CONTAINS, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", value, "String", DataqueryOps._Equals, True)

            End If
        End If

    End Sub
#End Region
#Region "IN LIST"
     ''' <summary>
     ''' IN filter on the second option type code.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option2_Type_CD_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cri As DataQueryCriteria = DataQuery.NewQueryCriteria
            cri.colname = "Ref_Variant_Option2_Type_CD"
            cri.op = DataqueryOps.InQuery
            cri.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on Ref_Variant_Option2_Type_CD.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option2_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on Ref_Variant_Option2_Type_CD.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option2_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Variant_Option2_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region
#End Region
#Region "COLUMN Web_Variant_Option2_TX"
#Region "EQUAL"
     ''' <summary>
     ''' Exact-match filter on Web_Variant_Option2_TX, passing the untrimmed value.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option2_TX_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub
#End Region
#Region "CONTAINS"
     ''' <summary>
     ''' Substring filter on the second option text.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option2_TX_Contains(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If

    End Sub
#End Region
#Region "STARTSWITH"
     ''' <summary>
     ''' Prefix filter on the second option text.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option2_TX_StartsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub
#End Region
#Region "ENDSWITH"
     ''' <summary>
     ''' Suffix filter on the second option text.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option2_TX_EndsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
#End Region
#Region "NOCASE"
     ''' <summary>
     ''' Exact match with the trailing True on the second option text.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option2_TX_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
#End Region
#Region "QueryOption"
     ''' <summary>
     ''' Option-code dispatch for the second option text. Nothing or empty selects plain exact
     ''' match, and unknown codes add nothing.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option2_TX(ByVal value As String, QueryOption As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps.CONTAINS, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Variant_Option2_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If

    End Sub
#End Region
#Region "IN LIST"
     ''' <summary>
     ''' IN filter on the second option text.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option2_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cri As DataQueryCriteria = DataQuery.NewQueryCriteria
            cri.colname = "Web_Variant_Option2_TX"
            cri.op = DataqueryOps.InQuery
            cri.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on Web_Variant_Option2_TX.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option2_TX_IsNull()
        m_DataQuery.AddCriteria("Web_Variant_Option2_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on Web_Variant_Option2_TX.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option2_TX_IsNotNull()
        m_DataQuery.AddCriteria("Web_Variant_Option2_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region
#End Region
#Region "COLUMN Ref_Variant_Option3_Type_CD"
#Region "EQUAL"
     ''' <summary>
     ''' Exact-match filter on Ref_Variant_Option3_Type_CD, following the same rules as the other
     ''' type-code columns.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option3_Type_CD_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps._Equals)
        End If

    End Sub
#End Region
#Region "CONTAINS"
     ''' <summary>
     ''' Substring filter on the third option type code.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option3_Type_CD_Contains(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If

    End Sub
#End Region
#Region "STARTSWITH"
     ''' <summary>
     ''' Prefix filter on the third option type code.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option3_Type_CD_StartsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub
#End Region
#Region "ENDSWITH"
     ''' <summary>
     ''' Suffix filter on the third option type code.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option3_Type_CD_EndsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
#End Region
#Region "NOCASE"
     ''' <summary>
     ''' Exact match with the trailing True on the third option type code.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option3_Type_CD_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
#End Region
#Region "QueryOption"
     ''' <summary>
     ''' Option-code dispatch for the third option type code, with the same five recognised codes.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option3_Type_CD(ByVal value As String, QueryOption As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps.CONTAINS, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", value, "String", DataqueryOps._Equals, True)

            End If
        End If

    End Sub
#End Region
#Region "IN LIST"
     ''' <summary>
     ''' IN filter on the third option type code.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option3_Type_CD_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cri As DataQueryCriteria = DataQuery.NewQueryCriteria
            cri.colname = "Ref_Variant_Option3_Type_CD"
            cri.op = DataqueryOps.InQuery
            cri.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on Ref_Variant_Option3_Type_CD.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option3_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on Ref_Variant_Option3_Type_CD.
     ''' </summary>
     Sub SetWhere_Ref_Variant_Option3_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Variant_Option3_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region
#End Region
#Region "COLUMN Web_Variant_Option3_TX"
#Region "EQUAL"
     ''' <summary>
     ''' Exact-match filter on Web_Variant_Option3_TX.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option3_TX_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub
#End Region
#Region "CONTAINS"
     ''' <summary>
     ''' Substring filter on the third option text.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option3_TX_Contains(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If

    End Sub
#End Region
#Region "STARTSWITH"
     ''' <summary>
     ''' Prefix filter on the third option text.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option3_TX_StartsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps.Startswith, True)
        End If

    End Sub
#End Region
#Region "ENDSWITH"
     ''' <summary>
     ''' Suffix filter on the third option text.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option3_TX_EndsWith(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
#End Region
#Region "NOCASE"
     ''' <summary>
     ''' Exact match with the trailing True on the third option text.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option3_TX_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
#End Region
#Region "QueryOption"
     ''' <summary>
     ''' Option-code dispatch for the third option text. Example: ("Blue", "ENC") adds _Equals with
     ''' True, while ("Blue", "E") adds it without.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option3_TX(ByVal value As String, QueryOption As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps.CONTAINS, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Variant_Option3_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If

    End Sub
#End Region
#Region "IN LIST"
     ''' <summary>
     ''' IN filter on the third option text.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option3_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cri As DataQueryCriteria = DataQuery.NewQueryCriteria
            cri.colname = "Web_Variant_Option3_TX"
            cri.op = DataqueryOps.InQuery
            cri.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on Web_Variant_Option3_TX.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option3_TX_IsNull()
        m_DataQuery.AddCriteria("Web_Variant_Option3_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on Web_Variant_Option3_TX.
     ''' </summary>
     Sub SetWhere_Web_Variant_Option3_TX_IsNotNull()
        m_DataQuery.AddCriteria("Web_Variant_Option3_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region
#End Region
#Region "COLUMN Web_Variant_Link_ID"
#Region "EQUAL"
     ''' <summary>
     ''' Exact-match filter on Web_Variant_Link_ID with the non-zero numeric rule. Example: "9" adds
     ''' 9D, while "0", blank or Nothing adds nothing.
     ''' </summary>
     Sub SetWhere_Web_Variant_Link_ID_Equals(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                ' Zero is treated as "no link filter", so rows with link ID 0 need the
                ' greater-than or list methods.
                If Not CDbl(value) = 0 Then
                    m_DataQuery.AddCriteria("Web_Variant_Link_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If

        End If

    End Sub
#End Region
#Region "GREATERTHAN"
     ''' <summary>
     ''' Greater-than filter on the link ID. The string is passed as given once it passes IsNumeric.
     ''' </summary>
     Sub SetWhere_Web_Variant_Link_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing) Then
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Web_Variant_Link_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If


    End Sub
#End Region
#Region "IN LIST"
     ''' <summary>
     ''' IN filter on the link ID, with no numeric check on the entries.
     ''' </summary>
     Sub SetWhere_Web_Variant_Link_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim cri As DataQueryCriteria = DataQuery.NewQueryCriteria
            cri.colname = "Web_Variant_Link_ID"
            cri.op = DataqueryOps.InQuery
            cri.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IS NULL"
     ''' <summary>
     ''' Null test on Web_Variant_Link_ID, which selects rows with no link value at all.
     ''' </summary>
     Sub SetWhere_Web_Variant_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Variant_Link_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
#End Region
#Region "IS NOT NULL"
     ''' <summary>
     ''' Not-null test on Web_Variant_Link_ID.
     ''' </summary>
     Sub SetWhere_Web_Variant_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Variant_Link_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub
#End Region
#End Region

#End Region
#End Region

End Class
