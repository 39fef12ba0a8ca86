''' <summary>
''' Collects search filters for the local purchase order header table into the inherited
''' m_DataQuery. Every setter names its column as a string literal, so renaming a column means
''' finding and changing every literal here by hand. When a setter's input fails its checks it adds
''' nothing, so screens can pass raw field text and a blank field means "no filter" for that column.
''' </summary>
Public Class LocalPOHeaderQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Only forwards to the base constructor. No member of this class assigns m_DataQuery, yet
    ''' every setter calls into it without a Nothing check, so the inherited m_DataQuery has to
    ''' exist before the first setter runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Blank, whitespace-only, non-numeric and zero input add nothing. Zero therefore acts as "no
    ''' filter" and cannot be used to look for a PO_ID of 0.
    ''' </summary>
    Sub SetWhere_PO_ID_Equals(ByVal value As String)
        ' AndAlso stops at the first False test, so value.Trim never runs on Nothing and CDbl
        ' never runs on text that IsNumeric rejected. Example: "42" passes every test; "0.00"
        ' passes IsNumeric but CDbl gives 0, so nothing is added; "12ab" stops at IsNumeric.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The text is converted to Decimal here. The GreaterThan variant passes the raw string
            ' instead.
            m_DataQuery.AddCriteria("PO_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, so "0" gives PO_ID greater than 0. Only blank or non-numeric text is
    ''' skipped.
    ''' </summary>
    Sub SetWhere_PO_ID_GreaterThan(ByVal value As String)
        ' This is the Equals test without the CDbl step. Negative text passes too, so "-5" gives
        ' PO_ID greater than -5. " 7" passes IsNumeric and is handed on with its leading space,
        ' because only the blank test trims.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The value goes through as the original string, tagged "Decimal", and is not
            ' converted in this method.
            m_DataQuery.AddCriteria("PO_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and always adds the criterion. String.Empty fills the value argument because
    ''' there is nothing to compare against.
    ''' </summary>
    Sub SetWhere_PO_ID_IsNull()
        ' Nothing here stops this from being combined with another PO_ID setter on the same
        ' helper. How several criteria on one column combine is decided inside m_DataQuery.
        m_DataQuery.AddCriteria("PO_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the text as given. Whitespace-only input is skipped, but a non-blank value
    ''' keeps its surrounding spaces, so " 123" and "123" are different filters.
    ''' </summary>
    Sub SetWhere_PO_No_TX_Equals(ByVal value As String)
        ' Only the blank test trims; the text passed on is untouched. No length or character check
        ' is made, so quotes, percent signs or other special characters reach AddCriteria exactly
        ' as typed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The trailing True is passed by every partial and no-case variant (Contains, StartsWith,
    ''' EndsWith, EqualsNoCase) and left off only by the plain Equals.
    ''' </summary>
    Sub SetWhere_PO_No_TX_Contains(ByVal value As String)
        ' The text reaches AddCriteria unchanged, so any fragment matching is done by the Contains
        ' op inside m_DataQuery. Nothing in this method adds wildcards or splits the text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard as the Equals variant, with the StartsWith op. The whole text is the prefix, so a
    ''' value of several words is one prefix and not a list.
    ''' </summary>
    Sub SetWhere_PO_No_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from the StartsWith variant only in the op. A single character such as "7" passes,
    ''' since the only rule is that the text is not blank.
    ''' </summary>
    Sub SetWhere_PO_No_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same Equals op as SetWhere_PO_No_TX_Equals but adds the True flag that the other
    ''' text-match variants pass.
    ''' </summary>
    Sub SetWhere_PO_No_TX_EqualsNoCase(ByVal value As String)
        ' The op is _Equals in both this method and the plain Equals, so the trailing True is the
        ' only argument that tells the two criteria apart.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' QueryOption codes are "C" for contains, "E" or empty for exact, "SW" for starts with, "EW"
    ''' for ends with and "ENC" for Equals with the True flag. Any other code adds nothing. A blank
    ''' value adds nothing whatever the code.
    ''' </summary>
    Sub SetWhere_PO_No_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' QueryOption is compared exactly as passed, with no trim, so "C " or " E" match no
            ' Case and the call adds nothing even when value is valid.
            Select Case QueryOption
                ' Code "C" makes the same call as SetWhere_PO_No_TX_Contains, so a screen using
                ' this dispatcher and one using the direct setter build identical criteria.
                Case "C"
                    m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ' Select Case takes the first matching Case, so an empty QueryOption always lands
                ' here. A Nothing QueryOption compares equal to "" in VB string comparison and
                ' lands here too.
                Case "E", String.Empty
                    ' This is the only branch without the trailing True, and it matches
                    ' SetWhere_PO_No_TX_Equals argument for argument.
                    m_DataQuery.AddCriteria("PO_No_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' "SW" gives the same call as SetWhere_PO_No_TX_StartsWith. Case compares
                    ' whole strings, so "S" alone matches nothing and adds no criterion.
                    m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' "EW" gives the same call as SetWhere_PO_No_TX_EndsWith. Because Case
                    ' compares whole strings, "EW" never lands in the "E" branch even though both
                    ' begin with E.
                    m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ' Only "ENC" reaches this branch, because an empty code has already matched the
                ' "E" case above.
                Case "ENC", String.Empty
                    ' The call is identical to SetWhere_PO_No_TX_EqualsNoCase, so "ENC" and the
                    ' direct setter build the same criterion.
                    m_DataQuery.AddCriteria("PO_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Always adds the criterion; there is no input to check.
    ''' </summary>
    Sub SetWhere_PO_No_TX_IsNull()
        ' String.Empty fills the value slot here, as in the numeric and date IsNull setters. Only
        ' the type tag changes from column to column, so the tag follows the kind of column and
        ' not the op.
        m_DataQuery.AddCriteria("PO_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same rules as SetWhere_PO_ID_Equals: blank, non-numeric and zero input add nothing.
    ''' </summary>
    Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        ' Example: "305" becomes a Decimal 305 filter on Vendor_ID. "0", "0.0" and blank all add
        ' nothing, so an empty or zeroed vendor field on a screen leaves vendors unfiltered.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The arguments mirror SetWhere_PO_ID_Equals with only the column literal changed.
            ' Renaming Vendor_ID means editing this literal and the two in the setters below.
            m_DataQuery.AddCriteria("Vendor_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is a valid bound here, unlike the Equals variant. The raw string is passed, not a
    ''' Decimal.
    ''' </summary>
    Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        ' There is no CDbl step, so "0" passes and becomes a Vendor_ID bound of "0". Fractional
        ' text such as "2.5" is accepted too, since IsNumeric does not require a whole number.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The bound keeps the exact text typed, including any spaces IsNumeric allowed, while
            ' the Equals variant hands on a converted Decimal.
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Always adds the criterion.
    ''' </summary>
    Sub SetWhere_Vendor_ID_IsNull()
        ' Reads no input, so it adds its criterion even when an Equals or GreaterThan filter on
        ' Vendor_ID was already set on this helper.
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the vendor name with no Trim on the value passed on, so "abc " with a
    ''' trailing space is a different filter from "abc". Whitespace-only text adds nothing.
    ''' </summary>
    Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The whole text is one fragment for the Contains op, so a value of several words is not split
    ''' into separate words here.
    ''' </summary>
    Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' The StartsWith op is passed with the trailing True, as every partial variant does. A single
    ''' letter is enough to pass the blank check.
    ''' </summary>
    Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard and flag as the StartsWith variant; only the op differs.
    ''' </summary>
    Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The op is _Equals, as in SetWhere_Vendor_Name_TX_Equals. The trailing True is what separates
    ''' the two criteria.
    ''' </summary>
    Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An empty or Nothing code gives an exact match, and
    ''' an unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is not trimmed before the Case tests, so it must be one of "C", "E", "SW",
            ' "EW", "ENC" or empty exactly as written for anything to be added.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Vendor_Name_TX_Contains.
                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Vendor_Name_TX_Equals, without the trailing True. An
                    ' empty or Nothing code also lands here.
                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Vendor_Name_TX_StartsWith.
                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Vendor_Name_TX_EndsWith. "EW" is a whole-string match
                    ' and never falls into the "E" branch.
                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Only "ENC" reaches here, because an empty code has already matched the "E"
                    ' case. The call is identical to SetWhere_Vendor_Name_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Vendor_Name_TX_IsNull()
        ' Takes no input, so the IsNull criterion on Vendor_Name_TX is added on every call, with
        ' an empty value slot and the "String" tag.
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Zero and blank add nothing, as for the other numeric Equals setters.
    ''' </summary>
    Sub SetWhere_Vendor_Address_ID_Equals(ByVal value As String)
        ' Example: "12" becomes a Decimal 12 filter. "-3" passes both IsNumeric and the zero test,
        ' so a negative address ID is filtered on as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The literal "Vendor_Address_ID" appears here and in the two setters below. The text
            ' column Vendor_Address_TX is a separate group of setters further down.
            m_DataQuery.AddCriteria("Vendor_Address_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero; passes the unconverted string.
    ''' </summary>
    Sub SetWhere_Vendor_Address_ID_GreaterThan(ByVal value As String)
        ' "0" passes here, giving a Vendor_Address_ID bound of "0" that the Equals variant would
        ' have skipped.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_Address_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds the IsNull criterion with the "Decimal" tag, matching the other Vendor_Address_ID
    ''' setters.
    ''' </summary>
    Sub SetWhere_Vendor_Address_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_Address_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Any non-blank text is accepted as the code. It is not checked against a list of valid codes.
    ''' </summary>
    Sub SetWhere_Ref_PO_Sts_CD_Equals(ByVal value As String)
        ' The case of the code is passed on as typed. Only the EqualsNoCase and partial variants
        ' add the trailing True; this one leaves it off.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the status code. A one-character value passes the blank check and is handed on
    ''' unchanged.
    ''' </summary>
    Sub SetWhere_Ref_PO_Sts_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the status code text, with the trailing True.
    ''' </summary>
    Sub SetWhere_Ref_PO_Sts_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the status code text. It is the same shape as StartsWith and differs only in the
    ''' op.
    ''' </summary>
    Sub SetWhere_Ref_PO_Sts_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True flag.
    ''' </summary>
    Sub SetWhere_Ref_PO_Sts_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Ref_PO_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is matched exactly as passed, so a padded code such as "SW " falls through
            ' every Case and adds nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Ref_PO_Sts_CD_Contains.
                    m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Ref_PO_Sts_CD_Equals. An empty or Nothing code lands
                    ' here first.
                    m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Ref_PO_Sts_CD_StartsWith.
                    m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Ref_PO_Sts_CD_EndsWith.
                    m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Ref_PO_Sts_CD_EqualsNoCase.
                    m_DataQuery.AddCriteria("Ref_PO_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Ref_PO_Sts_CD_IsNull()
        ' Reads no input, so the IsNull criterion on the status code is added whatever other
        ' status filters are already set.
        m_DataQuery.AddCriteria("Ref_PO_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Skips blank and unparseable text. It does not set TruncDate; SetWhere_PO_DT_DateTrunc is the
    ''' variant that does. IsDate and CType both read the text with the current culture's date
    ''' settings, so the same text can parse to a different day on a machine with other regional
    ''' settings.
    ''' </summary>
    Sub SetWhere_PO_DT_Equals(ByVal value As String)
        ' IsDate accepting the text means the CType call below reads the same text under the same
        ' culture and succeeds. A time typed with the date stays in the Date passed on.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' A converted Date tagged "DateTime" goes through AddCriteria. The Range fallback
            ' instead fills its criterion through NewQueryCriteria, which can also carry
            ' TruncDate.
            m_DataQuery.AddCriteria("PO_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form defaults TruncDateField to True.
    ''' </summary>
    Sub SetWhere_PO_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The texts pass through untouched, and every blank, parse and fallback rule lives in the
        ' three-argument overload. Callers that need TruncDate False must call that overload
        ' directly.
        SetWhere_PO_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Needs a non-blank start that parses as a date. If the end also parses, a Range is added. If
    ''' the end is blank, Nothing or unparseable, the method falls back to Equals on the start
    ''' alone, so entering only a "from" date gives an equality filter rather than an open-ended
    ''' range. If the start does not parse, nothing is added, even when the end is valid.
    ''' </summary>
    Sub SetWhere_PO_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only the start gets the Nothing and blank check. The end needs no such check because
        ' IsDate returns False for Nothing and blank text, which sends control to the fallback.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both texts are tested before either is converted, so the two CType calls inside this
            ' branch cannot fail on bad text.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Start and end are stored as given, with no check that the start comes first.
                With m_DataQuery.NewQueryCriteria
                    .colname = "PO_DT"
                    ' The start goes into value and the end into Endvalue. Both are read with the
                    ' current culture, as in the Equals setter.
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    ' Between is the op for this branch. Unlike the single-date fallback below,
                    ' this branch sets no DataType field.
                    .op = GalriVik.DataqueryOps.Between
                    ' TruncDateField is copied from the caller here and in the fallback, so the
                    ' two-argument overload's True reaches whichever criterion gets filled.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' None of the AddCriteria calls in this class pass TruncDate. Filling the
                ' criterion through NewQueryCriteria is how this fallback gets TruncDate onto an
                ' equality filter.
                With m_DataQuery.NewQueryCriteria
                    .colname = "PO_DT"
                    .value = CType(StartValue, Date)
                    ' The fallback compares against the start date alone with _Equals, the same op
                    ' the Equals setter passes through AddCriteria.
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' DataType "DateTime" is set explicitly, matching the tag that the
                    ' AddCriteria-based date setters pass.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the same criterion as the single-date fallback in the Range setter, except that
    ''' TruncDate is always True whatever the caller wants.
    ''' </summary>
    Sub SetWhere_PO_DT_DateTrunc(ByVal value As String)
        ' Same guard as SetWhere_PO_DT_Equals, so blank, Nothing or unparseable text adds nothing
        ' and the conversion below always gets text IsDate accepted.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "PO_DT"
                ' The text is converted once, after IsDate has accepted it. A time typed with the
                ' date is kept in the value; this method does not strip it.
                .value = CType(value, Date)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than text, so there is no blank or parse check and a criterion is always
    ''' added. A Date left at its default value still becomes a filter.
    ''' </summary>
    Sub SetWhere_PO_DT_GreaterThan(ByVal value As Date)
        ' The Date goes to AddCriteria whole, time part included, while the numeric GreaterThan
        ' setters hand on raw text. Nothing stops this being combined with a Range or Equals
        ' filter on the same column.
        m_DataQuery.AddCriteria("PO_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Always adds the criterion.
    ''' </summary>
    Sub SetWhere_PO_DT_IsNull()
        ' Adds the IsNull criterion on PO_DT, with an empty value slot and the "DateTime" tag.
        m_DataQuery.AddCriteria("PO_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same rules as SetWhere_PO_DT_Equals: blank or unparseable text adds nothing, and parsing
    ''' follows the current culture.
    ''' </summary>
    Sub SetWhere_Ship_DT_Equals(ByVal value As String)
        ' IsDate gates the conversion below, so the CType call cannot fail on text that reached
        ' it. A time part typed with the date is kept in the value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' Only the column literal differs from SetWhere_PO_DT_Equals. TruncDate is not set
            ' here, so use SetWhere_Ship_DT_DateTrunc when it is wanted.
            m_DataQuery.AddCriteria("Ship_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True.
    ''' </summary>
    Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards the texts unchanged. Callers that want TruncDate False must call the
        ' three-argument overload.
        SetWhere_Ship_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same fallback as the PO_DT range. A valid start with a missing or unparseable end gives
    ''' Equals on the start, and an unparseable start adds nothing.
    ''' </summary>
    Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The end is not checked for blank. IsDate in the next test returns False for a blank or
        ' Nothing end, which sends control to the fallback branch.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both texts must parse before either is converted, so neither CType call in this
            ' branch can fail.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Ship_DT"
                    ' The start becomes value and the end becomes Endvalue. Both are parsed under
                    ' the current culture.
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    ' Between is set with both bounds. This branch sets no DataType, while the
                    ' fallback below sets "DateTime".
                    .op = GalriVik.DataqueryOps.Between
                    ' The caller's flag is copied into whichever branch runs, so both criteria get
                    ' the same TruncDate.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Ship_DT"
                    .value = CType(StartValue, Date)
                    ' The start date alone, compared with _Equals, replaces the range when the end
                    ' is missing or unparseable.
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' DataType "DateTime" matches the tag the AddCriteria-based Ship_DT setters
                    ' pass.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' TruncDate is forced to True.
    ''' </summary>
    Sub SetWhere_Ship_DT_DateTrunc(ByVal value As String)
        ' Same guard as SetWhere_Ship_DT_Equals. Blank, Nothing or unparseable text adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Ship_DT"
                ' IsDate has already accepted this text, so the conversion cannot fail here. A
                ' time part typed with the date stays in the value.
                .value = CType(value, Date)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                ' With DataType "DateTime" and TruncDate True, this fills the same fields as the
                ' Range fallback called with TruncDateField True.
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' No validation; any Date passed in becomes a filter.
    ''' </summary>
    Sub SetWhere_Ship_DT_GreaterThan(ByVal value As Date)
        ' The Date is handed on whole, time part included. The Date type's default value is also
        ' accepted and becomes a bound.
        m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Sub SetWhere_Ship_DT_IsNull()
        ' Reads no input, so the IsNull criterion on Ship_DT is added on every call with the
        ' "DateTime" tag.
        m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Blank or unparseable text adds nothing.
    ''' </summary>
    Sub SetWhere_Cancel_DT_Equals(ByVal value As String)
        ' IsDate gates the conversion, so CType below never sees text it cannot read. A typed time
        ' part is kept in the value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' Only the column literal differs from the PO_DT and Ship_DT Equals setters. No
            ' TruncDate is set through this path.
            m_DataQuery.AddCriteria("Cancel_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True.
    ''' </summary>
    Sub SetWhere_Cancel_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Passes both texts through unchanged, with TruncDate True. The three-argument overload
        ' holds every check.
        SetWhere_Cancel_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A valid start with a missing or unparseable end falls back to Equals on the start. An
    ''' unparseable start adds nothing.
    ''' </summary>
    Sub SetWhere_Cancel_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only the start is checked for Nothing or blank. A blank or Nothing end fails IsDate in
        ' the next test and leads to the fallback.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both texts are tested before any conversion, so the CType calls in this branch
            ' cannot fail.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Cancel_DT"
                    ' The start fills value and the end fills Endvalue. No check orders them, so
                    ' the two are stored as given.
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    ' Between is used with both bounds. This branch sets no DataType, while the
                    ' fallback sets "DateTime".
                    .op = GalriVik.DataqueryOps.Between
                    ' The caller's TruncDateField is copied into both branches.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Cancel_DT"
                    .value = CType(StartValue, Date)
                    ' The start date alone is compared with _Equals when the end is missing or
                    ' unparseable.
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' DataType "DateTime" matches the tag the AddCriteria-based Cancel_DT setters
                    ' pass.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' TruncDate is forced to True.
    ''' </summary>
    Sub SetWhere_Cancel_DT_DateTrunc(ByVal value As String)
        ' Same guard as SetWhere_Cancel_DT_Equals. Blank, Nothing or unparseable text adds
        ' nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Cancel_DT"
                ' IsDate has accepted the text, so this conversion cannot fail. A time part stays
                ' in the value.
                .value = CType(value, Date)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                ' DataType "DateTime" with TruncDate True fills the same fields as the Range
                ' fallback called with TruncDateField True.
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' No validation; any Date passed in becomes a filter.
    ''' </summary>
    Sub SetWhere_Cancel_DT_GreaterThan(ByVal value As Date)
        ' The Date is handed on whole, time part included. Its default value still becomes a
        ' bound.
        m_DataQuery.AddCriteria("Cancel_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Sub SetWhere_Cancel_DT_IsNull()
        ' Reads no input, so the IsNull criterion on Cancel_DT is added on every call.
        m_DataQuery.AddCriteria("Cancel_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Any non-blank text is accepted; there is no check against known ship type codes.
    ''' </summary>
    Sub SetWhere_Ship_Type_CD_Equals(ByVal value As String)
        ' The code text is passed on with its case and any inner spaces as typed. Only the blank
        ' check trims.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the ship type code. A one-character value passes the blank check.
    ''' </summary>
    Sub SetWhere_Ship_Type_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the ship type code, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Ship_Type_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the ship type code. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Ship_Type_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Ship_Type_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Ship_Type_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is matched exactly as passed. A padded code such as "C " or an unknown code
            ' falls through and adds nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Ship_Type_CD_Contains.
                    m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Ship_Type_CD_Equals. An empty or Nothing code lands
                    ' here.
                    m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Ship_Type_CD_StartsWith.
                    m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Ship_Type_CD_EndsWith.
                    m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC", since an empty code matched the "E" case. The call is
                    ' identical to SetWhere_Ship_Type_CD_EqualsNoCase.
                    m_DataQuery.AddCriteria("Ship_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Ship_Type_CD_IsNull()
        ' Reads no input, so the IsNull criterion on Ship_Type_CD is added on every call.
        m_DataQuery.AddCriteria("Ship_Type_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Notes_TX is matched as free text. Equals passes the whole typed text as the value to compare
    ''' against, without trimming it, so a note matches only if it is that exact text.
    ''' </summary>
    Sub SetWhere_Notes_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains is the variant for finding a word inside a longer note. The text goes on whole, so
    ''' "late box" is one fragment and not two words.
    ''' </summary>
    Sub SetWhere_Notes_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the note text, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Notes_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the note text. It has the same guard and flag as StartsWith.
    ''' </summary>
    Sub SetWhere_Notes_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Notes_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Notes_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is matched exactly as passed. An unrecognised or padded code adds no note
            ' filter even when value is filled.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Notes_TX_Contains.
                    m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Notes_TX_Equals. An empty or Nothing code lands here.
                    m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Notes_TX_StartsWith.
                    m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Notes_TX_EndsWith.
                    m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Notes_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Notes_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Notes_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Notes_TX is added on every call.
        m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Zero and blank add nothing.
    ''' </summary>
    Sub SetWhere_Ship_To_Warehouse_ID_Equals(ByVal value As String)
        ' Example: "4" becomes a Decimal 4 filter on the warehouse. "0" or blank adds nothing, so
        ' a warehouse of 0 cannot be searched for through this setter.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The AddCriteria arguments mirror the other numeric Equals setters, with only the
            ' column literal "Ship_To_Warehouse_ID" changed.
            m_DataQuery.AddCriteria("Ship_To_Warehouse_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero; passes the unconverted string.
    ''' </summary>
    Sub SetWhere_Ship_To_Warehouse_ID_GreaterThan(ByVal value As String)
        ' Without the zero test, "0" passes and becomes a warehouse bound of "0". Fractional and
        ' negative text pass as well.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The bound keeps the typed text, while the Equals variant hands on a Decimal.
            m_DataQuery.AddCriteria("Ship_To_Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Sub SetWhere_Ship_To_Warehouse_ID_IsNull()
        ' Adds the IsNull criterion with the "Decimal" tag, like the other warehouse setters.
        m_DataQuery.AddCriteria("Ship_To_Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the ship-to name. The value is not trimmed before it is passed on, so
    ''' surrounding spaces are part of the filter.
    ''' </summary>
    Sub SetWhere_Ship_To_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the ship-to name. The whole text is one fragment.
    ''' </summary>
    Sub SetWhere_Ship_To_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the ship-to name, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Ship_To_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the ship-to name. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Ship_To_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Ship_To_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Ship_To_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared exactly as passed, with no trim. Any code outside the five
            ' listed adds nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Ship_To_Name_TX_Contains.
                    m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Ship_To_Name_TX_Equals. An empty or Nothing code lands
                    ' here.
                    m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Ship_To_Name_TX_StartsWith.
                    m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Ship_To_Name_TX_EndsWith.
                    m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Ship_To_Name_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Ship_To_Name_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Ship_To_Name_TX is added on every call.
        m_DataQuery.AddCriteria("Ship_To_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Zero and blank add nothing.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_ID_Equals(ByVal value As String)
        ' Example: "88" becomes a Decimal 88 filter. "0.0" passes IsNumeric but CDbl gives 0, so
        ' nothing is added.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Only the column literal differs from the other numeric Equals setters. The text
            ' column Ship_To_Address_TX is a separate group further down.
            m_DataQuery.AddCriteria("Ship_To_Address_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero; passes the unconverted string.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_ID_GreaterThan(ByVal value As String)
        ' "0" and negative text pass here. The bound is whatever text was typed, as long as
        ' IsNumeric accepts it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw string goes on with the "Decimal" tag, while the Equals variant converts to
            ' Decimal first.
            m_DataQuery.AddCriteria("Ship_To_Address_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Sub SetWhere_Ship_To_Address_ID_IsNull()
        ' Adds the IsNull criterion with the "Decimal" tag, matching the other Ship_To_Address_ID
        ' setters.
        m_DataQuery.AddCriteria("Ship_To_Address_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Zero and blank add nothing.
    ''' </summary>
    Sub SetWhere_Ref_Terms_ID_Equals(ByVal value As String)
        ' Example: "30" becomes a Decimal 30 filter on Ref_Terms_ID. Blank, non-numeric text and
        ' any text that CDbl reads as 0 add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Only the column literal "Ref_Terms_ID" differs from the other numeric Equals
            ' setters.
            m_DataQuery.AddCriteria("Ref_Terms_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero; passes the unconverted string.
    ''' </summary>
    Sub SetWhere_Ref_Terms_ID_GreaterThan(ByVal value As String)
        ' Zero passes here, so "0" gives a Ref_Terms_ID bound of "0".
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The unconverted text goes on, tagged "Decimal".
            m_DataQuery.AddCriteria("Ref_Terms_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Sub SetWhere_Ref_Terms_ID_IsNull()
        ' Reads no input, so the IsNull criterion on Ref_Terms_ID is added on every call.
        m_DataQuery.AddCriteria("Ref_Terms_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Zero and blank add nothing.
    ''' </summary>
    Sub SetWhere_Pay_To_Vendor_ID_Equals(ByVal value As String)
        ' Example: "17" becomes a Decimal 17 filter on Pay_To_Vendor_ID, separate from any
        ' Vendor_ID filter set through the Vendor_ID setters.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Only the column literal differs from SetWhere_Vendor_ID_Equals, so the two vendor
            ' columns are filtered independently.
            m_DataQuery.AddCriteria("Pay_To_Vendor_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero; passes the unconverted string.
    ''' </summary>
    Sub SetWhere_Pay_To_Vendor_ID_GreaterThan(ByVal value As String)
        ' "0" passes here, so the bound can be zero. Negative and fractional text pass too.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The typed text is the bound. There is no conversion in this method.
            m_DataQuery.AddCriteria("Pay_To_Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Sub SetWhere_Pay_To_Vendor_ID_IsNull()
        ' Reads no input, so the IsNull criterion on Pay_To_Vendor_ID is added on every call.
        m_DataQuery.AddCriteria("Pay_To_Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the pay-to name. Surrounding spaces stay in the value passed on, since only
    ''' the blank check trims.
    ''' </summary>
    Sub SetWhere_Pay_To_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the pay-to name. The whole text is one fragment.
    ''' </summary>
    Sub SetWhere_Pay_To_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the pay-to name, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Pay_To_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the pay-to name. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Pay_To_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Pay_To_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Pay_To_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Anything outside "C", "E", "SW", "EW", "ENC" and
            ' empty adds no filter.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Pay_To_Name_TX_Contains.
                    m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Pay_To_Name_TX_Equals. An empty or Nothing code lands
                    ' here.
                    m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Pay_To_Name_TX_StartsWith.
                    m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Pay_To_Name_TX_EndsWith.
                    m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Pay_To_Name_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Pay_To_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Pay_To_Name_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Pay_To_Name_TX is added on every call.
        m_DataQuery.AddCriteria("Pay_To_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Zero and blank add nothing.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_ID_Equals(ByVal value As String)
        ' Example: "9" becomes a Decimal 9 filter. "0" adds nothing, so an address ID of zero
        ' cannot be matched here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Only the column literal "Pay_To_Address_ID" differs from the other numeric Equals
            ' setters.
            m_DataQuery.AddCriteria("Pay_To_Address_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero; passes the unconverted string.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_ID_GreaterThan(ByVal value As String)
        ' Zero and negative text pass here. The bound is the typed text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw string goes on, tagged "Decimal".
            m_DataQuery.AddCriteria("Pay_To_Address_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Sub SetWhere_Pay_To_Address_ID_IsNull()
        ' Reads no input, so the IsNull criterion on Pay_To_Address_ID is added on every call.
        m_DataQuery.AddCriteria("Pay_To_Address_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Blank or unparseable text adds nothing. Parsing follows the current culture.
    ''' </summary>
    Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' IsDate gates the conversion, so CType below never sees text it cannot read. A time part
        ' typed with the date is kept in the value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' Only the column literal differs from the other date Equals setters. TruncDate is not
            ' set on this path.
            m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True.
    ''' </summary>
    Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards the texts with TruncDate True. Every check is in the three-argument overload.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A valid start with a missing or unparseable end falls back to Equals on the start. An
    ''' unparseable start adds nothing.
    ''' </summary>
    Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only the start gets the Nothing and blank check. A blank or Nothing end fails IsDate
        ' below and leads to the fallback.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both texts parse before either is converted, so the CType calls in this branch
            ' cannot fail.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    ' The start fills value and the end fills Endvalue, both read under the
                    ' current culture.
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    ' Between is used with both bounds. No DataType is set in this branch, while
                    ' the fallback sets "DateTime".
                    .op = GalriVik.DataqueryOps.Between
                    ' The caller's TruncDateField is copied into whichever branch runs.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CType(StartValue, Date)
                    ' The start date alone is compared with _Equals when the end is missing or
                    ' unparseable.
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' DataType "DateTime" matches the tag the AddCriteria-based Creat_DT setters
                    ' pass.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' TruncDate is forced to True.
    ''' </summary>
    Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' Same guard as SetWhere_Creat_DT_Equals. Blank, Nothing or unparseable text adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                ' IsDate has accepted this text, so the conversion cannot fail. A time part stays
                ' in the value.
                .value = CType(value, Date)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                ' DataType "DateTime" with TruncDate True fills the same fields as the Range
                ' fallback called with TruncDateField True.
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' No validation; any Date passed in becomes a filter.
    ''' </summary>
    Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' The Date is handed on whole, time part included. Its default value still becomes a
        ' bound.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Sub SetWhere_Creat_DT_IsNull()
        ' Reads no input, so the IsNull criterion on Creat_DT is added on every call.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Creat_BY is matched as text, unlike the numeric Own_BY, so "0" is a usable value here.
    ''' </summary>
    Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Only the blank check applies, so "0" or any other non-blank text becomes an exact filter
        ' on Creat_BY as typed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Creat_BY. A partial value such as a few letters passes and is handed on
    ''' unchanged.
    ''' </summary>
    Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Creat_BY, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Creat_BY. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Creat_BY_Contains.
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Creat_BY_Equals. An empty or Nothing code lands here.
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Creat_BY_StartsWith.
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Creat_BY_EndsWith.
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Creat_BY_EqualsNoCase.
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Creat_BY_IsNull()
        ' Reads no input, so the IsNull criterion on Creat_BY is added on every call.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Blank or unparseable text adds nothing. Parsing follows the current culture.
    ''' </summary>
    Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' IsDate gates the conversion below, so CType never sees text it cannot read. A typed time
        ' part is kept in the value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' Only the column literal differs from the other date Equals setters. No TruncDate is
            ' set through this path.
            m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True.
    ''' </summary>
    Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards the texts with TruncDate True. Use the three-argument overload to pass False.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A valid start with a missing or unparseable end falls back to Equals on the start. An
    ''' unparseable start adds nothing.
    ''' </summary>
    Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only the start gets the Nothing and blank check. A blank or Nothing end fails IsDate
        ' below and leads to the fallback.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both texts parse before either is converted, so neither CType call in this branch
            ' can fail.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    ' The start fills value and the end fills Endvalue. No check orders them.
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    ' Between with both bounds. This branch sets no DataType, while the fallback
                    ' sets "DateTime".
                    .op = GalriVik.DataqueryOps.Between
                    ' The caller's TruncDateField is copied into whichever branch runs.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CType(StartValue, Date)
                    ' The start date alone is compared with _Equals when the end is missing or
                    ' unparseable.
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' DataType "DateTime" matches the tag the AddCriteria-based Mod_DT setters
                    ' pass.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' TruncDate is forced to True.
    ''' </summary>
    Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' Same guard as SetWhere_Mod_DT_Equals. Blank, Nothing or unparseable text adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                ' IsDate has accepted this text, so the conversion cannot fail. A time part stays
                ' in the value.
                .value = CType(value, Date)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                ' DataType "DateTime" with TruncDate True fills the same fields as the Range
                ' fallback called with TruncDateField True.
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' No validation; any Date passed in becomes a filter.
    ''' </summary>
    Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' The Date is handed on whole, time part included. Its default value still becomes a
        ' bound.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Sub SetWhere_Mod_DT_IsNull()
        ' Reads no input, so the IsNull criterion on Mod_DT is added on every call.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Matched as text, so "0" is a usable value here.
    ''' </summary>
    Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Mod_BY follows the same text rules as Creat_BY. Only a blank value is skipped, and the
        ' value passed on keeps its surrounding spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Mod_BY. The text goes on whole as one fragment.
    ''' </summary>
    Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Mod_BY, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Mod_BY. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Mod_BY_Contains.
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Mod_BY_Equals. An empty or Nothing code lands here.
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Mod_BY_StartsWith.
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Mod_BY_EndsWith.
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Mod_BY_EqualsNoCase.
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Mod_BY_IsNull()
        ' Reads no input, so the IsNull criterion on Mod_BY is added on every call.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Any non-blank text is accepted. Nothing limits the value to a particular set of flag values.
    ''' </summary>
    Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' The flag text is passed on with its case as typed, so "y" and "Y" give different Equals
        ' criteria. Use EqualsNoCase for the variant that adds the trailing True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on a flag column. It is built like every other text Contains, with no special
    ''' handling for short flag values.
    ''' </summary>
    Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Activ_YN, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Activ_YN. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Activ_YN_Contains.
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Activ_YN_Equals. An empty or Nothing code lands here.
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Activ_YN_StartsWith.
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Activ_YN_EndsWith.
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Activ_YN_EqualsNoCase.
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Activ_YN_IsNull()
        ' Reads no input, so the IsNull criterion on Activ_YN is added on every call.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Own_BY is numeric, unlike the text columns Creat_BY and Mod_BY, so zero and non-numeric
    ''' input add nothing here.
    ''' </summary>
    Sub SetWhere_Own_BY_Equals(ByVal value As String)
        ' Example: "21" becomes a Decimal 21 filter on Own_BY. "0", "0.00" and text such as "ab"
        ' add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Only the column literal "Own_BY" differs from the other numeric Equals setters.
            m_DataQuery.AddCriteria("Own_BY", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero; passes the unconverted string.
    ''' </summary>
    Sub SetWhere_Own_BY_GreaterThan(ByVal value As String)
        ' Zero passes here, so "0" gives an Own_BY bound of "0". Negative text passes too.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw string goes on, tagged "Decimal".
            m_DataQuery.AddCriteria("Own_BY", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Sub SetWhere_Own_BY_IsNull()
        ' Reads no input, so the IsNull criterion on Own_BY is added on every call, with the
        ' "Decimal" tag.
        m_DataQuery.AddCriteria("Own_BY", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the vendor's order number as text. Leading zeros and any spaces inside or
    ''' around the value are kept as typed.
    ''' </summary>
    Sub SetWhere_Vendor_Order_No_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the vendor order number. The text is one fragment.
    ''' </summary>
    Sub SetWhere_Vendor_Order_No_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the vendor order number, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Vendor_Order_No_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the vendor order number. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Vendor_Order_No_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Vendor_Order_No_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Vendor_Order_No_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Vendor_Order_No_TX_Contains.
                    m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Vendor_Order_No_TX_Equals. An empty or Nothing code
                    ' lands here.
                    m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Vendor_Order_No_TX_StartsWith.
                    m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Vendor_Order_No_TX_EndsWith.
                    m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Vendor_Order_No_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Vendor_Order_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Vendor_Order_No_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Vendor_Order_No_TX is added on every call.
        m_DataQuery.AddCriteria("Vendor_Order_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the vendor account text. It is matched as text, so leading zeros and
    ''' separators are part of the value.
    ''' </summary>
    Sub SetWhere_Vendor_Account_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the vendor account text. The whole value is one fragment.
    ''' </summary>
    Sub SetWhere_Vendor_Account_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the vendor account text, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Vendor_Account_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the vendor account text. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Vendor_Account_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Vendor_Account_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Vendor_Account_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Vendor_Account_TX_Contains.
                    m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Vendor_Account_TX_Equals. An empty or Nothing code
                    ' lands here.
                    m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Vendor_Account_TX_StartsWith.
                    m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Vendor_Account_TX_EndsWith.
                    m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Vendor_Account_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Vendor_Account_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Vendor_Account_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Vendor_Account_TX is added on every call.
        m_DataQuery.AddCriteria("Vendor_Account_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Any non-blank text is accepted; there is no flag-value check.
    ''' </summary>
    Sub SetWhere_Updated_YN_Equals(ByVal value As String)
        ' The flag text keeps its case as typed on this path. The trailing True is left off, as in
        ' every plain Equals setter.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Updated_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Updated_YN, built like every other text Contains.
    ''' </summary>
    Sub SetWhere_Updated_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Updated_YN, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Updated_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Updated_YN. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Updated_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Updated_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Updated_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Updated_YN_Contains.
                    m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Updated_YN_Equals. An empty or Nothing code lands
                    ' here.
                    m_DataQuery.AddCriteria("Updated_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Updated_YN_StartsWith.
                    m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Updated_YN_EndsWith.
                    m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Updated_YN_EqualsNoCase.
                    m_DataQuery.AddCriteria("Updated_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Updated_YN_IsNull()
        ' Reads no input, so the IsNull criterion on Updated_YN is added on every call.
        m_DataQuery.AddCriteria("Updated_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Local_PO_ID is matched as text, unlike the numeric PO_ID. There is no numeric or zero check,
    ''' so "0" adds a filter.
    ''' </summary>
    Sub SetWhere_Local_PO_ID_Equals(ByVal value As String)
        ' The value is tagged "String", so "007" and "7" are different filters here, while the
        ' Decimal conversion in the PO_ID setter would treat them as the same number.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Local_PO_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains works on Local_PO_ID because it is text. The numeric PO_ID has only Equals,
    ''' GreaterThan and IsNull setters.
    ''' </summary>
    Sub SetWhere_Local_PO_ID_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Local_PO_ID, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Local_PO_ID_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Local_PO_ID. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Local_PO_ID_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Local_PO_ID_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Local_PO_ID(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Local_PO_ID_Contains.
                    m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Local_PO_ID_Equals. An empty or Nothing code lands
                    ' here.
                    m_DataQuery.AddCriteria("Local_PO_ID", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Local_PO_ID_StartsWith.
                    m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Local_PO_ID_EndsWith.
                    m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Local_PO_ID_EqualsNoCase.
                    m_DataQuery.AddCriteria("Local_PO_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Local_PO_ID_IsNull()
        ' Reads no input, so the IsNull criterion on Local_PO_ID is added on every call, with the
        ' "String" tag.
        m_DataQuery.AddCriteria("Local_PO_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the vendor address text, which is separate from the numeric
    ''' Vendor_Address_ID. Surrounding spaces in the value are kept.
    ''' </summary>
    Sub SetWhere_Vendor_Address_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the vendor address text. A street fragment is passed whole as one value.
    ''' </summary>
    Sub SetWhere_Vendor_Address_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the vendor address text, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Vendor_Address_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the vendor address text. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Vendor_Address_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Vendor_Address_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Vendor_Address_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Vendor_Address_TX_Contains.
                    m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Vendor_Address_TX_Equals. An empty or Nothing code
                    ' lands here.
                    m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Vendor_Address_TX_StartsWith.
                    m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Vendor_Address_TX_EndsWith.
                    m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Vendor_Address_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Vendor_Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Vendor_Address_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Vendor_Address_TX is added on every call.
        m_DataQuery.AddCriteria("Vendor_Address_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the vendor city. Only a blank value is skipped, and the text is passed on as
    ''' typed.
    ''' </summary>
    Sub SetWhere_Vendor_Address_City_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the vendor city. The whole text is one fragment.
    ''' </summary>
    Sub SetWhere_Vendor_Address_City_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the vendor city, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Vendor_Address_City_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the vendor city. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Vendor_Address_City_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Vendor_Address_City_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Vendor_Address_City_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Vendor_Address_City_TX_Contains.
                    m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Vendor_Address_City_TX_Equals. An empty or Nothing
                    ' code lands here.
                    m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Vendor_Address_City_TX_StartsWith.
                    m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Vendor_Address_City_TX_EndsWith.
                    m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Vendor_Address_City_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Vendor_Address_City_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Vendor_Address_City_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Vendor_Address_City_TX is added on every
        ' call.
        m_DataQuery.AddCriteria("Vendor_Address_City_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the vendor state text. There is no check of length or against a list of
    ''' states, so any non-blank text is accepted.
    ''' </summary>
    Sub SetWhere_Vendor_Address_State_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the vendor state text.
    ''' </summary>
    Sub SetWhere_Vendor_Address_State_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the vendor state text, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Vendor_Address_State_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the vendor state text. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Vendor_Address_State_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Vendor_Address_State_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Vendor_Address_State_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Vendor_Address_State_TX_Contains.
                    m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Vendor_Address_State_TX_Equals. An empty or Nothing
                    ' code lands here.
                    m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Vendor_Address_State_TX_StartsWith.
                    m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Vendor_Address_State_TX_EndsWith.
                    m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Vendor_Address_State_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Vendor_Address_State_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Vendor_Address_State_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Vendor_Address_State_TX is added on every
        ' call.
        m_DataQuery.AddCriteria("Vendor_Address_State_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Zip is matched as text, so leading zeros are kept as typed.
    ''' </summary>
    Sub SetWhere_Vendor_Address_Zip_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the vendor zip text. Because the value is text, a digit fragment such as "12" is
    ''' passed as characters, not as a number.
    ''' </summary>
    Sub SetWhere_Vendor_Address_Zip_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the vendor zip, with the trailing True flag. A leading-zero prefix such as "0"
    ''' is kept.
    ''' </summary>
    Sub SetWhere_Vendor_Address_Zip_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the vendor zip. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Vendor_Address_Zip_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Vendor_Address_Zip_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Vendor_Address_Zip_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Vendor_Address_Zip_TX_Contains.
                    m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Vendor_Address_Zip_TX_Equals. An empty or Nothing code
                    ' lands here.
                    m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Vendor_Address_Zip_TX_StartsWith.
                    m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Vendor_Address_Zip_TX_EndsWith.
                    m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Vendor_Address_Zip_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Vendor_Address_Zip_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Vendor_Address_Zip_TX is added on every call.
        m_DataQuery.AddCriteria("Vendor_Address_Zip_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the vendor country text. This column literal ends in _TX, while the ship-to
    ''' and pay-to country literals below do not.
    ''' </summary>
    Sub SetWhere_Vendor_Address_Country_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the vendor country text.
    ''' </summary>
    Sub SetWhere_Vendor_Address_Country_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the vendor country text, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Vendor_Address_Country_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the vendor country text. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Vendor_Address_Country_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Vendor_Address_Country_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Vendor_Address_Country_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Vendor_Address_Country_TX_Contains.
                    m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Vendor_Address_Country_TX_Equals. An empty or Nothing
                    ' code lands here.
                    m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Vendor_Address_Country_TX_StartsWith.
                    m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Vendor_Address_Country_TX_EndsWith.
                    m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Vendor_Address_Country_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Vendor_Address_Country_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Vendor_Address_Country_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Vendor_Address_Country_TX is added on every
        ' call.
        m_DataQuery.AddCriteria("Vendor_Address_Country_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the ship-to address text, which is separate from the numeric
    ''' Ship_To_Address_ID. Spaces in the value are kept.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the ship-to address text. The whole value is one fragment.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the ship-to address text, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the ship-to address text. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Ship_To_Address_TX_Contains.
                    m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Ship_To_Address_TX_Equals. An empty or Nothing code
                    ' lands here.
                    m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Ship_To_Address_TX_StartsWith.
                    m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Ship_To_Address_TX_EndsWith.
                    m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Ship_To_Address_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Ship_To_Address_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Ship_To_Address_TX is added on every call.
        m_DataQuery.AddCriteria("Ship_To_Address_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the ship-to city. Only a blank value is skipped.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_City_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the ship-to city. The whole text is one fragment.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_City_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the ship-to city, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_City_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the ship-to city. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_City_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_City_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_City_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Ship_To_Address_City_TX_Contains.
                    m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Ship_To_Address_City_TX_Equals. An empty or Nothing
                    ' code lands here.
                    m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Ship_To_Address_City_TX_StartsWith.
                    m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Ship_To_Address_City_TX_EndsWith.
                    m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Ship_To_Address_City_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Ship_To_Address_City_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Ship_To_Address_City_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Ship_To_Address_City_TX is added on every
        ' call.
        m_DataQuery.AddCriteria("Ship_To_Address_City_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the ship-to state text. Any non-blank text is accepted, with no length check.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_State_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the ship-to state text.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_State_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the ship-to state text, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_State_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the ship-to state text. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_State_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_State_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_State_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Ship_To_Address_State_TX_Contains.
                    m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Ship_To_Address_State_TX_Equals. An empty or Nothing
                    ' code lands here.
                    m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Ship_To_Address_State_TX_StartsWith.
                    m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Ship_To_Address_State_TX_EndsWith.
                    m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Ship_To_Address_State_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Ship_To_Address_State_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Ship_To_Address_State_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Ship_To_Address_State_TX is added on every
        ' call.
        m_DataQuery.AddCriteria("Ship_To_Address_State_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Matched as text, so leading zeros are kept as typed.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_Zip_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the ship-to zip. The digits are passed as characters, so leading zeros in a
    ''' fragment are kept.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_Zip_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the ship-to zip, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_Zip_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the ship-to zip. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_Zip_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_Zip_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_Zip_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Ship_To_Address_Zip_TX_Contains.
                    m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Ship_To_Address_Zip_TX_Equals. An empty or Nothing
                    ' code lands here.
                    m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Ship_To_Address_Zip_TX_StartsWith.
                    m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Ship_To_Address_Zip_TX_EndsWith.
                    m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Ship_To_Address_Zip_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Ship_To_Address_Zip_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Ship_To_Address_Zip_TX is added on every
        ' call.
        m_DataQuery.AddCriteria("Ship_To_Address_Zip_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The column literal is "Ship_To_Address_Country", without the _TX ending that
    ''' Vendor_Address_Country_TX carries, and the method names follow the literal. A search for
    ''' "_Country_TX" will not find this group.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_Country_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the ship-to country text.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_Country_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the ship-to country text, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_Country_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the ship-to country text. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_Country_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_Country_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Ship_To_Address_Country(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Ship_To_Address_Country_Contains.
                    m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Ship_To_Address_Country_Equals. An empty or Nothing
                    ' code lands here.
                    m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Ship_To_Address_Country_StartsWith.
                    m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Ship_To_Address_Country_EndsWith.
                    m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Ship_To_Address_Country_EqualsNoCase.
                    m_DataQuery.AddCriteria("Ship_To_Address_Country", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Ship_To_Address_Country_IsNull()
        ' Reads no input, so the IsNull criterion on Ship_To_Address_Country is added on every
        ' call.
        m_DataQuery.AddCriteria("Ship_To_Address_Country", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the pay-to address text, which is separate from the numeric
    ''' Pay_To_Address_ID. Spaces in the value are kept.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the pay-to address text. The whole value is one fragment.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the pay-to address text, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the pay-to address text. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Pay_To_Address_TX_Contains.
                    m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Pay_To_Address_TX_Equals. An empty or Nothing code
                    ' lands here.
                    m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Pay_To_Address_TX_StartsWith.
                    m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Pay_To_Address_TX_EndsWith.
                    m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Pay_To_Address_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Pay_To_Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Pay_To_Address_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Pay_To_Address_TX is added on every call.
        m_DataQuery.AddCriteria("Pay_To_Address_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the pay-to city. Only a blank value is skipped.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_City_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the pay-to city. The whole text is one fragment.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_City_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the pay-to city, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_City_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the pay-to city. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_City_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_City_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_City_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Pay_To_Address_City_TX_Contains.
                    m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Pay_To_Address_City_TX_Equals. An empty or Nothing
                    ' code lands here.
                    m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Pay_To_Address_City_TX_StartsWith.
                    m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Pay_To_Address_City_TX_EndsWith.
                    m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Pay_To_Address_City_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Pay_To_Address_City_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Pay_To_Address_City_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Pay_To_Address_City_TX is added on every
        ' call.
        m_DataQuery.AddCriteria("Pay_To_Address_City_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on the pay-to state text. Any non-blank text is accepted, with no length check.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_State_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the pay-to state text.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_State_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the pay-to state text, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_State_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the pay-to state text. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_State_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_State_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_State_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Pay_To_Address_State_TX_Contains.
                    m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Pay_To_Address_State_TX_Equals. An empty or Nothing
                    ' code lands here.
                    m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Pay_To_Address_State_TX_StartsWith.
                    m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Pay_To_Address_State_TX_EndsWith.
                    m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Pay_To_Address_State_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Pay_To_Address_State_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Pay_To_Address_State_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Pay_To_Address_State_TX is added on every
        ' call.
        m_DataQuery.AddCriteria("Pay_To_Address_State_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Matched as text, so leading zeros are kept as typed.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_Zip_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the pay-to zip. The digits are passed as characters, so leading zeros in a
    ''' fragment are kept.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_Zip_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the pay-to zip, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_Zip_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the pay-to zip. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_Zip_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_Zip_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_Zip_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Pay_To_Address_Zip_TX_Contains.
                    m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Pay_To_Address_Zip_TX_Equals. An empty or Nothing code
                    ' lands here.
                    m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Pay_To_Address_Zip_TX_StartsWith.
                    m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Pay_To_Address_Zip_TX_EndsWith.
                    m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Pay_To_Address_Zip_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Pay_To_Address_Zip_TX_IsNull()
        ' Reads no input, so the IsNull criterion on Pay_To_Address_Zip_TX is added on every call.
        m_DataQuery.AddCriteria("Pay_To_Address_Zip_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Like the ship-to country group, this literal is "Pay_To_Address_Country" with no _TX ending.
    ''' The method names follow that literal, unlike the vendor country setters.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_Country_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the pay-to country text.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_Country_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on the pay-to country text, with the trailing True flag.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_Country_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on the pay-to country text. It differs from StartsWith only in the op.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_Country_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals op as the plain Equals variant, plus the trailing True.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_Country_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_PO_No_TX. An unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Pay_To_Address_Country(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The code is compared as passed. Unknown or padded codes add nothing.
            Select Case QueryOption
                Case "C"
                    ' Same call as SetWhere_Pay_To_Address_Country_Contains.
                    m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' Same call as SetWhere_Pay_To_Address_Country_Equals. An empty or Nothing
                    ' code lands here.
                    m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", DataqueryOps._Equals)
                Case "SW"
                    ' Same call as SetWhere_Pay_To_Address_Country_StartsWith.
                    m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    ' Same call as SetWhere_Pay_To_Address_Country_EndsWith.
                    m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". The call is identical to
                    ' SetWhere_Pay_To_Address_Country_EqualsNoCase.
                    m_DataQuery.AddCriteria("Pay_To_Address_Country", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Sub SetWhere_Pay_To_Address_Country_IsNull()
        ' Reads no input, so the IsNull criterion on Pay_To_Address_Country is added on every
        ' call, with the "String" tag.
        m_DataQuery.AddCriteria("Pay_To_Address_Country", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

End Class
