' Turns loose text input into filter criteria on the shared m_DataQuery object, with one group of
' SetWhere methods per column. Numeric columns parse the text and compare as Decimal. Text columns
' offer equals, contains, prefix, suffix and a trailing-True equals form, plus one dispatcher
' keyed by an option code. The two date columns take single dates or ranges. Blank or unparseable
' input is dropped without raising, so a caller can pass every search field straight through, and
' successive calls add their criteria to the same query in call order.
Imports GalriVik

Public Partial Class V_RegQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' This class adds no setup beyond the base constructor. It keeps no fields of its own: every
    ''' method below only adds to m_DataQuery.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

#Region "Reg_No_NR property processing"

    ''' <summary>
    ''' Adds an exact Decimal match on Reg_No_NR. The text must be non-blank, pass IsNumeric and be
    ''' non-zero. For example, "42" adds 42 and "3.25" adds 3.25, while "0", "0.00", "   " or "abc"
    ''' add nothing, so a zero key cannot be searched for through this method.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_Equals(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'Equals' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' CDbl is used only for the zero test; the criterion receives CDec so the value
            ' matches the "Decimal" type name. IsNumeric is tested first, so text such as "12a" is
            ' skipped before either conversion runs.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Reg_No_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a strictly greater-than filter on Reg_No_NR. Unlike Equals, zero is accepted here, so
    ''' "0" yields a "&gt; 0" criterion, and negatives such as "-5" pass too.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_GreaterThan(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'GreaterThan' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) Then
                ' The original string is passed as the value, not a CDec result, with "Decimal"
                ' given as its type.
                m_DataQuery.AddCriteria("Reg_No_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and has no guard, so each call reaches AddCriteria exactly once with the
    ''' IsNull operator for Reg_No_NR.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_No_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Store_ID property processing"

    ''' <summary>
    ''' Follows the same rule as the Reg_No_NR setter: blank, non-numeric or zero text is ignored. "
    ''' 15 " passes the trimmed blank check and IsNumeric, and CDec gives 15.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'Equals' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' A value that parses to zero, such as "0.000", stops here and adds no criterion.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero and negative values are allowed. For example, "-3" passes IsNumeric and adds Store_ID
    ''' greater than "-3", still as the raw string tagged Decimal.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'GreaterThan' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each call adds one IsNull criterion for Store_ID, independent of any other criteria already
    ''' added.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "IP_TX property processing"

    ''' <summary>
    ''' Text columns need no parsing; the only gate is a non-null value that is not all whitespace.
    ''' Trim is used only for that test, so "  abc " is stored with its spaces intact.
    ''' </summary>
    Public Sub SetWhere_IP_TX_Equals(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then


            ' Plain equality; unlike the Contains, StartsWith, EndsWith and EqualsNoCase setters,
            ' this call leaves off the fifth AddCriteria argument.
            m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Substring match on IP_TX. It passes True as the fifth argument, as do the StartsWith,
    ''' EndsWith and EqualsNoCase setters.
    ''' </summary>
    Public Sub SetWhere_IP_TX_Contains(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Prefix match on IP_TX. The value goes in exactly as given, untrimmed.
    ''' </summary>
    Public Sub SetWhere_IP_TX_StartsWith(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on IP_TX, with the same whitespace-only guard as the other text setters.
    ''' </summary>
    Public Sub SetWhere_IP_TX_EndsWith(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_IP_TX_Equals only by the trailing True; both add the _Equals operator
    ''' with the same value.
    ''' </summary>
    Public Sub SetWhere_IP_TX_EqualsNoCase(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from a code: "C" for contains, "E" or empty for plain equals, "SW" for
    ''' starts-with, "EW" for ends-with, and "ENC" for equals with the trailing True. A code that
    ''' matches no branch, such as "X", adds nothing, and so does a blank value whatever the code.
    ''' </summary>
    Public Sub SetWhere_IP_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim)) Then
            ' VB's = treats a Nothing string as equal to String.Empty, so a caller that passes no
            ' option code lands in the "E" branch below.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                ' The empty-string test in this condition is already taken by the "E" branch, so
                ' this line is reached only for "ENC".
                m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on IP_TX with no input check; calling it together with a value setter adds both
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_IP_TX_IsNull()
        m_DataQuery.AddCriteria("IP_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Creat_BY property processing"

    ''' <summary>
    ''' Exact text match on Creat_BY without the trailing True flag, which is what separates it from
    ''' SetWhere_Creat_BY_EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then


            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Substring match on Creat_BY; the whitespace-only guard stops "   " from becoming a
    ''' match-everything contains criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Creat_BY, added with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Creat_BY; the value is not trimmed, so trailing spaces in it are part of the
    ''' suffix.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Same operator as SetWhere_Creat_BY_Equals, distinguished only by the True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption with the same codes as the IP_TX dispatcher. Each branch calls
    ''' AddCriteria at most once, so one call adds zero or one criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                ' Because the "E" branch also catches an empty code, only "ENC" reaches this line.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Creat_BY; no arguments, so nothing can cause it to skip.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Creat_DT property processing"

    ''' <summary>
    ''' IsDate decides whether the text is a date under the current culture, and CDate converts it
    ''' the same way. A string IsDate rejects adds nothing, and text with no time part converts to
    ''' midnight of that day.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsDate(value) Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-argument overload that fixes TruncDateField at True and hands everything to the
    ''' three-argument form.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Sets fields on an object from NewQueryCriteria instead of calling AddCriteria, which is how
    ''' Endvalue and TruncDate are supplied; no AddCriteria call in this file takes either.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for blankness, and EndValue picks the branch. If both parse,
        ' the result is Between. If EndValue is Nothing, blank or unparseable, IsDate returns
        ' False and the call becomes an equality on StartValue alone. A blank StartValue adds
        ' nothing even when EndValue is valid.
        If StartValue IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(StartValue.Trim)) Then

            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Range case: value holds the start, Endvalue holds the end, and TruncDate comes
                ' from the caller.
                Dim criteria As DataQueryCriteria
                criteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria As DataQueryCriteria
                criteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Creat_DT with TruncDate forced to True. It builds the same criterion as the
    ''' two-argument SetWhere_Creat_DT_Range when that call's end value is not a date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            ' Unparseable text falls through silently, like the other date setters.
            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = True
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime rather than text, so there is nothing to validate. Even a default DateTime
    ''' argument (DateTime.MinValue) is passed on as a real bound.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds IsNull on Creat_DT with "DateTime" as the declared type.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Mod_BY property processing"

    ''' <summary>
    ''' Exact text match on Mod_BY, using the shared rule that only null or whitespace-only input is
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then


            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Substring match on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Mod_BY; "ab" and "ab " are different prefixes because the value is not
    ''' trimmed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Equality on Mod_BY that differs from SetWhere_Mod_BY_Equals only by the True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Mod_BY. "C", "E", "SW", "EW" and "ENC" each map to one operator,
    ''' an empty or Nothing code means plain equals, and any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim)) Then
            ' The codes are tested in order, and the first match wins.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Mod_BY unconditionally.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Mod_DT property processing"

    ''' <summary>
    ''' Exact DateTime match on Mod_DT. Text that IsDate rejects is ignored rather than raising from
    ''' CDate.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, so a caller who wants the full timestamp compared must use
    ''' the three-argument overload with False.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same branching as the Creat_DT range: both dates valid gives Between, a valid start alone
    ''' gives an equality, and a blank start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(StartValue.Trim)) Then

            ' Both parse, so start and end go into one Between criterion; no check here puts them
            ' in order.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria
                criteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Mod_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria As DataQueryCriteria
                criteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Mod_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mod_DT equality with TruncDate fixed at True, the same criterion
    ''' SetWhere_Mod_DT_Range(start, invalidEnd) produces.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsDate(value) Then
                Dim criteria As DataQueryCriteria
                criteria = m_DataQuery.NewQueryCriteria()
                criteria.colname = "Mod_DT"
                criteria.value = CDate(value)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = True
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' DateTime parameter, so no parse step; it adds a greater-than criterion on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds IsNull on Mod_DT with no precondition.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Activ_YN property processing"

    ''' <summary>
    ''' Exact match on Activ_YN. Any non-blank text is accepted; nothing restricts it to particular
    ''' letters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then


            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Substring match on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Equality on Activ_YN carrying the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Activ_YN with the same mapping as the other text columns. A blank
    ''' value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                ' Reached only when QueryOption is "ENC", since the empty case was taken by the
                ' "E" branch.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Bill_Breakdown_ID property processing"

    ''' <summary>
    ''' Decimal equality on Bill_Breakdown_ID. A value of "7" adds 7, while "0" is treated like a
    ''' blank and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Bill_Breakdown_ID_Equals(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'Equals' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Bill_Breakdown_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Bill_Breakdown_ID; zero passes, so "0" adds a "&gt; 0" criterion with the
    ''' raw string.
    ''' </summary>
    Public Sub SetWhere_Bill_Breakdown_ID_GreaterThan(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'GreaterThan' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Bill_Breakdown_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Bill_Breakdown_ID.
    ''' </summary>
    Public Sub SetWhere_Bill_Breakdown_ID_IsNull()
        m_DataQuery.AddCriteria("Bill_Breakdown_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "One_NR property processing"

    ''' <summary>
    ''' Decimal equality on One_NR. "2.5" gives CDbl 2.5, which is not zero, so CDec 2.5 is added,
    ''' while "0.0" is dropped.
    ''' </summary>
    Public Sub SetWhere_One_NR_Equals(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'Equals' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("One_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on One_NR, passing the unconverted string once IsNumeric accepts it.
    ''' </summary>
    Public Sub SetWhere_One_NR_GreaterThan(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'GreaterThan' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("One_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on One_NR.
    ''' </summary>
    Public Sub SetWhere_One_NR_IsNull()
        m_DataQuery.AddCriteria("One_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Two_NR property processing"

    ''' <summary>
    ''' Decimal equality on Two_NR with the same zero-is-empty rule.
    ''' </summary>
    Public Sub SetWhere_Two_NR_Equals(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'Equals' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Two_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Two_NR; "-1" is accepted and passed through as text.
    ''' </summary>
    Public Sub SetWhere_Two_NR_GreaterThan(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'GreaterThan' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Two_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Two_NR.
    ''' </summary>
    Public Sub SetWhere_Two_NR_IsNull()
        m_DataQuery.AddCriteria("Two_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Five_Nr property processing"

    ''' <summary>
    ''' Decimal equality on Five_Nr. A non-numeric string such as "five" fails IsNumeric and adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Five_Nr_Equals(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'Equals' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Five_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Five_Nr using the raw string.
    ''' </summary>
    Public Sub SetWhere_Five_Nr_GreaterThan(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'GreaterThan' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Five_Nr", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Five_Nr.
    ''' </summary>
    Public Sub SetWhere_Five_Nr_IsNull()
        m_DataQuery.AddCriteria("Five_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Ten_Nr property processing"

    ''' <summary>
    ''' Decimal equality on Ten_Nr; blank, non-numeric and zero inputs are skipped.
    ''' </summary>
    Public Sub SetWhere_Ten_Nr_Equals(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'Equals' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Ten_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Ten_Nr; zero is a valid bound here.
    ''' </summary>
    Public Sub SetWhere_Ten_Nr_GreaterThan(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'GreaterThan' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Ten_Nr", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Ten_Nr.
    ''' </summary>
    Public Sub SetWhere_Ten_Nr_IsNull()
        m_DataQuery.AddCriteria("Ten_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Twenty_NR property processing"

    ''' <summary>
    ''' Decimal equality on Twenty_NR. "20" adds 20, while "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Twenty_NR_Equals(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'Equals' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Twenty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Twenty_NR with the string value tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Twenty_NR_GreaterThan(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'GreaterThan' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Twenty_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Twenty_NR.
    ''' </summary>
    Public Sub SetWhere_Twenty_NR_IsNull()
        m_DataQuery.AddCriteria("Twenty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Fifty_NR property processing"

    ''' <summary>
    ''' Decimal equality on Fifty_NR under the same parse-then-nonzero checks.
    ''' </summary>
    Public Sub SetWhere_Fifty_NR_Equals(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'Equals' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Fifty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Fifty_NR.
    ''' </summary>
    Public Sub SetWhere_Fifty_NR_GreaterThan(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'GreaterThan' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Fifty_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Fifty_NR.
    ''' </summary>
    Public Sub SetWhere_Fifty_NR_IsNull()
        m_DataQuery.AddCriteria("Fifty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Hundred_NR property processing"

    ''' <summary>
    ''' Decimal equality on Hundred_NR; a fractional value such as "1.75" is kept exactly by CDec.
    ''' </summary>
    Public Sub SetWhere_Hundred_NR_Equals(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'Equals' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Hundred_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Hundred_NR; "0" is allowed.
    ''' </summary>
    Public Sub SetWhere_Hundred_NR_GreaterThan(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'GreaterThan' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Hundred_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Hundred_NR.
    ''' </summary>
    Public Sub SetWhere_Hundred_NR_IsNull()
        m_DataQuery.AddCriteria("Hundred_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Loose_Coins_NR property processing"

    ''' <summary>
    ''' Decimal equality on Loose_Coins_NR. "0.05" is non-zero, so it is added as 0.05.
    ''' </summary>
    Public Sub SetWhere_Loose_Coins_NR_Equals(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'Equals' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Loose_Coins_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Loose_Coins_NR with the raw string.
    ''' </summary>
    Public Sub SetWhere_Loose_Coins_NR_GreaterThan(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'GreaterThan' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Loose_Coins_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Loose_Coins_NR.
    ''' </summary>
    Public Sub SetWhere_Loose_Coins_NR_IsNull()
        m_DataQuery.AddCriteria("Loose_Coins_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Rolled_Coins_NR property processing"

    ''' <summary>
    ''' Decimal equality on Rolled_Coins_NR, skipping zero.
    ''' </summary>
    Public Sub SetWhere_Rolled_Coins_NR_Equals(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'Equals' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Rolled_Coins_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Rolled_Coins_NR.
    ''' </summary>
    Public Sub SetWhere_Rolled_Coins_NR_GreaterThan(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'GreaterThan' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Rolled_Coins_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Rolled_Coins_NR.
    ''' </summary>
    Public Sub SetWhere_Rolled_Coins_NR_IsNull()
        m_DataQuery.AddCriteria("Rolled_Coins_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Other_NR property processing"

    ''' <summary>
    ''' Decimal equality on Other_NR; as with every numeric Equals setter here, zero cannot be
    ''' matched.
    ''' </summary>
    Public Sub SetWhere_Other_NR_Equals(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'Equals' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Other_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Other_NR; negative and zero bounds pass.
    ''' </summary>
    Public Sub SetWhere_Other_NR_GreaterThan(ByVal value As String)
        ' RationaleTarget: Where Clause for non-null 'GreaterThan' objects

        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Other_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Other_NR.
    ''' </summary>
    Public Sub SetWhere_Other_NR_IsNull()
        m_DataQuery.AddCriteria("Other_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Name_TX property processing"

    ''' <summary>
    ''' Exact match on Name_TX without the trailing True, so it differs from the EqualsNoCase
    ''' variant only in that argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then


            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Substring match on Name_TX; the value keeps any surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Equality on Name_TX with the True argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Name_TX. For example, ("Smi", "SW") adds a StartsWith criterion, ("Smi", "")
    ''' adds plain equals, and ("Smi", "Z") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                ' Reached only for "ENC", because an empty code has already matched the "E"
                ' branch.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Use_Default_Starting_Cash_YN property processing"

    ''' <summary>
    ''' Exact match on Use_Default_Starting_Cash_YN. Any non-blank text passes; the value is not
    ''' checked against a fixed set.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_Equals(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then


            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Substring match on Use_Default_Starting_Cash_YN.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_Contains(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Use_Default_Starting_Cash_YN.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_StartsWith(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Use_Default_Starting_Cash_YN.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_EndsWith(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True on Use_Default_Starting_Cash_YN.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_EqualsNoCase(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Use_Default_Starting_Cash_YN with the same five codes; an unknown
    ''' code or a blank value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                ' Only "ENC" gets here, since the empty code is handled by the "E" branch.
                m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Use_Default_Starting_Cash_YN.
    ''' </summary>
    Public Sub SetWhere_Use_Default_Starting_Cash_YN_IsNull()
        m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Sales_Invoice_Reg_YN property processing"

    ''' <summary>
    ''' Exact match on Sales_Invoice_Reg_YN, skipped when the value is null or whitespace-only.
    ''' </summary>
    Public Sub SetWhere_Sales_Invoice_Reg_YN_Equals(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then


            m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Substring match on Sales_Invoice_Reg_YN.
    ''' </summary>
    Public Sub SetWhere_Sales_Invoice_Reg_YN_Contains(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Sales_Invoice_Reg_YN.
    ''' </summary>
    Public Sub SetWhere_Sales_Invoice_Reg_YN_StartsWith(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Sales_Invoice_Reg_YN.
    ''' </summary>
    Public Sub SetWhere_Sales_Invoice_Reg_YN_EndsWith(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True on Sales_Invoice_Reg_YN.
    ''' </summary>
    Public Sub SetWhere_Sales_Invoice_Reg_YN_EqualsNoCase(ByVal value As String)
        ' don't add empty values to the query
        If (value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Sales_Invoice_Reg_YN. A Nothing code compares equal to
    ''' String.Empty and so selects plain equals.
    ''' </summary>
    Public Sub SetWhere_Sales_Invoice_Reg_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso _
            (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                ' Reached only for "ENC"; the empty-code test here is already taken by the "E"
                ' branch.
                m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds IsNull on Sales_Invoice_Reg_YN with no argument to check.
    ''' </summary>
    Public Sub SetWhere_Sales_Invoice_Reg_YN_IsNull()
        m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

#End Region

End Class
