' Collects filter conditions on the query object inherited from BaseQueryHelper, reached as
' m_DataQuery and, in the IN-list methods, as MyBase.DataQuery. Each public method targets one
' column and one comparison, and each call makes at most one AddCriteria or NewQueryCriteria call,
' so a caller builds a filter by calling several of them on the same instance. Methods that take
' text first require it to be non-null and not blank after trimming, and numeric or date columns
' also require it to parse; input that fails adds nothing instead of throwing. Columns come in
' three shapes: Decimal-tagged keys with equality, greater-than and list tests; String-tagged text
' with equality, pattern and list tests; and DateTime-tagged dates with equality, range and bound
' tests.
Imports GalriVik

''' <summary>
''' Declares no fields of its own, so every criterion lives in the inherited query object and
''' accumulates across calls on one instance. Calling the same method twice makes two AddCriteria
''' calls; whether both stand is decided by the query object, not here.
''' </summary>
Public Class V_Vendor_ContactQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds an exact match on Contact_ID only for text that is numeric and not zero. For "42" every
    ''' test passes, CDbl gives 42, and CDec(42) is stored with the Decimal tag; "0", "0.0", "abc",
    ''' "   " and Nothing all add nothing.
    ''' </summary>
    Public Sub SetWhere_Contact_ID_Equals(ByVal value As String)
        ' AndAlso stops at the first failing test, so Nothing never reaches .Trim and non-numeric
        ' text never reaches CDbl. CDbl serves only the zero test; the stored value comes from
        ' CDec on the next line, so both conversions must accept whatever IsNumeric let through.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            ' The converted Decimal, not the caller's string, is stored, so "42" and "42.0" give
            ' the same criterion value.
            m_DataQuery.AddCriteria("Contact_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, zero is kept here because only IsNumeric is checked, so "0" adds a
    ''' greater-than-zero test on Contact_ID.
    ''' </summary>
    Public Sub SetWhere_Contact_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            ' The original string is handed over with the Decimal tag instead of a CDec result,
            ' and it keeps any surrounding spaces because Trim fed only the blank test.
            m_DataQuery.AddCriteria("Contact_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds a membership test from a caller-supplied list of strings. An empty list adds nothing,
    ''' and a Nothing list throws at values.Count because no null check comes first.
    ''' </summary>
    Public Sub SetWhere_Contact_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            ' The criterion comes from NewQueryCriteria and is only filled in afterwards, with no
            ' AddCriteria call, so its link to the query rests on that call.
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Contact_ID"
            c.op = DataqueryOps.InQuery
            ' The items stay strings even though this column is Decimal-tagged elsewhere, and no
            ' DataType is set on the criterion.
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' String.Empty fills the value slot because IsNull compares against no operand; the Decimal
    ''' tag is passed as in the column's other methods.
    ''' </summary>
    Public Sub SetWhere_Contact_ID_IsNull()
        m_DataQuery.AddCriteria("Contact_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same shape as IsNull with the opposite operator; nothing here stops a caller from adding
    ''' both to one query.
    ''' </summary>
    Public Sub SetWhere_Contact_ID_IsNotNull()
        m_DataQuery.AddCriteria("Contact_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Vendor_ID with the same guards as Contact_ID: blank, non-numeric and zero
    ''' text are ignored, so "7" stores Decimal 7 while "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        ' The zero test runs on a Double, so "0.000" also counts as zero and is skipped.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Only IsNumeric is checked here, so zero and negative numbers pass, for example "-3" adds
    ''' Vendor_ID greater than the string "-3".
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            ' Passes the untrimmed string with the Decimal tag instead of converting it, unlike
            ' the Equals method above.
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' An empty list is skipped and a Nothing list throws at Count; the list's items are assigned
    ''' as strings to StaticInValues on a criterion with no DataType.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            ' Filling in the object from NewQueryCriteria is the whole effect; no AddCriteria call
            ' follows.
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Vendor_ID"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Matches rows where Vendor_ID has no value; the empty string only fills the unused operand
    ''' slot.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Complement of the IsNull method above, built the same way with String.Empty and the Decimal
    ''' tag.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Cust_ID; input passes only if non-blank, numeric and non-zero, and the stored
    ''' value is CDec of the text, so "15" becomes Decimal 15.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' A value such as "0" stops at the CDbl test, which means a caller cannot filter for a
        ' Cust_ID of zero through this method.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Lower-bound test on Cust_ID that accepts zero, so "0" adds a greater-than-zero criterion;
    ''' the text itself is passed, not a converted number.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Same list pattern as the other ID columns: an empty list adds nothing, and the strings are
    ''' assigned to the criterion without conversion.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Cust_ID"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Cust_ID; no argument, so it always adds its criterion when called.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds a not-null test on Cust_ID; String.Empty stands in the operand slot as in
    ''' IsNull.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on User_ID; "9" stores Decimal 9, while blank, non-numeric or zero text such as
    ''' "0.0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_User_ID_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts any numeric text including zero, and hands the untrimmed string to AddCriteria with
    ''' the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_User_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("User_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Membership test on User_ID from a list of strings; skipped when the list is empty and throws
    ''' when the list is Nothing.
    ''' </summary>
    Public Sub SetWhere_User_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            ' Column name, operator and list are the only fields set; no DataType or value is
            ' given for this criterion.
            c.colname = "User_ID"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Adds the null test on User_ID with an empty operand and the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds the not-null test on User_ID, mirroring the null test above.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNotNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds a plain equality on Contact_Name_TX for any text that is not blank after trimming. No
    ''' fifth argument is passed, so case handling is whatever AddCriteria does by default, in
    ''' contrast to EqualsNoCase below.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_Equals(ByVal value As String)
        ' Trim is used only for this blank test; the text stored on the next line is untrimmed, so
        ' " abc " is compared with its spaces.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Whitespace-only input such as "   " is rejected by the Trim test, while "a b" passes
    ''' unchanged, inner space included.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the untrimmed value; a leading space in the input becomes part of the
    ''' prefix.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the untrimmed value, so a trailing space in the input becomes part of the
    ''' suffix.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Differs from Equals only in the trailing True; both reject the same blank input and store
    ''' the same untrimmed text.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Maps a short option code onto one of the comparisons above: C for contains, E or empty for
    ''' equality without the case flag, SW for prefix, EW for suffix, ENC for equality with the case
    ''' flag. Any other code adds nothing, and a blank value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            ' VB string = treats Nothing like an empty string, so a Nothing option skips this test
            ' and matches the E test next.
            If QueryOption = "C" Then
                ' Same criterion as the Contains method above.
                m_DataQuery.AddCriteria("Contact_Name_TX", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' An empty or Nothing option lands here, giving equality without the
                ' case-insensitive flag.
                m_DataQuery.AddCriteria("Contact_Name_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' Same criterion as the StartsWith method above, chosen by the code SW.
                m_DataQuery.AddCriteria("Contact_Name_TX", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                ' Same criterion as the EndsWith method above, chosen by the code EW.
                m_DataQuery.AddCriteria("Contact_Name_TX", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' Only "ENC" reaches this branch, because an empty option has already matched the
                ' E test above.
                m_DataQuery.AddCriteria("Contact_Name_TX", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' Membership test on Contact_Name_TX; the list's strings match the column's String tag, and an
    ''' empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Contact_Name_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Contact_Name_TX with the String tag and an empty operand.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Contact_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Contact_Name_TX, built like the null test above.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Contact_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Notes_TX without the case flag; non-blank text is stored untrimmed.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Notes_TX; "   " is rejected, any other text is passed as given.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Notes_TX, skipped for null or whitespace-only input.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Notes_TX, skipped for null or whitespace-only input.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Equality on Notes_TX with the case flag set, otherwise identical to the Equals method above.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Notes_TX with the same codes and order as the Contact_Name_TX
    ''' version: C, then E or empty, then SW, EW and ENC.
    ''' </summary>
    Public Sub SetWhere_Notes_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                ' Chosen only by the exact code "C".
                m_DataQuery.AddCriteria("Notes_TX", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' A Nothing or empty option falls here because VB compares Nothing as an empty
                ' string.
                m_DataQuery.AddCriteria("Notes_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Notes_TX", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Notes_TX", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' Reached only by "ENC", since empty was taken by the E test.
                m_DataQuery.AddCriteria("Notes_TX", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Notes_TX; nothing is added for an empty list, and a Nothing list throws
    ''' at Count.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Notes_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Notes_TX.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_IsNull()
        m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Notes_TX.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_IsNotNull()
        m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Email_TX without the case flag; the text is stored exactly as passed,
    ''' surrounding spaces included.
    ''' </summary>
    Public Sub SetWhere_Email_TX_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Email_TX; for "example" any stored text containing those letters
    ''' qualifies, with the case ignored by the flag.
    ''' </summary>
    Public Sub SetWhere_Email_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Email_TX, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Email_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Email_TX, skipped for blank input; a trailing space in the input is kept.
    ''' </summary>
    Public Sub SetWhere_Email_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on Email_TX, so two stored values differing only in letter case both
    ''' match.
    ''' </summary>
    Public Sub SetWhere_Email_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Email_TX; codes are compared exactly as given, so only C, E, SW,
    ''' EW, ENC or empty produce a criterion.
    ''' </summary>
    Public Sub SetWhere_Email_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Email_TX", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' Empty or Nothing option gives plain equality here.
                m_DataQuery.AddCriteria("Email_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Email_TX", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Email_TX", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' Only "ENC" arrives here after the earlier tests.
                m_DataQuery.AddCriteria("Email_TX", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Email_TX; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Email_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Email_TX.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IsNull()
        m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Email_TX.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IsNotNull()
        m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Web_TX without the case flag, for non-blank untrimmed text.
    ''' </summary>
    Public Sub SetWhere_Web_TX_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Web_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Web_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Web_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Web_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Web_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Web_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on Web_TX.
    ''' </summary>
    Public Sub SetWhere_Web_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Web_TX following the same order as the other text columns; an
    ''' unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Web_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_TX", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' Empty or Nothing option lands here.
                m_DataQuery.AddCriteria("Web_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_TX", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_TX", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Web_TX", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Web_TX, skipped when the list is empty.
    ''' </summary>
    Public Sub SetWhere_Web_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Web_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Web_TX.
    ''' </summary>
    Public Sub SetWhere_Web_TX_IsNull()
        m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Web_TX.
    ''' </summary>
    Public Sub SetWhere_Web_TX_IsNotNull()
        m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Creat_DT for text that IsDate accepts. TruncDate is not set here, unlike
    ''' DateTrunc, so the criterion carries the full parsed value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            ' CDate follows the current culture's date rules, so the same text can give different
            ' dates on machines with different regional settings.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form that always passes TruncDateField True; callers needing False use the
    ''' overload below.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Chooses between two criteria. The start must be non-blank; if both texts parse, a Between
    ''' criterion is built, and if only the start parses, an equality on the start is built instead,
    ''' so a blank or bad end narrows the range to one date. If the start does not parse, nothing is
    ''' added even when the end does.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' EndValue gets no null test of its own; IsDate on Nothing returns False, which sends
            ' such calls to the single-date branch.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                ' No check orders the two dates, so a start later than the end is stored as given.
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                c.colname = "Creat_DT"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                ' The Between criterion gets no DataType, while the single-date branch below sets
                ' DateTime; both take the caller's TruncDateField.
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField

            ElseIf (IsDate(StartValue)) Then
                ' Reached when the start parses but the end is blank, Nothing or not a date.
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
    ''' Builds directly what Range produces for a start-only call with TruncDateField True: an
    ''' equality on the parsed date with TruncDate on and the DateTime type set.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

            c.colname = "Creat_DT"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than text, so there is no parsing or blank check, and the value, time
    ''' part included, goes in as is with no TruncDate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound on Creat_DT; combining it with GreaterThan gives two separate criteria, not one
    ''' Between, and neither sets TruncDate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Creat_DT with the DateTime tag and an empty operand.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Creat_BY without the case flag; only null and whitespace-only text are rejected.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Creat_BY with the case flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Creat_BY with the case flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Creat_BY with the case flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Creat_BY; E and empty both give the equality without the case
    ''' flag, and only ENC gives the flagged one.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Creat_BY; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Creat_BY"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Mod_DT for text IsDate accepts, without TruncDate; blank or unparseable text
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Delegates to the three-argument Range with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Range on Mod_DT: both dates parsed gives Between, only the start parsed gives an equality on
    ''' the start, and an unparseable or blank start gives nothing. A start after the end is not
    ''' swapped.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                c.colname = "Mod_DT"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField

            ElseIf (IsDate(StartValue)) Then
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
    ''' Equality on Mod_DT with TruncDate forced on and the DateTime type set, the same criterion
    ''' Range builds for a start-only call with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

            c.colname = "Mod_DT"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Lower bound on Mod_DT from a Date value, with no parsing and no TruncDate.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound on Mod_DT from a Date value, with no parsing and no TruncDate.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Mod_BY without the case flag, for non-blank untrimmed text.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Mod_BY with the case flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Mod_BY with the case flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Mod_BY with the case flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Mod_BY with the same codes and order as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Mod_BY; skipped for an empty list.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Mod_BY"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Activ_YN without the case flag; the String tag means the text is compared as
    ''' given, so single-character text passes the blank check like any other.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Activ_YN with the case flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Activ_YN with the case flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Activ_YN with the case flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on Activ_YN, so text differing only in letter case compares equal.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Activ_YN; a Nothing or empty code yields equality without the
    ''' case flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Activ_YN from a list of strings; nothing is added when the list is empty.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Activ_YN"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on lblCustomDropdown13 without the case flag; blank text is ignored.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on lblCustomDropdown13 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on lblCustomDropdown13 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on lblCustomDropdown13 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on lblCustomDropdown13.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for lblCustomDropdown13; codes are matched in the order C, E or
    ''' empty, SW, EW, ENC, and others add nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomDropdown13", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomDropdown13", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown13", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown13", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomDropdown13", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on lblCustomDropdown13; an empty list adds nothing and a Nothing list
    ''' throws.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "lblCustomDropdown13"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on lblCustomDropdown13.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown13", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomDropdown13.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown13", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on lblCustomDropdown14 without the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on lblCustomDropdown14 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on lblCustomDropdown14 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on lblCustomDropdown14 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on lblCustomDropdown14.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for lblCustomDropdown14, same mapping as the other String-tagged
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomDropdown14", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomDropdown14", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown14", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown14", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomDropdown14", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on lblCustomDropdown14; skipped for an empty list.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "lblCustomDropdown14"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on lblCustomDropdown14.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown14", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomDropdown14.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown14", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomDate15 for text IsDate accepts; CDate follows the current culture
    ''' and no TruncDate is set.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("lblCustomDate15", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Delegates to the three-argument Range with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_lblCustomDate15_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Range on lblCustomDate15: Between when both texts parse, an equality on the start when only
    ''' it parses, nothing when the start is blank or unparseable. Only the single-date branch sets
    ''' DataType.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                c.colname = "lblCustomDate15"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField

            ElseIf (IsDate(StartValue)) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                c.colname = "lblCustomDate15"
                c.value = CDate(StartValue)
                c.op = DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on lblCustomDate15 with TruncDate forced on and DataType DateTime.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_DateTrunc(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

            c.colname = "lblCustomDate15"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Lower bound on lblCustomDate15 from a Date, with no parsing or TruncDate.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("lblCustomDate15", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound on lblCustomDate15 from a Date, with no parsing or TruncDate.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("lblCustomDate15", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on lblCustomDate15.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_IsNull()
        m_DataQuery.AddCriteria("lblCustomDate15", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomDate15.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDate15", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomDate16 for parseable, non-blank text, without TruncDate.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("lblCustomDate16", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Delegates to the three-argument Range with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_lblCustomDate16_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Range on lblCustomDate16: a parseable start and end give Between, a parseable start with a
    ''' blank or bad end gives an equality on the start, and anything else adds nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                c.colname = "lblCustomDate16"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField

            ElseIf (IsDate(StartValue)) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                c.colname = "lblCustomDate16"
                c.value = CDate(StartValue)
                c.op = DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on lblCustomDate16 with TruncDate on and DataType DateTime.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_DateTrunc(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

            c.colname = "lblCustomDate16"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Lower bound on lblCustomDate16 from a Date value.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("lblCustomDate16", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound on lblCustomDate16 from a Date value.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("lblCustomDate16", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on lblCustomDate16.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_IsNull()
        m_DataQuery.AddCriteria("lblCustomDate16", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomDate16.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDate16", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on lblCustomDropdown17 without the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on lblCustomDropdown17 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on lblCustomDropdown17 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on lblCustomDropdown17 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on lblCustomDropdown17.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for lblCustomDropdown17; a blank value adds nothing whatever the
    ''' code.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomDropdown17", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomDropdown17", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown17", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown17", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomDropdown17", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on lblCustomDropdown17, skipped for an empty list.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "lblCustomDropdown17"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on lblCustomDropdown17.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown17", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomDropdown17.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown17", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomDate18 for parseable, non-blank text, without TruncDate.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("lblCustomDate18", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Delegates to the three-argument Range with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_lblCustomDate18_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Range on lblCustomDate18: Between for two parseable dates, an equality on the start when
    ''' only it parses, nothing otherwise; the dates are not reordered.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                c.colname = "lblCustomDate18"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField

            ElseIf (IsDate(StartValue)) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                c.colname = "lblCustomDate18"
                c.value = CDate(StartValue)
                c.op = DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on lblCustomDate18 with TruncDate on and DataType DateTime.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_DateTrunc(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

            c.colname = "lblCustomDate18"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Lower bound on lblCustomDate18 from a Date value, time part included.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("lblCustomDate18", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound on lblCustomDate18 from a Date value, time part included.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("lblCustomDate18", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on lblCustomDate18.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_IsNull()
        m_DataQuery.AddCriteria("lblCustomDate18", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomDate18.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDate18", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomDate19 for parseable, non-blank text, without TruncDate.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("lblCustomDate19", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Delegates to the three-argument Range with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_lblCustomDate19_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Range on lblCustomDate19 following the same two branches as the other date columns; an
    ''' unparseable start adds nothing even when the end is a date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                c.colname = "lblCustomDate19"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField

            ElseIf (IsDate(StartValue)) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                c.colname = "lblCustomDate19"
                c.value = CDate(StartValue)
                c.op = DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on lblCustomDate19 with TruncDate on and DataType DateTime.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_DateTrunc(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

            c.colname = "lblCustomDate19"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Lower bound on lblCustomDate19 from a Date value.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("lblCustomDate19", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound on lblCustomDate19 from a Date value.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("lblCustomDate19", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on lblCustomDate19.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_IsNull()
        m_DataQuery.AddCriteria("lblCustomDate19", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomDate19.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDate19", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomDate20 for parseable, non-blank text, without TruncDate.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("lblCustomDate20", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Delegates to the three-argument Range with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_lblCustomDate20_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Range on lblCustomDate20: Between when both parse, an equality on the start when the end is
    ''' blank, Nothing or unparseable, and nothing when the start fails.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                c.colname = "lblCustomDate20"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField

            ElseIf (IsDate(StartValue)) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                c.colname = "lblCustomDate20"
                c.value = CDate(StartValue)
                c.op = DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on lblCustomDate20 with TruncDate on and DataType DateTime.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_DateTrunc(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

            c.colname = "lblCustomDate20"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Lower bound on lblCustomDate20 from a Date value.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("lblCustomDate20", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound on lblCustomDate20 from a Date value.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("lblCustomDate20", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on lblCustomDate20.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_IsNull()
        m_DataQuery.AddCriteria("lblCustomDate20", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomDate20.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDate20", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on lblCustomText21 without the case flag, for non-blank untrimmed text.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on lblCustomText21 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on lblCustomText21 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on lblCustomText21 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on lblCustomText21.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for lblCustomText21 with the shared code order; an empty code gives
    ''' equality without the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomText21", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomText21", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomText21", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomText21", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomText21", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on lblCustomText21; skipped for an empty list.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "lblCustomText21"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on lblCustomText21.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_IsNull()
        m_DataQuery.AddCriteria("lblCustomText21", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomText21.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomText21", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on lblCustomDate22 for parseable, non-blank text, without TruncDate.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("lblCustomDate22", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Delegates to the three-argument Range with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_lblCustomDate22_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Range on lblCustomDate22: Between for two parseable dates, an equality on the start for a
    ''' start-only call, nothing for a blank or bad start.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                c.colname = "lblCustomDate22"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField

            ElseIf (IsDate(StartValue)) Then
                Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                c.colname = "lblCustomDate22"
                c.value = CDate(StartValue)
                c.op = DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on lblCustomDate22 with TruncDate on and DataType DateTime.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_DateTrunc(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria

            c.colname = "lblCustomDate22"
            c.value = CDate(value)
            c.op = DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Lower bound on lblCustomDate22 from a Date value.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("lblCustomDate22", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Upper bound on lblCustomDate22 from a Date value.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("lblCustomDate22", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on lblCustomDate22.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_IsNull()
        m_DataQuery.AddCriteria("lblCustomDate22", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomDate22.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDate22", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on lblCustomText23 without the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on lblCustomText23 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on lblCustomText23 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on lblCustomText23 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on lblCustomText23.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for lblCustomText23; unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomText23", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomText23", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomText23", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomText23", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomText23", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on lblCustomText23; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "lblCustomText23"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on lblCustomText23.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_IsNull()
        m_DataQuery.AddCriteria("lblCustomText23", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomText23.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomText23", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on lblCustomBool24 using the String tag like the text columns, so the value is
    ''' compared as the text given rather than converted to another type.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on lblCustomBool24 with the case flag, offered here as for every
    ''' String-tagged column.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on lblCustomBool24 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on lblCustomBool24 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on lblCustomBool24, so text differing only in letter case compares
    ''' equal.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for lblCustomBool24, same mapping as the text columns.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomBool24", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomBool24", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomBool24", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomBool24", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomBool24", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on lblCustomBool24 from strings; skipped for an empty list.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "lblCustomBool24"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on lblCustomBool24.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_IsNull()
        m_DataQuery.AddCriteria("lblCustomBool24", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomBool24.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomBool24", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on lblCustomBool25 with the String tag; the text is passed untrimmed and
    ''' unconverted.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on lblCustomBool25 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on lblCustomBool25 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on lblCustomBool25 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on lblCustomBool25.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for lblCustomBool25; a Nothing code is compared as empty and gives
    ''' equality without the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomBool25", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomBool25", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomBool25", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomBool25", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomBool25", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on lblCustomBool25; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "lblCustomBool25"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on lblCustomBool25.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_IsNull()
        m_DataQuery.AddCriteria("lblCustomBool25", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomBool25.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomBool25", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on lblCustomBool26 with the String tag, rejecting only null and whitespace-only
    ''' text.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on lblCustomBool26 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on lblCustomBool26 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on lblCustomBool26 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on lblCustomBool26.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for lblCustomBool26 with the shared code order.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomBool26", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomBool26", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomBool26", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomBool26", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomBool26", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on lblCustomBool26; skipped for an empty list.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "lblCustomBool26"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on lblCustomBool26.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_IsNull()
        m_DataQuery.AddCriteria("lblCustomBool26", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomBool26.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomBool26", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on lblCustomDropdown27 without the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on lblCustomDropdown27 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on lblCustomDropdown27 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on lblCustomDropdown27 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on lblCustomDropdown27.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for lblCustomDropdown27; only the five listed codes or an empty code
    ''' add a criterion.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomDropdown27", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomDropdown27", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown27", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown27", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomDropdown27", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on lblCustomDropdown27; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "lblCustomDropdown27"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on lblCustomDropdown27.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown27", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomDropdown27.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown27", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on lblCustomDropdown28 without the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on lblCustomDropdown28 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on lblCustomDropdown28 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on lblCustomDropdown28 with the case flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on lblCustomDropdown28.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for lblCustomDropdown28 with the shared mapping.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("lblCustomDropdown28", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomDropdown28", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown28", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("lblCustomDropdown28", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("lblCustomDropdown28", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on lblCustomDropdown28; skipped for an empty list.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "lblCustomDropdown28"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on lblCustomDropdown28.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown28", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on lblCustomDropdown28.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown28", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Address_TX without the case flag; inner and outer spaces in the input are kept.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Address_TX with the case flag, so "main" also matches text containing
    ''' "MAIN".
    ''' </summary>
    Public Sub SetWhere_Address_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Address_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Address_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Address_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on Address_TX.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Address_TX; C, E or empty, SW, EW and ENC are tested in that
    ''' order.
    ''' </summary>
    Public Sub SetWhere_Address_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Address_TX", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Address_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Address_TX", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Address_TX", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Address_TX", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Address_TX; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Address_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Address_TX.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IsNull()
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Address_TX.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IsNotNull()
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on City_TX without the case flag.
    ''' </summary>
    Public Sub SetWhere_City_TX_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on City_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_City_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on City_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_City_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on City_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_City_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on City_TX, so text differing only in letter case compares equal.
    ''' </summary>
    Public Sub SetWhere_City_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for City_TX with the shared mapping.
    ''' </summary>
    Public Sub SetWhere_City_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("City_TX", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("City_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("City_TX", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("City_TX", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("City_TX", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on City_TX; skipped for an empty list.
    ''' </summary>
    Public Sub SetWhere_City_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "City_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on City_TX.
    ''' </summary>
    Public Sub SetWhere_City_TX_IsNull()
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on City_TX.
    ''' </summary>
    Public Sub SetWhere_City_TX_IsNotNull()
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on State_TX without the case flag; short text such as "AB" is passed as is.
    ''' </summary>
    Public Sub SetWhere_State_TX_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on State_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_State_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on State_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_State_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on State_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_State_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on State_TX, so "ab" and "AB" compare equal.
    ''' </summary>
    Public Sub SetWhere_State_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for State_TX with the shared mapping.
    ''' </summary>
    Public Sub SetWhere_State_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("State_TX", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("State_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("State_TX", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("State_TX", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("State_TX", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on State_TX, for example a list of several codes; an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_State_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "State_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on State_TX.
    ''' </summary>
    Public Sub SetWhere_State_TX_IsNull()
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on State_TX.
    ''' </summary>
    Public Sub SetWhere_State_TX_IsNotNull()
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Zip_TX with the String tag, so "01234" keeps its leading zero because nothing
    ''' converts it to a number.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Zip_TX with the case flag; digits are matched as text.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Zip_TX, so "012" matches any stored text beginning with those three
    ''' characters.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Zip_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Zip_TX with the shared mapping.
    ''' </summary>
    Public Sub SetWhere_Zip_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Zip_TX", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Zip_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Zip_TX", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Zip_TX", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Zip_TX", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Zip_TX from strings, leading zeros intact.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Zip_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IsNull()
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IsNotNull()
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Country_TX without the case flag.
    ''' </summary>
    Public Sub SetWhere_Country_TX_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Country_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Country_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Country_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Country_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Country_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Country_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Country_TX with the shared mapping.
    ''' </summary>
    Public Sub SetWhere_Country_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Country_TX", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Country_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Country_TX", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Country_TX", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Country_TX", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Country_TX; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Country_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IsNull()
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IsNotNull()
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Ref_Address_CD with the String tag, for non-blank untrimmed text.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Ref_Address_CD with the case flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Ref_Address_CD with the case flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Ref_Address_CD with the case flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on Ref_Address_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Ref_Address_CD with the shared mapping.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Address_CD", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Address_CD", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Address_CD", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Address_CD", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Address_CD", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Ref_Address_CD; skipped for an empty list.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Ref_Address_CD"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Ref_Address_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Ref_Address_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Address_ID with the ID-column guards: "12" stores Decimal 12, while blank,
    ''' non-numeric or zero text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Address_ID_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Lower bound on Address_ID that accepts zero and passes the string itself with the Decimal
    ''' tag.
    ''' </summary>
    Public Sub SetWhere_Address_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Address_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' List membership on Address_ID from strings, with no DataType set; an empty list adds nothing
    ''' and a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_Address_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Address_ID"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Address_ID with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Address_ID_IsNull()
        m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Address_ID with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Address_ID_IsNotNull()
        m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Home_Phone with the String tag, so digits are compared as text and punctuation
    ''' in the input must match exactly.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Home_Phone, so "555" matches those digits anywhere in the stored text.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Home_Phone with the case flag.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Home_Phone, useful for matching on the last digits.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on Home_Phone.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Home_Phone with the shared mapping.
    ''' </summary>
    Public Sub SetWhere_Home_Phone(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Home_Phone", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Home_Phone", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Home_Phone", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Home_Phone", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Home_Phone", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Home_Phone; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Home_Phone"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Home_Phone.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_IsNull()
        m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Home_Phone.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Home_Extension_TX with the String tag.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Home_Extension_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Home_Extension_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Home_Extension_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on Home_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Home_Extension_TX with the shared mapping.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Home_Extension_TX", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Home_Extension_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Home_Extension_TX", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Home_Extension_TX", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Home_Extension_TX", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Home_Extension_TX; skipped for an empty list.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Home_Extension_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Home_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_IsNull()
        m_DataQuery.AddCriteria("Home_Extension_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Home_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_IsNotNull()
        m_DataQuery.AddCriteria("Home_Extension_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Cell_Phone with the String tag; the text is neither trimmed nor reformatted.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Cell_Phone with the case flag.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Cell_Phone with the case flag.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Cell_Phone with the case flag.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on Cell_Phone.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Cell_Phone with the shared mapping.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cell_Phone", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Cell_Phone", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Cell_Phone", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Cell_Phone", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Cell_Phone", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Cell_Phone; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Cell_Phone"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Cell_Phone.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_IsNull()
        m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Cell_Phone.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Cell_Extension_TX with the String tag.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Cell_Extension_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Cell_Extension_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Cell_Extension_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on Cell_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Cell_Extension_TX with the shared mapping.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cell_Extension_TX", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Cell_Extension_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Cell_Extension_TX", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Cell_Extension_TX", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Cell_Extension_TX", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Cell_Extension_TX; skipped for an empty list.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Cell_Extension_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Cell_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_IsNull()
        m_DataQuery.AddCriteria("Cell_Extension_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Cell_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_IsNotNull()
        m_DataQuery.AddCriteria("Cell_Extension_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Fax_Phone with the String tag; digits are compared as text.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Fax_Phone with the case flag.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Fax_Phone with the case flag.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Fax_Phone with the case flag.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on Fax_Phone.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Fax_Phone with the shared mapping.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fax_Phone", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Fax_Phone", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Fax_Phone", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Fax_Phone", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Fax_Phone", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Fax_Phone; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Fax_Phone"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Fax_Phone.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_IsNull()
        m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Fax_Phone.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Fax_Extension_TX with the String tag, for non-blank untrimmed text.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_Equals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Fax_Extension_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Fax_Extension_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Fax_Extension_TX with the case flag.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Case-flagged equality on Fax_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Fax_Extension_TX; as with every dispatcher here, a blank value
    ''' adds nothing regardless of the code.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX(ByVal [value] As String, ByVal QueryOption As String)
        If ([value] IsNot Nothing AndAlso Not String.IsNullOrEmpty([value].Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fax_Extension_TX", [value], "String", DataqueryOps.Contains, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Fax_Extension_TX", [value], "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Fax_Extension_TX", [value], "String", DataqueryOps.StartsWith, True) 'use True to force case insensitive comparison
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Fax_Extension_TX", [value], "String", DataqueryOps.EndsWith, True) 'use True to force case insensitive comparison
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Fax_Extension_TX", [value], "String", DataqueryOps._Equals, True) 'use True to force case insensitive comparison

            End If

        End If

    End Sub

    ''' <summary>
    ''' List membership on Fax_Extension_TX; an empty list adds nothing and a Nothing list throws at
    ''' Count.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria

            c.colname = "Fax_Extension_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null test on Fax_Extension_TX with an empty operand.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_IsNull()
        m_DataQuery.AddCriteria("Fax_Extension_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Fax_Extension_TX, the last of the column methods.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_IsNotNull()
        m_DataQuery.AddCriteria("Fax_Extension_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

End Class
